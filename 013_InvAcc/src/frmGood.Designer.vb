Partial Class frmGood
	Inherits DevExpress.XtraEditors.XtraForm

	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		InitializeComponent()
	End Sub

	Private dcmSpecFlag(20) As Boolean
	Private dcmLatinCountUnitFlag(1) As Boolean
	Private dcmCountunit As New System.Collections.ArrayList()
	Private dcmLatinCountUnit As New System.Collections.ArrayList()
	Private dcmSpec As New System.Collections.ArrayList()

	Public WithEvents OtherN1C As System.Windows.Forms.Label
	Public WithEvents OtherN2C As System.Windows.Forms.Label
	Public WithEvents OtherD1C As System.Windows.Forms.Label
	Public WithEvents _OtherTC_1 As System.Windows.Forms.Label
	Public WithEvents _OtherTC_2 As System.Windows.Forms.Label
	Public WithEvents _OtherTC_3 As System.Windows.Forms.Label
	Public WithEvents _OtherTC_4 As System.Windows.Forms.Label
	Public WithEvents _OtherTC_5 As System.Windows.Forms.Label
	Public WithEvents _OtherTC_6 As System.Windows.Forms.Label
	Public WithEvents _OtherTC_7 As System.Windows.Forms.Label
	Public WithEvents _OtherTC_8 As System.Windows.Forms.Label
	Public WithEvents OtherD1 As System.Windows.Forms.MaskedTextBox
	Public WithEvents _OtherT_2 As System.Windows.Forms.TextBox
	Public WithEvents _OtherT_3 As System.Windows.Forms.TextBox
	Public WithEvents _OtherT_4 As System.Windows.Forms.TextBox
	Public WithEvents _OtherT_5 As System.Windows.Forms.TextBox
	Public WithEvents _OtherT_6 As System.Windows.Forms.TextBox
	Public WithEvents _OtherT_7 As System.Windows.Forms.TextBox
	Public WithEvents _OtherT_8 As System.Windows.Forms.TextBox
	Public WithEvents OtherN1 As System.Windows.Forms.TextBox
	Public WithEvents OtherN2 As System.Windows.Forms.TextBox
	Public WithEvents _OtherT_1 As System.Windows.Forms.TextBox
	Public WithEvents TabOther As System.Windows.Forms.TabPage
	Public WithEvents _SpecDesc_1 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_2 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_3 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_4 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_5 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_6 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_7 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_8 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_9 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_10 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_11 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_12 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_13 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_14 As System.Windows.Forms.Label
	Public WithEvents _SpecDesc_15 As System.Windows.Forms.Label
	Public WithEvents TabSpec As System.Windows.Forms.TabPage
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents AvgFee As System.Windows.Forms.TextBox
	Public WithEvents StandardFee As System.Windows.Forms.TextBox
	Public WithEvents txtmarj1 As System.Windows.Forms.TextBox
	Public WithEvents Txtmarj2 As System.Windows.Forms.TextBox
	Public WithEvents txtmarj3 As System.Windows.Forms.TextBox
	Public WithEvents TabFee As System.Windows.Forms.TabPage
	Public WithEvents LatinName As System.Windows.Forms.TextBox
	Public WithEvents Label29 As System.Windows.Forms.Label
	Public WithEvents Label34 As System.Windows.Forms.Label
	Public WithEvents Label35 As System.Windows.Forms.Label
	Public WithEvents Frame1 As DevExpress.XtraEditors.GroupControl
	Public WithEvents txtLeadTime As System.Windows.Forms.TextBox
	Public WithEvents txtStdRate As System.Windows.Forms.TextBox
	Public WithEvents txtStdGoodCode As System.Windows.Forms.TextBox
	Public WithEvents BatchFlg As System.Windows.Forms.CheckBox
	Public WithEvents LifeTime As System.Windows.Forms.TextBox
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents MinStock As System.Windows.Forms.TextBox
	Public WithEvents txtDetailCode As System.Windows.Forms.TextBox
	Public WithEvents txtDetailName As System.Windows.Forms.TextBox
	Public WithEvents txtPlaceDsc As System.Windows.Forms.TextBox
    Public WithEvents txtMinStock2 As TextBox
End Class
