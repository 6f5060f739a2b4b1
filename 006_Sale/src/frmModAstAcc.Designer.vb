<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModAstAcc
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents txtAstAccCode As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents chkAutoDocFlag As System.Windows.Forms.CheckBox
	Public WithEvents chkDetailCode As System.Windows.Forms.CheckBox
	Public WithEvents chkDetailCode2 As System.Windows.Forms.CheckBox
	Public WithEvents chkDetailCode3 As System.Windows.Forms.CheckBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModAstAcc))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.chkDetailCode = New System.Windows.Forms.CheckBox
		Me.chkDetailCode2 = New System.Windows.Forms.CheckBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.txtAstAccDesc = New System.Windows.Forms.TextBox
		Me.txtAstAccCode = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.dcmTypeNo = New System.Windows.Forms.ComboBox
		Me.chkAutoDocFlag = New System.Windows.Forms.CheckBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.chkDetailCode3 = New System.Windows.Forms.CheckBox
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdSave
		'
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
		Me.cmdSave.Location = New System.Drawing.Point(70, 202)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdSave.Size = New System.Drawing.Size(57, 33)
		Me.cmdSave.TabIndex = 7
		Me.ToolTip1.SetToolTip(Me.cmdSave, "ثبت")
		Me.cmdSave.UseVisualStyleBackColor = False
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
		Me.cmdCancel.Location = New System.Drawing.Point(7, 202)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.cmdCancel.Size = New System.Drawing.Size(57, 33)
		Me.cmdCancel.TabIndex = 8
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "خروج")
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'chkDetailCode
		'
		Me.chkDetailCode.BackColor = System.Drawing.Color.Transparent
		Me.chkDetailCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDetailCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDetailCode.Location = New System.Drawing.Point(187, 20)
		Me.chkDetailCode.Name = "chkDetailCode"
		Me.chkDetailCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkDetailCode.Size = New System.Drawing.Size(160, 17)
		Me.chkDetailCode.TabIndex = 3
		Me.chkDetailCode.Text = "تفصيل اصلی (تفصیل 1)  "
		Me.ToolTip1.SetToolTip(Me.chkDetailCode, "این تفصیل در صورت وجود تفصیل اصلی می باشد")
		Me.chkDetailCode.UseVisualStyleBackColor = False
		'
		'chkDetailCode2
		'
		Me.chkDetailCode2.BackColor = System.Drawing.Color.Transparent
		Me.chkDetailCode2.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDetailCode2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDetailCode2.Location = New System.Drawing.Point(187, 82)
		Me.chkDetailCode2.Name = "chkDetailCode2"
		Me.chkDetailCode2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkDetailCode2.Size = New System.Drawing.Size(160, 17)
		Me.chkDetailCode2.TabIndex = 4
		Me.chkDetailCode2.Text = "تفصیل مرکز/شعبه "
		Me.ToolTip1.SetToolTip(Me.chkDetailCode2, "تمامی معین های پخش باید دارای تفصیل مرکز باشند و دسترسی های کاربران شعب بر مبنای این مرکز می باشند")
		Me.chkDetailCode2.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.Color.Transparent
		Me.Frame1.Controls.Add(Me.txtAstAccDesc)
		Me.Frame1.Controls.Add(Me.txtAstAccCode)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 0)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame1.Size = New System.Drawing.Size(353, 65)
		Me.Frame1.TabIndex = 0
		Me.Frame1.TabStop = False
		'
		'txtAstAccDesc
		'
		Me.txtAstAccDesc.Location = New System.Drawing.Point(6, 36)
		Me.txtAstAccDesc.Name = "txtAstAccDesc"
		Me.txtAstAccDesc.Size = New System.Drawing.Size(235, 21)
		Me.txtAstAccDesc.TabIndex = 12
		'
		'txtAstAccCode
		'
		Me.txtAstAccCode.AcceptsReturn = True
		Me.txtAstAccCode.BackColor = System.Drawing.SystemColors.Window
		Me.txtAstAccCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAstAccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.txtAstAccCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAstAccCode.Location = New System.Drawing.Point(171, 12)
		Me.txtAstAccCode.MaxLength = 0
		Me.txtAstAccCode.Name = "txtAstAccCode"
		Me.txtAstAccCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAstAccCode.Size = New System.Drawing.Size(70, 21)
		Me.txtAstAccCode.TabIndex = 1
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(247, 15)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(81, 17)
		Me.Label1.TabIndex = 10
		Me.Label1.Text = ":  كد حساب معين  "
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(247, 39)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(89, 17)
		Me.Label2.TabIndex = 9
		Me.Label2.Text = ": شرح حساب معين"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.Color.Transparent
		Me.Frame2.Controls.Add(Me.dcmTypeNo)
		Me.Frame2.Controls.Add(Me.chkAutoDocFlag)
		Me.Frame2.Controls.Add(Me.chkDetailCode)
		Me.Frame2.Controls.Add(Me.Label3)
		Me.Frame2.Controls.Add(Me.chkDetailCode2)
		Me.Frame2.Controls.Add(Me.chkDetailCode3)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(8, 64)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.Frame2.Size = New System.Drawing.Size(353, 132)
		Me.Frame2.TabIndex = 11
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "وضعيت حساب"
		'
		'dcmTypeNo
		'
		Me.dcmTypeNo.DisplayMember = "TypeDsc"
		Me.dcmTypeNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.dcmTypeNo.FormattingEnabled = True
		Me.dcmTypeNo.Items.AddRange(New Object() {"نامشخص", "وجه نقدنزد بانک", "وجه نقد نزد صندوق", "وجه نقد نزد تنخواه", "اسناد در جریان وصول", "وجوه بین راهی", "سپرده و سودبانکی", "سرمایه گذاری", "درآمدحاصل ازسرمايه گذاريها", "درآمد حاصل از سپرده نزد بانکها", "دیگران نزد ما", "سایر درآمدها", "اسناد معوق", "اسنادلاوصول", "اسناد پرداختنی", "تسهیلات و وام بانکی", "بهره و کارمزد بانکی", "وجوه دریافتی توسط بانک", "مانزد دیگران", "کنترلی", "انتقالی"})
		Me.dcmTypeNo.Location = New System.Drawing.Point(6, 53)
		Me.dcmTypeNo.Name = "dcmTypeNo"
		Me.dcmTypeNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.dcmTypeNo.Size = New System.Drawing.Size(170, 21)
		Me.dcmTypeNo.TabIndex = 14
		Me.dcmTypeNo.ValueMember = "TypeNo"
		'
		'chkAutoDocFlag
		'
		Me.chkAutoDocFlag.BackColor = System.Drawing.Color.Transparent
		Me.chkAutoDocFlag.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAutoDocFlag.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAutoDocFlag.Location = New System.Drawing.Point(6, 105)
		Me.chkAutoDocFlag.Name = "chkAutoDocFlag"
		Me.chkAutoDocFlag.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkAutoDocFlag.Size = New System.Drawing.Size(340, 17)
		Me.chkAutoDocFlag.TabIndex = 6
		Me.chkAutoDocFlag.Text = "فقط سند اتوماتیک زیر سیستم ها"
		Me.chkAutoDocFlag.UseVisualStyleBackColor = False
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(140, 33)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(36, 17)
		Me.Label3.TabIndex = 13
		Me.Label3.Text = ":  نوع  "
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'chkDetailCode3
		'
		Me.chkDetailCode3.BackColor = System.Drawing.Color.Transparent
		Me.chkDetailCode3.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDetailCode3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDetailCode3.Location = New System.Drawing.Point(201, 43)
		Me.chkDetailCode3.Name = "chkDetailCode3"
		Me.chkDetailCode3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.chkDetailCode3.Size = New System.Drawing.Size(146, 17)
		Me.chkDetailCode3.TabIndex = 5
		Me.chkDetailCode3.Text = "تفصیل جزئیات (تفصیل 3)"
		Me.chkDetailCode3.UseVisualStyleBackColor = False
		'
		'frmModAstAcc
		'
		Me.Appearance.Options.UseFont = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(366, 239)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmModAstAcc"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "ويژگي هاي حساب معين"
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents txtAstAccDesc As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents dcmTypeNo As System.Windows.Forms.ComboBox
#End Region 
End Class
