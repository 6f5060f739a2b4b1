' Declares the form's input controls as WithEvents fields, so event handlers elsewhere in this
' partial class can bind to them with Handles clauses. The constructor calls InitializeComponent,
' and Dispose releases the components container before handing off to the base XtraForm.
Imports DevExpress.XtraEditors.Repository

Namespace RP
Partial Class frmCalcporsant
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each WithEvents field stays Nothing until assigned, and Handles clauses attach to whatever
    ''' control it holds.
    ''' </summary>
    Public WithEvents txtFinancYear As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckedComboBoxEdit lets the user tick several items in one drop-down list.
    ''' </summary>
    Private WithEvents ChkComboInv As DevExpress.XtraEditors.CheckedComboBoxEdit
    ''' <summary>
    ''' MaskedTextBox limits typed input to the pattern set in its Mask property.
    ''' </summary>
    Public WithEvents TxtTdate As System.Windows.Forms.MaskedTextBox
    Public WithEvents TxtFdate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents FMonth As System.Windows.Forms.ComboBox
    Public WithEvents TxtDoc As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents GrpDoc As System.Windows.Forms.GroupBox
    Public WithEvents CmdDocIns As System.Windows.Forms.Button
    Public WithEvents CmdDocDel As System.Windows.Forms.Button
    Private WithEvents chkAutoDoc As System.Windows.Forms.CheckBox
    Public WithEvents TxtSahm As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents TxtTDateOpenFact As System.Windows.Forms.MaskedTextBox
    Public WithEvents TxtFDateOpenFact As System.Windows.Forms.MaskedTextBox
    Private WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents TxtTDateCheq As System.Windows.Forms.MaskedTextBox
    Public WithEvents TxtFDateCheq As System.Windows.Forms.MaskedTextBox
    Private WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents TxtTDateDocs As System.Windows.Forms.MaskedTextBox
    Public WithEvents TxtFDateDocs As System.Windows.Forms.MaskedTextBox
    Private WithEvents CmbDetailCode As System.Windows.Forms.ComboBox

#Region "Declare"

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Disposing is True when called through Dispose() and False from the finalizer, where managed
    ''' objects must not be touched.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is True or False.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
