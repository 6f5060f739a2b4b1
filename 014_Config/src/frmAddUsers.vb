' Shows the Z_Users table in the fgList grid and writes the user's edits back to it. The grid is
' kept with one trailing row that already holds the next user code, so a new user is added by
' typing into it. Editing a row or pressing Delete sets the hidden found column. Save first
' deletes hidden rows, then inserts or updates the remaining rows, and reloads the grid. Without
' chkAllUsers, save only touches flagged rows. Passwords are decoded by the load query, masked on
' screen and re-encoded on save.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports System.Windows.Forms


Partial Friend Class frmAddUsers
	Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Grid column indexes; parts of the code use the literals 1 to 6 for the same columns.
    ''' </summary>
    Const colRowId As Short = 0
    Const colUserCode As Short = 1
    Const colUserName As Short = 2
    Const colUserID As Short = 3
    Const colPassword As Short = 4
    Const coldeveloperFlag As Short = 5
    Const colDied As Short = 6
    Const colkosdesc As Short = 7
    Const colFound As Short = 8

    Private Sub ChkDevelop_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkDevelop.CheckStateChanged

        Dim dt As DataTable
        Dim Rows As Short
        Dim i As Integer
        Dim LastUserCode As Integer

        ' The unfiltered load comes first so the highest code is taken over every user, including
        ' rows the Died filter hides. Example: codes 1, 4 and 7, with 7 died, still give 8 for the
        ' new row. An empty table leaves 1, so the new row gets 2.
        JMPUB.Tools.ReportFGOLE("(Select  UserCode, UserName, dbo.EncodeDecode(Password,1) As Password, UserID, DeveloperFlag, Died, kos, number, ReaderAll, iLandPwd, EMail, PersonelCode, OTP, EXPOTP ,Case When isnull(kos,0) = 0 then 'نامشخص' when isnull(kos,0) = 1 then 'صدور' when  isnull(kos,0) = 2 then 'انتخاب و صدور' end as kosdesc,0 as found from Z_Users ) T ", fgList)

        Rows = (fgList.Rows - 1)

        LastUserCode = 1
        For i = 1 To Rows
            If LastUserCode < fgList.ValueMatrix(i, 1) Then
                LastUserCode = fgList.TextMatrix(i, 1)
            End If
        Next

        ' When checked, only rows with Died = 0 are reloaded into the grid.
        If ChkDevelop.CheckState = System.Windows.Forms.CheckState.Checked Then
            JMPUB.Tools.ReportFGOLE("(Select  UserCode, UserName, dbo.EncodeDecode(Password,1) As Password, UserID, DeveloperFlag, Died, kos, number, ReaderAll, iLandPwd, EMail, PersonelCode, OTP, EXPOTP ,Case When isnull(kos,0) = 0 then 'نامشخص' when isnull(kos,0) = 1 then 'صدور' when  isnull(kos,0) = 2 then 'انتخاب و صدور' end as kosdesc,0 as found from Z_Users ) T ", fgList, "Died=" & 0, False, True, False)
        Else
            JMPUB.Tools.ReportFGOLE("(Select  UserCode, UserName, dbo.EncodeDecode(Password,1) As Password, UserID, DeveloperFlag, Died, kos, number, ReaderAll, iLandPwd, EMail, PersonelCode, OTP, EXPOTP ,Case When isnull(kos,0) = 0 then 'نامشخص' when isnull(kos,0) = 1 then 'صدور' when  isnull(kos,0) = 2 then 'انتخاب و صدور' end as kosdesc,0 as found from Z_Users ) T ", fgList, , False, True, False)
        End If

        ' Appends the trailing blank row that holds the next free code.
        fgList.Rows = fgList.Rows + 1
        fgList.TextMatrix(fgList.Rows - 1, 1) = LastUserCode + 1

        ' The reload makes every row visible again, so earlier Delete marks are dropped.
        For i = 1 To fgList.Rows - 1
            fgList.RowHidden(i) = False
        Next

    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
        Me.Close()

    End Sub

    Private Function SqlText(ByVal Value As String) As String
        ' Doubles single quotes so the value can sit inside a quoted SQL literal.
        Return Replace(Value, "'", "''")
    End Function

    Private Function SqlNumber(ByVal Value As String) As String
        ' CLng raises an error on non-numeric text. Inside cmdSave that error goes to LabelError.
        Return CLng(Value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdSave.Click


        Dim SQlStr As String
        Dim ExistUser As Boolean
        Dim Dt1 As DataTable
        Dim i As Integer
        Dim SQLStatus As Integer

        Dim TitleCol As String
        Dim ErrorPos As Integer
        Dim Dt As DataTable

        Dim MyTr As SqlTransaction

        Dim Status As Integer
        ' Any runtime error here, including a failed SqlNumber conversion, jumps to the rollback
        ' handler.
        On Error GoTo LabelError

        ' The buttons are disabled while saving and re-enabled on both the success path and the
        ' error path.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        cmdSave.Enabled = False
        cmdExit.Enabled = False

        For i = 1 To fgList.Rows - 1
            ' Hidden rows are the ones marked by fgList_KeyDown. Each delete runs in its own
            ' transaction and commits at once, so earlier deletes stay if a later row fails.
            If fgList.RowHidden(i) And (chkAllUsers.Checked Or fgList(i, colFound)) Then

                SQlStr = "delete from Z_Users where usercode=" & SqlNumber(fgList.TextMatrix(i, 1))
                MyTr = JMPUB.Pub1.MyCn.BeginTransaction
                Status = JMPUB.SQLLib.ExecuteX(SQlStr, False, 200, , True, , MyTr)

                ' A negative status from ExecuteX counts as failure.
                If Status < 0 Then
                    TitleCol = fgList.TextMatrix(i, 2)
                    ErrorPos = 3
                    GoTo LabelError
                End If
                MyTr.Commit()
            End If

        Next
        For i = 1 To fgList.Rows - 1
            If chkAllUsers.Checked Or fgList(i, colFound) Then

                ' Skips rows whose name and user ID are both empty, such as the trailing row that
                ' holds only a code. It also skips hidden rows, which the first pass already
                ' deleted.
                If (fgList.TextMatrix(i, 2) = Nothing And fgList.TextMatrix(i, 3) = Nothing) Or fgList.RowHidden(i) = True Then
                Else
                    ' The existence lookup runs on the same transaction as the write that follows.
                    MyTr = JMPUB.Pub1.MyCn.BeginTransaction
                    Dt1 = JMPUB.SQLLib.UseX("Z_Users", "usercode=" & SqlNumber(fgList.TextMatrix(i, 1)), MyTr)
                    If Dt1.Rows.Count = 0 Then
                        ExistUser = False
                    Else
                        ExistUser = True
                    End If
                    Dim VStatus As Integer
                    ' Turns the description label back into kos. The kos 0 label contains the
                    ' first substring, giving 0; the kos 2 label contains the second, giving 2;
                    ' anything else gives 1.
                    VStatus = IIf(fgList.TextMatrix(i, colkosdesc).Contains("مشخص"), 0, IIf(fgList.TextMatrix(i, colkosdesc).Contains("انتخاب"), 2, 1))
                    If ExistUser Then
                        ' Checkbox states of columns 5 and 6 become 1 or 0. The password goes back
                        ' through dbo.EncodeDecode with mode 0, while the load query uses mode 1.
                        SQlStr = "update Z_Users set userName='" & SqlText(fgList.TextMatrix(i, 2)) & "',UserId='" & SqlText(fgList.TextMatrix(i, 3)) & "',Password = dbo.EncodeDecode('" & SqlText(fgList.TextMatrix(i, 4)) & "',0),DeveloperFlag=" & IIf(fgList.Cell(CellPropertySettings.flexcpChecked, i, 5) = CheckEnum.Checked, 1, 0) & ",Died=" & IIf(fgList.Cell(CellPropertySettings.flexcpChecked, i, 6) = CheckEnum.Checked, 1, 0) & " ,kos ='" & VStatus & "'  Where usercode = " & SqlNumber(fgList.TextMatrix(i, 1))

                    Else
                        SQlStr = "insert Z_Users(usercode,userName,UserId,Password,DeveloperFlag,Died,kos) valueS (" & SqlNumber(fgList.TextMatrix(i, 1)) & ",'" & SqlText(fgList.TextMatrix(i, 2)) & "','" & SqlText(fgList.TextMatrix(i, 3)) & "',dbo.EncodeDecode('" & SqlText(fgList.TextMatrix(i, 4)) & "',0) ," & IIf(fgList.Cell(CellPropertySettings.flexcpChecked, i, 5) = CheckEnum.Checked, 1, 0) & "," & IIf(fgList.Cell(CellPropertySettings.flexcpChecked, i, 6) = CheckEnum.Checked, 1, 0) & "," & VStatus & ")"
                    End If
                    Status = JMPUB.SQLLib.ExecuteX(SQlStr, , 200, , True, , MyTr)

                    If Status < 0 Then
                        TitleCol = fgList.TextMatrix(i, 2)
                        ErrorPos = colkosdesc
                        GoTo LabelError
                    End If
                    MyTr.Commit()
                End If
            End If
        Next

        JMPUB.Message.Msg("ثبت شد")
        ' Reloads through the filter handler so the grid matches the database and every found flag
        ' comes back as 0.
        ChkDevelop_CheckStateChanged(ChkDevelop, New System.EventArgs())
        If fgList.TextMatrix(fgList.Rows - 1, 2) <> Nothing Or fgList.TextMatrix(fgList.Rows - 1, 3) <> Nothing Then

            fgList.Rows = fgList.Rows + 1
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
        cmdSave.Enabled = True
        cmdExit.Enabled = True
        Exit Sub

LabelError:
        ' Rolls back only when a transaction was started, then restores the cursor and buttons so
        ' the form can be used again.
        If Not (MyTr Is Nothing) Then MyTr.Rollback()
        DevTools.QueryErrors(False)


        Me.Cursor = System.Windows.Forms.Cursors.Default
        cmdSave.Enabled = True
        cmdExit.Enabled = True

        Exit Sub
    End Sub

    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit

        ' Marks the row so cmdSave includes it when chkAllUsers is unchecked.
        fgList(e.Row, colFound) = True
        ' Once a name is entered on the last row, a new row is added with the previous code plus
        ' one, e.g. 12 gives 13.
        If fgList.Row = fgList.Rows - 1 And fgList.TextMatrix(fgList.Row, colUserName) <> Nothing Then
            fgList.Rows = fgList.Rows + 1
            fgList.TextMatrix(fgList.Rows - 1, colUserCode) = CDbl(fgList.TextMatrix(fgList.Rows - 2, 1)) + 1
        End If


    End Sub
    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit


    End Sub
    Private Sub fgList_BeforeRowColChange(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.BeforeRowColChange

    End Sub
    Private Sub fgList_KeyDown(ByVal sender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown

        ' Delete and Backspace mark the row for deletion instead of removing it; the actual delete
        ' happens in cmdSave.
        If eventArgs.KeyCode = Windows.Forms.Keys.Delete Or eventArgs.KeyCode = Windows.Forms.Keys.Back Then
            ' Row 0 is the header.
            If fgList.Row = 0 Then Exit Sub
            If fgList.TextMatrix(fgList.Row, colUserName) <> Nothing Or fgList.TextMatrix(fgList.Row, 3) <> Nothing Then

                fgList(fgList.Row, colFound) = True
                fgList.RowHidden(fgList.Row) = True

                ' Moves the selection off the now hidden row.
                fgList.Row = fgList.Row - 1
                fgList.Focus()

                ' Keeps a trailing row with a code ready after the hide.
                If fgList.TextMatrix(fgList.Rows - 1, colUserName) <> Nothing Or fgList.TextMatrix(fgList.Rows - 1, 3) <> Nothing Then
                    fgList.Rows = fgList.Rows + 1
                    fgList.TextMatrix(fgList.Rows - 1, colUserCode) = CDbl(fgList.TextMatrix(fgList.Rows - 2, 1)) + 1
                End If

            End If
        End If
    End Sub
    Private Sub frmAddUsers_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim Dt As DataTable
        Dim SQLStatus As Integer

        JMPUB.Tools.CFP(Me)

        ' The first load is unfiltered, whatever the state of ChkDevelop.
        JMPUB.Tools.ReportFGOLE("(Select  UserCode, UserName, dbo.EncodeDecode(Password,1) As Password, UserID, DeveloperFlag, Died, kos, number, ReaderAll, iLandPwd, EMail, PersonelCode, OTP, EXPOTP ,Case When isnull(kos,0) = 0 then 'نامشخص' when isnull(kos,0) = 1 then 'صدور' when  isnull(kos,0) = 2 then 'انتخاب و صدور' end as kosdesc,0 as found from Z_Users ) T ", fgList)


        fgList.Rows = fgList.Rows + 1
        ' The next code is the last loaded row's code plus one. The filter handler, by contrast,
        ' scans every row for the maximum.
        fgList.TextMatrix(fgList.Rows - 1, 1) = fgList.ValueMatrix(fgList.Rows - 2, 1) + 1
        ' The found column is internal bookkeeping, so it is hidden.
        fgList.ColumnCollection(colFound).Visible = False


    End Sub

    Private Sub fgList_SetupEditor(sender As Object, e As RowColEventArgs) Handles fgList.SetupEditor
        Dim txt = TryCast(fgList.Editor, TextBox)
        If txt IsNot Nothing Then
            ' The mask is set or cleared on every edit rather than left at its previous value.
            If fgList.ColumnCollection(e.Col).Name = "Password" Then
                txt.PasswordChar = "*"c
            Else
                txt.PasswordChar = ControlChars.NullChar
            End If
        End If
    End Sub
    Private Sub fgList_OwnerDrawCell(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles fgList.OwnerDrawCell
        ' Fixed rows are skipped so the column caption is not masked.
        If e.Row >= fgList.FixedRows Then
            If fgList.ColumnCollection(e.Col).Name = "Password" Then
                ' Only the drawn text changes, e.g. "abc12" shows as "*****"; the cell value keeps
                ' the real password for saving.
                e.Text = New String("*"c, e.Text.Length)
            End If
        End If
    End Sub
    End Class
