' Lets the user pick an inventory from a list filled on load, then fills the grid fgList through
' Tools.ReportFGOLE, using the current financial year and the chosen inventory. Afterwards it
' colours the non-positive amounts in the grid.
Option Strict Off
Option Explicit On

Imports JMPUB
Friend Class frmDiffrenceStock
    Inherits DevExpress.XtraEditors.XtraForm
    Private colock(6) As Boolean
    Private Sub CancelBut_Click()
        Dim Frm As New frmStockMod
        Frm.Show()
    End Sub
    Private Sub fgList_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        ' Cancelling every edit keeps the grid read-only.
        e.Cancel = True
    End Sub

    Private Sub frmDiffrenceStock_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        Dim DTB As DataTable
        DTB = SQLLib.UseX("inventory")
        Inv.DataSource = DTB
        Tools.CFP(Me)
    End Sub
    Private Sub okbut_Click(eventSender As Object, eventArgs As EventArgs) Handles okbut.Click
        If Inv.SelectedIndex = -1 Then
            MsgBox("انبار را  انتخاب  کنيد ")
        Else
            ' The year is quoted and the selected value is appended unquoted; year 1400 with value
            ' 3 gives " '1400' , 3".
            Dim SQLStr As String = " '" & Pub1.objYear.Financyear & "' , " & Inv.SelectedValue
            Me.Cursor = Cursors.WaitCursor
            Debug.Print(SQLStr)
            Dim ww As Short
            Tools.ReportFGOLE("Z_diffrenceStock_Amount" & SQLStr, fgList)
            ' Row 0 is the header, so the loop starts at 1.
            For ww = 1 To fgList.Rows - 1
                ' Rows whose column 1 is empty are skipped. Non-positive values turn yellow in
                ' column 2 and green in column 3.
                If fgList.ValueMatrix(ww, 2) <= 0 And fgList.TextMatrix(ww, 1) <> "" Then fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, ww, 2, ww, 2) = RGB(255, 255, 0)
                If fgList.ValueMatrix(ww, 3) <= 0 And fgList.TextMatrix(ww, 1) <> "" Then fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, ww, 3, ww, 3) = RGB(0, 255, 0)
            Next
            Me.Cursor = Cursors.Default
        End If

    End Sub

End Class
