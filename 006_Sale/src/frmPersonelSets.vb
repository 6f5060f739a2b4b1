' Lets the user assign company personnel to a set chosen in dbcSets by typing person IDs into the
' vsfSetsPersonels grid, and remove them again. Load fills the set list, and Retrieve loads the
' set's members into the grid and appends one blank entry row. Only the ID column can be edited.
' After each edit LoadDesc fills the other columns from vwCompanyPersonels. An edit in the last
' row is saved at once by CmdWrite_Click, while edits in other rows are saved when the cursor
' leaves the row. StartEdit and AfterRowColChange share IsChanged, PrsID and PrsRow, so a replaced
' person is taken out of the set by LeaveSet.
Imports System.Windows.Forms
Imports JMPUB

Friend Class frmPersonelSets
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Grid column indexes used by LoadDesc and BeforeEdit; the other methods use the literals 1 to
    ''' 5 for the same columns.
    ''' </summary>
    Const ColPersonID As Short = 1
    Const ColLName As Short = 2
    Const ColPosition As Short = 3
    Const ColCredit As Short = 4
    Const ColDate As Short = 5

    ''' <summary>
    ''' Form-level scratch strings shared by the save paths: Str1 holds the ID of the row being
    ''' saved and Str5 the update statement.
    ''' </summary>
    Dim Str1, Str2, Str3, Str4, Str5 As String
    ''' <summary>
    ''' Set by StartEdit; cleared once a row's change has been saved or discarded.
    ''' </summary>
    Dim IsChanged As Boolean
    ''' <summary>
    ''' PrsID and PrsRow hold the ID and row index captured when an unsaved edit began; -1 means no
    ''' row has been edited yet.
    ''' </summary>
    Dim PrsID As String
    Dim PrsRow As Integer = -1
    Private Sub DBCombo1_Change()

    End Sub


    Private Sub DBCombo1_Click(ByRef Area As Short)

    End Sub

    Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
        Dim PrsID As String
        ' Empty or non-numeric IDs, such as the blank entry row, are skipped, so no update is sent
        ' for them.
        If vsfSetsPersonels.TextMatrix(vsfSetsPersonels.Row, 1) = "" Then Exit Sub
        If Not IsNumeric(vsfSetsPersonels.TextMatrix(vsfSetsPersonels.Row, 1)) Then Exit Sub
        Call JMPUB.SQLLib.ExecuteX("Update CompanyPersonels Set SetID = Null where PersonID = " & vsfSetsPersonels.TextMatrix(vsfSetsPersonels.Row, 1), False, 200, False, True, 0, Nothing)
        ' Reloads the grid so the removed person disappears and a fresh blank entry row is added.
        Call cmdRetreive_Click()
    End Sub

    Private Sub cmdRetreive_Click()
        ' Shares its query with CmdRetrieve_Click but has no empty-selection check; it is reached
        ' only after a delete.
        Call Tools.ReportFGOLE("vwCompanyPersonels", vsfSetsPersonels, " SetID = " & Str(CDbl(Me.dbcSets.SelectedValue)), False, True, False, -1, 1, Nothing, "")
        ' The extra row is the blank row where new IDs are typed.
        vsfSetsPersonels.Rows = vsfSetsPersonels.Rows + 1
    End Sub

    ''' <summary>
    ''' Saves the ID typed into the last grid row to the selected set.
    ''' </summary>
    Private Sub CmdWrite_Click()
        Dim IsNewRecord As Boolean
        'Agar bahye ha Zad shound bayad Str Hay khali por Shavad
        Str1 = vsfSetsPersonels.TextMatrix(vsfSetsPersonels.Rows - 1, 1)
        ' Clearing the row and IsChanged means a later row change will not try to save this row.
        If Not IsNumeric(Str1) Then
            MsgBox("كد رابط بايد يك مقدار عددي باشد")
            vsfSetsPersonels.TextMatrix(vsfSetsPersonels.Rows - 1, 1) = ""
            vsfSetsPersonels.TextMatrix(vsfSetsPersonels.Rows - 1, 2) = ""
            vsfSetsPersonels.TextMatrix(vsfSetsPersonels.Rows - 1, 3) = ""
            vsfSetsPersonels.TextMatrix(vsfSetsPersonels.Rows - 1, 4) = ""
            vsfSetsPersonels.TextMatrix(vsfSetsPersonels.Rows - 1, 5) = ""
            IsChanged = False
            Exit Sub
        End If
        If Str1 <> "" Then
            Str5 = "UpDate CompanyPersonels set SetID = " & Me.dbcSets.SelectedValue
            Str5 = Str5 & " where PersonId = " & Str1
            ' The blank row is added before the update, so the saved row stops being last; its
            ' later edits are then handled by AfterRowColChange.
            vsfSetsPersonels.Rows = vsfSetsPersonels.Rows + 1
            JMPUB.SQLLib.ExecuteX(Str5, False, 200, False, True, 0, Nothing)
            IsChanged = False
        End If
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub CmdRetrieve_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRetrieve.Click
        ' With no set chosen, nothing is loaded.
        If Me.dbcSets.Text = "" Then Exit Sub
        Call Tools.ReportFGOLE("vwCompanyPersonels", vsfSetsPersonels, " SetID = " & Str(CDbl(Me.dbcSets.SelectedValue)), False, True, False, -1, 1, Nothing, "")
        vsfSetsPersonels.Rows = vsfSetsPersonels.Rows + 1
    End Sub

    Private Sub frmPersonelSets_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call JMPUB.Tools.CFP(Me)
        Dim DT As DataTable
        ' The set ID read through dbcSets.SelectedValue elsewhere comes from this table.
        DT = JMPUB.SQLLib.UseX("S_CompanySets", "", Nothing, "", 0, 200, False, 3600)
        Me.dbcSets.DataSource = DT
    End Sub

    ''' <summary>
    ''' Handles only the ID column. Non-numeric text clears the row without a message. For input
    ''' 125, the form queries PersonID = 125: with no rows it shows a message and clears the row,
    ''' otherwise the first row fills name, position, credit and date.
    ''' </summary>
    Private Sub LoadDesc(ByRef tRow As Integer, ByRef tCol As Integer)
        Dim Dt As DataTable
        Dim Str1 As String
        If vsfSetsPersonels.TextMatrix(tRow, tCol) = "" Then Exit Sub
        Select Case tCol
            Case ColPersonID
                Str1 = vsfSetsPersonels.TextMatrix(tRow, tCol)
                If Not IsNumeric(Str1) Then
                    vsfSetsPersonels.TextMatrix(tRow, ColPersonID) = ""
                    vsfSetsPersonels.TextMatrix(tRow, ColLName) = ""
                    vsfSetsPersonels.TextMatrix(tRow, ColPosition) = ""
                    vsfSetsPersonels.TextMatrix(tRow, ColCredit) = ""
                    vsfSetsPersonels.TextMatrix(tRow, ColDate) = ""
                    Exit Sub
                End If
                Dt = JMPUB.SQLLib.UseX("vwCompanyPersonels", "PersonID = " & vsfSetsPersonels.TextMatrix(tRow, tCol), Nothing, "", 0, 200, False, 3600)
                If Dt.Rows.Count = 0 Then
                    MsgBox("كد غير معتبر")
                    vsfSetsPersonels.TextMatrix(tRow, ColPersonID) = ""
                    vsfSetsPersonels.TextMatrix(tRow, ColLName) = ""
                    vsfSetsPersonels.TextMatrix(tRow, ColPosition) = ""
                    vsfSetsPersonels.TextMatrix(tRow, ColCredit) = ""
                    vsfSetsPersonels.TextMatrix(tRow, ColDate) = ""
                    Dt.Dispose()
                    Exit Sub
                End If
                vsfSetsPersonels.TextMatrix(tRow, ColLName) = Dt.Rows(0).Item("LName")
                vsfSetsPersonels.TextMatrix(tRow, ColPosition) = Dt.Rows(0).Item("Position")
                vsfSetsPersonels.TextMatrix(tRow, ColCredit) = Dt.Rows(0).Item("CaseCredit")
                vsfSetsPersonels.TextMatrix(tRow, ColDate) = Dt.Rows(0).Item("Date")
        End Select
    End Sub

    Private Sub vsfSetsPersonels_AfterEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfSetsPersonels.AfterEdit
        ' The text is captured before LoadDesc because LoadDesc may clear the cell.
        Dim Typed As String = vsfSetsPersonels.TextMatrix(eventArgs.Row, eventArgs.Col)
        LoadDesc(eventArgs.Row, eventArgs.Col)
        If eventArgs.Row = vsfSetsPersonels.Rows - 1 Then
            ' A numeric ID that LoadDesc cleared was unknown and has already been reported there.
            If IsNumeric(Typed) And vsfSetsPersonels.TextMatrix(eventArgs.Row, ColPersonID) = "" Then
                IsChanged = False
                Exit Sub
            End If
            ' If the text was non-numeric or empty, LoadDesc leaves the ID cell empty and
            ' CmdWrite_Click shows the message.
            Call CmdWrite_Click()
        End If
    End Sub

    Private Sub vsfSetsPersonels_AfterRowColChange(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles vsfSetsPersonels.AfterRowColChange
        Str1 = vsfSetsPersonels.TextMatrix(eventArgs.OldRange.r1, 1)
        ' Applies only when the cursor moves to a different row, that row is not the entry row,
        ' and its ID is empty or non-numeric.
        If Not IsNumeric(Str1) And eventArgs.NewRange.r1 <> eventArgs.OldRange.r1 And eventArgs.OldRange.r1 <> vsfSetsPersonels.Rows - 1 Then
            MsgBox("كد رابط بايد يك مقدار عددي باشد")
            ' If the row held a numeric ID before its unsaved edit, that person no longer appears
            ' in the row, so they leave the set.
            If IsChanged And IsNumeric(PrsID) Then
                LeaveSet(PrsID)
            End If
            vsfSetsPersonels.TextMatrix(eventArgs.OldRange.r1, 1) = ""
            vsfSetsPersonels.TextMatrix(eventArgs.OldRange.r1, 2) = ""
            vsfSetsPersonels.TextMatrix(eventArgs.OldRange.r1, 3) = ""
            vsfSetsPersonels.TextMatrix(eventArgs.OldRange.r1, 4) = ""
            vsfSetsPersonels.TextMatrix(eventArgs.OldRange.r1, 5) = ""
            IsChanged = False
            Exit Sub
        End If

        ' Applies when a changed, non-entry row with a numeric ID is left for another row.
        If IsChanged And eventArgs.NewRange.r1 <> eventArgs.OldRange.r1 And Str1 <> "" And eventArgs.OldRange.r1 <> vsfSetsPersonels.Rows - 1 Then
            Str2 = vsfSetsPersonels.TextMatrix(eventArgs.OldRange.r1, 2)
            Str3 = vsfSetsPersonels.TextMatrix(eventArgs.OldRange.r1, 3)
            Str4 = vsfSetsPersonels.TextMatrix(eventArgs.OldRange.r1, 4)
            ' If the old ID equals the new one, only the SetID rewrite runs.
            If IsNumeric(PrsID) And PrsID <> Str1 Then
                LeaveSet(PrsID)
            End If
            Str5 = "UpDate CompanyPersonels set SetID = " & Me.dbcSets.SelectedValue
            Str5 = Str5 & " where PersonId = " & Str1
            JMPUB.SQLLib.ExecuteX(Str5, False, 200, False, True, 0, Nothing)
            IsChanged = False
        End If
    End Sub

    Private Sub vsfSetsPersonels_BeforeEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfSetsPersonels.BeforeEdit
        ' Other columns are filled only by LoadDesc.
        If eventArgs.Col <> ColPersonID Then eventArgs.Cancel = True
    End Sub

    Private Sub vsfSetsPersonels_Leave(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles vsfSetsPersonels.Leave
        ' Runs the row-change logic as if the cursor moved to cell (0,0), so leaving the grid
        ' saves the current row; when the current row is 0, the row numbers match and nothing
        ' happens.
        vsfSetsPersonels_AfterRowColChange(vsfSetsPersonels, New C1.Win.C1FlexGrid.RangeEventArgs(vsfSetsPersonels.GetCellRange(vsfSetsPersonels.Row, vsfSetsPersonels.Col), vsfSetsPersonels.GetCellRange(0, 0)))
    End Sub

    ''' <summary>
    ''' Takes the person out of his set.
    ''' </summary>
    Private Sub LeaveSet(ByVal PersonID As String)
        ' The parameterized command runs on Pub1.MyCn, which must already be open for
        ' ExecuteNonQuery; Val turns "42" into 42.
        Dim Cmd As New SqlClient.SqlCommand("Update CompanyPersonels Set SetID = Null where PersonID = @PersonID", Pub1.MyCn)
        Cmd.Parameters.AddWithValue("@PersonID", Val(PersonID))
        Cmd.ExecuteNonQuery()
    End Sub

    Private Sub vsfSetsPersonels_StartEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles vsfSetsPersonels.StartEdit
        ' Keeps the ID the row had before its first unsaved edit, so the person it replaces leaves
        ' the set.
        If Not IsChanged Or eventArgs.Row <> PrsRow Then
            ' Example: a row shows 10, the user types 20, then edits the same row again to 30
            ' before leaving it. PrsID stays 10, so on leaving, 10 leaves the set and 30 joins it.
            PrsID = vsfSetsPersonels.TextMatrix(eventArgs.Row, 1)
            PrsRow = eventArgs.Row
        End If
        IsChanged = True
    End Sub

End Class
