' Declares the form's controls, the DataView and BindingSource fields holding its data, and
' per-column arrays for its grid. The constructor sets up the XtraForm base before
' InitializeComponent runs, and Dispose releases the components container before the base form
' disposes itself.
Imports JMPUB
Imports C1.Win.C1Input
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils


Namespace RP
Partial Friend Class frmDocumentRecodring
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Public WithEvents txtTemp As System.Windows.Forms.TextBox
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame2 As DevExpress.XtraEditors.GroupControl
    Public WithEvents sep As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TExit As System.Windows.Forms.ToolStripButton
    Public WithEvents Seperate1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _Toolbar1_Button6 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _Toolbar1_Button7 As System.Windows.Forms.ToolStripButton
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Frame3 As DevExpress.XtraEditors.GroupControl
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents Frame1 As DevExpress.XtraEditors.GroupControl
    Public WithEvents Frame5 As DevExpress.XtraEditors.GroupControl
    Public WithEvents Report1 As AxCrystal.AxCrystalReport

    ''' <summary>
    ''' Each DataView is created at declaration, so these fields are never Nothing even before any
    ''' data is loaded into them.
    ''' </summary>
    Private A_AccDocMaxNo As New DataView
    Private A_AccDocuments As New DataView
    Private A_AccDocItems As New DataView
    Private RSDetailAccCode3 As New DataView
    Private A_AstDsc As New DataView
    Private A_DetailAccIdent As New DataView
    Private A_DetailAccIdent2 As New DataView

    Private adcdoc As New BindingSource    '// for grid
    ''' <summary>
    ''' collock, ColFlags and colOrder are declared with upper bound 22, so each holds 23 entries
    ''' indexed 0 to 22; a column index of 23 or more would throw IndexOutOfRangeException.
    ''' </summary>
    Private collock(22) As Boolean   '// grid read only
    Dim ColFlags(22) As Boolean   '// grid fill flag
    Dim colOrder(22) As Short     '// grid col order
    Dim WhiteConstant As Color = Color.White
    Dim CopyData As New List(Of List(Of String))
    Dim isTemp As Boolean = False

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' The base constructor must run first so the XtraForm is set up before InitializeComponent
        ' runs.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are released only when Disposing is True; when it is False, only the base
        ' disposal below runs.
        If Disposing Then
            ' Skips the release when no components container was created.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs last in every case, whatever Disposing is.
        MyBase.Dispose(Disposing)
    End Sub

End Class
End Namespace
