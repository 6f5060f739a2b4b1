' Declares the designer-side half of the batch-update form: its controls, two sets of zero-based
' grid column indices, and a few per-form state fields. The constructor builds the controls
' through InitializeComponent, and Dispose releases the designer's component container before
' handing off to the XtraForm base.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frmBatchUpdate
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls with Handles clauses instead of
    ''' AddHandler calls.
    ''' </summary>
    Public WithEvents chkOrder As System.Windows.Forms.CheckBox
    Public WithEvents chkStock As System.Windows.Forms.CheckBox
    Public WithEvents _cmdAction_1 As System.Windows.Forms.Button
    Public WithEvents _cmdAction_0 As System.Windows.Forms.Button
    Public WithEvents txtFinance As System.Windows.Forms.TextBox
    Public WithEvents _cmdAction_2 As System.Windows.Forms.Button
    Public WithEvents _opnLoadType_1 As System.Windows.Forms.RadioButton
    Public WithEvents _opnLoadType_0 As System.Windows.Forms.RadioButton
    Public WithEvents txtRDNo As System.Windows.Forms.TextBox
    Public WithEvents _opnRDType_1 As System.Windows.Forms.RadioButton
    Public WithEvents _opnRDType_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Label3_2 As System.Windows.Forms.Label
    Public WithEvents _Label3_1 As System.Windows.Forms.Label
    Public WithEvents _Label3_0 As System.Windows.Forms.Label
    Public WithEvents frmInv As System.Windows.Forms.GroupBox
    Public WithEvents txtGoodDesc As System.Windows.Forms.TextBox
    Public WithEvents txtGoodCode As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents frmGood As System.Windows.Forms.GroupBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents frmList As System.Windows.Forms.GroupBox
    Friend WithEvents flxBatchList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents flxGoodList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents SplitContainer1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadBatchSel As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents ToggleSwitch1 As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents dcmInvCode As System.Windows.Forms.ComboBox
    Friend WithEvents MnuGoodRecdlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Starts as False, and PereviousX starts at 0, until code assigns them.
    ''' </summary>
    Dim MouseDown_ As Boolean
    Dim PereviousX As Single
    ''' <summary>
    ''' Column indices from 0 to 15, addressed by name so grid reads and writes do not depend on
    ''' literal numbers.
    ''' </summary>
    Const clRdType As Short = 0
    Const clTypeNo As Short = 1
    Const clRecDlvTypeDsc As Short = 2
    Const clInvCode As Short = 3
    Const clInvName As Short = 4
    Const clstrDate As Short = 5
    Const clRDNo As Short = 6
    Const clGoodCode As Short = 7
    Const clBatchNo As Short = 8
    Const clBatchYear As Short = 9
    Const clbatchDsc As Short = 10

    ''' <summary>
    ''' Shares index 10 with clbatchDsc, so both constants address the same column.
    ''' </summary>
    Const clAmaniStatus As Short = 10

    Const clAmount As Short = 11
    Const clStockLine As Short = 12
    Const clGoodName As Short = 13
    Const clRD_UID As Short = 14
    Const clIdRD As Short = 15
    ''' <summary>
    ''' A second index set restarting at 0, ending with clStock at 5 and clNewStock at 6, so it
    ''' describes a separate grid layout from the cl-prefixed set above.
    ''' </summary>
    Const clSInvCode As Short = 0
    Const clSBatchYear As Short = 1
    Const clSBatchNo As Short = 2
    Const clSBatchDescDest As Short = 3
    Const clSAmaniStatus As Short = 4

    Const clStock As Short = 5
    Const clNewStock As Short = 6
    Dim UserAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' Declared as Double and starts at 0.
    ''' </summary>
    Dim RowChanged_ As Double
    ''' <summary>
    ''' OLDBN and OLDBY start as Nothing until assigned.
    ''' </summary>
    Dim OLDBN As String
    Dim OLDBY As String

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, so the finalizer path leaves managed
        ' components alone.
        If Disposing Then
            ' The check avoids a NullReferenceException when the designer created no container.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form still releases its handle and child controls.
        MyBase.Dispose(Disposing)
    End Sub
End Class
