Partial Class frmSearchGrid
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer = Nothing

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchGrid))
        Me.labelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.simpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.FindwhatText = New System.Windows.Forms.TextBox()
        Me.labelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.labelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.ReplacewithText = New System.Windows.Forms.TextBox()
        Me.ColumnsCombo = New System.Windows.Forms.ComboBox()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'labelControl1
        '
        Me.labelControl1.Location = New System.Drawing.Point(13, 106)
        Me.labelControl1.Name = "labelControl1"
        Me.labelControl1.Size = New System.Drawing.Size(27, 13)
        Me.labelControl1.TabIndex = 1
        Me.labelControl1.Text = "ستون"
        '
        'simpleButton1
        '
        Me.simpleButton1.ImageOptions.Image = CType(resources.GetObject("simpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.simpleButton1.Location = New System.Drawing.Point(215, 162)
        Me.simpleButton1.Name = "simpleButton1"
        Me.simpleButton1.Size = New System.Drawing.Size(75, 23)
        Me.simpleButton1.TabIndex = 2
        Me.simpleButton1.Text = "تایید"
        '
        'FindwhatText
        '
        Me.FindwhatText.Location = New System.Drawing.Point(12, 31)
        Me.FindwhatText.Name = "FindwhatText"
        Me.FindwhatText.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FindwhatText.Size = New System.Drawing.Size(278, 21)
        Me.FindwhatText.TabIndex = 3
        '
        'labelControl2
        '
        Me.labelControl2.Location = New System.Drawing.Point(12, 12)
        Me.labelControl2.Name = "labelControl2"
        Me.labelControl2.Size = New System.Drawing.Size(65, 13)
        Me.labelControl2.TabIndex = 4
        Me.labelControl2.Text = "عبارت جستجو"
        '
        'labelControl3
        '
        Me.labelControl3.Location = New System.Drawing.Point(12, 56)
        Me.labelControl3.Name = "labelControl3"
        Me.labelControl3.Size = New System.Drawing.Size(68, 13)
        Me.labelControl3.TabIndex = 6
        Me.labelControl3.Text = "جایگزین شود با"
        '
        'ReplacewithText
        '
        Me.ReplacewithText.Location = New System.Drawing.Point(12, 75)
        Me.ReplacewithText.Name = "ReplacewithText"
        Me.ReplacewithText.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ReplacewithText.Size = New System.Drawing.Size(278, 21)
        Me.ReplacewithText.TabIndex = 5
        '
        'ColumnsCombo
        '
        Me.ColumnsCombo.FormattingEnabled = True
        Me.ColumnsCombo.Location = New System.Drawing.Point(13, 125)
        Me.ColumnsCombo.Name = "ColumnsCombo"
        Me.ColumnsCombo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ColumnsCombo.Size = New System.Drawing.Size(277, 21)
        Me.ColumnsCombo.TabIndex = 7
        '
        'SimpleButton2
        '
        Me.SimpleButton2.ImageOptions.Image = CType(resources.GetObject("SimpleButton2.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(134, 163)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton2.TabIndex = 8
        Me.SimpleButton2.Text = "رد"
        '
        'frmSearchGrid
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 198)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.ColumnsCombo)
        Me.Controls.Add(Me.labelControl3)
        Me.Controls.Add(Me.ReplacewithText)
        Me.Controls.Add(Me.labelControl2)
        Me.Controls.Add(Me.FindwhatText)
        Me.Controls.Add(Me.simpleButton1)
        Me.Controls.Add(Me.labelControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmSearchGrid"
        Me.Text = "جستجو و جایگزینی"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private labelControl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents simpleButton1 As DevExpress.XtraEditors.SimpleButton
    Private FindwhatText As Windows.Forms.TextBox
    Private labelControl2 As DevExpress.XtraEditors.LabelControl
    Private labelControl3 As DevExpress.XtraEditors.LabelControl
    Private ReplacewithText As Windows.Forms.TextBox
    Private WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Private ColumnsCombo As Windows.Forms.ComboBox
End Class
