' Declares the designer half of a DevExpress XtraForm: its controls as Public or Friend fields,
' twenty-one numbered Short indexes, a Double that holds an earlier value, a constructor and a
' Dispose override. The constructor runs InitializeComponent. Dispose frees the components
' container before handing control to the base form's cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmInvVerify_Ins2
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Fields marked WithEvents let Handles clauses attach event handlers to them, and assigning a
    ''' new control to such a field moves those handlers to the new instance.
    ''' </summary>
    Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
    Public WithEvents Month_Renamed As System.Windows.Forms.ComboBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents txtFTag As System.Windows.Forms.TextBox
    Public WithEvents txtETag As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents rptPreview As AxCrystal.AxCrystalReport
    ''' <summary>
    ''' A VB6 compatibility radio button array groups several buttons under one field and passes the
    ''' index of the button that raised each event.
    ''' </summary>
    Public WithEvents Option1 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Friend WithEvents cmbInvCode As System.Windows.Forms.ComboBox
    Friend WithEvents GoodCategory As System.Windows.Forms.ComboBox
    Friend WithEvents adcInvVerifySource As System.Windows.Forms.BindingSource
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents fgList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GrpLockedGrid As System.Windows.Forms.GroupBox
    Friend WithEvents RadLock As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GrpAmount3 As System.Windows.Forms.GroupBox
    Friend WithEvents GrpAmount2 As System.Windows.Forms.GroupBox
    Friend WithEvents GrpAmount1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadAmount2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents ChkAmount3 As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents RadAndOrType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents GrpFilter As System.Windows.Forms.GroupBox
    Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
    Friend WithEvents ToggleSwitch1 As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents ExpExcel As System.Windows.Forms.Button
    Friend WithEvents ImpExcel As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogExcel As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

    ''' <summary>
    ''' These indexes run from 0 to 20 with no gaps or repeats, so clTagNo is 1 and
    ''' clGoodThirdFaulty is 20. They are mutable instance fields rather than constants, so each
    ''' form instance holds its own copy, and any assignment changes the index that every later use
    ''' sees.
    ''' </summary>
    Dim clIdRow As Short = 0
    Dim clTagNo As Short = 1
    Dim clGoodCode As Short = 2
    Dim clGoodName As Short = 3
    Dim clBatchDesc As Short = 4
    Dim clBatchNo As Short = 5
    Dim clBatchYear As Short = 6
    Dim clStock As Short = 7
    Dim clFirstAmount As Short = 8
    Dim clSecondAmount As Short = 9
    Dim clThirdAmount As Short = 10
    Dim clFirstFaulty As Short = 11
    Dim clSecondFaulty As Short = 12
    Dim clThirdFaulty As Short = 13
    ''' <summary>
    ''' The OLD amount indexes 14 to 16 match the amount indexes 8 to 10 one to one by position.
    ''' </summary>
    Dim clOLDFirstAmount As Short = 14
    Dim clOLDSecondAmount As Short = 15
    Dim clOLDThirdAmount As Short = 16
    Dim clSerialNoBatch As Short = 17
    Dim clGoodFirstFaulty As Short = 18
    Dim clGoodSecondFaulty As Short = 19
    Dim clGoodThirdFaulty As Short = 20
    ''' <summary>
    ''' Starts at 0.0 like any unassigned Double and keeps the last stored value for the life of the
    ''' form instance.
    ''' </summary>
    Dim OldValue As Double

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are released only when Disposing is True and are skipped on the finalizer
        ' path.
        If Disposing Then
            ' The container can be Nothing, so it is checked before Dispose is called on it.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the base form's cleanup happens whether or not
        ' Disposing is True.
        MyBase.Dispose(Disposing)
    End Sub
End Class
