' Edits the user-type list of one system in a grid and saves it to Z_UserType in one transaction.
' Load and leaving the system picker fill the grid from Z_vwUserType and append a blank row for
' new entries. Hidden column 3 holds 1 for rows already saved and 0 for new rows, and BeforeEdit
' uses it to lock saved codes. Delete only hides a row; the save deletes hidden rows and then
' updates or inserts the visible ones.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Data
Friend Class frmUserType
	Inherits DevExpress.XtraEditors.XtraForm
	
	
	''' <summary>
	''' Parsing as Long and reformatting puts only integer text into the SQL, so "007" becomes "7".
	''' Non-numeric text throws, which in cmdSave_Click falls to L1 and rolls back.
	''' </summary>
	Private Function CodeLiteral(ByVal text As String) As String
		Return Long.Parse(text, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
	End Function
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
		Me.Close()
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSave.Click
		On Error GoTo L1
		
		Dim s As String
		Dim i As Integer
        Dim Trans As SqlTransaction
        Dim DT As DataTable
        Dim ok As Boolean
		
        ' Every delete, lookup and upsert below runs on this transaction, so any failure undoes
        ' the whole save.
        Trans = JMPUB.Pub1.MyCn.BeginTransaction()
		
        ' Row 0 is the header. Deletes run before upserts, so a code that was hidden and
        ' re-entered in another row is removed and then inserted again.
        For i = 1 To fgList.Rows - 1
            If fgList.RowHidden(i) Then
                s = "delete from Z_UserType where syscode=" & DataSysID.SelectedValue & " and usertypecode=" & CodeLiteral(fgList.TextMatrix(i, 1))
                ' ExecuteX returning a negative value counts as failure.
                If JMPUB.SQLLib.ExecuteX(s, False, 200, False, True, 0, Trans) < 0 Then GoTo L1
            End If
        Next

        For i = 1 To fgList.Rows - 1
            ' This skips the blank trailing row and rows marked for deletion.
            If fgList.TextMatrix(i, 1) = "" Or fgList.RowHidden(i) Then GoTo n1

            DT = JMPUB.SQLLib.UseX("Z_UserType", "syscode=" & DataSysID.SelectedValue & " and usertypecode=" & CodeLiteral(fgList.TextMatrix(i, 1)), Trans, "", 0, 200, False, 3600)

            ' Whether the code already exists for this system decides between update and insert.
            If DT.Rows.Count = 0 Then
                ok = 0
            Else
                ok = 1
            End If
            If ok Then
                s = "update Z_UserType set usertypedesc='" & Replace(fgList.TextMatrix(i, 2), "'", "''") & "' where syscode=" & DataSysID.SelectedValue & " and usertypecode=" & CodeLiteral(fgList.TextMatrix(i, 1))
            Else
                s = "insert Z_UserType(syscode,usertypecode,usertypedesc)valueS(" & DataSysID.SelectedValue & "," & CodeLiteral(fgList.TextMatrix(i, 1)) & ",'" & Replace(fgList.TextMatrix(i, 2), "'", "''") & "')"
            End If
            If JMPUB.SQLLib.ExecuteX(s, False, 200, False, True, 0, Trans) < 0 Then GoTo L1
n1:
        Next i
        Trans.Commit()
        ' After commit, rows with a code are flagged 1, so their code column becomes read-only.
        For i = 1 To fgList.Rows - 1
            If fgList.TextMatrix(i, 1) <> "" And Not fgList.RowHidden(i) Then fgList.TextMatrix(i, 3) = 1
        Next
        JMPUB.Message.Msg("ثبت شد", MsgBoxStyle.OkOnly)
        ' This keeps one blank row at the end for the next entry.
        If fgList.TextMatrix(fgList.Rows - 1, 1) <> "" Then
            fgList.Rows = fgList.Rows + 1
            fgList.TextMatrix(fgList.Rows - 1, 3) = 0
        End If
        Exit Sub
L1:
        JMPUB.Message.Msg("ثبت نشد ", MsgBoxStyle.OkOnly)
        Trans.Rollback()

	End Sub

	
	''' <summary>
	''' Switching systems unhides all rows and reloads the grid, so pending Delete marks are
	''' dropped.
	''' </summary>
	Private Sub DataSysID_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataSysID.Leave
		Dim i As Integer
        For i = 1 To fgList.Rows - 1
            fgList.RowHidden(i) = False
        Next

        JMPUB.Tools.ReportFGOLE("Z_vwUserType", fgList, "syscode=" & DataSysID.SelectedValue, False, True, False, -1, 1, Nothing, "")

        fgList.Rows = fgList.Rows + 1
        fgList.TextMatrix(fgList.Rows - 1, 3) = 0
	End Sub
	
	Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
		If fgList.Row = fgList.Rows - 1 And fgList.TextMatrix(fgList.Row, 1) <> "" Then
			fgList.Rows = fgList.Rows + 1
            fgList.TextMatrix(fgList.Rows - 1, 3) = 0
		End If
	End Sub
	
	Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
		' On saved rows the description stays editable, but the code cannot change.
		If fgList.TextMatrix(e.Row, 1) <> "" And fgList.ValueMatrix(e.Row, 3) = 1 Then
			If e.Col = 1 Then e.Cancel = True
		End If
	End Sub
	
	Private Sub fgList_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.BeforeRowColChange
		Dim i As Integer
        For i = 1 To fgList.Rows - 1
            ' Leaving a row whose code matches another row's code is cancelled, which blocks
            ' duplicate codes before saving.
            If fgList.TextMatrix(e.OldRange.r1, 1) = fgList.TextMatrix(i, 1) And e.OldRange.r1 <> i Then
                e.Cancel = True
            End If
        Next
    End Sub

    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
        If fgList.TextMatrix(fgList.Row, 1) <> "" Then
            If e.KeyCode = Keys.Delete Then
                ' The row is only hidden here; the database delete happens on save. The selection
                ' then moves up one row.
                fgList.RowHidden(fgList.Row) = True
                fgList.Row = fgList.Row - 1
                fgList.Focus()
            End If
        End If
        If fgList.TextMatrix(fgList.Rows - 1, 1) <> "" Then
            fgList.Rows = fgList.Rows + 1
            fgList.TextMatrix(fgList.Rows - 1, 3) = 0
        End If
    End Sub

    Private Sub frmUserType_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        JMPUB.Tools.CFP(Me)

        fgList.ColHidden(3) = True

        Dim DT As DataTable
        DT = JMPUB.SQLLib.UseX("z_systems", "", Nothing, "", 0, 200, False, 3600)
        DataSysID.DataSource = DT
        ' The picker starts on system 1 so the grid loads with a selection.
        DataSysID.SelectedValue = CShort(1)

        JMPUB.Tools.ReportFGOLE("Z_vwUserType", fgList, "syscode=" & DataSysID.SelectedValue, False, True, False, -1, 1, Nothing, "")

        fgList.Rows = fgList.Rows + 1
        fgList.TextMatrix(fgList.Rows - 1, 3) = 0

    End Sub
End Class
