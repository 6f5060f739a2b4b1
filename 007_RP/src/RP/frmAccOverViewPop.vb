' Declares the instance state of a partial drop-down form class: six grid columns, a check-box
' editor, four labels, a tooltip, an access value, an exit flag, two Short constants, a stored
' grid hit result and paired from/to strings, with no methods in this part to assign them.
Imports System.IO.File
Imports System.Windows.Forms
Imports System.IO.StringReader
Imports Microsoft.VisualBasic.Compatibility.VB6

Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.Utils.Menu


Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports JMPUB


Namespace RP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAccOverViewPop
    Inherits C1.Win.C1Input.DropDownForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in the class can bind to them, and assigning a
    ''' new object to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents LblLoadDataKol As System.Windows.Forms.Label
    Friend WithEvents LblLoadDataAst As System.Windows.Forms.Label
    Friend WithEvents LblLoadDataDet As System.Windows.Forms.Label
    Friend WithEvents LblLoadDataCost As System.Windows.Forms.Label

    Private UserAcR As JMPUB.Pub1.typAccess

    ''' <summary>
    ''' Dim at class level makes this Private, and it starts False.
    ''' </summary>
    Dim ExitForm As Boolean


    ''' <summary>
    ''' Both are Private strings that start as Nothing.
    ''' </summary>
    Dim TmpFcost, TmpTcost As String


    ''' <summary>
    ''' These constants are fixed at compile time and take no storage in each instance.
    ''' </summary>
    Const clRemainDebt As Short = 5
    Const clRemainCred As Short = 6

    ''' <summary>
    ''' Any read of this before it is assigned gets Nothing.
    ''' </summary>
    Private downHitInfo As GridHitInfo

    Private _FinancYear As String
    Private _SDocDate As String
    Private _EDocDate As String
    Private _FromTotal As String
    Private _ToTotal As String
    Private _FromAsstant As String
    Private _ToAsstant As String
    Private _FromDetail As String
    Private _ToDetail As String
    Private _FromCost As String
    Private _ToCost As String
    ''' <summary>
    ''' These range and filter values start as Nothing, not as empty strings, until something
    ''' assigns them.
    ''' </summary>
    ''' <summary>
    ''' A Short field starts at 0 until something assigns it.
    ''' </summary>

End Class
End Namespace
