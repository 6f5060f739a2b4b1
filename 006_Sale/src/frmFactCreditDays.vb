' A partial ribbon form that holds a DevExpress advanced banded grid view, with its banded and
' plain columns, bands, a button and two check boxes. The constructor only calls
' InitializeComponent, and Dispose releases the components container before the base form. Two
' private access records of the same type and two integer width fields are kept alongside these
' controls for the rest of the class.
Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports C1.Win.C1FlexGrid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPivotGrid
Imports JalaliCurrentMonthFilterDevExpress
Imports mColWidth = JMPUB.Pub1


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFactCreditDays
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Nothing else runs here, so code that uses the control fields must run after
    ''' InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is released only on an explicit Dispose and only when it
            ' exists. The finalizer path passes False, so managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The view is Public and WithEvents, so outside code can reach it and this class can handle
    ''' its events with Handles clauses.
    ''' </summary>
    Public WithEvents GV As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Friend WithEvents RCreditDaysCol As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents FactTypeCol As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents cmdPdf As Button
    ''' <summary>
    ''' These two check boxes are Public, unlike the Friend button, so code outside the assembly can
    ''' read their state.
    ''' </summary>
    Public WithEvents ChkEdit As CheckBox
    Public WithEvents ChkSar As CheckBox
    Friend WithEvents BPrice As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gridBand6 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand3 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents BDesc As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents BPriceSale_B As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand5 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand4 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand7 As DevExpress.XtraGrid.Views.BandedGrid.GridBand

    ''' <summary>
    ''' Both access records share one type. Being Private, they are visible only inside this class.
    ''' </summary>
    Private UserAcR As JMPUB.Pub1.typAccess
    Private UserDocAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' Both integers start at zero until the class assigns them.
    ''' </summary>
    Private originalFormwidth As Integer
    Private originalFormCollapsed As Integer

End Class
