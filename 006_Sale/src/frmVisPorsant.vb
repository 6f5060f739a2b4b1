' Declares designer-marked fields for a ribbon form: ten grid bands for a banded grid view, two
' access records, two integers and a data table.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports JMPUB.Pub1
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Imports C1.Win.C1Input
Imports Microsoft.VisualBasic.Compatibility
Imports System.Security.Permissions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmVisPorsant
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Bands group columns under shared headers in a DevExpress banded grid view; WithEvents lets
    ''' methods handle these bands' events through Handles clauses.
    ''' </summary>
    Friend WithEvents BMarginPer As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand12 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand9 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand11 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand15 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand13 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand10 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand8 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand14 As DevExpress.XtraGrid.Views.BandedGrid.GridBand

    ''' <summary>
    ''' Both fields share the typAccess type from JMPUB.Pub1 and hold that type's default value
    ''' until assigned.
    ''' </summary>
    Private UserAcR, UserDocAcR As JMPUB.Pub1.typAccess

    ''' <summary>
    ''' Integer fields start at zero, so reads before assignment see 0.
    ''' </summary>
    Private originalFormwidth As Integer
    Private originalFormCollapsed As Integer
    ''' <summary>
    ''' Holds Nothing until a DataTable is assigned.
    ''' </summary>
    Private TblAein As DataTable

End Class
