<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frmactivasistem
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmactivasistem))
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cmdsave = New DevExpress.XtraEditors.SimpleButton()
        Me.Cmdcanel = New DevExpress.XtraEditors.SimpleButton()
        Me.dtttl = New DevExpress.XtraEditors.DateEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Cmbstts = New C1.Win.C1List.C1Combo()
        Me.Txtid = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.dtttl.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtttl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cmbstts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl6
        '
        Me.GroupControl6.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl6.Appearance.BorderColor = System.Drawing.Color.Black
        Me.GroupControl6.Appearance.Options.UseBackColor = True
        Me.GroupControl6.Appearance.Options.UseBorderColor = True
        Me.GroupControl6.Controls.Add(Me.Txtid)
        Me.GroupControl6.Controls.Add(Me.Label10)
        Me.GroupControl6.Controls.Add(Me.Label13)
        Me.GroupControl6.Controls.Add(Me.Label1)
        Me.GroupControl6.Controls.Add(Me.Cmdsave)
        Me.GroupControl6.Controls.Add(Me.Cmdcanel)
        Me.GroupControl6.Controls.Add(Me.dtttl)
        Me.GroupControl6.Controls.Add(Me.Label2)
        Me.GroupControl6.Controls.Add(Me.Cmbstts)
        Me.GroupControl6.Controls.Add(Me.Label7)
        Me.GroupControl6.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(451, 211)
        Me.GroupControl6.TabIndex = 201
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(43, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 13)
        Me.Label10.TabIndex = 232
        Me.Label10.Text = "ID Sistem Info Asset "
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(73, 37)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 13)
        Me.Label13.TabIndex = 230
        Me.Label13.Text = "Tanggal Pembuatan"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(255, 248)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 22)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "bulan"
        Me.Label1.Visible = False
        '
        'Cmdsave
        '
        Me.Cmdsave.ContextImageOptions.Image = Global.Asset.My.Resources.Resources.ADD?.ToBitmap()
        Me.Cmdsave.Location = New System.Drawing.Point(313, 169)
        Me.Cmdsave.Name = "Cmdsave"
        Me.Cmdsave.Size = New System.Drawing.Size(118, 32)
        Me.Cmdsave.TabIndex = 21
        Me.Cmdsave.Text = "Simpan"
        '
        'Cmdcanel
        '
        Me.Cmdcanel.ContextImageOptions.Image = Global.Asset.My.Resources.Resources.exit1?.ToBitmap()
        Me.Cmdcanel.Location = New System.Drawing.Point(162, 169)
        Me.Cmdcanel.Name = "Cmdcanel"
        Me.Cmdcanel.Size = New System.Drawing.Size(142, 32)
        Me.Cmdcanel.TabIndex = 20
        Me.Cmdcanel.Text = "Batal"
        '
        'dtttl
        '
        Me.dtttl.EditValue = Nothing
        Me.dtttl.Enabled = False
        Me.dtttl.Location = New System.Drawing.Point(179, 34)
        Me.dtttl.Name = "dtttl"
        Me.dtttl.Properties.CalendarTimeProperties.AllowWeekNumbers = True
        Me.dtttl.Properties.CalendarTimeProperties.ShowWeekNumbers = True
        Me.dtttl.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtttl.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtttl.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtttl.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtttl.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtttl.Size = New System.Drawing.Size(253, 20)
        Me.dtttl.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(118, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 228
        Me.Label2.Text = "Status :"
        '
        'Cmbstts
        '
        Me.Cmbstts.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.Cmbstts.Caption = ""
        Me.Cmbstts.CharacterCasing = C1.Win.C1List.CharacterCasingEnum.Upper
        Me.Cmbstts.ColumnCaptionHeight = 17
        Me.Cmbstts.ColumnFooterHeight = 17
        Me.Cmbstts.ContentHeight = 17
        Me.Cmbstts.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.Cmbstts.EditorBackColor = System.Drawing.SystemColors.Window
        Me.Cmbstts.EditorFont = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbstts.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.Cmbstts.EditorHeight = 17
        Me.Cmbstts.Enabled = False
        Me.Cmbstts.Images.Add(CType(resources.GetObject("Cmbstts.Images"), System.Drawing.Image))
        Me.Cmbstts.ItemHeight = 15
        Me.Cmbstts.Location = New System.Drawing.Point(179, 118)
        Me.Cmbstts.MatchEntryTimeout = CType(2000, Long)
        Me.Cmbstts.MaxDropDownItems = CType(5, Short)
        Me.Cmbstts.MaxLength = 32767
        Me.Cmbstts.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.Cmbstts.Name = "Cmbstts"
        Me.Cmbstts.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.Cmbstts.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.Cmbstts.Size = New System.Drawing.Size(253, 21)
        Me.Cmbstts.TabIndex = 227
        Me.Cmbstts.PropBag = resources.GetString("Cmbstts.PropBag")
        '
        'Txtid
        '
        Me.Txtid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtid.Enabled = False
        Me.Txtid.Location = New System.Drawing.Point(179, 69)
        Me.Txtid.MaxLength = 50
        Me.Txtid.Name = "Txtid"
        Me.Txtid.Size = New System.Drawing.Size(253, 20)
        Me.Txtid.TabIndex = 231
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(307, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 13)
        Me.Label7.TabIndex = 201
        '
        'Frmactivasistem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(461, 219)
        Me.Controls.Add(Me.GroupControl6)
        Me.Name = "Frmactivasistem"
        Me.Text = "AKTIVASI SISTEM"
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.dtttl.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtttl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cmbstts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label7 As Label
    Friend WithEvents Cmdsave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Cmdcanel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dtttl As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents Cmbstts As C1.Win.C1List.C1Combo
    Friend WithEvents Label1 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Txtid As TextBox
End Class
