' Declares the controls and form-level state of a DevExpress XtraForm: WinForms labels, text
' boxes, two radio buttons, a group box, tab pages, a file-open dialog and a grid view with three
' column fields, plus DataTables and Boolean flags that the rest of the class shares. Fields
' declared with Dim at class level are Private, so only code inside this class, across its partial
' parts, can read them. Controls declared WithEvents can have their events bound through Handles
' clauses in the class. Option Strict Off lets code in this file use late binding and implicit
' narrowing conversions.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Windows.Forms.DialogResult
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class FrmPersonelId
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Stays Nothing until something assigns it, so any use of it has to allow for Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Public rather than Friend, so ToolTip1 can be reached from outside this assembly;
    ''' CommonDialog1Open below is declared the same way.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' _IsAdvance_0 and _IsAdvance_1 are two separate fields, so code that treats them as a pair
    ''' has to name each one.
    ''' </summary>
    Friend WithEvents _IsAdvance_0 As System.Windows.Forms.RadioButton
    Friend WithEvents _IsAdvance_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents _Label6_1 As System.Windows.Forms.Label
    Friend WithEvents _Label6_2 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Boy As System.Windows.Forms.TextBox
    Friend WithEvents Girl As System.Windows.Forms.TextBox
    Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GV As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' Boolean fields start False, so FLoad reads False until code sets it.
    ''' </summary>
    Dim FLoad As Boolean 'اگر لودشدن متغیر 1یه
    ''' <summary>
    ''' A Short field starts at 0 and holds only values from -32768 to 32767.
    ''' </summary>
    Dim Cstate As Short
    Dim Target As DataTable 'براي جايگزيني
    Dim Replace_Renamed As DataTable ' جايگزين
    Dim TmpPId As DataTable ' براي جايگزيني
    ''' <summary>
    ''' This DataTable and each one below start as Nothing, so reading rows from one before it is
    ''' assigned throws NullReferenceException.
    ''' </summary>
    Dim pid As DataTable
    Dim rsGrade As DataTable
    Dim rsInsurType As DataTable
    Dim rsInsurBranch As DataTable
    Dim rsTaxBranch As DataTable
    Dim rsBank As DataTable
    Dim rsGrad As DataTable
    Dim rsGradField As DataTable
    Dim rsSold As DataTable
    Dim rsWayCode As DataTable
    Dim rsShiftTemp As DataTable
    Dim rsJobInit As DataTable
    Dim rsTrain As DataTable
    Dim rsTrainMax As DataTable
    Dim rsWork As DataTable
    Dim rsWorkMax As DataTable
    Dim rsAward As DataTable
    Dim rsAwardMax As DataTable
    Dim UserAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' Nothing in this declaration ties it to rsTrain, so the flag and the table change only where
    ''' code sets each of them.
    ''' </summary>
    Dim rsTrain_Open As Boolean

    ''' <summary>
    ''' In VB.NET the As Boolean clause applies to every name in the list, so all five flags are
    ''' Boolean and start False.
    ''' </summary>
    Dim TrainFlag, EduFlag, AwardFlag, DependFlag, LangFlag As Boolean
    Dim AbilityFlag, DescFlag As Boolean
    Dim WorkFlag As Boolean

    Dim PcodeValidFlag As Boolean
    Dim PcodeMove As Boolean
    ''' <summary>
    ''' Declared without bounds, LoadTabFlag is Nothing until ReDim gives it a size, and indexing it
    ''' before then throws NullReferenceException.
    ''' </summary>
    Dim LoadTabFlag() As Boolean

End Class
