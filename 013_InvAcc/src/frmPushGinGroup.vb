' Moves one report group under a different parent. Load fills the combo with the system's other
' groups. OK either checks that the chosen parent is not inside the group's own subtree or, with
' Check1 set, leaves the target empty for the top level. It then writes the new parentid and, if
' frmReports is open, moves the matching node in its tree. GroupId must be set before the form
' loads, because the query and the checks read it.
Imports JMPUB
''' <summary>
''' Moves report group GroupId (with its reports and subgroups) into another group of the same
''' system, or to the top level, and moves its node in the open report tree.
''' </summary>
Friend Class frmPushGinGroup
    Inherits DevExpress.XtraEditors.XtraForm
    Public GroupId As Integer
    Public WithEvents cmbGroup As New System.Windows.Forms.ComboBox
    Public WithEvents Check1 As New System.Windows.Forms.CheckBox
    Public WithEvents okbutton As New System.Windows.Forms.Button
    Public WithEvents exitbutton As New System.Windows.Forms.Button

    Public Sub New()
        Me.Text = "انتقال گروه به گروه ديگر"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ClientSize = New System.Drawing.Size(340, 112)
        cmbGroup.SetBounds(10, 12, 320, 21)
        cmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Check1.SetBounds(10, 42, 320, 21) : Check1.Text = "انتقال به بالاترين سطح"
        okbutton.SetBounds(255, 74, 75, 27) : okbutton.Text = "تاييد"
        exitbutton.SetBounds(170, 74, 75, 27) : exitbutton.Text = "انصراف"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {cmbGroup, Check1, okbutton, exitbutton})
        Me.AcceptButton = okbutton : Me.CancelButton = exitbutton
    End Sub

    Private Sub frmPushGinGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbGroup.DisplayMember = "name"
        cmbGroup.ValueMember = "groupid"
        ' Only GroupId itself is left out, so its subgroups still appear here and are rejected
        ' when OK is clicked.
        cmbGroup.DataSource = DevTools.ParamSelect("SELECT groupid, name FROM z_reportgroup WHERE systemid = @p0 AND groupid <> @p1 ORDER BY name", Nothing, JMPUB.Pub1.objConnect.SystemCode, GroupId)
    End Sub

    Private Sub Check1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check1.CheckedChanged
        cmbGroup.Enabled = Not Check1.Checked
    End Sub

    Private Sub okbutton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles okbutton.Click
        ' Stays Nothing for a top-level move. Nothing is then passed as the new parentid, and the
        ' tree search uses the "root" key.
        Dim target As Object = Nothing
        If Not Check1.Checked Then
            If cmbGroup.SelectedIndex = -1 Then Exit Sub
            ' A group cannot go under itself or one of its own subgroups.
            Dim p As Object = cmbGroup.SelectedValue
            ' Climbs the parent links until a parent is DBNull or a row is missing. For example,
            ' moving 5 under 9, where 9's parent is 7 and 7's parent is 5, stops when it reaches
            ' 5.
            Do While Not IsDBNull(p)
                If CInt(p) = GroupId Then
                    MsgBox("گروه را نمي توان به زيرگروه خودش منتقل كرد.")
                    Exit Sub
                End If
                Dim t As DataTable = DevTools.ParamSelect("select parentid from z_reportgroup where groupid = @p0", Nothing, CInt(p))
                If t.Rows.Count = 0 Then Exit Do
                p = t.Rows(0)("parentid")
            Loop
            target = CInt(cmbGroup.SelectedValue)
        End If
        ' A negative result leaves the form open and the tree untouched.
        If DevTools.ParamExec("update z_reportgroup set parentid = @p0 where groupid = @p1", target, GroupId) < 0 Then Exit Sub
        Dim af As frmReports = System.Windows.Forms.Application.OpenForms.Item("frmReports")
        If af IsNot Nothing Then
            ' Nodes are keyed "N" plus the group id and are searched at every depth. If either
            ' node is not found, the tree stays as it is, although the row is already updated.
            Dim n() As System.Windows.Forms.TreeNode = af.reportTree.Nodes.Find("N" & GroupId, True)
            Dim d() As System.Windows.Forms.TreeNode = af.reportTree.Nodes.Find(If(target Is Nothing, "root", "N" & target), True)
            If n.Length > 0 And d.Length > 0 Then
                ' The node is removed first because a tree node can sit in only one collection at
                ' a time.
                n(0).Remove()
                d(0).Nodes.Add(n(0))
            End If
        End If
        Me.Close()
    End Sub

    Private Sub exitbutton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exitbutton.Click
        Me.Close()
    End Sub
End Class
