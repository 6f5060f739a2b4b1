Imports System.Data.SqlClient
Imports Telerik.WinControls
Imports JMPUB
Imports JMPUB.Pub1
Friend Class frmDetailCodeChange
    ''' <summary>
    ''' Filled in Load and checked in Activated; Load runs before the first Activated, so the check
    ''' sees the loaded rights.
    ''' </summary>
    Dim UserAcR As typAccess
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        CmdOk.Enabled = False
        CmdExit.Enabled = False
        ' ExecuteX receives this transaction so the procedure runs inside it; the transaction is
        ' committed on success and rolled back under RunError.
        Dim my_Cn As SqlClient.SqlTransaction = MyCn.BeginTransaction()
        Dim Res As Integer
        ' Each code is trimmed and its single quotes are doubled so it stays one SQL literal; for
        ' example, an old code of A'1 is sent as 'A''1'.
        Dim sSQL = "dbo.CodeChange '" & Trim(Replace(txtOldGoodCode.Text, "'", "''")) & "' , '" & Trim(Replace(txtNewGoodCode.Text, "'", "''")) & "',1"

        Dim DB_Error As Boolean
        Res = SQLLib.ExecuteX(sSQL, False, 0, False, True, 0, my_Cn)
        ' Only a negative result counts as failure.
        If Res >= 0 Then
            my_Cn.Commit()
            Me.Cursor = Windows.Forms.Cursors.Default
            MsgBox("اتمام جايگزيني", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)

        Else
            GoTo RunError
        End If
        ' The buttons were disabled before the call, so both the success path and RunError enable
        ' them again.
        CmdOk.Enabled = True
        CmdExit.Enabled = True
        Exit Sub

RunError:
        ' The rollback runs before the errors are reported, so nothing the procedure wrote stays
        ' in the database.
        If Not (my_Cn Is Nothing) Then my_Cn.Rollback()
        DB_Error = False
        DevTools.QueryErrors(DB_Error)
        CmdOk.Enabled = True
        CmdExit.Enabled = True
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub frmGoodCodeChange_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Not UserAcR.IsRead Then
            MsgBox("شما اجازه تغيير كد نداريد")
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub frmGoodCodeChange_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 106)
    End Sub

    Private Sub txtNewGoodCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNewGoodCode.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
                ' After the search, focus returns to the code box so the following Leave runs the
                ' description lookup.
                Dsc_Srch.DscSrch(enmSearchCode.SearchGoods, txtNewGoodCode, TxtNewGoodName, CallTypeEnum.CallByOther, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
                txtNewGoodCode.Focus()
        End Select
    End Sub

    Private Sub txtOldGoodCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOldGoodCode.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
                Dsc_Srch.DscSrch(enmSearchCode.SearchGoods, txtOldGoodCode, TxtOldGoodName, CallTypeEnum.CallByOther, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
                txtOldGoodCode.Focus()
        End Select
    End Sub

    Private Sub txtOldGoodCode_Leave(sender As Object, e As EventArgs) Handles txtOldGoodCode.Leave
        ' A blank box skips the lookup and leaves the old name shown.
        If Trim(txtOldGoodCode.Text) <> "" Then
            Dim RsL As DataTable
            RsL = SQLLib.SelectX("Select DetailAccDesc" & " from A_DetailAccIdent where DetailAccCode='" & Replace(txtOldGoodCode.Text, "'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)
            ' Only the first matching row is used; when no row matches, the name box is cleared.
            If RsL.Rows.Count > 0 Then
                TxtOldGoodName.Text = Trim(Tools.NullCheck(RsL.Rows(0).Item("DetailAccDesc"), ""))
            Else
                TxtOldGoodName.Text = ""
            End If
            RsL.Dispose()
        End If
    End Sub

    Private Sub txtnewGoodCode_Leave(sender As Object, e As EventArgs) Handles txtNewGoodCode.Leave
        If Trim(txtNewGoodCode.Text) <> "" Then
            Dim RsL As DataTable
            RsL = SQLLib.SelectX("Select DetailAccDesc" & " from A_DetailAccIdent where DetailAccCode='" & Replace(txtNewGoodCode.Text, "'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)
            If RsL.Rows.Count > 0 Then
                TxtNewGoodName.Text = Trim(Tools.NullCheck(RsL.Rows(0).Item("DetailAccDesc"), ""))
            Else
                TxtNewGoodName.Text = ""
            End If
            RsL.Dispose()
        End If
    End Sub
End Class
