' Holds the designer-declared fields and constants of the form, including a tooltip, an
' event-raising checkbox, an access record, flags, text holders and a grid hit-test result.
Imports JMPUB.Pub1
Imports JMPUB.Upub1
Imports System.Windows.Forms
Imports JMPUB.PubDeclar
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports System.String
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAccOverView
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this checkbox, and reassigning it moves those
    ''' handlers to the new instance.
    ''' </summary>
    Friend WithEvents ChkEndDoc As System.Windows.Forms.CheckBox

#Region "DEFINES"

    Private UserAcR As typAccess 'ÕÓ» »Ì¿ÊÌ ò«—»—

    ''' <summary>
    ''' Starts as False until code sets it.
    ''' </summary>
    Private ExitForm As Boolean

    Private TmpFcost As String
    Private TmpTcost As String

    ''' <summary>
    ''' Fixed Short values 5 and 6, declared together.
    ''' </summary>
    Const clRemainDebt As Short = 5
    Const clRemainCred As Short = 6
    ''' <summary>
    ''' Holds a DevExpress GridHitInfo, the result of a grid hit test; it stays Nothing until one is
    ''' assigned.
    ''' </summary>
    Dim downHitInfo As GridHitInfo

#End Region
End Class
