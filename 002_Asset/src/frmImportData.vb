' A DevExpress ribbon form split across partial class files, marked as designer-generated,
' declaring its editors, labels, toggle switch, save button and ribbon bar items together with
' three private working fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmImportData
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls, and assigning a new
    ''' instance to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtXxpz As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtValdispose As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl33 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents savebtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkSelected As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents btnSelectAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents TxtYearRdNoBuy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtYearRdNoUse As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtRdNoUse As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BtnBhCreate As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Created by the field initializer when the form is constructed, so it exists before any event
    ''' handler runs.
    ''' </summary>
    Dim oper As New Global.Asset.Asset.BaseClass.Operation
    ''' <summary>
    ''' Nothing until assigned.
    ''' </summary>
    Dim Tmp As DataTable
    ''' <summary>
    ''' Starts at 0, the same value as the first row's index.
    ''' </summary>
    Dim Rowindex As Integer
End Class
