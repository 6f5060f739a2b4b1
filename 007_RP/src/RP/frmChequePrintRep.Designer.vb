Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChequePrintRep
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChequePrintRep))
        Me.pictureBox6 = New System.Windows.Forms.PictureBox()
        Me.pictureBox7 = New System.Windows.Forms.PictureBox()
        Me.pictureBox5 = New System.Windows.Forms.PictureBox()
        Me.DGV_Report = New System.Windows.Forms.DataGridView()
        Me.pictureBox4 = New System.Windows.Forms.PictureBox()
        Me.BTN_Cancel = New System.Windows.Forms.Button()
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.PIC_SetState = New System.Windows.Forms.PictureBox()
        Me.PIC_Delete = New System.Windows.Forms.PictureBox()
        Me.PIC_DeleteAll = New System.Windows.Forms.PictureBox()
        Me.toolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pic_print = New System.Windows.Forms.PictureBox()
        Me.CmdExcel = New System.Windows.Forms.PictureBox()
        Me.PNL_SetState = New System.Windows.Forms.Panel()
        Me.BTN_CancelState = New System.Windows.Forms.Button()
        Me.BTN_SetState = New System.Windows.Forms.Button()
        Me.LBL_Mablagh = New System.Windows.Forms.Label()
        Me.LBL_Date = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.CMB_State = New System.Windows.Forms.ComboBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.label4 = New System.Windows.Forms.Label()
        Me.TXT_VajhSearch = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.pictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel2.SuspendLayout()
        CType(Me.PIC_SetState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC_Delete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIC_DeleteAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_print, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmdExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PNL_SetState.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pictureBox6
        '
        Me.pictureBox6.BackColor = System.Drawing.Color.Purple
        Me.pictureBox6.Dock = System.Windows.Forms.DockStyle.Right
        Me.pictureBox6.Location = New System.Drawing.Point(694, 5)
        Me.pictureBox6.Name = "pictureBox6"
        Me.pictureBox6.Size = New System.Drawing.Size(5, 559)
        Me.pictureBox6.TabIndex = 24
        Me.pictureBox6.TabStop = False
        '
        'pictureBox7
        '
        Me.pictureBox7.BackColor = System.Drawing.Color.Purple
        Me.pictureBox7.Dock = System.Windows.Forms.DockStyle.Left
        Me.pictureBox7.Location = New System.Drawing.Point(0, 5)
        Me.pictureBox7.Name = "pictureBox7"
        Me.pictureBox7.Size = New System.Drawing.Size(5, 554)
        Me.pictureBox7.TabIndex = 26
        Me.pictureBox7.TabStop = False
        '
        'pictureBox5
        '
        Me.pictureBox5.BackColor = System.Drawing.Color.Purple
        Me.pictureBox5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pictureBox5.Location = New System.Drawing.Point(0, 559)
        Me.pictureBox5.Name = "pictureBox5"
        Me.pictureBox5.Size = New System.Drawing.Size(694, 5)
        Me.pictureBox5.TabIndex = 25
        Me.pictureBox5.TabStop = False
        '
        'DGV_Report
        '
        Me.DGV_Report.AllowUserToAddRows = False
        Me.DGV_Report.AllowUserToDeleteRows = False
        Me.DGV_Report.AllowUserToResizeColumns = False
        Me.DGV_Report.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DGV_Report.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV_Report.BackgroundColor = System.Drawing.Color.SeaShell
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV_Report.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV_Report.ColumnHeadersHeight = 40
        Me.DGV_Report.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV_Report.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV_Report.EnableHeadersVisualStyles = False
        Me.DGV_Report.Location = New System.Drawing.Point(13, 52)
        Me.DGV_Report.MultiSelect = False
        Me.DGV_Report.Name = "DGV_Report"
        Me.DGV_Report.ReadOnly = True
        Me.DGV_Report.RowHeadersVisible = False
        Me.DGV_Report.RowHeadersWidth = 50
        Me.DGV_Report.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.DGV_Report.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV_Report.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Report.ShowRowErrors = False
        Me.DGV_Report.Size = New System.Drawing.Size(675, 441)
        Me.DGV_Report.StandardTab = True
        Me.DGV_Report.TabIndex = 27
        '
        'pictureBox4
        '
        Me.pictureBox4.BackColor = System.Drawing.Color.Purple
        Me.pictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.pictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.pictureBox4.Name = "pictureBox4"
        Me.pictureBox4.Size = New System.Drawing.Size(699, 5)
        Me.pictureBox4.TabIndex = 23
        Me.pictureBox4.TabStop = False
        '
        'BTN_Cancel
        '
        Me.BTN_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Cancel.BackgroundImage = CType(resources.GetObject("BTN_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.BTN_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTN_Cancel.Font = New System.Drawing.Font("B Yekan", 14.25!)
        Me.BTN_Cancel.ForeColor = System.Drawing.Color.White
        Me.BTN_Cancel.Location = New System.Drawing.Point(488, 5)
        Me.BTN_Cancel.Name = "BTN_Cancel"
        Me.BTN_Cancel.Size = New System.Drawing.Size(155, 38)
        Me.BTN_Cancel.TabIndex = 39
        Me.BTN_Cancel.Text = "بازگشت"
        Me.BTN_Cancel.UseVisualStyleBackColor = True
        '
        'panel2
        '
        Me.panel2.BackColor = System.Drawing.Color.Transparent
        Me.panel2.Controls.Add(Me.PIC_SetState)
        Me.panel2.Controls.Add(Me.PIC_Delete)
        Me.panel2.Controls.Add(Me.PIC_DeleteAll)
        Me.panel2.Location = New System.Drawing.Point(15, 5)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(195, 38)
        Me.panel2.TabIndex = 40
        '
        'PIC_SetState
        '
        Me.PIC_SetState.BackColor = System.Drawing.Color.Purple
        Me.PIC_SetState.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PIC_SetState.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PIC_SetState.Dock = System.Windows.Forms.DockStyle.Left
        Me.PIC_SetState.Enabled = False
        Me.PIC_SetState.Image = CType(resources.GetObject("PIC_SetState.Image"), System.Drawing.Image)
        Me.PIC_SetState.Location = New System.Drawing.Point(128, 0)
        Me.PIC_SetState.Name = "PIC_SetState"
        Me.PIC_SetState.Size = New System.Drawing.Size(64, 38)
        Me.PIC_SetState.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PIC_SetState.TabIndex = 20
        Me.PIC_SetState.TabStop = False
        Me.toolTip1.SetToolTip(Me.PIC_SetState, "تعین وضعیت چک")
        '
        'PIC_Delete
        '
        Me.PIC_Delete.BackColor = System.Drawing.Color.Purple
        Me.PIC_Delete.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PIC_Delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PIC_Delete.Dock = System.Windows.Forms.DockStyle.Left
        Me.PIC_Delete.Image = CType(resources.GetObject("PIC_Delete.Image"), System.Drawing.Image)
        Me.PIC_Delete.Location = New System.Drawing.Point(64, 0)
        Me.PIC_Delete.Name = "PIC_Delete"
        Me.PIC_Delete.Size = New System.Drawing.Size(64, 38)
        Me.PIC_Delete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PIC_Delete.TabIndex = 0
        Me.PIC_Delete.TabStop = False
        Me.toolTip1.SetToolTip(Me.PIC_Delete, "حذف مورد انتخاب شده")
        '
        'PIC_DeleteAll
        '
        Me.PIC_DeleteAll.BackColor = System.Drawing.Color.Purple
        Me.PIC_DeleteAll.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PIC_DeleteAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PIC_DeleteAll.Dock = System.Windows.Forms.DockStyle.Left
        Me.PIC_DeleteAll.Image = CType(resources.GetObject("PIC_DeleteAll.Image"), System.Drawing.Image)
        Me.PIC_DeleteAll.Location = New System.Drawing.Point(0, 0)
        Me.PIC_DeleteAll.Name = "PIC_DeleteAll"
        Me.PIC_DeleteAll.Size = New System.Drawing.Size(64, 38)
        Me.PIC_DeleteAll.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PIC_DeleteAll.TabIndex = 19
        Me.PIC_DeleteAll.TabStop = False
        Me.toolTip1.SetToolTip(Me.PIC_DeleteAll, "حذف کل لیست")
        '
        'toolTip1
        '
        Me.toolTip1.IsBalloon = True
        Me.toolTip1.ShowAlways = True
        Me.toolTip1.StripAmpersands = True
        '
        'pic_print
        '
        Me.pic_print.BackColor = System.Drawing.Color.Purple
        Me.pic_print.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic_print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic_print.Image = CType(resources.GetObject("pic_print.Image"), System.Drawing.Image)
        Me.pic_print.Location = New System.Drawing.Point(209, 5)
        Me.pic_print.Name = "pic_print"
        Me.pic_print.Size = New System.Drawing.Size(64, 38)
        Me.pic_print.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pic_print.TabIndex = 21
        Me.pic_print.TabStop = False
        Me.toolTip1.SetToolTip(Me.pic_print, "چاپ لیست گزارش")
        '
        'CmdExcel
        '
        Me.CmdExcel.BackColor = System.Drawing.Color.Purple
        Me.CmdExcel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CmdExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdExcel.Image = CType(resources.GetObject("CmdExcel.Image"), System.Drawing.Image)
        Me.CmdExcel.Location = New System.Drawing.Point(279, 5)
        Me.CmdExcel.Name = "CmdExcel"
        Me.CmdExcel.Size = New System.Drawing.Size(64, 38)
        Me.CmdExcel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CmdExcel.TabIndex = 41
        Me.CmdExcel.TabStop = False
        Me.toolTip1.SetToolTip(Me.CmdExcel, "اکسل")
        '
        'PNL_SetState
        '
        Me.PNL_SetState.Controls.Add(Me.BTN_CancelState)
        Me.PNL_SetState.Controls.Add(Me.BTN_SetState)
        Me.PNL_SetState.Controls.Add(Me.LBL_Mablagh)
        Me.PNL_SetState.Controls.Add(Me.LBL_Date)
        Me.PNL_SetState.Controls.Add(Me.label2)
        Me.PNL_SetState.Controls.Add(Me.label1)
        Me.PNL_SetState.Controls.Add(Me.CMB_State)
        Me.PNL_SetState.Controls.Add(Me.label5)
        Me.PNL_SetState.Location = New System.Drawing.Point(13, 145)
        Me.PNL_SetState.Name = "PNL_SetState"
        Me.PNL_SetState.Size = New System.Drawing.Size(674, 309)
        Me.PNL_SetState.TabIndex = 41
        Me.PNL_SetState.Visible = False
        '
        'BTN_CancelState
        '
        Me.BTN_CancelState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_CancelState.BackColor = System.Drawing.Color.Red
        Me.BTN_CancelState.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTN_CancelState.Font = New System.Drawing.Font("B Yekan", 14.25!)
        Me.BTN_CancelState.ForeColor = System.Drawing.Color.White
        Me.BTN_CancelState.Location = New System.Drawing.Point(407, 253)
        Me.BTN_CancelState.Name = "BTN_CancelState"
        Me.BTN_CancelState.Size = New System.Drawing.Size(155, 38)
        Me.BTN_CancelState.TabIndex = 43
        Me.BTN_CancelState.Text = "بازگشت"
        Me.BTN_CancelState.UseVisualStyleBackColor = False
        '
        'BTN_SetState
        '
        Me.BTN_SetState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_SetState.BackColor = System.Drawing.Color.Purple
        Me.BTN_SetState.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTN_SetState.Font = New System.Drawing.Font("B Yekan", 14.25!)
        Me.BTN_SetState.ForeColor = System.Drawing.Color.White
        Me.BTN_SetState.Location = New System.Drawing.Point(78, 253)
        Me.BTN_SetState.Name = "BTN_SetState"
        Me.BTN_SetState.Size = New System.Drawing.Size(155, 38)
        Me.BTN_SetState.TabIndex = 42
        Me.BTN_SetState.Text = "ذخیره تغییرات"
        Me.BTN_SetState.UseVisualStyleBackColor = False
        '
        'LBL_Mablagh
        '
        Me.LBL_Mablagh.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Mablagh.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LBL_Mablagh.ForeColor = System.Drawing.Color.DarkOrange
        Me.LBL_Mablagh.Location = New System.Drawing.Point(193, 118)
        Me.LBL_Mablagh.Name = "LBL_Mablagh"
        Me.LBL_Mablagh.Size = New System.Drawing.Size(178, 29)
        Me.LBL_Mablagh.TabIndex = 31
        '
        'LBL_Date
        '
        Me.LBL_Date.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Date.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LBL_Date.ForeColor = System.Drawing.Color.DarkOrange
        Me.LBL_Date.Location = New System.Drawing.Point(193, 72)
        Me.LBL_Date.Name = "LBL_Date"
        Me.LBL_Date.Size = New System.Drawing.Size(178, 29)
        Me.LBL_Date.TabIndex = 30
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label2.ForeColor = System.Drawing.Color.Purple
        Me.label2.Location = New System.Drawing.Point(398, 118)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(83, 29)
        Me.label2.TabIndex = 29
        Me.label2.Text = "مبلغ چک :"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.BackColor = System.Drawing.Color.Transparent
        Me.label1.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label1.ForeColor = System.Drawing.Color.Purple
        Me.label1.Location = New System.Drawing.Point(395, 72)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(86, 29)
        Me.label1.TabIndex = 28
        Me.label1.Text = "تاریخ چک :"
        '
        'CMB_State
        '
        Me.CMB_State.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_State.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CMB_State.ForeColor = System.Drawing.Color.Purple
        Me.CMB_State.FormattingEnabled = True
        Me.CMB_State.Items.AddRange(New Object() {"وصول شد", "برگشت خورد"})
        Me.CMB_State.Location = New System.Drawing.Point(193, 162)
        Me.CMB_State.Name = "CMB_State"
        Me.CMB_State.Size = New System.Drawing.Size(173, 37)
        Me.CMB_State.TabIndex = 27
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.BackColor = System.Drawing.Color.Transparent
        Me.label5.Font = New System.Drawing.Font("B Yekan", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.label5.ForeColor = System.Drawing.Color.Purple
        Me.label5.Location = New System.Drawing.Point(391, 165)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(105, 29)
        Me.label5.TabIndex = 26
        Me.label5.Text = "وضعیت چک :"
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.CmdExcel)
        Me.panel1.Controls.Add(Me.pic_print)
        Me.panel1.Controls.Add(Me.BTN_Cancel)
        Me.panel1.Controls.Add(Me.panel2)
        Me.panel1.Location = New System.Drawing.Point(25, 499)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(653, 49)
        Me.panel1.TabIndex = 42
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.BackColor = System.Drawing.Color.Transparent
        Me.label4.Font = New System.Drawing.Font("B Yekan", 14.25!)
        Me.label4.ForeColor = System.Drawing.Color.Purple
        Me.label4.Location = New System.Drawing.Point(481, 13)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(206, 29)
        Me.label4.TabIndex = 44
        Me.label4.Text = "جستجو بر اساس حواله کرد :"
        '
        'TXT_VajhSearch
        '
        Me.TXT_VajhSearch.Font = New System.Drawing.Font("B Yekan", 14.25!)
        Me.TXT_VajhSearch.Location = New System.Drawing.Point(13, 10)
        Me.TXT_VajhSearch.Name = "TXT_VajhSearch"
        Me.TXT_VajhSearch.Size = New System.Drawing.Size(462, 36)
        Me.TXT_VajhSearch.TabIndex = 45
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.Location = New System.Drawing.Point(233, 457)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(448, 13)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "توجه : در این فرم کلیه چک هایی که بر روی این کامپیوتر صادر شده نمایش داده میشود"
        '
        'frmChequePrintRep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LavenderBlush
        Me.CancelButton = Me.BTN_Cancel
        Me.ClientSize = New System.Drawing.Size(699, 564)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TXT_VajhSearch)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.PNL_SetState)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.DGV_Report)
        Me.Controls.Add(Me.pictureBox7)
        Me.Controls.Add(Me.pictureBox5)
        Me.Controls.Add(Me.pictureBox6)
        Me.Controls.Add(Me.pictureBox4)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmChequePrintRep"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.pictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_Report, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel2.ResumeLayout(False)
        CType(Me.PIC_SetState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC_Delete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIC_DeleteAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_print, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmdExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PNL_SetState.ResumeLayout(False)
        Me.PNL_SetState.PerformLayout()
        Me.panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private pictureBox6 As PictureBox
    Private pictureBox7 As PictureBox
    Private pictureBox5 As PictureBox
    Private WithEvents DGV_Report As DataGridView
    Private pictureBox4 As PictureBox
    Private WithEvents BTN_Cancel As Button
    Private panel2 As Panel
    Private WithEvents PIC_Delete As PictureBox
    Private WithEvents PIC_DeleteAll As PictureBox
    Private toolTip1 As ToolTip
    Private WithEvents PIC_SetState As PictureBox
    Private WithEvents PNL_SetState As Panel
    Private WithEvents CMB_State As ComboBox
    Private label5 As Label
    Private label2 As Label
    Private label1 As Label
    Private LBL_Mablagh As Label
    Private LBL_Date As Label
    Private WithEvents BTN_CancelState As Button
    Private WithEvents BTN_SetState As Button
    Private panel1 As Panel
    Private label4 As Label
    Private WithEvents TXT_VajhSearch As TextBox
    Private WithEvents pic_print As PictureBox
    Friend WithEvents Label3 As Label
    Private WithEvents CmdExcel As PictureBox
End Class
End Namespace
