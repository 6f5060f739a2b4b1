' Declares the controls and working state of a DevExpress form built around an advanced banded
' grid, with three grid-lookup repository editors, each paired with its own drop-down grid view,
' and a popup container that holds a second grid. No behaviour is defined here; WithEvents on the
' controls lets Handles clauses bind to their events. The DataTable fields and the Finit flag hold
' state that the form's methods share.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports JMPUB
Imports C1.Win.C1FlexGrid
Imports DevExpress.XtraGrid.Columns
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraEditors.Controls.Native
Imports System.Data.OleDb
Imports Telerik.WinControls.UI
Imports System.Data.SQLite
Imports JALALIDATE
Imports System.Drawing
Imports LanguageModule
Imports FastNet
Imports DevExpress.XtraGrid.Views.BandedGrid


Namespace RP
Partial Friend Class frmCalcporsant
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Public rather than Friend, so code outside the assembly can reach the save button too.
    ''' </summary>
    Public WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents MGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Friend WithEvents TileViewColumn1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn5 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    ''' <summary>
    ''' Each grid-lookup editor is declared next to the GridView that supplies its drop-down list:
    ''' GridBuy with GridBuyLookUp and GridVerify with GridVerifyLookUp.
    ''' </summary>
    Friend WithEvents GridSale As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridsaleLookUp As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridBuy As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridBuyLookUp As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridVerify As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridVerifyLookUp As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LbtDocDateTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LbtDocDateF As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' ContainerEdit opens a popup; ContainerControl and its GridContains grid with
    ''' GridViewContains are the matching popup content.
    ''' </summary>
    Friend WithEvents ContainerEdit As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents ContainerControl As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents GridContains As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewContains As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TileViewColumn6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn7 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents RepositoryItemMemoExEditCheq As DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit
    Friend WithEvents TileViewColumn8 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents TileViewColumn9 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    ''' <summary>
    ''' Bands group the banded columns under shared headers in GV.
    ''' </summary>
    Friend WithEvents BDesc As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents BPriceSale_B As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents BMarginPer As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents TileViewColumn10 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Components added to this container can be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
#Region "Defines"
    ''' <summary>
    ''' Typed by Pub1.typAccess; it stays at its default value until assigned.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess
#End Region
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
#Region "Defines Constuct Method"
    ''' <summary>
    ''' One Dim declares all seven tables. Each is Nothing until assigned, so code must assign a
    ''' table before reading its Rows or Columns.
    ''' </summary>
    Dim CheqTable, SalaryTable, SalaryDetTable, FactSOpen, GiftTable, CostsTable, TblVerify As DataTable
    Dim TblPSante As DataTable
    Dim TblPrevMonth As DataTable
    Dim DocTable As DataTable
    ''' <summary>
    ''' Defaults to False when the form is created.
    ''' </summary>
    Dim Finit As Boolean
#End Region
    ''' <summary>
    ''' The New initializer builds this editor during construction, so it is never Nothing. The
    ''' other WithEvents editor fields stay Nothing until assigned.
    ''' </summary>
    Friend WithEvents ConGridEdit As RepositoryItemPopupContainerEdit = New RepositoryItemPopupContainerEdit
End Class
End Namespace
