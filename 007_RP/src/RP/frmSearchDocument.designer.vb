Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchDocument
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
		Public WithEvents ArticleDesc As System.Windows.Forms.TextBox
	Public WithEvents cmdShowDoc As System.Windows.Forms.Button
	Public WithEvents cmdNew As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
		Public WithEvents Frame2 As System.Windows.Forms.GroupBox
		Public WithEvents FinancYear As System.Windows.Forms.TextBox
	Public WithEvents Article As System.Windows.Forms.TextBox
	Public WithEvents FromDetail As System.Windows.Forms.TextBox
	Public WithEvents ToDetail As System.Windows.Forms.TextBox
	Public WithEvents cmdHelp1 As System.Windows.Forms.Button
    Public WithEvents SFinYear As System.Windows.Forms.MaskedTextBox
    Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents EFinYear As System.Windows.Forms.MaskedTextBox
    Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents SumDebt As System.Windows.Forms.TextBox
    Public WithEvents SumCred As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchDocument))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdShowDoc = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.ChkComboInv = New DevExpress.XtraEditors.CheckedComboBoxEdit
        Me.ArticleDesc = New System.Windows.Forms.TextBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.Cmdhlp2 = New System.Windows.Forms.Button
        Me.ToAsstant = New C1.Win.C1Input.C1DropDownControl
        Me.FromAsstant = New C1.Win.C1Input.C1DropDownControl
        Me.Value = New C1.Win.C1Input.C1NumericEdit
        Me.FinancYear = New System.Windows.Forms.TextBox
        Me.Article = New System.Windows.Forms.TextBox
        Me.FromDetail = New System.Windows.Forms.TextBox
        Me.ToDetail = New System.Windows.Forms.TextBox
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdHelp1 = New System.Windows.Forms.Button
        Me.SFinYear = New System.Windows.Forms.MaskedTextBox
        Me.SDocDate = New System.Windows.Forms.MaskedTextBox
        Me.EFinYear = New System.Windows.Forms.MaskedTextBox
        Me.EDocDate = New System.Windows.Forms.MaskedTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.SumDebt = New System.Windows.Forms.TextBox
        Me.SumCred = New System.Windows.Forms.TextBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Line1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.adcArticleAnalyse = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.adcArticleAnalyseSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.AnalyseGrid = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.ToAsstant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FromAsstant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.adcArticleAnalyse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.adcArticleAnalyse.SuspendLayout()
        CType(Me.adcArticleAnalyseSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AnalyseGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdShowDoc
        '
        Me.cmdShowDoc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdShowDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdShowDoc.Enabled = False
        Me.cmdShowDoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdShowDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShowDoc.Image = CType(resources.GetObject("cmdShowDoc.Image"), System.Drawing.Image)
        Me.cmdShowDoc.Location = New System.Drawing.Point(8, 16)
        Me.cmdShowDoc.Name = "cmdShowDoc"
        Me.cmdShowDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdShowDoc.Size = New System.Drawing.Size(97, 33)
        Me.cmdShowDoc.TabIndex = 1
        Me.cmdShowDoc.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdShowDoc, "مشاهده سند")
        Me.cmdShowDoc.UseVisualStyleBackColor = False
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Enabled = False
        Me.cmdNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.Location = New System.Drawing.Point(8, 75)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(97, 33)
        Me.cmdNew.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmdNew, "جستجوي سند")
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(8, 135)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(97, 33)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'ChkComboInv
        '
        Me.ChkComboInv.AllowHtmlTextInToolTip = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.EditValue = ""
        Me.ChkComboInv.Location = New System.Drawing.Point(6, 121)
        Me.ChkComboInv.Name = "ChkComboInv"
        Me.ChkComboInv.Properties.AllowMultiSelect = True
        Me.ChkComboInv.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.ChkComboInv.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChkComboInv.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ChkComboInv.Properties.CloseOnOuterMouseClick = False
        Me.ChkComboInv.Properties.DisplayMember = "InvName"
        Me.ChkComboInv.Properties.DropDownRows = 15
        Me.ChkComboInv.Properties.ForceUpdateEditValue = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.Properties.SelectAllItemCaption = "(انتخاب همه)"
        Me.ChkComboInv.Properties.ShowPopupCloseButton = False
        Me.ChkComboInv.Properties.ShowToolTipForTrimmedText = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChkComboInv.Properties.ValidateOnEnterKey = True
        Me.ChkComboInv.Properties.ValueMember = "InvCode"
        Me.ChkComboInv.Size = New System.Drawing.Size(426, 22)
        SuperToolTip1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[False]
        ToolTipTitleItem1.Text = "مهم"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "پیش فرض بدون مراکز ضایعات واژگونی و ریکال و قرنطینه می باشد در صورت نیاز انتخاب" & _
            " گردد"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.ChkComboInv.SuperTip = SuperToolTip1
        Me.ChkComboInv.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.ChkComboInv, "پیش فرض بدون مراکز ضایعات واژگونی و ریکال و قرنطینه می باشد در صورت نیاز انتخاب" & _
                " گردد")
        Me.ChkComboInv.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        Me.ChkComboInv.ToolTipTitle = "انبار یا مراکز"
        '
        'ArticleDesc
        '
        Me.ArticleDesc.AcceptsReturn = True
        Me.ArticleDesc.BackColor = System.Drawing.SystemColors.Window
        Me.ArticleDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ArticleDesc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ArticleDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ArticleDesc.ForeColor = System.Drawing.Color.Blue
        Me.ArticleDesc.Location = New System.Drawing.Point(8, 487)
        Me.ArticleDesc.MaxLength = 0
        Me.ArticleDesc.Multiline = True
        Me.ArticleDesc.Name = "ArticleDesc"
        Me.ArticleDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ArticleDesc.Size = New System.Drawing.Size(615, 35)
        Me.ArticleDesc.TabIndex = 8
        Me.ArticleDesc.TabStop = False
        Me.ArticleDesc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.cmdShowDoc)
        Me.Frame2.Controls.Add(Me.cmdNew)
        Me.Frame2.Controls.Add(Me.cmdExit)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame2.Size = New System.Drawing.Size(113, 212)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.LabelControl1)
        Me.Frame1.Controls.Add(Me.ChkComboInv)
        Me.Frame1.Controls.Add(Me.Cmdhlp2)
        Me.Frame1.Controls.Add(Me.ToAsstant)
        Me.Frame1.Controls.Add(Me.FromAsstant)
        Me.Frame1.Controls.Add(Me.Value)
        Me.Frame1.Controls.Add(Me.FinancYear)
        Me.Frame1.Controls.Add(Me.Article)
        Me.Frame1.Controls.Add(Me.FromDetail)
        Me.Frame1.Controls.Add(Me.ToDetail)
        Me.Frame1.Controls.Add(Me.cmdHelp)
        Me.Frame1.Controls.Add(Me.cmdHelp1)
        Me.Frame1.Controls.Add(Me.SFinYear)
        Me.Frame1.Controls.Add(Me.SDocDate)
        Me.Frame1.Controls.Add(Me.EFinYear)
        Me.Frame1.Controls.Add(Me.EDocDate)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(128, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(569, 212)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(438, 124)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl1.TabIndex = 19
        Me.LabelControl1.Text = "انتخاب مراکز فعالیت:"
        '
        'Cmdhlp2
        '
        Me.Cmdhlp2.BackColor = System.Drawing.SystemColors.Control
        Me.Cmdhlp2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cmdhlp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmdhlp2.Image = CType(resources.GetObject("Cmdhlp2.Image"), System.Drawing.Image)
        Me.Cmdhlp2.Location = New System.Drawing.Point(537, 121)
        Me.Cmdhlp2.Name = "Cmdhlp2"
        Me.Cmdhlp2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Cmdhlp2.Size = New System.Drawing.Size(21, 19)
        Me.Cmdhlp2.TabIndex = 24
        Me.Cmdhlp2.TabStop = False
        Me.Cmdhlp2.UseVisualStyleBackColor = False
        Me.Cmdhlp2.Visible = False
        '
        'ToAsstant
        '
        Me.ToAsstant.DisplayFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.ToAsstant.DisplayFormat.Inherit = CType(216, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.ToAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        Me.ToAsstant.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.ToAsstant.Location = New System.Drawing.Point(6, 68)
        Me.ToAsstant.Name = "ToAsstant"
        Me.ToAsstant.Size = New System.Drawing.Size(143, 19)
        Me.ToAsstant.TabIndex = 6
        Me.ToAsstant.Tag = Nothing
        Me.ToAsstant.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'FromAsstant
        '
        Me.FromAsstant.DisplayFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
        Me.FromAsstant.DisplayFormat.Inherit = CType(216, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.FromAsstant.DropDownFormClassName = "Sale.frmAccTreeview"
        Me.FromAsstant.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.FromAsstant.Location = New System.Drawing.Point(233, 66)
        Me.FromAsstant.Name = "FromAsstant"
        Me.FromAsstant.Size = New System.Drawing.Size(134, 19)
        Me.FromAsstant.TabIndex = 5
        Me.FromAsstant.Tag = Nothing
        Me.FromAsstant.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.DropDown
        '
        'Value
        '
        Me.Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Value.DisplayFormat.CustomFormat = "###,###,###,###"
        Me.Value.DisplayFormat.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
        Me.Value.DisplayFormat.Inherit = CType(216, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Value.EditFormat.CustomFormat = "###,###,###,###"
        Me.Value.EditFormat.FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
        Me.Value.EditFormat.Inherit = CType(216, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Value.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Value.ImagePadding = New System.Windows.Forms.Padding(0)
        Me.Value.Location = New System.Drawing.Point(6, 178)
        Me.Value.Name = "Value"
        Me.Value.Size = New System.Drawing.Size(437, 20)
        Me.Value.TabIndex = 11
        Me.Value.Tag = Nothing
        Me.Value.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'FinancYear
        '
        Me.FinancYear.AcceptsReturn = True
        Me.FinancYear.BackColor = System.Drawing.SystemColors.Window
        Me.FinancYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FinancYear.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FinancYear.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FinancYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FinancYear.Location = New System.Drawing.Point(315, 13)
        Me.FinancYear.MaxLength = 4
        Me.FinancYear.Name = "FinancYear"
        Me.FinancYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FinancYear.Size = New System.Drawing.Size(57, 21)
        Me.FinancYear.TabIndex = 0
        '
        'Article
        '
        Me.Article.AcceptsReturn = True
        Me.Article.BackColor = System.Drawing.SystemColors.Window
        Me.Article.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Article.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Article.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Article.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Article.Location = New System.Drawing.Point(6, 149)
        Me.Article.MaxLength = 60
        Me.Article.Name = "Article"
        Me.Article.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Article.Size = New System.Drawing.Size(439, 22)
        Me.Article.TabIndex = 10
        Me.Article.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FromDetail
        '
        Me.FromDetail.AcceptsReturn = True
        Me.FromDetail.BackColor = System.Drawing.SystemColors.Window
        Me.FromDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FromDetail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FromDetail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FromDetail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FromDetail.Location = New System.Drawing.Point(233, 93)
        Me.FromDetail.MaxLength = 6
        Me.FromDetail.Name = "FromDetail"
        Me.FromDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FromDetail.Size = New System.Drawing.Size(134, 22)
        Me.FromDetail.TabIndex = 7
        '
        'ToDetail
        '
        Me.ToDetail.AcceptsReturn = True
        Me.ToDetail.BackColor = System.Drawing.SystemColors.Window
        Me.ToDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToDetail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ToDetail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ToDetail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ToDetail.Location = New System.Drawing.Point(6, 93)
        Me.ToDetail.MaxLength = 9
        Me.ToDetail.Name = "ToDetail"
        Me.ToDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToDetail.Size = New System.Drawing.Size(143, 22)
        Me.ToDetail.TabIndex = 8
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(537, 65)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdHelp.Size = New System.Drawing.Size(21, 19)
        Me.cmdHelp.TabIndex = 22
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.UseVisualStyleBackColor = False
        Me.cmdHelp.Visible = False
        '
        'cmdHelp1
        '
        Me.cmdHelp1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp1.Image = CType(resources.GetObject("cmdHelp1.Image"), System.Drawing.Image)
        Me.cmdHelp1.Location = New System.Drawing.Point(537, 93)
        Me.cmdHelp1.Name = "cmdHelp1"
        Me.cmdHelp1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdHelp1.Size = New System.Drawing.Size(21, 19)
        Me.cmdHelp1.TabIndex = 23
        Me.cmdHelp1.TabStop = False
        Me.cmdHelp1.UseVisualStyleBackColor = False
        Me.cmdHelp1.Visible = False
        '
        'SFinYear
        '
        Me.SFinYear.AllowPromptAsInput = False
        Me.SFinYear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SFinYear.ForeColor = System.Drawing.Color.Black
        Me.SFinYear.Location = New System.Drawing.Point(276, 37)
        Me.SFinYear.Mask = "####"
        Me.SFinYear.Name = "SFinYear"
        Me.SFinYear.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.SFinYear.Size = New System.Drawing.Size(41, 22)
        Me.SFinYear.TabIndex = 2
        Me.SFinYear.TabStop = False
        Me.SFinYear.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'SDocDate
        '
        Me.SDocDate.AllowPromptAsInput = False
        Me.SDocDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.SDocDate.Location = New System.Drawing.Point(323, 37)
        Me.SDocDate.Mask = "/00/00"
        Me.SDocDate.Name = "SDocDate"
        Me.SDocDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SDocDate.Size = New System.Drawing.Size(49, 22)
        Me.SDocDate.TabIndex = 1
        '
        'EFinYear
        '
        Me.EFinYear.AllowPromptAsInput = False
        Me.EFinYear.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EFinYear.ForeColor = System.Drawing.Color.Black
        Me.EFinYear.Location = New System.Drawing.Point(6, 41)
        Me.EFinYear.Mask = "####"
        Me.EFinYear.Name = "EFinYear"
        Me.EFinYear.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.EFinYear.Size = New System.Drawing.Size(41, 22)
        Me.EFinYear.TabIndex = 4
        Me.EFinYear.TabStop = False
        Me.EFinYear.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'EDocDate
        '
        Me.EDocDate.AllowPromptAsInput = False
        Me.EDocDate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.EDocDate.Location = New System.Drawing.Point(53, 41)
        Me.EDocDate.Mask = "/00/00"
        Me.EDocDate.Name = "EDocDate"
        Me.EDocDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EDocDate.Size = New System.Drawing.Size(49, 22)
        Me.EDocDate.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(449, 180)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(47, 17)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "مبلغ :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(373, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = ": سال مالي "
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(446, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = ": آرتيكل"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(393, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(88, 17)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = ": حساب تفصيل از"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(193, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(33, 17)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = ": تا"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(373, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(82, 17)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = ": حساب معين از"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(193, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(25, 17)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = ": تا"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(108, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(25, 17)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = ": تا"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(373, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(49, 17)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = ": تاريخ از"
        '
        'SumDebt
        '
        Me.SumDebt.AcceptsReturn = True
        Me.SumDebt.BackColor = System.Drawing.SystemColors.Window
        Me.SumDebt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumDebt.ForeColor = System.Drawing.Color.Black
        Me.SumDebt.Location = New System.Drawing.Point(161, 458)
        Me.SumDebt.MaxLength = 0
        Me.SumDebt.Name = "SumDebt"
        Me.SumDebt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumDebt.Size = New System.Drawing.Size(147, 21)
        Me.SumDebt.TabIndex = 4
        Me.SumDebt.TabStop = False
        Me.SumDebt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumCred
        '
        Me.SumCred.AcceptsReturn = True
        Me.SumCred.BackColor = System.Drawing.SystemColors.Window
        Me.SumCred.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumCred.ForeColor = System.Drawing.Color.Black
        Me.SumCred.Location = New System.Drawing.Point(8, 457)
        Me.SumCred.MaxLength = 0
        Me.SumCred.Name = "SumCred"
        Me.SumCred.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumCred.Size = New System.Drawing.Size(147, 21)
        Me.SumCred.TabIndex = 5
        Me.SumCred.TabStop = False
        Me.SumCred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Control
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Enabled = False
        Me.Text1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(368, 460)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(33, 14)
        Me.Text1.TabIndex = 6
        Me.Text1.TabStop = False
        Me.Text1.Text = ": جمع"
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.Red
        Me.Line1.Location = New System.Drawing.Point(3, 481)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(699, 1)
        Me.Line1.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(629, 483)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "شرح آرتيكل :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'adcArticleAnalyse
        '
        Me.adcArticleAnalyse.AddNewItem = Nothing
        Me.adcArticleAnalyse.AutoSize = False
        Me.adcArticleAnalyse.BindingSource = Me.adcArticleAnalyseSource
        Me.adcArticleAnalyse.CountItem = Me.BindingNavigatorCountItem
        Me.adcArticleAnalyse.CountItemFormat = "از {0}"
        Me.adcArticleAnalyse.DeleteItem = Nothing
        Me.adcArticleAnalyse.Dock = System.Windows.Forms.DockStyle.None
        Me.adcArticleAnalyse.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2})
        Me.adcArticleAnalyse.Location = New System.Drawing.Point(0, 427)
        Me.adcArticleAnalyse.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.adcArticleAnalyse.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.adcArticleAnalyse.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.adcArticleAnalyse.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.adcArticleAnalyse.Name = "adcArticleAnalyse"
        Me.adcArticleAnalyse.PositionItem = Me.BindingNavigatorPositionItem
        Me.adcArticleAnalyse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.adcArticleAnalyse.Size = New System.Drawing.Size(697, 22)
        Me.adcArticleAnalyse.TabIndex = 3
        Me.adcArticleAnalyse.Text = "BindingNavigator1"
        '
        'adcArticleAnalyseSource
        '
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(32, 19)
        Me.BindingNavigatorCountItem.Text = "از {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 22)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 22)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 19)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 22)
        '
        'AnalyseGrid
        '
        Me.AnalyseGrid.AllowBigSelection = False
        Me.AnalyseGrid.AllowFiltering = True
        Me.AnalyseGrid.AutoClipboard = True
        Me.AnalyseGrid.AutoGenerateColumns = False
        Me.AnalyseGrid.BorderStyle = CType(4, C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum)
        Me.AnalyseGrid.ClipboardCopyMode = CType(2, C1.Win.C1FlexGrid.ClipboardCopyModeEnum)
        Me.AnalyseGrid.Cols = 5
        Me.AnalyseGrid.ColumnInfo = resources.GetString("AnalyseGrid.ColumnInfo")
        Me.AnalyseGrid.FixedCols = 0
        Me.AnalyseGrid.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.AnalyseGrid.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.AnalyseGrid.Location = New System.Drawing.Point(0, 218)
        Me.AnalyseGrid.Name = "AnalyseGrid"
        Me.AnalyseGrid.NodeClosedPicture = Nothing
        Me.AnalyseGrid.NodeOpenPicture = Nothing
        Me.AnalyseGrid.OutlineCol = -1
        Me.AnalyseGrid.Rows = 1
        Me.AnalyseGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.AnalyseGrid.Size = New System.Drawing.Size(697, 201)
        Me.AnalyseGrid.StyleInfo = resources.GetString("AnalyseGrid.StyleInfo")
        Me.AnalyseGrid.TabIndex = 2
        Me.AnalyseGrid.TreeColor = System.Drawing.Color.DarkGray
        Me.AnalyseGrid.VisualStyle = CType(6, C1.Win.C1FlexGrid.VisualStyle)
        '
        'frmSearchDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(709, 526)
        Me.ControlBox = False
        Me.Controls.Add(Me.adcArticleAnalyse)
        Me.Controls.Add(Me.AnalyseGrid)
        Me.Controls.Add(Me.ArticleDesc)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.SumDebt)
        Me.Controls.Add(Me.SumCred)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Label9)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(73, 118)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearchDocument"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.ChkComboInv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.ToAsstant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FromAsstant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.adcArticleAnalyse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.adcArticleAnalyse.ResumeLayout(False)
        Me.adcArticleAnalyse.PerformLayout()
        CType(Me.adcArticleAnalyseSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AnalyseGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents adcArticleAnalyse As System.Windows.Forms.BindingNavigator
    Friend WithEvents adcArticleAnalyseSource As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AnalyseGrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Value As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents FromAsstant As C1.Win.C1Input.C1DropDownControl
    Friend WithEvents ToAsstant As C1.Win.C1Input.C1DropDownControl
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents Cmdhlp2 As System.Windows.Forms.Button
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents ChkComboInv As DevExpress.XtraEditors.CheckedComboBoxEdit

#End Region
End Class
End Namespace
