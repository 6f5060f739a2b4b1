' Declares the designer half of the salary order form: its text boxes, labels and combo boxes,
' plus form-level fields for data tables, an SQL string, access rights and short state values. The
' constructor builds the controls, and Dispose releases the component container before the base
' form cleans up.
Option Strict Off
Option Explicit On

Imports JMPUB.Pub1

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmSalaryOrder
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Sal12 As System.Windows.Forms.TextBox
    Public WithEvents Sal2 As System.Windows.Forms.TextBox
    Public WithEvents Sal3 As System.Windows.Forms.TextBox
    Public WithEvents Sal10 As System.Windows.Forms.TextBox
    Public WithEvents Sal11 As System.Windows.Forms.TextBox
    Public WithEvents Sal7 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents _Label1_0 As System.Windows.Forms.Label
    Friend WithEvents AstGroupCode As System.Windows.Forms.ComboBox
    Friend WithEvents idOrderType As System.Windows.Forms.ComboBox

    Dim FLoad As Boolean
    ''' <summary>
    ''' One As clause after several names gives every one of these seven variables the DataTable
    ''' type.
    ''' </summary>
    Dim PIdD, PIdC, PIdJ, PIDP, Sal, Deps, idBaseTemp As System.Data.DataTable
    Dim strSQLBase As String
    Dim TableName As String
    Dim UserAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' All three names here share the Short type.
    ''' </summary>
    Dim Cstate, DepIdTemp, jobIdTemp As Short
    Public OrderCallType As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The component container is released only when Disposing is True, so a call with False
        ' skips it.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs for both values of Disposing, after the container is handled.
        MyBase.Dispose(Disposing)
    End Sub

End Class
