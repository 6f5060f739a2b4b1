' Part of the location update form: checking the stock box hides grid rows whose column 12 value
' is zero, then rebuilds column-6 subtotal groups and collapses them. Unchecking it shows those
' rows again. The order handler instead reloads data from the filter boxes and date fields,
' passing "-1" for two of its arguments.
#Region "-- Imports --"
Imports ZenriRiaEJ
Imports ZenriRia
Imports IO = System.IO
Imports C1.Win.C1FlexGrid.Classic
Imports jmPv
Imports jmDBA
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports C1.Win.C1FlexGrid
Imports jmPub
Imports jmServices
#End Region

Partial Friend Class frmLocationUpdate
    Inherits DevExpress.XtraEditors.XtraForm

#Region "-- Fields --"

    Public WithEvents txtInvCode As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents mseTDate As System.Windows.Forms.MaskedTextBox
    Public WithEvents mseFDate As System.Windows.Forms.MaskedTextBox
    Private WithEvents SplitContainerControlMain As DevExpress.XtraEditors.SplitContainerControl
    Private WithEvents SplitContainerControlParam As DevExpress.XtraEditors.SplitContainerControl
    Private WithEvents SplitContainerGrid As System.Windows.Forms.SplitContainer
    Private WithEvents CmdBarcodePrintMain As C1.Win.C1Input.C1SplitButton
    Private WithEvents BrCodeControl As DevExpress.XtraEditors.BarCodeControl
    Private WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Private WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Private WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Private WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Public WithEvents txtLcnIDSel As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents CmdApplyFilter As System.Windows.Forms.Button
    Public WithEvents txtLcnCodeDescSel As System.Windows.Forms.TextBox
    Public WithEvents pop_gcat As System.Windows.Forms.ContextMenuStrip
    Public WithEvents chkStock As System.Windows.Forms.CheckBox
    Public WithEvents ChkInit As System.Windows.Forms.CheckBox

#End Region

    Private Sub chkOrder_CheckStateChanged(eventSender As System.Object, eventArgs As System.EventArgs)
        LoadData(txtFinance.Text, "-1", txtInvCode.Text, "-1", Trim(txtGoodCode.Text), mseFDate.Text, mseTDate.Text)
    End Sub

    Private Sub chkStock_CheckStateChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles chkStock.CheckStateChanged
        Dim i As Integer
        ' Becomes True if any data row has a nonzero column 12 value, whether or not the box is
        ' checked. If every row is zero, the subtotals are cleared and not rebuilt.
        Dim k As Boolean = False
        With flxLocationList
            ' Drawing stays off during the bulk row changes and is turned back on at the end.
            .Redraw = 0
            ' Starts at 1 to skip the header row.
            For i = 1 To .Rows - 1
                If .ValueMatrix(i, 12) = 0 Then
                    ' A zero-stock row is hidden while the box is checked and shown again once it
                    ' is unchecked.
                    .RowHidden(i) = IIf(chkStock.CheckState = CheckState.Checked, True, False)
                Else
                    k = True
                End If
            Next i
            ' Removes the old subtotal rows first, so toggling the box does not stack duplicate
            ' totals.
            .Subtotal(AggregateEnum.Clear)
            If (k) Then
                .SubtotalPosition = 0
                .OutlineCol = 5
                ' Groups on column 6 at level 0: columns 3, 1 and 2 take each group's maximum, and
                ' columns 12, 11, 9 and 10 are summed under a caption whose {0} is the group
                ' value.
                .Subtotal(AggregateEnum.Max, 0, 6, 3)
                .Subtotal(AggregateEnum.Max, 0, 6, 1)
                .Subtotal(AggregateEnum.Max, 0, 6, 2)
                .Subtotal(AggregateEnum.Sum, 0, 6, 6, 12, "موجودی مکان  {0}")
                .Subtotal(AggregateEnum.Sum, 0, 6, 6, 11, "موجودی مکان  {0}")
                .Subtotal(AggregateEnum.Sum, 0, 6, 6, 9, "موجودی مکان  {0}")
                .Subtotal(AggregateEnum.Sum, 0, 6, 6, 10, "موجودی مکان  {0}")
                .Tree.LineStyle = Drawing2D.DashStyle.Solid
                ' Filters are re-applied to both grids after the rows have changed.
                .ApplyFilters()
                flxGoodList.ApplyFilters()
            End If
            ' Collapses every outline node so only the group rows show at first.
            For Each rowNode As Node In .Nodes
                If Not rowNode.Collapsed Then rowNode.Collapsed = True
            Next
            .Redraw = 1
        End With


    End Sub
End Class
