' Lets the user choose which columns of the shared dashboard data source appear in a dashboard
' grid, then saves that choice as dashboard XML. Load reads any saved dashboard for the report,
' pre-checks the fields it names, binds the preview grid and syncs headers and visibility through
' ShowChecked. ItemCheck then keeps visibility in step as the user works. List item i, preview
' column i and data source column i are matched by position throughout, so the data source must
' keep the same columns between load and save.
Imports JMPUB
''' <summary>
''' Dashboard designer for a report: the user picks the fields of DevTools.DashboardDataSource that
''' the dashboard grid shows, names it and saves it (layout, name, order and query) through
''' Z_DashboardSave under the report id DevTools.DashBoardDataSourceName.
''' </summary>
Friend Class frmDashboardDesigner
    Inherits DevExpress.XtraEditors.XtraForm
    Public WithEvents lstFields As New System.Windows.Forms.CheckedListBox
    Public WithEvents dgPreview As New System.Windows.Forms.DataGridView
    Public WithEvents txtName As New System.Windows.Forms.TextBox
    Public WithEvents txtOrder As New System.Windows.Forms.TextBox
    Public WithEvents cmdSave As New System.Windows.Forms.Button
    Public WithEvents cmdExit As New System.Windows.Forms.Button

    Public Sub New()
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Dim bar As New System.Windows.Forms.FlowLayoutPanel
        bar.Dock = System.Windows.Forms.DockStyle.Top : bar.Height = 34
        cmdSave.Text = "ذخيره" : cmdExit.Text = "خروج"
        bar.Controls.AddRange(New System.Windows.Forms.Control() {New System.Windows.Forms.Label With {.Text = "عنوان داشبورد", .AutoSize = True}, txtName, New System.Windows.Forms.Label With {.Text = "ترتيب", .AutoSize = True}, txtOrder, cmdSave, cmdExit})
        txtName.Width = 250 : txtOrder.Width = 50
        ' CheckOnClick toggles a field with a single click instead of select-then-click.
        lstFields.Dock = System.Windows.Forms.DockStyle.Right : lstFields.Width = 220 : lstFields.CheckOnClick = True
        dgPreview.Dock = System.Windows.Forms.DockStyle.Fill : dgPreview.ReadOnly = True
        Me.Controls.AddRange(New System.Windows.Forms.Control() {dgPreview, lstFields, bar})
    End Sub

    Private Sub frmDashboardDesigner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable = DevTools.DashboardDataSource
        ' The report id is the numeric prefix of the data source name via Val, so a name without
        ' leading digits looks up id 0.
        Dim old As DataTable = DevTools.ParamSelect("Select * From Z_Dashboards where ReportId = @p0", Nothing, CInt(Val(DevTools.DashBoardDataSourceName)))
        Dim oldXml As String = ""
        ' With no saved row, the name and order stay blank and oldXml stays empty, which checks
        ' every field below.
        If old.Rows.Count > 0 Then
            txtName.Text = Tools.NullCheck(old.Rows(0)("DashboardName"), "")
            txtOrder.Text = Tools.NullCheck(old.Rows(0)("OrderNo"), 0)
            oldXml = Tools.NullCheck(old.Rows(0)("Dashboard"), "")
        End If
        For Each col As DataColumn In dt.Columns
            ' A field is checked when the saved XML holds DataMember="name" with the same escaping
            ' Save uses. The closing quote keeps a field named Amount from matching AmountTotal.
            lstFields.Items.Add(col.Caption, oldXml = "" Or oldXml.Contains("DataMember=""" & System.Security.SecurityElement.Escape(col.ColumnName) & """"))
        Next
        ' The grid generates its columns on binding, and ShowChecked relies on them being in table
        ' order.
        dgPreview.DataSource = dt
        ShowChecked()
    End Sub

    Private Sub ShowChecked()
        For i As Integer = 0 To lstFields.Items.Count - 1
            ' This bound check skips list items that have no preview column.
            If i < dgPreview.Columns.Count Then
                dgPreview.Columns(i).HeaderText = lstFields.Items(i)
                dgPreview.Columns(i).Visible = lstFields.GetItemChecked(i)
            End If
        Next
    End Sub

    Private Sub lstFields_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstFields.ItemCheck
        ' ItemCheck fires before the check state changes, so NewValue rather than GetItemChecked
        ' gives the state to apply.
        If e.Index < dgPreview.Columns.Count Then dgPreview.Columns(e.Index).Visible = (e.NewValue = System.Windows.Forms.CheckState.Checked)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Trim(txtName.Text) = "" Then Message.Msg("عنوان داشبورد را وارد كنيد", MsgBoxStyle.OkOnly) : Exit Sub
        ' Escape turns <, >, &, quotes and apostrophes into entities, so a title such as A&B is
        ' written as A&amp;B and the XML stays well formed.
        Dim esc As Func(Of String, String) = Function(s) System.Security.SecurityElement.Escape(s)
        Dim xml As New System.Text.StringBuilder
        xml.Append("<Dashboard><Title Text=""" & esc(txtName.Text) & """ /><DataSources><DataSource Name=""" & esc(DevTools.DashBoardDataSourceName) & """ ComponentName=""" & esc(DevTools.DashBoardDataSourceComponentName) & """ /></DataSources><Items><Grid DataSource=""" & esc(DevTools.DashBoardDataSourceName) & """>")
        For i As Integer = 0 To lstFields.Items.Count - 1
            ' Only checked fields become Column elements. The column name is read from the data
            ' source at index i, and the caption comes from the list item.
            If lstFields.GetItemChecked(i) Then xml.Append("<Column DataMember=""" & esc(DevTools.DashboardDataSource.Columns(i).ColumnName) & """ Caption=""" & esc(lstFields.Items(i)) & """ />")
        Next
        xml.Append("</Grid></Items></Dashboard>")
        ' An empty order box is saved as 0. The save counts as successful on any non-negative
        ' return from ParamExec.
        If DevTools.ParamExec("EXEC dbo.Z_DashboardSave @p0, @p1, @p2, @p3, @p4, @p5, 0", CInt(Val(DevTools.DashBoardDataSourceName)), xml.ToString, Trim(txtName.Text), Pub1.objConnect.SystemCode, CInt(Val(txtOrder.Text)), DevTools.DashBoardQuery) >= 0 Then MsgBox("وضعیت ذخیره شد")
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
