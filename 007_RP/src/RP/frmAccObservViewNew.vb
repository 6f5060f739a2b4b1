' Holds the designer-side part of a DevExpress form: grid columns, a VB6-style radio button array,
' private state (an access record, an exit flag, short counters, a balance array, three
' Integer-keyed Decimal dictionaries with matching running totals) and the Dispose override that
' releases the designer's component container.
Imports JMPUB
Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAccObservViewNew
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    Public WithEvents ssdoctype As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Friend WithEvents GCredRemindInline As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GDebtRemindInline As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GRemindInline As DevExpress.XtraGrid.Columns.GridColumn

    Private UserAcR As Pub1.typAccess
    Private ExitForm As Boolean

    Private Const clRemainDebt As Short = 5
    Private Const clRemainCred As Short = 6

    Private Rand As Short 'نوع تراز 1-می بینه 2- کی از 3-تا برای جداول
    Private sodzian As Short
    Private firstdoc As Short
    Private Enddoc As Short
    Private Remain() As Decimal     'سطر آخر مانده در هر صفحه
    ''' <summary>
    ''' These three dictionaries are created empty with every new form instance, so each form starts
    ''' with no stored entries.
    ''' </summary>
    Private Remaind As New Dictionary(Of Integer, Decimal)
    Private RemaindDebt As New Dictionary(Of Integer, Decimal)
    Private RemaindCred As New Dictionary(Of Integer, Decimal)
    ''' <summary>
    ''' All three running totals begin at zero for each form instance.
    ''' </summary>
    Private customSum As Decimal = 0
    Private customSumDebt As Decimal = 0
    Private customSumCred As Decimal = 0

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Only an explicit Dispose call passes True; a finalizer run skips releasing the
        ' designer's components.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases, so XtraForm always gets to release its own resources.
        MyBase.Dispose(Disposing)
    End Sub
End Class
End Namespace
