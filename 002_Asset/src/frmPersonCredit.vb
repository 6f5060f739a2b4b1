' Lets the user edit credit days per detail account and good for the year in objYear.Financyear,
' using the grid flxCredit. Load fills the detail-class and good-group combo boxes, and each combo
' is kept in step with its text box through the TextChanged and Validating handlers. LoadData
' passes the year and the four filter boxes to a stored procedure and fills the grid from the
' result. PostData then walks the grid inside one transaction, deleting, inserting or updating
' each row, commits, and calls LoadData so the grid shows the stored state. CmdSave_Click requires
' a detail class and a good group before it calls PostData.
Option Strict Off
Option Explicit On

Imports JMPUB
Friend Class frmPersonCredit

	''' <summary>
	''' Lookup tables bound to the combo boxes; FormClosed releases RSDetailClass and rsGoodGroup.
	''' </summary>
	Dim RSDetailClass As DataTable
	Dim RsDetailGroup As DataTable
	Dim rsGoodGroup As DataTable
	Dim RsGoodCategory As DataTable
    ''' <summary>
    ''' Column indexes into flxCredit. Column 0 holds the running row number. clidFDG holds the key
    ''' PostData deletes by, and a "0" there sends the row to an insert.
    ''' </summary>
    Const clRowId As Short = 0
    Const clDetailAccCode As Short = 1
    Const clDetailAccDesc As Short = 2
    Const clGoodCode As Short = 3
    Const clGoodName As Short = 4
    Const clCredit As Short = 5
    Const clidFDG As Short = 6


    Private Sub cmbDetailClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDetailClass.Click

    End Sub

    Private Sub cmdDefaultCredit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDefaultCredit.Click
        Dim i As Integer
        With flxCredit
            ' A multi-row selection is filled from the lower to the higher row, inclusive, in
            ' either drag direction: Row 5 with RowSel 2 fills rows 2 to 5. With a single row
            ' selected, every data row from 1 to Rows-1 is filled, and header row 0 is skipped.
            If CDbl(.Row) < CDbl(.RowSel) Then
                For i = CDbl(.Row) To CDbl(.RowSel)
                    .set_TextMatrix(i, clCredit, txtCredit.Text)
                Next
            ElseIf CDbl(.Row) > CDbl(.RowSel) Then
                For i = CDbl(.RowSel) To CDbl(.Row)
                    .set_TextMatrix(i, clCredit, txtCredit.Text)
                Next
            Else
                For i = 1 To CDbl(.Rows - 1)
                    .set_TextMatrix(i, clCredit, txtCredit.Text)
                Next
            End If
        End With
    End Sub

    Private Sub flxCredit_BeforeEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxCredit.BeforeEdit
        ' Only the credit column can be edited; an edit in any other column is cancelled before
        ' its editor opens.
        If e.Col <> clCredit Then
            e.Cancel = True
        End If
    End Sub

    Private Sub flxCredit_KeyDownEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles flxCredit.KeyDownEdit
        Dim KeyAscii As Integer
        ' The value PrgKeyPress leaves in KeyAscii is not copied back to e here, so this handler
        ' does not change or block the key the way KeyPressEdit does.
        KeyAscii = AscW(CStr(e.KeyCode))
        PrgKeyPress(KeyAscii, KeyMode.Number)
    End Sub

    Private Sub flxCredit_KeyPressEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles flxCredit.KeyPressEdit
        Dim KeyAscii As Short = AscW(e.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Number)
        e.KeyChar = ChrW(KeyAscii)
        ' PrgKeyPress sets KeyAscii to 0 for a key it rejects, so the event is marked handled and
        ' the character never reaches the editor. The text boxes below use the same pattern; the
        ' credit inputs use KeyMode.Number and the code boxes use KeyMode.Numeric.
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmPersonCredit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CFP(Me)
        ' Only detail classes with classType 2, 5, 8 or 11 are offered. The first row becomes the
        ' default selection and is copied into txtDetailClass. If the table is empty, the box
        ' stays blank and Save stops at its class check.
        RSDetailClass = SelectX("Select ClassCode as Code , ClassDesc as Name from A_DetailClass where  classType in ( 2 , 5 ,8 , 11 ) ", Nothing, "", True, 0, 200, False, False, 3600)
        If RSDetailClass.Rows.Count > 0 Then
            cmbDetailClass.DataSource = RSDetailClass
            cmbDetailClass.SelectedValue = RSDetailClass.Rows(0).Item("Code")
            txtDetailClass.Text = cmbDetailClass.SelectedValue
        End If
        rsGoodGroup = SelectX("Select GCode as Code , GName as Name from GoodGroup ", Nothing, "", True, 0, 200, False, False, 3600)

        If rsGoodGroup.Rows.Count > 0 Then
            cmbGoodGroup.DataSource = rsGoodGroup
            cmbGoodGroup.SelectedValue = rsGoodGroup.Rows(0).Item("Code")
            txtGoodGroup.Text = cmbGoodGroup.SelectedValue
        End If

        cmbDetailClass_Click(cmbDetailClass, New System.EventArgs())
        ' The key column is hidden but keeps its values, which PostData reads.
        flxCredit.set_ColHidden(clidFDG, True)
    End Sub

    Private Sub frmPersonCredit_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        rsGoodGroup = Nothing
        RSDetailClass = Nothing
    End Sub

    Private Sub txtCredit_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCredit.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Number)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtDetailAccCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtDetailAccCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            ' F2 passes the code and description boxes to Dsc_Srch.DscSrch with the detail-account
            ' search code.
            Case System.Windows.Forms.Keys.F2
                Dsc_Srch.DscSrch(enmSearchCode.scDetailAcc, txtDetailAccCode, txtDetailAccDesc, CallTypeEnum.DLL, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End Select
    End Sub

    Private Sub txtDetailAccCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDetailAccCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Numeric)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtDetailClass_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDetailClass.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Numeric)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtDetailClass_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtDetailClass.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        cmbDetailClass.SelectedValue = CInt(Val(txtDetailClass.Text)) ' the class code is an int: Mono's combo matches the value by its type
        ' A code with no matching item leaves SelectedIndex at -1. The box is then cleared, so an
        ' unknown class cannot reach LoadData's filter or pass Save's check.
        If cmbDetailClass.SelectedIndex = -1 Then
            txtDetailClass.Text = ""
        Else
        End If
    End Sub

    Private Sub txtDetailGroup_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDetailGroup.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Numeric)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtGoodCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGoodCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
                ' Same F2 lookup as the detail account, but with the good search code and the good
                ' code and name boxes.
                Call Dsc_Srch.DscSrch(enmSearchCode.scGood, txtGoodCode, txtGoodName, CallTypeEnum.DLL, "", 0, 0, 0, DevTools.DataLoadType.Common)
        End Select
    End Sub

    Private Sub txtGoodCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGoodCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Numeric)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtGoodGroup_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGoodGroup.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, KeyMode.Numeric)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Public Sub PostData()
        ' Runtime errors, a non-numeric credit and a negative ExecuteX result all jump to L1,
        ' where the error is reported and the open transaction is rolled back.
        On Error GoTo L1
        Dim cmdExecID As Short = 1
        Dim i As Integer
        Dim sSql As String
        Me.Cursor = Cursors.WaitCursor

        Dim Trans As System.Data.SqlClient.SqlTransaction = MyCn.BeginTransaction()
        Dim TransStarted As Boolean = True

        With flxCredit
            For i = 1 To .Rows - 1
                ' A blank credit is written back to the grid as "0", so that row takes the delete
                ' branch.
                If Trim(.get_TextMatrix(i, clCredit)) = "" Then
                    .set_TextMatrix(i, clCredit, "0")
                End If
                If Not IsNumeric(Trim(.get_TextMatrix(i, clCredit))) Then GoTo L1

                ' The match is on the exact trimmed text. "0" deletes the row, but "00" or "0.0"
                ' goes to Case Else and is stored as zero days.
                Select Case Trim(.get_TextMatrix(i, clCredit))
                    Case "0"

                        sSql = " Delete from Inv_GoodPersonCredit Where IdFDG = " & Trim(.get_TextMatrix(i, clidFDG))

                        If ExecuteX(sSql, False, 200, False, True, cmdExecID + 1, Trans) < 0 Then GoTo L1
                        Continue For


                    Case Else
                        ' An insert adds a new row for the year, account and good. An update finds
                        ' the row by year, detail account and good code, not by the grid's key
                        ' column. Quotes in the good code are doubled in both statements.
                        If Trim(.get_TextMatrix(i, clidFDG)) = "0" Then

                            sSql = " Insert Into Inv_GoodPersonCredit ( FinancYear , DetailAccCode , GoodCode , CreditDays ) "
                            sSql = sSql & " Values( '" & Trim(objYear.Financyear) & "'," & Trim(.get_TextMatrix(i, clDetailAccCode)) & ",'" & Replace(Trim(.get_TextMatrix(i, clGoodCode)), "'", "''") & "'," & Trim(.get_TextMatrix(i, clCredit)) & " )"

                        Else

                            sSql = " Update Inv_GoodPersonCredit Set CreditDays  = " & Trim(.get_TextMatrix(i, clCredit))
                            sSql = sSql & " Where  FinancYear = '" & Trim(objYear.Financyear) & "' " & " And DetailAccCode =" & Trim(.get_TextMatrix(i, clDetailAccCode)) & _
                                          "    And GoodCode = '" & Replace(Trim(.get_TextMatrix(i, clGoodCode)), "'", "''") & "'"
                        End If
                        If ExecuteX(sSql, False, 200, False, True, cmdExecID + 1, Trans) < 0 Then GoTo L1
                End Select
            Next
        End With
        ' The flag is cleared before Commit, so an error raised after this point does not attempt
        ' a rollback of a committed transaction.
        TransStarted = False
        Trans.Commit()
        MsgBox("عمليات انجام شد")
        ' The reload gives newly inserted rows their stored keys. Without it, a second save would
        ' insert those rows again.
        LoadData()
        Me.Cursor = Cursors.Default
        Exit Sub
L1:
        ' The error is checked in this order: first CheckAdoErr, then CheckVBErr, and only when
        ' neither reports anything is a generic message pushed. DevTools.QueryErrors runs in every
        ' case.
        Dim HasVBorAdoError As Boolean = CheckAdoErr(Err, cmdExecID, False)
        If HasVBorAdoError = False Then
            If CheckVBErr(cmdExecID) = False Then
                PushErr("CmdSave: Unknown Error! ", cmdExecID)
            End If
        End If
        If TransStarted Then
            TransStarted = True
            Trans.Rollback()
        End If
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub LoadData()
        Me.Cursor = Cursors.WaitCursor
        Dim rs As DataTable
        Dim Cnt As Integer

        ' A blank filter is sent as the keyword Default so the procedure applies its own default.
        ' For example, class "3", blank group and account, and good A'1 give:
        ' Inv_spGoodPersonCreditBase '<year>','3' , Default , Default , 'A''1'.
        rs = SelectX("Inv_spGoodPersonCreditBase '" & Trim(objYear.Financyear) & "'," & _
            IIf(Trim(txtDetailClass.Text) <> "", "'" & Replace(Trim(txtDetailClass.Text), "'", "''") & "'", "Default") + " , " & _
            IIf(Trim(txtGoodGroup.Text) <> "", "'" & Replace(Trim(txtGoodGroup.Text), "'", "''") & "'", "Default") + " , " & _
            IIf(Trim(txtDetailAccCode.Text) <> "", "'" & Replace(Trim(txtDetailAccCode.Text), "'", "''") & "'", "Default") + " , " & _
            IIf(Trim(txtGoodCode.Text) <> "", "'" & Replace(Trim(txtGoodCode.Text), "'", "''") & "'", "Default"), Nothing, "", True, 0, 200, False, False, 3600)


        Cnt = 0
        With flxCredit
            ' With no result rows the grid is left unchanged; after CmdRet this means only the
            ' header remains.
            If rs.Rows.Count = 0 Then
                MsgBox(".در محدوده مورد نظر اطلاعاتي وجود ندارد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' One extra row for the header, since data rows start at index 1. Redrawing is turned
            ' off while the rows are filled.
            .Rows = rs.Rows.Count + 1
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
            For Each r As DataRow In rs.Rows
                Cnt = Cnt + 1
                .set_TextMatrix(Cnt, clRowId, Cnt)
                .set_TextMatrix(Cnt, clDetailAccCode, Trim(r("DetailAccCode")))
                .set_TextMatrix(Cnt, clDetailAccDesc, Trim(r("DetailAccDesc")))
                .set_TextMatrix(Cnt, clGoodCode, Trim(r("GoodCode")))
                .set_TextMatrix(Cnt, clGoodName, Trim(r("GoodName")))
                .set_TextMatrix(Cnt, clidFDG, Trim(r("idFDG")))
                ' A stored value of 0 shows the current txtCredit text instead, so saving
                ' unchanged rows writes that value. If txtCredit is blank, the cell becomes "0" in
                ' PostData and the row is deleted.
                .set_TextMatrix(Cnt, clCredit, IIf(r("CreditDays") = 0, Trim(txtCredit.Text), r("CreditDays")))
            Next
            .Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        End With
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtGoodGroup_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtGoodGroup.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        ' Unlike the detail class, the good-group text is matched as a string without conversion.
        cmbGoodGroup.SelectedValue = txtGoodGroup.Text
        If cmbGoodGroup.SelectedIndex = -1 Then
            txtGoodGroup.Text = ""
        End If
        eventArgs.Cancel = Cancel

    End Sub

    Private Sub cmbGoodGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGoodGroup.TextChanged
        ' The selected combo value is copied into the text box. For the detail class, validation
        ' then runs again so an unmatched value clears the box.
        txtGoodGroup.Text = cmbGoodGroup.SelectedValue
    End Sub

    Private Sub cmbDetailClass_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDetailClass.TextChanged
        txtDetailClass.Text = cmbDetailClass.SelectedValue
        txtDetailClass_Validating(txtDetailClass, New System.ComponentModel.CancelEventArgs(False))
    End Sub

    Private Sub CmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRet.Click
        ' Confirmation is asked only when the grid has data rows; answering No keeps the current
        ' grid and its edits.
        If flxCredit.Rows > 1 Then
            If MsgBox("آيا مطمئن هستيد؟", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.MsgBoxRight) <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If
        flxCredit.Rows = 1
        LoadData()

    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Both filters must be filled before saving; the empty box gets the focus.
        If Trim(txtDetailClass.Text) = "" Then
            MsgBox("كد طبقه تفصيل را وارد نماييد")
            txtDetailClass.Focus()
            Exit Sub
        End If
        If Trim(txtGoodGroup.Text) = "" Then
            MsgBox("كد طبقه كالا را وارد نماييد")
            txtGoodGroup.Focus()
            Exit Sub
        End If

        PostData()

    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
