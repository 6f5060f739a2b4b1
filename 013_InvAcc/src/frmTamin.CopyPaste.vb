' Lets users copy the focused grid row to the clipboard, paste tab-separated clipboard lines into
' GV as new records, and delete selected rows with the Delete key. The Paste button clears every
' column's ReadOnly flag, runs ManualPasteFromClipboard, commits the current row, and then
' restores the saved flags and clears column filters. ManualPasteFromClipboard adds one data
' source record per clipboard line and fills its cells by column position. Two of those amounts
' are turned into remainders against the rows that already have the same GoodCode.
Imports System
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Collections.Generic
Imports JMPUB.UserString
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars.Docking2010

Partial Public Class frmTamin
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The two branches are chosen only by caption text. Any exception from either branch,
    ''' including one from the paste helper's callers, ends in a single error message box.
    ''' </summary>
    Private Sub OnButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Docking2010.ButtonEventArgs) Handles WindowsUIButtonPanel1.ButtonClick
        Try
            'Copy Paste Section
            If e.Button.Properties.Caption = "Copy" Then
                ' Ø§ÙØªØ®Ø§Ø¨ Ø±Ø¯ÛŒÙ ÙØ¹Ù„ÛŒ
                GV.SelectRow(GV.FocusedRowHandle)

                ' Ø¨Ø³ØªÙ† ÙˆÛŒØ±Ø§ÛŒØ´Ú¯Ø± Ù‚Ø¨Ù„ Ø§Ø² Ú©Ù¾ÛŒ
                GV.CloseEditor()

                ' Ú©Ù¾ÛŒ Ø¨Ù‡ Ú©Ù„ÛŒÙ¾ Ø¨ÙˆØ±Ø¯ (Ù†Ø³Ø®Ù‡ Ø§Ù…Ù†)
                GV.CopyToClipboard()
            End If

            If e.Button.Properties.Caption = "Paste" Then
                GV.FocusedColumn = GV.Columns(0)
                GV.ShowEditor()
                Dim columnEditStates As New Dictionary(Of String, Boolean)()

                ' Ø°Ø®ÛŒØ±Ù‡ ÙˆØ¶Ø¹ÛŒØª Ù‚Ø§Ø¨Ù„ÛŒØª ÙˆÛŒØ±Ø§ÛŒØ´ Ùˆ ÙØ¹Ø§Ù„ Ú©Ø±Ø¯Ù† ÙˆÛŒØ±Ø§ÛŒØ´Ú¯Ø±Ù‡Ø§
                For Each column As DevExpress.XtraGrid.Columns.GridColumn In GV.Columns
                    ' The saved states are keyed by FieldName, so columns that share a FieldName
                    ' all get back the flag saved last.
                    columnEditStates(column.FieldName) = column.OptionsColumn.ReadOnly
                    If column.OptionsColumn.ReadOnly Then
                        column.OptionsColumn.ReadOnly = False
                    End If
                Next

                ' Ø¨Ø±Ø±Ø³ÛŒ Ú©Ù„ÛŒÙ¾ Ø¨ÙˆØ±Ø¯
                ManualPasteFromClipboard()

                ' Commits the edits made to the focused row before the ReadOnly flags are
                ' restored.
                GV.UpdateCurrentRow()

                ' Ø¨Ø§Ø²ÛŒØ§Ø¨ÛŒ ÙˆØ¶Ø¹ÛŒØª Ù‚Ø§Ø¨Ù„ÛŒØª ÙˆÛŒØ±Ø§ÛŒØ´ Ø³ØªÙˆÙ†â€ŒÙ‡Ø§
                For Each column As DevExpress.XtraGrid.Columns.GridColumn In GV.Columns
                    column.OptionsColumn.ReadOnly = columnEditStates(column.FieldName)
                Next

                GV.ClearColumnsFilter()
            End If

        Catch ex As Exception
            MessageBox.Show($"خطا در عملیات کپی/پیست: {ex.Message}", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ManualPasteFromClipboard()
        Try
            If Not Clipboard.ContainsText() Then
                MessageBox.Show("Clipboard خالی است.", "هشدار", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Ø¯Ø±ÛŒØ§ÙØª Ù…ØªÙ† Ø§Ø² Ú©Ù„ÛŒÙ¾â€ŒØ¨ÙˆØ±Ø¯
            Dim clipboardText As String = Clipboard.GetText()

            ' ØªÙ‚Ø³ÛŒÙ… Ø¨Ù‡ Ø±Ø¯ÛŒÙâ€ŒÙ‡Ø§ (Ø¨Ø±Ø§ÛŒ Ú¯Ø³ØªØ±Ø´â€ŒÙ‡Ø§ÛŒ Windows Ùˆ Excel)
            Dim rows As String() = clipboardText.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)

            Dim TotalSaleAmount As Double
            Dim TotalJAmount As Double

            For Each row As String In rows
                Dim values As String() = row.Split(vbTab)

                ' With 14 grid columns, a line needs at least 12 tab-separated fields. Shorter
                ' lines are skipped without any message.
                If values.Length < (GV.Columns.Count - 2) Then
                    ' Ø±Ø¯Ù ÛŒØ§ Ø³ØªÙˆÙ†â€ŒÙ‡Ø§ Ù†Ø§Ù‚Øµ Ù‡Ø³ØªÙ† â€" Ø±Ø¯ Ú©Ù†
                    Continue For
                End If

                Dim saleValue As Double = 0, jValue As Double = 0
                ' Fields 6 and 8 supply the source amounts only when both the line and the grid
                ' reach columns 11 and 12. A non-numeric field makes CDbl throw, which stops all
                ' remaining lines.
                If values.Length > 11 AndAlso GV.Columns.Count > 11 Then saleValue = CDbl(values(6))
                If values.Length > 12 AndAlso GV.Columns.Count > 12 Then jValue = CDbl(values(8))

                Dim newRow = GV.DataSource.AddNew()

                ' The totals restart for each pasted line. For example, if field 6 is 100 and two
                ' rows with this GoodCode hold SaleAmount 30 and 20, column 11 receives 50.
                TotalSaleAmount = 0 : TotalJAmount = 0
                For i = 0 To GV.RowCount - 1
                    If GV.GetRowCellValue(i, "GoodCode") = values(3) Then
                        TotalSaleAmount += GV.GetRowCellValue(i, "SaleAmount")
                        TotalJAmount += GV.GetRowCellValue(i, "JAmount")
                    End If
                Next
                ' Fields beyond the last grid column are ignored. Cells are written to the focused
                ' row handle, not through newRow.
                For col = 0 To Math.Min(values.Length - 1, GV.Columns.Count - 1)
                    If col = 11 Then
                        GV.SetRowCellValue(GV.FocusedRowHandle, GV.Columns(col), saleValue - TotalSaleAmount)
                    ElseIf col = 12 Then
                        GV.SetRowCellValue(GV.FocusedRowHandle, GV.Columns(col), jValue - TotalJAmount)
                    Else
                        GV.SetRowCellValue(GV.FocusedRowHandle, GV.Columns(col), values(col))
                    End If
                Next
            Next

            GV.RefreshData()

        Catch ex As Exception
            MessageBox.Show($"خطا در پیست دستی: {ex.Message}", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GV_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GV.KeyDown
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        ' KeyData must equal Delete exactly, so Shift+Delete or Ctrl+Delete fall through. Setting
        ' Handled stops the grid's own handling of the key.
        If e.KeyData = Keys.Delete Then
            ' Ø­Ø°Ù Ø±Ø¯ÛŒÙâ€ŒÙ‡Ø§ÛŒ Ø§Ù†ØªØ®Ø§Ø¨ Ø´Ø¯Ù‡
            view.DeleteSelectedRows()
            e.Handled = True
        End If
    End Sub

End Class
