' Load lists only the reports not yet in group GroupId, and OK inserts the chosen pair into
' Z_ReportInGroup. When a form named frmReports is open, OK then finds the group's node by its key
' and adds a child node for the report, so the tree matches the table without a reload. GroupId is
' read by both Load and OK, so it has to be set before the form is shown.
Imports JMPUB
''' <summary>
''' Adds a stored report to report group GroupId (a row of Z_ReportInGroup) and shows it under the
''' group's node in the open report tree.
''' </summary>
Friend Class addform
    Inherits DevExpress.XtraEditors.XtraForm
    Public GroupId As Integer
    Public WithEvents cmbReport As New System.Windows.Forms.ComboBox
    Public WithEvents okbutton As New System.Windows.Forms.Button
    Public WithEvents exitbutton As New System.Windows.Forms.Button

    Public Sub New()
        Me.Text = "اضافه كردن گزارش به گروه"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ClientSize = New System.Drawing.Size(380, 86)
        cmbReport.SetBounds(10, 12, 360, 21)
        cmbReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        okbutton.SetBounds(295, 48, 75, 27) : okbutton.Text = "تاييد"
        exitbutton.SetBounds(210, 48, 75, 27) : exitbutton.Text = "انصراف"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {cmbReport, okbutton, exitbutton})
        Me.AcceptButton = okbutton : Me.CancelButton = exitbutton
    End Sub

    Private Sub addform_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reports already in the group are not offered again.
        cmbReport.DisplayMember = "RepDesc"
        cmbReport.ValueMember = "reportId"
        ' RepDesc joins the id and the name, so report 12 is listed as "12 - " followed by its
        ' name. The selected value is the id.
        cmbReport.DataSource = DevTools.ParamSelect("SELECT reportId, reportName, CAST(reportId AS varchar(20)) + ' - ' + reportName AS RepDesc FROM Z_Report WHERE reportId NOT IN (SELECT reportId FROM Z_ReportInGroup WHERE groupId = @p0) ORDER BY reportId", Nothing, GroupId)
    End Sub

    Private Sub okbutton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles okbutton.Click
        ' With no selection, for example when every report is already in the group, OK does
        ' nothing and the form stays open.
        If cmbReport.SelectedIndex = -1 Then Exit Sub
        Dim RepId As Integer = cmbReport.SelectedValue
        If DevTools.ParamExec("INSERT INTO Z_ReportInGroup (groupID, ReportID) VALUES (@p0, @p1)", GroupId, RepId) < 0 Then Exit Sub
        Dim af As frmReports = System.Windows.Forms.Application.OpenForms.Item("frmReports")
        If af IsNot Nothing Then
            ' Group keys are N plus the group id, and the new child key appends " R" and the
            ' report id. For example, group 5 and report 12 give "N5 R12".
            Dim nodes() As System.Windows.Forms.TreeNode = af.reportTree.Nodes.Find("N" & GroupId, True)
            If nodes.Length > 0 Then
                nodes(0).Nodes.Add(nodes(0).Name & " R" & RepId, CType(cmbReport.SelectedItem, DataRowView)("reportName") & "  " & RepId, 0).Tag = "reportNode"
            End If
        End If
        Me.Close()
    End Sub

    Private Sub exitbutton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exitbutton.Click
        Me.Close()
    End Sub
End Class
