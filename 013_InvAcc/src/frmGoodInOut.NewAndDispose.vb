' Builds the frmGoodInOut form object and releases it, and declares the form's shared state and
' its controls. Field initializers create the binding source, the data table, the two flag arrays
' and the copy list before the constructor body calls InitializeComponent. Dispose releases the
' components container only on explicit disposal, then always defers to the base form.
Imports System.Data.SqlClient
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Drawing.Drawing2D
Imports Telerik.WinControls.Styles
Imports Telerik.WinControls.Themes
Imports System.Resources
Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Field initializers run before the constructor body, so this and the fields below already
    ''' exist when InitializeComponent executes.
    ''' </summary>
    Public WithEvents adcRDNo As BindingSource = New BindingSource
    Public Invs As New DataTable
    ''' <summary>
    ''' An upper bound of 30 gives 31 elements, indexed 0 through 30, all starting False; ColFlags
    ''' has the same shape.
    ''' </summary>
    Dim collock(30) As Boolean
    Dim ColFlags(30) As Boolean
    ''' <summary>
    ''' Starts empty; each inner list holds strings.
    ''' </summary>
    Dim CopyData As New List(Of List(Of String))

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only when Disposing is True; on the finalizer path
        ' (False) they are left alone.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases so the base form always finishes its own cleanup.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' WithEvents fields stay Nothing until assigned, and any Handles clauses bind only to the
    ''' instance assigned.
    ''' </summary>
    Public WithEvents txtGoodName As TextBox
    Public WithEvents txtTypeGroups As TextBox
    Public WithEvents BaseInv As TextBox
    Public WithEvents BaseInvDesc As TextBox
    Public WithEvents BaseYear As TextBox
    Public WithEvents RDBaseNo As TextBox
    Public WithEvents txtPrjDetailDesc As TextBox
    Public WithEvents txtDetailDesc As TextBox
    Public WithEvents txtDetailCode As TextBox
    Public WithEvents txtPrjDetailCode As TextBox
    Public WithEvents lblTypeGroups As Label
    Public WithEvents Label2 As Label
    Public WithEvents lblBaseName As Label
    Public WithEvents lblDetailName As Label
    Public WithEvents lblPrjDetailFlag As Label
    Public WithEvents fraBase As DevExpress.XtraEditors.GroupControl
    Public WithEvents fraList As DevExpress.XtraEditors.GroupControl
    Public WithEvents mseStrDate As MaskedTextBox
    Public WithEvents cmdSave As Button
    Public WithEvents cmdNew As Button
    Public WithEvents TlbExit As ToolStripButton
    Public WithEvents TlbPrev As ToolStripButton
    Public WithEvents Tlbchap As ToolStripButton
    Public WithEvents TlbDel As ToolStripButton
    Public WithEvents TlbModify As ToolStripButton
    Public WithEvents TlbLoad As ToolStripButton
    Public WithEvents TlbLoadFrom As ToolStripButton
    Public WithEvents TlbTransInfo As ToolStripButton
    Public WithEvents TlbSaveAs As ToolStripButton
    Public WithEvents HeaderRelation As ToolStripMenuItem
    Public WithEvents DetailRelation As ToolStripMenuItem
    Public WithEvents TlbRefrence As ToolStripDropDownButton
    Public WithEvents tlbMain As ToolStrip
    Public WithEvents txtTypeNo As TextBox
    Public WithEvents txtInvCode As TextBox
    Public WithEvents tempDocNo As TextBox
    Public WithEvents txtSerialNo As TextBox
    Public WithEvents txtRecDeliver As TextBox
    Public WithEvents txtDesc As TextBox
    Public WithEvents cmbRDType As ComboBox
    Public WithEvents mseRDNo As MaskedTextBox
    Public WithEvents mseFinancYear As MaskedTextBox
    Public WithEvents ImageList1 As ImageList
End Class
