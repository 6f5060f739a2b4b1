' Builds the form's controls, ties two EqGrid events to their handlers, and on disposal releases
' the designer's component container before the base form cleans up.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraGrid.Views.Base
Imports System.ComponentModel
Imports DevExpress.XtraLayout.Customization
Imports Telerik.WinControls.UI.Localization

Partial Class frmDataView
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Public WithEvents ChkCust As System.Windows.Forms.CheckBox
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents CmdSave As System.Windows.Forms.Button
    Private modifiedCells As New List(Of GridCell)()

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
        ' These handlers are attached only after InitializeComponent, because EqGrid does not
        ' exist until it runs.
        AddHandler EqGrid.RowCellStyle, AddressOf EqGrid_RowCellStyle
        AddHandler EqGrid.CellValueChanged, AddressOf EqGrid_CellValueChanged
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are released only on explicit disposal, not from finalization; the base call
        ' runs in both cases.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

End Class
