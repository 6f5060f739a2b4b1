' Shows each good with its pricing-calculation method and saves changes to that method, stored in
' Good.CalculatePricingType as 0 for AVG, 1 for FIFO and 2 for LIFO. Load binds the category list,
' and LoadData fills the grid with goods, filtered by category when one is chosen. The user
' changes the method in the visible name column, one row at a time or for all rows through
' Command1, and each change also writes the numeric code into a hidden column. PostData then
' updates, in one transaction, only the rows whose hidden code differs from the hidden backup
' column.
Imports JMPUB
Imports System.Data.SqlClient
Friend Class frmCalculatePricingType
    Inherits DevExpress.XtraEditors.XtraForm
    '---------------------------------------------------------------------------
    ' گروه نرم افزاری : قسمت حسابداری انبار
    '---------------------------------------------------------------------------



    Private Const clCatCode As Short = 0
    Private Const clCatName As Short = 1
    Private Const clGoodCode As Short = 2
    Private Const clGoodName As Short = 3
    Private Const clNameCalculate As Short = 4
    Private Const clTypeCalculate As Short = 5
    Private Const clBackup As Short = 6
    Private Const clBlue As Integer = &HFFFF80
    Private Const clWhite As Integer = &HFFFFFF

    ''' <summary>
    ''' Category table kept as the data source of cmbCategory.
    ''' </summary>
    Private RsCategory As DataTable

    Private Sub cmbCategory_TextChanged(sender As Object, e As EventArgs) Handles cmbCategory.TextChanged
        ' Mirrors the selected category code into the text box, so the combo and the box show the
        ' same category.
        txtCategory.Text = cmbCategory.SelectedValue
    End Sub

    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        ' cmdAction is a control array, and the index of the clicked button selects the action.
        Dim Index As Short = cmdAction.GetIndex(eventSender)

        Select Case Index
            ' Exit
            Case 0
                Me.Close()
                ' Update
            Case 1
                Call PostData()

                ' Refresh
            Case 2
                Call LoadData()
        End Select
    End Sub

    Public Sub LoadData()
        On Error GoTo ErrProc

        Dim Trans As Boolean
        Dim SqlStr As String
        Dim Condition As String
        Dim Index As Short = 1

        Me.Cursor = Cursors.WaitCursor

        ' Cuts the grid back to its header row, so rows from an earlier load do not stay below the
        ' new result.
        If flxTypeCalCulate.Rows - 1 > 0 Then
            flxTypeCalCulate.Rows = 1
        End If

        Condition = ""
        ' Filters only when the combo has both text and a selected value; otherwise every good is
        ' listed.
        If Trim(cmbCategory.Text) <> "" AndAlso cmbCategory.SelectedValue IsNot Nothing Then
            Condition = " dbo.Good.CatCode=" & cmbCategory.SelectedValue
        End If


        ' The CASE turns the stored code into its name; a code outside 0 to 2 shows an empty name.
        SqlStr = "SELECT   dbo.Good.CatCode, dbo.GoodCategory.CatName , dbo.Good.GoodCode, " _
            & " dbo.Good.GoodName, Case Good.CalculatePricingType " _
            & "  When 0 Then 'AVG'     When 1 Then 'FIFO'    When 2 Then 'LIFO'    Else Null          END  As NameCalculatePricingType, dbo.Good.CalculatePricingType " _
            & "FROM    dbo.Good INNER JOIN        dbo.GoodCategory         " _
            & "ON dbo.Good.CatCode = dbo.GoodCategory.CatCode"

        ' Sorting by category and then by good keeps the rows of one category together, so the
        ' merging of columns 0 and 1 set on load groups them.
        SqlStr = IIf(Trim(Condition) <> "", SqlStr & " Where " & Condition & " order by dbo.good.catcode,dbo.good.goodcode ", SqlStr & " order by dbo.good.catcode,dbo.good.goodcode ")

        Call ReportFGOLE(SqlStr, flxTypeCalCulate, "", False, False, False, -1, 1, Nothing, "")
        Me.Cursor = Cursors.Default

        Exit Sub
ErrProc:
        Dim Eobj As ErrObject = Err
        ' Errors are checked first as ADO errors and then as VB errors; only an unmatched error is
        ' pushed as unknown, before the general failure message is queued and shown.
        If CheckAdoErr(Eobj, Index, False) = False Then
            If CheckVBErr(Index) = False Then
                PushErr("CmdSave: Unknown Error! ", Index)
            End If
        End If
        If Trans = True Then
            Trans = False
        End If
        PushErr("CmdSave: Can't Complete The Operations!", Index)
        Call QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        ' With no option selected the grid is left as it is.
        If Not Option1(0).Checked And Not Option1(1).Checked And Not Option1(2).Checked Then Exit Sub
        Dim J As Integer
        ' Writes the name and the code on every data row, starting at 1 to skip the header.
        ' Nothing is saved yet: a row that held 0 and is set to FIFO gets code 1, which no longer
        ' matches its backup, so PostData updates it.
        If Option1(0).Checked = True Then
            For J = 1 To flxTypeCalCulate.Rows - 1

                flxTypeCalCulate.TextMatrix(J, clNameCalculate) = "AVG"
                flxTypeCalCulate.TextMatrix(J, clTypeCalculate) = 0

            Next
        End If

        If Option1(1).Checked = True Then

            For J = 1 To flxTypeCalCulate.Rows - 1

                flxTypeCalCulate.TextMatrix(J, clNameCalculate) = "FIFO"
                flxTypeCalCulate.TextMatrix(J, clTypeCalculate) = 1

            Next

        End If

        If Option1(2).Checked = True Then

            For J = 1 To flxTypeCalCulate.Rows - 1

                flxTypeCalCulate.TextMatrix(J, clNameCalculate) = "LIFO"
                flxTypeCalCulate.TextMatrix(J, clTypeCalculate) = 2

            Next


        Else

        End If
    End Sub

    Private Sub flxTypeCalCulate_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxTypeCalCulate.AfterEdit
        Dim intCalType As Byte
        If e.Col = clNameCalculate Then
            ' Columns 4 and 5 are clNameCalculate and clTypeCalculate. A value outside the three
            ' names leaves intCalType at 0, the AVG code.
            Select Case flxTypeCalCulate(e.Row, 4)
                Case "AVG"
                    intCalType = 0
                Case "FIFO"
                    intCalType = 1
                Case "LIFO"
                    intCalType = 2
            End Select
            flxTypeCalCulate.TextMatrix(e.Row, 5) = intCalType.ToString
        End If

    End Sub


    Private Sub PostData()
        On Error GoTo ErrFixErr

        Dim Trans As Boolean
        Dim SqlStr As String
        Dim Index As Short = 1
        Dim IntCount As Integer
        Dim Cmd As SqlCommand

        Me.Cursor = Cursors.WaitCursor


        ' Trans records that the transaction is open, so the error handler knows whether it has to
        ' roll back.
        Dim TmpTrans As SqlTransaction = MyCn.BeginTransaction
        Trans = True
        With flxTypeCalCulate
            For IntCount = 1 To .Rows - 1
                ' Trimmed text is compared, so a row is updated only when its code differs from
                ' the backup.
                If Trim(.TextMatrix(IntCount, clTypeCalculate)) _
                    <> Trim(.TextMatrix(IntCount, clBackup)) Then
                    SqlStr = "Update Good  SET CalculatePricingType=@CalculatePricingType"
                    SqlStr = SqlStr & " WHERE  GoodCode=@GoodCode"
                    Cmd = New SqlCommand(SqlStr, MyCn, TmpTrans)
                    ' An empty or non-numeric code makes CInt raise an error, which jumps to the
                    ' handler and rolls back every update made so far.
                    Cmd.Parameters.AddWithValue("@CalculatePricingType", CInt(Trim(.TextMatrix(IntCount, clTypeCalculate))))
                    Cmd.Parameters.AddWithValue("@GoodCode", CStr(.TextMatrix(IntCount, clGoodCode)))
                    Cmd.ExecuteNonQuery()
                    Cmd.Dispose()
                End If
            Next
        End With

        Trans = False
        TmpTrans.Commit()

        Me.Cursor = Cursors.Default
        MsgBox("تغييرات ثبت شد")

        Exit Sub
ErrFixErr:
        Dim Eobj As ErrObject = Err
        If CheckAdoErr(Eobj, Index, False) = False Then
            If CheckVBErr(Index) = False Then
                PushErr("CmdSave: Unknown Error! ", Index)
            End If
        End If
' Rolling back while Trans is set leaves the Good table as it was before the save.
Error_Handler:
        If Trans = True Then
            TmpTrans.Rollback()
            Trans = False
        End If
        If Cmd IsNot Nothing Then Cmd.Dispose()
        If TmpTrans IsNot Nothing Then TmpTrans.Dispose()
        PushErr("CmdSave: Can't Complete The Operations!", Index)
        Call QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub flxTypeCalCulate_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxTypeCalCulate.BeforeEdit
        ' Edits are allowed only in the name column; the hidden code is changed only by AfterEdit
        ' or Command1.
        If e.Col <> clNameCalculate Then e.Cancel = True
    End Sub


    Private Sub frmCalculatePricingType_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Sqlstr As String

        Call CFP(Me)

        With Me.flxTypeCalCulate
            .ColHidden(clTypeCalculate) = True
            .ColHidden(clBackup) = True
        End With

        With Me.flxTypeCalCulate
            ' The drop-down limits the name column to the three names that AfterEdit maps.
            .ColComboList(clNameCalculate) = "AVG|FIFO|LIFO"
            ' Merging is limited to the flagged columns, so equal category code and name cells in
            ' adjacent rows are shown as one.
            .MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictColumns
            .MergeCol(0) = True
            .MergeCol(1) = True
        End With

        Sqlstr = "select * from GoodCategory"
        RsCategory = SelectX(Sqlstr, Nothing, "", True, 0, 200, False, False, 3600)
        cmbCategory.DataSource = RsCategory

    End Sub


    Private Sub txtCategory_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtCategory.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call MoveHandle(KeyCode)
    End Sub

    Private Sub txtCategory_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCategory.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' The keystroke is filtered in integer mode; when KeyAscii comes back as 0, the key is
        ' discarded as handled.
        Call PrgKeyPress(KeyAscii, mduRS.KeyMode.NumericInteger)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtCategory_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtCategory.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        ' Val gives 0 for non-numeric text, and the combo is set to that value. Empty text clears
        ' the selection with index -1, which also removes the category filter in LoadData.
        cmbCategory.SelectedValue = CInt(Val(txtCategory.Text))
        If txtCategory.Text = "" Then
            cmbCategory.SelectedIndex = -1
        End If
        eventArgs.Cancel = Cancel
    End Sub
End Class
