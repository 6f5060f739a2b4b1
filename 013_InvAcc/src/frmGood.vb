' Declares the controls of a DevExpress form (WinForms text boxes, labels and buttons, three
' DevExpress group panels, and VB6-compatibility control arrays) together with private flags,
' counters and a few public values that are kept as form-level state.
Imports Telerik.WinControls.UI
Imports System.Collections

Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmGood
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Public, so code outside the form can reach the tooltip instance; it stays Nothing until it
    ''' is assigned.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses, and Friend
    ''' keeps them visible only within the assembly.
    ''' </summary>
    Friend WithEvents txtMinStock3 As System.Windows.Forms.TextBox
    Friend WithEvents OrderAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Frame4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GrpName As System.Windows.Forms.TextBox
    Friend WithEvents GrpCode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' These VB6-compatibility arrays address their member controls by a numeric index, so one
    ''' handler can serve every control in the array and read which index raised the event.
    ''' </summary>
    Friend WithEvents OtherT As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Friend WithEvents OtherTC As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents SpecDesc As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region
    ''' <summary>
    ''' Class-level Dim fields are private. Until the form assigns them, the Booleans start as
    ''' False, the numbers as 0 and the strings as Nothing.
    ''' </summary>
    Dim FirstFloaded As Boolean
    Dim ModFlag As Boolean
    Dim RepositionFlag As Boolean
    Dim AddMark As Boolean
    Dim TempGoodCode As String
    Dim RecCount As String
    Dim Pos As Integer
    Dim UserAcR As JMPUB.Pub1.typAccess
    Dim dcmCountUnitFlag As Boolean
    Dim OpenAdodcFlag As Boolean
    Dim varCheck As Short
    ''' <summary>
    ''' Public Short fields hold only -32768 to 32767, so converting any value outside that range
    ''' into them raises an overflow.
    ''' </summary>
    Public GoodGroupId As Short
    Public OriginalHeight As Short
    Dim originalFormwidth As Integer
    Dim originalFormCollapsed As Integer
End Class
