' Maintains a grid that maps names to account codes within a selected group. Load fills the group
' combo, selects the first group and loads that group's rows into the grid, and leaving the combo
' reloads them. Entering a code in column 2 checks it against A_AstAccIdent, fills column 3 and,
' if column 4 is empty, defaults column 4. OK saves every row inside one transaction, updating a
' name's row when it already exists for the group and inserting it otherwise.
Option Strict Off
Option Explicit On
Imports JMPUB
Friend Class frmDsalaryAcc1
    Inherits DevExpress.XtraEditors.XtraForm
    Private Sub ComCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim TrnP As System.Data.SqlClient.SqlTransaction
        Dim I As Integer
        Dim sql As String
        Dim DtL As DataTable
        ' All rows share this transaction, so one failed statement undoes every row saved before
        ' it.
        TrnP = MyCn.BeginTransaction

        ' Row 0 is the header, so data rows start at 1.
        For I = 1 To fgList.Rows - 1
            ' The existence check filters on the combo's group, while the update filters on the
            ' row's hidden column 6.
            DtL = UseX("P_dsalaryacc1", "fname='" & Replace(fgList.TextMatrix(I, 5), "'", "''") & "' and astgroupcode=" & group.SelectedValue, TrnP, "", 0, 200, False, 3600)
            If DtL.Rows.Count > 0 Then
                ' An empty column 2 stores null; any other value is placed unquoted, as a number.
                sql = "Update p_DSalaryAcc1 set Ast = " & IIf(fgList.TextMatrix(I, 2) = "", "null", fgList.TextMatrix(I, 2)) & ",DescR= '" & Replace(fgList.TextMatrix(I, 4), "'", "''") & "'" & "Where FName='" & Replace(fgList.TextMatrix(I, 5), "'", "''") & "' and AstGroupCode='" & fgList.TextMatrix(I, 6) & "'"
                ' A negative result from ExecuteX counts as failure and jumps to the rollback.
                If ExecuteX(sql, False, 200, False, True, 0, TrnP) < 0 Then GoTo Exit_Renamed

            Else
                ' FNamef is taken from column 1 and is written only on insert.
                sql = "insert p_DSalaryAcc1(FName,Ast,DescR,AstGroupcode,FNamef)values('" & Replace(fgList.TextMatrix(I, 5), "'", "''") & "'," & IIf(fgList.TextMatrix(I, 2) = "", "null", fgList.TextMatrix(I, 2)) & ",'" & Replace(fgList.TextMatrix(I, 4), "'", "''") & "'," & fgList.TextMatrix(I, 6) & ",'" & Replace(fgList.TextMatrix(I, 1), "'", "''") & "')"
                If ExecuteX(sql, False, 200, False, True, 0, TrnP) < 0 Then GoTo Exit_Renamed

            End If

        Next I

        TrnP.Commit()
        Message.Msg("ثبت انجام شد", MsgBoxStyle.OkOnly)
        Exit Sub
Exit_Renamed:
        TrnP.Rollback()
        Message.Msg("ثبت انجام نشد", MsgBoxStyle.OkOnly)
    End Sub

    Private Sub fgList_AfterEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        If eventArgs.Col = 2 Then
            ' Empty or non-numeric input clears the cell, so "12a" becomes "".
            If fgList.TextMatrix(eventArgs.Row, 2) = "" Or Not IsNumeric(fgList.TextMatrix(eventArgs.Row, 2)) Then
                fgList.TextMatrix(eventArgs.Row, 2) = ""
                Exit Sub
            Else
                Dim DtL As DataTable = UseX("A_AstAccIdent", "AstAccCode = " & fgList.TextMatrix(eventArgs.Row, 2), Nothing, "", 0, 200, False, 3600)
                ' A code missing from A_AstAccIdent is cleared as well.
                If DtL.Rows.Count = 0 Then
                    fgList.TextMatrix(eventArgs.Row, 2) = ""
                    Exit Sub
                Else
                    fgList.TextMatrix(eventArgs.Row, 3) = DtL.Rows(0).Item("AstAccDesc")

                    If fgList.TextMatrix(eventArgs.Row, 4) = "" Then fgList.TextMatrix(eventArgs.Row, 4) = DtL.Rows(0).Item("AstAccDesc")
                End If
            End If

        End If
    End Sub

    Private Sub fgList_StartEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.StartEdit
        ' Columns 1, 3 and 5 are read-only.
        If fgList.Col = 1 Or fgList.Col = 3 Or fgList.Col = 5 Then e.Cancel = True
    End Sub

    Private Sub frmDsalaryAcc1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Errors from CFP are ignored; errors later in the load are shown in a message.
        On Error Resume Next
        CFP(Me)
        On Error GoTo Load_Err
        Dim DtL As DataTable = UseX("P_CostAstGroup", "", Nothing, "", 0, 200, False, 3600)
        group.DataSource = DtL
        ' An empty group table raises an error here, which Load_Err reports.
        group.SelectedValue = DtL.Rows(0).Item("AstGroupCode")
        ReportFGOLE("P_vwDSalaryAcc1", fgList, "astgroupcode=" & group.SelectedValue, False, True, False, -1, 1, Nothing, "")
        ' The group code stays hidden but is still read on save.
        fgList.ColHidden(6) = True
        Exit Sub
Load_Err:
        Message.Msg(Err.Description, MsgBoxStyle.OkOnly)
    End Sub

    Private Sub group_Leave1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles group.Leave
        ' Reloads the grid for the selected group each time focus leaves the combo.
        ReportFGOLE("P_vwDSalaryAcc1", fgList, "astgroupcode=" & group.SelectedValue, False, True, False, -1, 1, Nothing, "")
    End Sub
End Class
