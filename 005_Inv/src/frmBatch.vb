' Declares the designer half of the partial form class frmBatch: its buttons, timer, text and
' combo boxes, split containers, a banded grid with its columns, and printing objects, plus
' private fields that hold form state. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form cleans up.
Imports JMPUB.Pub1
Imports JMPUB.DB
Imports mCoreLib.mCore
Imports mCoreLib.mFinancYear
Imports System.Collections.Generic
Imports DevExpress.XtraEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmBatch
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets event handlers declared with Handles attach to whichever control instance is
    ''' assigned to the field.
    ''' </summary>
    Public WithEvents cmdRet As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdDel As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents tmrAlarm As System.Windows.Forms.Timer
    Public WithEvents GoodName As System.Windows.Forms.TextBox
    Public WithEvents GoodCode As Telerik.WinControls.UI.RadAutoCompleteBox
    Public WithEvents financYear As System.Windows.Forms.TextBox
    Friend WithEvents Country As System.Windows.Forms.ComboBox
    Friend WithEvents Company As System.Windows.Forms.ComboBox
    Friend WithEvents SplitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitBarcode As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' MGrid displays its data through GV, an advanced banded view, and the BandedGridColumn fields
    ''' below are columns of that view.
    ''' </summary>
    Friend WithEvents MGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Friend WithEvents gridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents TileViewColumn0 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn12 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents RepositoryItemPictureEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents TileViewColumn1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn8 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn5 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn9 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn7 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn11 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents ExpExcel As System.Windows.Forms.Button
    Friend WithEvents printingSystem1 As DevExpress.XtraPrinting.PrintingSystem

    ''' <summary>
    ''' Dim at class level makes these fields private to the form, shared by the code in every part
    ''' of the partial class.
    ''' </summary>
    Dim Cstate As Short
    Dim rsGoodBatch As DataTable
    Dim batchFlag As Boolean
    Dim batchLife As Integer
    Dim ControlPress_ As Boolean
    Dim OldCaption As String
    Dim UserAcR As typAccess
    Private originalFormwidth As Integer
    Private originalFormCollapsed As Integer
    ''' <summary>
    ''' Created when the form is constructed, so the link exists before any handler or print call
    ''' uses it.
    ''' </summary>
    Private WithEvents pageBreakLink As New DevExpress.XtraPrinting.Link()

    ''' <summary>
    ''' InitializeComponent must run first, because no control field is assigned until it does.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call. The finalizer path passes False and
        ' skips releasing managed components.
        If Disposing Then
            ' components stays Nothing when no container-owned components were created, so the
            ' check avoids a null reference.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs in both paths so the base form always releases its window resources.
        MyBase.Dispose(Disposing)
    End Sub
End Class
