Partial Class frmDist
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents FinancYear As System.Windows.Forms.TextBox
    Public WithEvents cmdLoad As System.Windows.Forms.Button
    Public WithEvents idDis As System.Windows.Forms.TextBox
    Public WithEvents _Option1_1 As System.Windows.Forms.RadioButton
    Public WithEvents StartDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents End_Date As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents SSFrame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdshowfact As System.Windows.Forms.Button
    Public WithEvents cmdsave As System.Windows.Forms.Button
    Public WithEvents cmdexit As System.Windows.Forms.Button
    Public WithEvents cmdshowdist As System.Windows.Forms.Button
    Public WithEvents SSFrame2 As System.Windows.Forms.GroupBox
    Public WithEvents Option1 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
End Class
