' Drills down a four-level account hierarchy so the user can pick a deepest-level account code.
' use_level rebinds the grid to the current Level's view, filtered by Parent on the code chosen
' one level up. Next and Prev move Level by one, with cnd keeping each level's parent code for
' Prev; OK copies the selected code to the clipboard.
Imports mTools = JMPUB.Tools
Imports JMPUB.SQLLib
Partial Friend Class frmAccSrch
    Inherits DevExpress.XtraEditors.XtraForm
    Dim Level As Short
    Dim Cond_ As String
    Dim cnd(4) As Short
    Sub use_level()
        ' Levels 2 to 4 append Cond_ to "Parent = ", so only level 1 is unfiltered.
        Select Case Level
            Case 1
                Adodc1.DataSource = UseX("Z_AccSrch_v1", "")
                SSPanel1.Text = "گروه هاي حساب "
            Case 2
                Adodc1.DataSource = UseX("Z_AccSrch_v2", " Parent = " & Cond_)
                SSPanel1.Text = "زير گروه ها"
            Case 3
                Adodc1.DataSource = UseX("Z_AccSrch_v3", " Parent = " & Cond_)
                SSPanel1.Text = "حساب هاي كل"
            Case 4
                Adodc1.DataSource = UseX("Z_AccSrch_v4", " Parent = " & Cond_)
                SSPanel1.Text = "حساب هاي معين"
                DataGrid1.Focus()
        End Select
    End Sub

    Private Sub cmdNext_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdNext.Click
        If Level = 4 Then Exit Sub
        Level += 1
        ' cnd is written after the increment, so cnd(n) holds level n's parent filter: choosing
        ' code 15 at level 2 sets cnd(3) = 15.
        cnd(Level) = Adodc1.Current("Code")
        Cond_ = Adodc1.Current("Code")
        use_level()
        If Level = 4 Then cmdOk.Visible = True
    End Sub
    Private Sub cmdCancel_Click()
    End Sub

    Private Sub cmdOK_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdOk.Click
        ' The chosen code leaves the form only through the clipboard.
        My.Computer.Clipboard.SetText(Adodc1.Current("Code"))

        Close()
    End Sub

    Private Sub cmdPrev_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdPrev.Click
        If Level = 1 Then Exit Sub
        Level = Level - 1
        ' Restore the parent filter saved when this level was entered; level 1 lists every group.
        Cond_ = cnd(Level)
        use_level()
        If Level = 1 Then
        End If
        cmdOk.Visible = False
    End Sub
    Private Sub frmAccSrch_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        Level = 1
        Cond_ = 0
        cnd(1) = 0
        mTools.CFP(Me)
        Adodc1.DataSource = UseX("Z_AccSrch_v1", "")
    End Sub
    Private Sub cmdExit_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdExit.Click
        Close()
    End Sub

End Class
