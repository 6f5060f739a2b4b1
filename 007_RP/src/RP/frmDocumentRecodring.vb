' Declares the shared fields and the fixed grid column indexes used by the document recording
' form, which derives from a DevExpress XtraForm.
Imports C1.Win.C1Input
Imports C1.Win.C1FlexGrid.Classic
Imports vb = Microsoft.VisualBasic
Imports Telerik.WinControls
Imports JMPUB.Pub1

Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmDocumentRecodring
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets methods that name this field in a Handles clause receive its events;
    ''' assigning a new control to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents txtDetailCode1 As Telerik.WinControls.UI.RadAutoCompleteBox

    Const DocOpcode_ As Short = 1000



    ''' <summary>
    ''' Dim at class level makes these fields Private, so only the parts of this partial class can
    ''' reach them.
    ''' </summary>
    Dim IdAutoDoc_ As Double



    Dim TotAccLoad As Boolean

    Dim DocNo As Integer
    Dim NDate As Integer
    Dim SqlSt1 As String
    Dim SqlSt2 As String
    Dim RowCounter As Decimal
    Dim m_AstCode As String
    Dim m_DetailCode As String
    Private ListAfterColEdit As Boolean
    Private RsAccCondition As DataView

    ''' <summary>
    ''' The column indexes run from 0 to 22 without gaps, one per grid column, so inserting a column
    ''' means renumbering every later one to keep them unique.
    ''' </summary>
    Private Const clRowId As Short = 0
    Private Const clAstAccCode As Short = 1
    Private Const clAstAccDesc As Short = 2
    Private Const clDetailCode2 As Short = 3
    Private Const clDetailAccCode As Short = 4
    Private Const clDetailCode3 As Short = 5
    Private Const clArticleDesc As Short = 6
    Private Const clDebtPrice As Short = 7
    Private Const clCredPrice As Short = 8
    Private Const clAccCondition As Short = 9
    Private Const clTotalAccDesc As Short = 10
    Private Const clDetailAccDesc As Short = 11
    Private Const clACode As Short = 12
    Private Const clAmount As Short = 13
    Private Const clAName As Short = 14
    Private Const clAPrice As Short = 15
    Private Const clIDRow As Short = 16
    Private Const clIdAutoDoc As Short = 17
    Private Const clDetail1Flag As Short = 18
    Private Const clDetail2Flag As Short = 19
    Private Const clDetail3Flag As Short = 20
    Private Const clDetailAccDesc2 As Short = 21
    Private Const clDetailAccDesc3 As Short = 22
    Private Const DOC_FILTER_REPORT_ID As Short = 311
    Private FlagShow2 As Boolean
    Private FlagShow3 As Boolean

End Class
End Namespace
