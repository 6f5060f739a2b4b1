''' <summary>
''' Lets the user view and maintain Z_Notify records for the system chosen in cmbSys, using the
''' flxNotify grid. LoadData fills the grid from a query filtered by that system and an optional
''' date range. Grid events and the New and Delete buttons tag each row in hidden column 6 with
''' EDIT, ADD or DELETE. PostData then walks the rows and issues matching DELETE, UPDATE or INSERT
''' statements inside one transaction, and reloads the grid afterwards. Hidden column 5 holds each
''' row's NId, and the save logic uses it to tell stored rows from new ones; Retrieve and Save both
''' do nothing while no system is selected.
''' </summary>
Friend Class frmNotify
    Inherits DevExpress.XtraEditors.XtraForm
    Private Const clDescription As Short = 3
    Private Const clTimeShow As Short = 2
    Private Const clFDate As Short = 0
    Private Const clTDate As Short = 1
    Private Const clsyscode As Short = 4
    Private Const clNId As Short = 5
    Private Const clFlag As Short = 6
    Dim RSType As DataTable

    ''' <summary>
    ''' Keeps txtSys showing the code of the selected system; txtType_Validating makes the same link
    ''' in the other direction.
    ''' </summary>
    Private Sub cmbType_TextChanged(sender As Object, e As EventArgs) Handles cmbSys.TextChanged
        txtSys.Text = cmbSys.SelectedValue
    End Sub
    Sub LoadData()
        'Refresh The Grid by the related data....

        Dim ErrNum As Short
        Dim Recoverable As Boolean
        Dim Sql As String
        Dim TempRecs As DataTable
        Dim i As Short
        Dim j As Integer
        Dim k As Integer
        Dim tsyscode As Short
        Dim DatesExits As Boolean

        On Error GoTo UnrecoverableError
        ErrNum = 1
        Me.Cursor = Cursors.WaitCursor

        If txtSys.Text = "" Then
            tsyscode = 0
        Else
            tsyscode = CShort(txtSys.Text)
        End If
        ' Rows are removed from the bottom up to row 1, so the header row 0 stays and each
        ' remaining index stays valid while removing.
        If flxNotify.Rows - 1 > 0 Then
            For i = flxNotify.Rows - 1 To 1 Step -1
                flxNotify.RemoveItem(i)
            Next
        End If

        Sql = "select * , 'NOEDIT' as Flag from Z_Notify"
        ' The date clause is added only when both date boxes give a value above 0, and then a
        ' record matches if its FDate or its TDate falls in the range. If either box gives 0,
        ' every record of the selected system is returned.
        Sql = Sql & " where (syscode =" & CStr(cmbSys.SelectedValue) & ")" & IIf(JMPUB.DateConvert.DtoN(TxtFdate.Text) > 0 And JMPUB.DateConvert.DtoN(TxtTdate.Text) > 0, " And (FDate between " & JMPUB.DateConvert.DtoN(TxtFdate.Text) & " And " & JMPUB.DateConvert.DtoN(TxtTdate.Text) & " Or TDate between " & JMPUB.DateConvert.DtoN(TxtFdate.Text) & " And " & JMPUB.DateConvert.DtoN(TxtTdate.Text) & ")", "")
        TempRecs = JMPUB.SQLLib.SelectX(Sql, Nothing, "", True, 0, 200, False, False, 3600)

        If TempRecs.Rows.Count > 0 Then
            With flxNotify
                ' Redrawing is switched off while the cells are filled and turned back on after
                ' the loop or in the error handler.
                .Redraw = 0
                ' One extra row is kept for the header; for example, 3 records give 4 rows, and
                ' the data goes into rows 1 to 3.
                .Rows = TempRecs.Rows.Count + 1
                CmdSave.Enabled = True
                j = 0
                k = 0
                DatesExits = False
                For Each tRow As DataRow In TempRecs.Rows
                    j = j + 1
                    .set_TextMatrix(j, 5, Trim(JMPUB.Tools.NullCheck(tRow.Item("NId"), "")))
                    .set_TextMatrix(j, 3, Trim(JMPUB.Tools.NullCheck(tRow.Item("Description"), "")))
                    .set_TextMatrix(j, 0, JMPUB.DateConvert.NtoD(JMPUB.Tools.NullCheck(tRow.Item("FDate"), "")))
                    .set_TextMatrix(j, 1, JMPUB.DateConvert.NtoD(JMPUB.Tools.NullCheck(tRow.Item("TDate"), "")))
                    .set_TextMatrix(j, 4, Trim(JMPUB.Tools.NullCheck(tRow.Item("syscode"), "")))
                    ' A null TimeShow is shown as 1000.
                    .set_TextMatrix(j, 2, Trim(JMPUB.Tools.NullCheck(tRow.Item("TimeShow"), 1000)))
                Next
                .Redraw = 1
            End With
        End If
        Me.Cursor = Cursors.Default
        Exit Sub
UnrecoverableError:
        If Not JMPUB.SQLLib.CheckAdoErr(Err, ErrNum, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(ErrNum) Then
                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrNum)
            End If
        End If
        If Recoverable = True Then
            Recoverable = False
        End If
        ' Redraw is restored here as well, so a failed load does not leave the grid frozen.
        flxNotify.Redraw = 1
        JMPUB.SQLLib.PushErr("CmdSave: Can't Complete The Operations!", ErrNum)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub
    Sub PostData()
        'Update or Append the Grid items in the data base
        On Error GoTo UnrecoverableError
        Dim ErrNum As Short, i As Integer, flg As Boolean, cmd As String
        Dim Trn As SqlClient.SqlTransaction

        ' flg stays True while the transaction is open, so the handler rolls back only if the
        ' error comes before the commit.
        Trn = JMPUB.Pub1.MyCn.BeginTransaction
        flg = True
        With flxNotify
            For i = 1 To (.Rows - 1)
                If flxNotify.get_TextMatrix(i, 6) = "NOEDIT" Then
                    GoTo nextrecord
                End If
                ' A row that was added and then deleted before saving has no NId and was never
                ' stored, so it is skipped.
                If flxNotify.get_TextMatrix(i, 6) = "DELETE" And flxNotify.get_TextMatrix(i, 5) = "" Then
                    GoTo nextrecord
                End If
                If flxNotify.get_TextMatrix(i, 6) = "DELETE" And flxNotify.get_TextMatrix(i, 5) <> "" Then
                    cmd = "DELETE From Z_Notify Where NId=" + .get_TextMatrix(i, 5)
                    JMPUB.SQLLib.ExecuteX(cmd, False, 200, False, True, 0, Trn)
                    GoTo nextrecord
                End If
                ' A flagged row with an NId is updated in place. A flagged row without one is
                ' inserted under the currently selected system code. Quotes in Description are
                ' doubled, and TimeShow goes through Val and CLng, so text that is not numeric is
                ' saved as 0.
                If flxNotify.get_TextMatrix(i, 6) = "EDIT" And flxNotify.get_TextMatrix(i, 5) <> "" Then
                    cmd = "UPDATE Z_Notify SET " & _
                        " Description='" & Replace(.get_TextMatrix(i, 3), "'", "''") & "',TimeShow= " & CStr(CLng(Val(.get_TextMatrix(i, 2)))) & ",FDate= " & JMPUB.DateConvert.DtoN(.get_TextMatrix(i, 0)) & ",TDate= " & JMPUB.DateConvert.DtoN(.get_TextMatrix(i, 1)) & _
                        " WHERE NId=" & .get_TextMatrix(i, 5)
                    JMPUB.SQLLib.ExecuteX(cmd, False, 200, False, True, 0, Trn)
                ElseIf (flxNotify.get_TextMatrix(i, 6) = "EDIT" Or flxNotify.get_TextMatrix(i, 6) = "ADD") And flxNotify.get_TextMatrix(i, 5) = "" Then
                    cmd = "INSERT Z_Notify( Description,TimeShow,FDate,TDate,syscode) Values('" & Replace(.get_TextMatrix(i, 3), "'", "''") & "', " & CStr(CLng(Val(.get_TextMatrix(i, 2)))) & " ," & JMPUB.DateConvert.DtoN(.get_TextMatrix(i, 0)) & ", " & JMPUB.DateConvert.DtoN(.get_TextMatrix(i, 1)) & ", " & cmbSys.SelectedValue.ToString & ")"
                    JMPUB.SQLLib.ExecuteX(cmd, False, 200, False, True, 0, Trn)
                Else

                End If
nextrecord:
            Next i
            ' The commit comes only after every row has been processed, so an error on any row
            ' rolls back the changes made for earlier rows.
            Trn.Commit()
            flg = False
            MsgBox(".اطلاعات ثبت گرديد", MsgBoxStyle.MsgBoxRight)
            ' Reloading picks up the NIds of newly inserted rows and clears the row flags.
            Call LoadData()
        End With
        Exit Sub
UnrecoverableError:
        If Not JMPUB.SQLLib.CheckAdoErr(Err, ErrNum, False) Then
            If Not JMPUB.SQLLib.CheckVBErr(ErrNum) Then
                JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", ErrNum)
            End If
        End If
        If flg Then
            Trn.Rollback()
            flg = False
        End If
        JMPUB.SQLLib.PushErr("CmdSave: Can't Complete The Operations!", ErrNum)
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub flxNotify_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxNotify.AfterEdit
        ' Any edited cell marks its row EDIT. On a new row this replaces ADD, which still leads to
        ' an INSERT because the row's NId is empty.
        flxNotify.set_TextMatrix(e.Row, 6, "EDIT")
    End Sub

    Private Sub flxTypeAccessGroup_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxNotify.BeforeEdit

    End Sub

    Private Sub frmNotify_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub
    ''' <summary>
    ''' Columns 4 to 6 hold syscode, NId and the row flag, so they are hidden from the user; cmbSys
    ''' is bound to the system list.
    ''' </summary>
    Private Sub frmTypeGroupAccess_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        Dim SQL As String
        JMPUB.Tools.CFP(Me)
        With flxNotify
            .set_ColHidden(5, True)
            .set_ColHidden(4, True)
            .set_ColHidden(6, True)
        End With
        SQL = "Select SysCode,SysDesc from z_systems"
        RSType = JMPUB.SQLLib.SelectX(SQL, Nothing, "", True, 0, 200, False, False, 3600)
        cmbSys.DataSource = RSType
    End Sub
    Private Sub txtType_KeyDown(eventSender As Object, eventArgs As KeyEventArgs)
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub txtType_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs)
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' When PrgKeyPress sets the key code to 0, the keystroke is marked handled so it never
        ' reaches the text box.
        JMPUB.Tools.PrgKeyPress(KeyAscii, JMPUB.mduRS.KeyMode.KmOnlyNumber)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtType_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs)
        Dim Cancel As Boolean = eventArgs.Cancel
        ' A typed code selects the matching system, and an empty box clears the selection.
        cmbSys.SelectedValue = txtSys.Text
        If txtSys.Text = "" Then
            cmbSys.SelectedIndex = -1
        End If
        eventArgs.Cancel = Cancel
    End Sub
    Private Sub CmdRet_Click(sender As Object, e As EventArgs) Handles CmdRet.Click
        ' Without a selected system there is nothing to filter on, so loading is skipped.
        If Trim(cmbSys.Text) = "" Then
            Exit Sub
        End If
        Call LoadData()
    End Sub

    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        If Trim(cmbSys.Text) = "" Then
            Exit Sub
        End If
        Call PostData()
    End Sub

    Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdNew_Click(sender As Object, e As EventArgs) Handles CmdNew.Click
        ' The new row gets an ADD flag and an empty NId, so saving inserts it.
        flxNotify.Rows = flxNotify.Rows + 1
        flxNotify.Row = flxNotify.Rows - 1
        flxNotify.set_TextMatrix(flxNotify.Row, 6, "ADD")
        flxNotify.Refresh()
    End Sub

    Private Sub CmdDel_Click(sender As Object, e As EventArgs) Handles CmdDel.Click
        ' The row is hidden, not removed, so PostData still finds it with its DELETE flag and NId.
        flxNotify.set_RowHidden((flxNotify.Row), True)
        flxNotify.set_TextMatrix(flxNotify.Row, 6, "DELETE")
    End Sub
End Class
