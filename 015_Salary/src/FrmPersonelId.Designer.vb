Partial Class FrmPersonelId
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        LoadTabFlag = New Boolean(12) {}

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents Pcode As System.Windows.Forms.TextBox
    Public WithEvents Lname As System.Windows.Forms.TextBox
    Public WithEvents Fname As System.Windows.Forms.TextBox
    Public WithEvents DetailDesc As System.Windows.Forms.TextBox
    Public WithEvents Label66 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents PerImage As System.Windows.Forms.PictureBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents SSFrame1 As System.Windows.Forms.GroupBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents m_Save As System.Windows.Forms.Button
    Public WithEvents m_del As System.Windows.Forms.Button
    Public WithEvents m_new As System.Windows.Forms.Button
    Public WithEvents m_exit As System.Windows.Forms.Button
    Public WithEvents SSFrame2 As System.Windows.Forms.GroupBox
    Public WithEvents Label51 As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Label50 As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Line3 As System.Windows.Forms.Label
    Public WithEvents Line11 As System.Windows.Forms.Label
    Public WithEvents Line10 As System.Windows.Forms.Label
    Public WithEvents Line9 As System.Windows.Forms.Label
    Public WithEvents _Line8_0 As System.Windows.Forms.Label
    Public WithEvents Line7 As System.Windows.Forms.Label
    Public WithEvents Line6 As System.Windows.Forms.Label
    Public WithEvents Line5 As System.Windows.Forms.Label
    Public WithEvents Line4 As System.Windows.Forms.Label
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents _Label31_9 As System.Windows.Forms.Label
    Public WithEvents _Label31_8 As System.Windows.Forms.Label
    Public WithEvents _Label31_7 As System.Windows.Forms.Label
    Public WithEvents _Label31_6 As System.Windows.Forms.Label
    Public WithEvents _Label31_5 As System.Windows.Forms.Label
    Public WithEvents _Label31_4 As System.Windows.Forms.Label
    Public WithEvents _Label31_3 As System.Windows.Forms.Label
    Public WithEvents _Label31_1 As System.Windows.Forms.Label
    Public WithEvents _Label31_2 As System.Windows.Forms.Label
    Public WithEvents _Label31_10 As System.Windows.Forms.Label
    Public WithEvents DAC As System.Windows.Forms.MaskedTextBox
    Public WithEvents DBC As System.Windows.Forms.MaskedTextBox
    Public WithEvents DCC As System.Windows.Forms.MaskedTextBox
    Public WithEvents DDC As System.Windows.Forms.MaskedTextBox
    Public WithEvents DEC As System.Windows.Forms.MaskedTextBox
    Public WithEvents DFC As System.Windows.Forms.MaskedTextBox
    Public WithEvents DA3 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DB3 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DC3 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DD3 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DE3 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DF3 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DA2 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DB2 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DC2 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DD2 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DE2 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DF2 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DA1 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DB1 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DC1 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DD1 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DE1 As System.Windows.Forms.MaskedTextBox
    Public WithEvents DF1 As System.Windows.Forms.MaskedTextBox
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents Label47 As System.Windows.Forms.Label
    Public WithEvents Label48 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label57 As System.Windows.Forms.Label
    Public WithEvents Label58 As System.Windows.Forms.Label
    Public WithEvents lblDefLunch As System.Windows.Forms.Label
    Public WithEvents lblLunch As System.Windows.Forms.Label
    Public WithEvents Lbltrafic As System.Windows.Forms.Label
    Public WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents Label65 As System.Windows.Forms.Label
End Class
