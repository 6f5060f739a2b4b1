' Shows and edits one detail account's name and group. Outcall, or leaving the code box, loads the
' account by its code through LoadCompany and fills the name and group fields. F2 in the group
' code box opens the group picker. Save writes the name and group back by code, and the form
' closes only when a row was changed.
Imports JMPUB
''' <summary>
''' A company's detail account: its name and detail group. F2 on the group code opens frmdetailGroup,
''' which writes the chosen group back into detailGroupCode and detailGroupName of this open form.
''' </summary>
Friend Class frmCompany
    Inherits DevExpress.XtraEditors.XtraForm
    Public WithEvents DetailAccCode As New System.Windows.Forms.TextBox
    Public WithEvents DetailAccDesc As New System.Windows.Forms.TextBox
    Public WithEvents detailGroupCode As New System.Windows.Forms.TextBox
    Public WithEvents detailGroupName As New System.Windows.Forms.TextBox
    Public WithEvents cmdSave As New System.Windows.Forms.Button
    Public WithEvents cmdExit As New System.Windows.Forms.Button

    Public Sub New()
        Me.Name = "frmCompany"
        Me.Text = "مشخصات شركت"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ClientSize = New System.Drawing.Size(420, 150)
        ' A two-column table fills row by row, so each caption label sits beside its box and the
        ' Save and Exit buttons share the last row.
        Dim t As New System.Windows.Forms.TableLayoutPanel
        t.Dock = System.Windows.Forms.DockStyle.Fill : t.ColumnCount = 2
        Dim cap() As String = {"كد تفصيل", "نام شركت", "كد گروه (F2)", "نام گروه"}
        Dim box() As System.Windows.Forms.TextBox = {DetailAccCode, DetailAccDesc, detailGroupCode, detailGroupName}
        For i As Integer = 0 To 3
            t.Controls.Add(New System.Windows.Forms.Label With {.Text = cap(i), .AutoSize = True})
            box(i).Width = 280
            t.Controls.Add(box(i))
        Next
        ' The group name is only filled from the lookup and Save never writes it, so it is not
        ' editable.
        detailGroupName.ReadOnly = True
        cmdSave.Text = "ذخيره" : cmdExit.Text = "خروج"
        t.Controls.Add(cmdSave) : t.Controls.Add(cmdExit)
        Me.Controls.Add(t)
    End Sub

    ''' <summary>
    ''' The code is set before LoadCompany runs because the query reads it from the box. The form is
    ''' then shown modeless and owned by OwnerForm.
    ''' </summary>
    Public Sub Outcall(ByVal OwnerForm As System.Windows.Forms.Form, ByVal DetailCode As String)
        DetailAccCode.Text = DetailCode
        LoadCompany()
        Me.Show(OwnerForm)
    End Sub

    Private Sub LoadCompany()
        ' Val takes the leading number of the text, so an empty box queries code 0 and "12a"
        ' queries 12. The left join keeps an account that has no group, which leaves the group
        ' fields empty.
        Dim rs As DataTable = DevTools.ParamSelect("SELECT D.DetailAccDesc, G.groupCode, G.groupName FROM A_DetailAccIdent D LEFT JOIN A_detailGroup G ON D.GroupId = G.groupId WHERE D.DetailAccCode = @p0", Nothing, CInt(Val(DetailAccCode.Text)))
        ' When no account matches, every field keeps whatever it held before.
        If rs.Rows.Count = 0 Then Exit Sub
        DetailAccDesc.Text = Tools.NullCheck(rs.Rows(0)("DetailAccDesc"), "")
        detailGroupCode.Text = Tools.NullCheck(rs.Rows(0)("groupCode"), "")
        detailGroupName.Text = Tools.NullCheck(rs.Rows(0)("groupName"), "")
    End Sub

    Private Sub DetailAccCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailAccCode.Leave
        LoadCompany()
    End Sub

    Private Sub detailGroupCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles detailGroupCode.KeyDown
        If e.KeyCode <> System.Windows.Forms.Keys.F2 Then Exit Sub
        ' The picker is shown modally, so this handler waits until it is closed.
        With New frmdetailGroup
            .Command1.Visible = True
            .ShowDialog()
        End With
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Trim(DetailAccDesc.Text) = "" Then Message.Msg("نام شركت را وارد كنيد", MsgBoxStyle.OkOnly) : Exit Sub
        ' The group is resolved from its code inside the UPDATE, so a code with no matching group
        ' sets GroupId to NULL. The form closes only when a row was updated, so an unknown account
        ' code leaves it open with no message.
        If DevTools.ParamExec("UPDATE A_DetailAccIdent SET DetailAccDesc = @p0, GroupId = (SELECT groupId FROM A_detailGroup WHERE groupCode = @p1) WHERE DetailAccCode = @p2", Trim(DetailAccDesc.Text), Trim(detailGroupCode.Text), CInt(Val(DetailAccCode.Text))) > 0 Then Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
