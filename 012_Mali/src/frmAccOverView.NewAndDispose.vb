' Builds the form through InitializeComponent, releases its designer-held components when
' disposed, and declares the WithEvents buttons, radio buttons, masked date boxes, total text
' boxes and group box that the form's event handlers use.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports Telerik.WinControls
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraBars
Imports DevExpress.Utils
Partial Class frmAccOverView
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are released only on an explicit Dispose; on the finalizer path they are
        ' skipped, because they may already have been finalized.
        If Disposing Then
            ' components stays Nothing when no component was registered, so this check avoids a
            ' NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's handle and child controls are always
        ' released.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer

    Public WithEvents BtnTotalChap As System.Windows.Forms.Button
    Public WithEvents _ssdoctype_0 As System.Windows.Forms.RadioButton
    Public WithEvents _ssdoctype_1 As System.Windows.Forms.RadioButton
    Public WithEvents SDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents EDocDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents SumDebtRemainTotal As System.Windows.Forms.TextBox
    Public WithEvents txtrstotal As System.Windows.Forms.TextBox
    Public WithEvents SumDebtPriceTotal As System.Windows.Forms.TextBox
    Public WithEvents SumCredPriceTotal As System.Windows.Forms.TextBox
    Public WithEvents SSFrame2 As System.Windows.Forms.GroupBox
    Public WithEvents BtnTotalBook As System.Windows.Forms.Button
    ''' <summary>
    ''' This VB6 compatibility control array groups radio buttons by index, and GetIndex returns a
    ''' button's position in it.
    ''' </summary>
    Public WithEvents ssdoctype As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray

End Class
