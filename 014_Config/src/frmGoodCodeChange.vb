Imports JMPUB

Friend Class frmGoodCodeChange
	Inherits System.Windows.Forms.Form
    Dim UserAcR As typAccess


    ''' <summary>
    ''' Both codes are trimmed and have single quotes doubled so they stay inside the SQL string
    ''' literals. Both buttons are disabled and a wait cursor is shown until the call finishes, so
    ''' the change can't be started twice.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        Dim StrQ As String
        Dim RecCount As Integer
        Dim ExRes As Integer

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        CmdOk.Enabled = False
        CmdExit.Enabled = False
        Dim MyTrans As SqlClient.SqlTransaction
        MyTrans = MyCn.BeginTransaction
        StrQ = "dbo.CodeChange '" & Trim(Replace(txtOldGoodCode.Text, "'", "''")) & "' , '" & Trim(Replace(txtNewGoodCode.Text, "'", "''")) & "',2"
        ExRes = SQLLib.ExecuteX(StrQ, False, 0, False, True, 0, MyTrans)
        ' A result of zero or more counts as success and is committed. A negative result jumps to
        ' ExitHere for rollback.
        If ExRes >= 0 Then
            MyTrans.Commit()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox("اتمام جايگزيني", MsgBoxStyle.Information)
        Else
            GoTo ExitHere
        End If
        CmdOk.Enabled = True
        CmdExit.Enabled = True
        Exit Sub


' Reached only from the negative-result branch. It rolls back, reports the query errors through
' DevTools, and restores the buttons and cursor.
ExitHere:
        If MyTrans IsNot Nothing Then MyTrans.Rollback()
        DevTools.QueryErrors(False)
        CmdOk.Enabled = True
        CmdExit.Enabled = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

	
    ''' <summary>
    ''' Activated fires after Load, so UserAcR is already filled here. Without the IsRead right, a
    ''' message is shown and the form closes.
    ''' </summary>
    Private Sub frmGoodCodeChange_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Not UserAcR.IsRead Then
            Message.Msg("شما اجازه تغيير كد نداريد", MsgBoxStyle.OkOnly)
            Me.Close()
        End If
    End Sub
	
    ''' <summary>
    ''' Rights are read for the current user and system with the fixed value 106.
    ''' </summary>
    Private Sub frmGoodCodeChange_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        UserAcR = AccessRight(CShort(MyUserCode), objConnect.SystemCode, 106)
    End Sub

    Private Sub txtNewGoodCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewGoodCode.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim ShiftKey As Short = e.KeyData \ &H10000

        Select Case KeyCode
            ' F2 opens the good search, which fills the code box and its name box, then focus goes
            ' back to the code box.
            Case System.Windows.Forms.Keys.F2
                DscSrch(enmSearchCode.GoodDsc, txtNewGoodCode, TxtNewGoodName, CallTypeEnum.Normal, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
                txtNewGoodCode.Focus()
        End Select
    End Sub

    Private Sub txtOldGoodCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOldGoodCode.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim ShiftKey As Short = e.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.F2
                DscSrch(enmSearchCode.GoodDsc, txtOldGoodCode, TxtOldGoodName, CallTypeEnum.Normal, "", enmSystemCode.None, 0, 0, DevTools.DataLoadType.Common)
                txtOldGoodCode.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' A blank code leaves the name box unchanged. An unknown code clears it, and a null name
    ''' becomes an empty string.
    ''' </summary>
    Private Sub txtOldGoodCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOldGoodCode.Leave
        If Trim(txtOldGoodCode.Text) <> "" Then
            Dim DTable1 As DataTable
            DTable1 = SQLLib.SelectX("Select GoodName from Good where GoodCode='" & Replace(txtOldGoodCode.Text, "'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)
            If DTable1.Rows.Count > 0 Then
                TxtOldGoodName.Text = Trim(Tools.NullCheck(DTable1.Rows(0).Item("GoodName"), ""))
            Else
                TxtOldGoodName.Text = ""
            End If
            DTable1.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the old-code lookup for the new-code and name boxes.
    ''' </summary>
    Private Sub txtnewGoodCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewGoodCode.Leave
        If Trim(txtNewGoodCode.Text) <> "" Then
            Dim DTable1 As DataTable
            DTable1 = SQLLib.SelectX("Select GoodName from Good where GoodCode='" & Replace(txtNewGoodCode.Text, "'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)
            If DTable1.Rows.Count > 0 Then
                TxtNewGoodName.Text = Trim(Tools.NullCheck(DTable1.Rows(0).Item("GoodName"), ""))
            Else
                TxtNewGoodName.Text = ""
            End If
            DTable1.Dispose()
        End If
    End Sub

End Class
