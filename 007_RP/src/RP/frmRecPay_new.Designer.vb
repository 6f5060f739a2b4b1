Namespace RP
Partial Class frmRecPay_new
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'frmRecPay_new overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)

        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)

    End Sub

    'Required by the DevExpress Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents txtAst As System.Windows.Forms.TextBox
    Public WithEvents txtTotal As System.Windows.Forms.TextBox
    Public WithEvents TlbExit As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbPrev As System.Windows.Forms.ToolStripButton
    Public WithEvents Tlbchap As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbDel As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbModify As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbLoad As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbLoadFrom As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbSaveAs As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbGrpPrn As System.Windows.Forms.ToolStripButton
    Public WithEvents tlbMain As System.Windows.Forms.ToolStrip
    Public WithEvents txtGrpRecNo As System.Windows.Forms.TextBox
    Public WithEvents FinancYear As System.Windows.Forms.TextBox
    Public WithEvents Desc2 As System.Windows.Forms.TextBox
    Public WithEvents Report1 As AxCrystal.AxCrystalReport
    Public WithEvents SerialNo As System.Windows.Forms.TextBox
    Public WithEvents TempDocNo As System.Windows.Forms.TextBox
    Public WithEvents Description As System.Windows.Forms.TextBox
    Public WithEvents ReceiveNo As System.Windows.Forms.TextBox
    Public WithEvents ReceiveDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents DocReport As AxCrystal.AxCrystalReport
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblSerialNo As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblRDate As System.Windows.Forms.Label
    Public WithEvents lblBackNo As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Frame4 As DevExpress.XtraEditors.GroupControl
    Public WithEvents RPPerson As System.Windows.Forms.TextBox
    Public WithEvents ArzUnitFee As System.Windows.Forms.TextBox
    Public WithEvents ntxtPrice As C1.Win.C1Input.C1NumericEdit
    Public WithEvents CheqNo As System.Windows.Forms.TextBox
    Public WithEvents Account As DevExpress.XtraEditors.PopupContainerEdit
    Public WithEvents StrCheqDate As System.Windows.Forms.MaskedTextBox

    Public WithEvents DetailCode2 As System.Windows.Forms.TextBox
    Public WithEvents DetailDesc2 As System.Windows.Forms.ComboBox
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents lblRPPerson As System.Windows.Forms.Label
    Public WithEvents Detail2Colon As System.Windows.Forms.Label
    Public WithEvents lblDetail2 As System.Windows.Forms.Label
    Public WithEvents DateColon As System.Windows.Forms.Label
    Public WithEvents desc2Colon As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblMaliat As System.Windows.Forms.Label
    Public WithEvents lblCheqPrice As System.Windows.Forms.Label
    Public WithEvents desc1Colon As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents lblDesc2 As System.Windows.Forms.Label
    Public WithEvents lblDesc1 As System.Windows.Forms.Label
    Public WithEvents lblDate As System.Windows.Forms.Label
    Public WithEvents ssfRecCheq As DevExpress.XtraEditors.GroupControl
    Public WithEvents cmdRowSave As System.Windows.Forms.Button
    Public WithEvents RowDesc As System.Windows.Forms.TextBox
    Dim adcRecPayType As New System.Windows.Forms.BindingSource
    Dim RPStatus As New System.Windows.Forms.BindingSource
    Dim rsStatus As New System.Windows.Forms.BindingSource
    Friend WithEvents GridFactSOpen As New DevExpress.XtraGrid.GridControl
    Friend WithEvents GridAccount As New DevExpress.XtraGrid.GridControl
End Class
End Namespace
