' Lets the user assign user types and users to a chosen system in a grid, then saves those
' assignments. Load fills the system list and the grid from Z_vwusersys, and attaches combo-box
' editors for user type (column 2, filtered by system) and user (column 4); changing the system
' reloads both. AfterEdit copies each combo's selected value into code columns 1 and 3, and
' BeforeRowColChange keeps the user from leaving an incomplete or duplicate row. Save replaces all
' of the system's rows inside one transaction.
Option Explicit On
Imports JMPUB
Imports C1.Win.C1FlexGrid.Classic
Imports C1.Win.C1FlexGrid
Imports DevExpress.XtraEditors
Friend Class frmUserSys
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub cmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdSave.Click
        Dim f1 As Boolean
        ' Any runtime error, including CLng failing on a blank or non-numeric cell, jumps to L1,
        ' which rolls the transaction back.
        On Error GoTo L1

        Dim t As SqlClient.SqlTransaction = MyCn.BeginTransaction

        ' Each pass runs the same query, so f1 ends True only when the grid has at least one row
        ' and the system already has stored rows.
        For I = 1 To fgList.Rows - 1
            Dim rec As DataTable = SQLLib.UseX("Z_Usersys", "syscode=" & DataSysID.SelectedValue, t)
            If rec.Rows.Count = 0 Then
                f1 = False
            Else
                f1 = True
            End If
        Next

        If f1 = True Then
            ' A negative result from ExecuteX counts as failure. The delete runs before the
            ' inserts, so saving replaces the system's whole set rather than merging with it.
            If SQLLib.ExecuteX("delete from Z_Usersys where syscode=" & DataSysID.SelectedValue, False, , , True, , t) < 0 Then
                GoTo L1
            End If
        End If

        For I = 1 To fgList.Rows - 1
            ' Rows with no type code are skipped, such as the trailing blank entry row.
            If fgList.TextMatrix(I, 1) = "" Then
                Continue For
            End If
            If SQLLib.ExecuteX("insert Z_Usersys(syscode,usertypecode,usercode)valueS(" & DataSysID.SelectedValue & "," & CLng(fgList.TextMatrix(I, 1)) & "," & CLng(fgList.TextMatrix(I, 3)) & ")", False, , , True, , t) < 0 Then
                GoTo L1
            End If
        Next

        t.Commit()

        Msg("ثبت شد")
        ' Reloads the grid from the view and re-adds the blank row for new entries.
        Tools.ReportFGOLE("Z_vwusersys", fgList, "syscode=" & DataSysID.SelectedValue, , True, False, -1, 1)
        fgList.Rows = fgList.Rows + 1

        Exit Sub
L1:
        Msg("ثبت نشد ")
        t.Rollback()

    End Sub

    Private Sub DataSysID_TextChanged(sender As Object, e As EventArgs) Handles DataSysID.TextChanged
        Dim OList As DataTable
        Dim pb As ComboBox
        ' The grid and the type editor are rebuilt because the available user types depend on the
        ' system.
        Tools.ReportFGOLE("Z_vwusersys", fgList, "syscode=" & DataSysID.SelectedValue, , True, False, -1, 1)
        fgList.Rows = fgList.Rows + 1

        OList = SQLLib.UseX("z_vwusertype", "syscode=" & DataSysID.SelectedValue)
        pb = New ComboBox
        pb.DisplayMember = "usertypedesc"
        pb.ValueMember = "usertypecode"
        pb.DataSource = OList
        fgList.ColumnCollection.Item(2).Editor = pb

    End Sub

    Private Sub fgList_AfterEdit(sender As Object, EventArgs As RowColEventArgs) Handles fgList.AfterEdit
        Dim pb As New System.Windows.Forms.ComboBox
        If EventArgs.Col = 2 Then
            pb = fgList.ColumnCollection.Item(2).Editor
            fgList.TextMatrix(EventArgs.Row, 1) = pb.SelectedValue
        End If

        If EventArgs.Col = 4 Then
            pb = fgList.ColumnCollection.Item(4).Editor
            fgList.TextMatrix(EventArgs.Row, 3) = pb.SelectedValue
        End If

        If EventArgs.Col = 1 Then
            ' Typing a code directly into column 1 or 3 mirrors it into the matching combo column.
            fgList.Item(EventArgs.Row, 2) = fgList.TextMatrix(EventArgs.Row, 1)
        End If
        If EventArgs.Col = 3 Then
            fgList.Item(EventArgs.Row, 4) = fgList.TextMatrix(EventArgs.Row, 3)
        End If

        ' Once the last row gets a type code, a new blank row is added below it.
        If fgList.Row = fgList.Rows - 1 And fgList.TextMatrix(fgList.Row, 1) <> "" Then
            fgList.Rows = fgList.Rows + 1
        End If
    End Sub

    Private Sub fgList_BeforeRowColChange(sender As Object, e As RangeEventArgs) Handles fgList.BeforeRowColChange
        If e.OldRange.IsValid = False Then Exit Sub
        If e.OldRange.r1 = e.NewRange.r1 Then Exit Sub
        ' Blocks moving off a row that lacks a type or user code. The exception is when the
        ' current row is the last one, for example the blank entry row.
        If fgList.Row <> fgList.Rows - 1 And (fgList.TextMatrix(e.OldRange.r1, 1) = "" Or fgList.TextMatrix(e.OldRange.r1, 3) = "") Then
            e.Cancel = True
        End If

        For i = 1 To fgList.Rows - 1
            ' Cancels the move if another row has the same type code and user code, so pairs stay
            ' unique.
            If fgList.TextMatrix(e.OldRange.r1, 1) = fgList.TextMatrix(i, 1) And fgList.TextMatrix(e.OldRange.r1, 3) = fgList.TextMatrix(i, 3) And e.OldRange.r1 <> i Then
                e.Cancel = True
            End If
        Next
    End Sub

    Private Sub fgList_KeyDown(sender As Object, e As KeyEventArgs) Handles fgList.KeyDown
        ' Delete only removes rows that have a type code, then moves the selection up one row.
        If fgList.TextMatrix(fgList.Row, 1) <> "" Then
            If e.KeyCode = Keys.Delete Then
                fgList.RemoveItem(fgList.Row)
                fgList.Row = fgList.Row - 1
                fgList.Focus()
            End If
        End If

    End Sub

    Private Sub frmUserSys_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        fgList.ColHidden(5) = True
        Dim Olist As DataTable = SQLLib.UseX("z_systems", "")

        DataSysID.DataSource = Olist
        ' Selects system code 1 by default before the grid is first loaded.
        DataSysID.SelectedValue = CShort(1)


        Tools.ReportFGOLE("Z_vwusersys", fgList, "syscode=" & DataSysID.SelectedValue, , True, False, -1, 1)
        fgList.Rows = fgList.Rows + 1

        'ComboBox
        Dim pb As ComboBox

        Olist = SQLLib.UseX("Z_vwusers", "")
        pb = New ComboBox
        pb.DisplayMember = "username"
        pb.ValueMember = "usercode"
        pb.DataSource = Olist
        fgList.ColumnCollection.Item(4).Editor = pb

        Olist = SQLLib.UseX("z_vwusertype", "syscode=" & DataSysID.SelectedValue)
        pb = New ComboBox
        pb.DisplayMember = "usertypedesc"
        pb.ValueMember = "usertypecode"
        pb.DataSource = Olist
        fgList.ColumnCollection.Item(2).Editor = pb


    End Sub
End Class
