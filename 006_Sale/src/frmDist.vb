' Declares members of a partial XtraForm class: a public tooltip, three controls declared
' WithEvents, private state fields, two public integer date fields, and a run of Short constants
' numbered 0 through 12 without gaps or repeats.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient
Imports System.Text.UnicodeEncoding

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmDist
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new instance moves
    ''' those handlers to it.
    ''' </summary>
    Friend WithEvents CmbTahvilD As ComboBox
    Friend WithEvents CmdChapToziKala As Button
    Friend WithEvents CmbStatusFilter As ComboBox

    Dim FistFLoad As Boolean
    Dim SqlSt As String
    Dim Cstate As Short
    Public StartDateVal As Integer
    Public EndDateVal As Integer
    Dim InvExitDocDate As Integer
    Dim StrInvExitDocDate As String
    Dim MaxAlDocNo As Short
    Dim GRQ2_Open As Boolean
    Dim FQr As DataTable
    Dim ExitForm As Boolean
    Dim UserAcR, UserAcRMali As JMPUB.Pub1.typAccess

    ''' <summary>
    ''' Values run consecutively from 0 to 12, so inserting one means renumbering every later
    ''' constant.
    ''' </summary>
    Const clRowid As Short = 0

    Const clStatusDesc As Short = 1
    Const clDetailAccDesc2 As Short = 2
    Const clDisWay As Short = 3

    Const ClStrDate As Short = 4
    Const clDetailAccDesc1 As Short = 5
    Const clFactNo As Short = 6

    Const clFactDateStr As Short = 7
    Const clFactPrice As Short = 8
    Const clReceiver As Short = 9

    Const clFinancYear As Short = 10
    Const clFactDate As Short = 11
    Const clStatus As Short = 12

End Class
