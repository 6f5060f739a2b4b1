' Reorders the goods grid by the option picked in a radio group, and opens a location tree
' drop-down form after a menu access check. Each sort sets per-column sort orders, selects the key
' columns, applies the sort, then calls SubAmountBuilder, all while grid redraw is suspended.
Imports JMPUB

Partial Class frmLocationUpdate
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub RadLcnOrderType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadLcnOrderType.SelectedIndexChanged
        ' Redraw is suspended so sorting and rebuilding repaint once, when it is restored at the
        ' end.
        flxGoodList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        Select Case RadLcnOrderType.SelectedIndex
            Case 0
                flxGoodList.ColSort(1) = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortStringAscending
                flxGoodList.ColSort(2) = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortStringAscending
                flxGoodList.ColSort(3) = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortNumericAscending
                ' The selected columns from row 1 to the last row become the sort keys, with the
                ' leftmost taking priority, e.g. column 1, then 2, then 3 numerically.
                flxGoodList.Select(1, 1, flxGoodList.Rows - 1, 3, False)
            Case 1
                flxGoodList.ColSort(9) = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortNumericDescending
                flxGoodList.ColSort(10) = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortNumericDescending
                flxGoodList.Select(1, 9, flxGoodList.Rows - 1, 10, False)
            Case 2
                flxGoodList.ColSort(12) = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortGenericAscending
                flxGoodList.ColSort(13) = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortGenericAscending
                flxGoodList.Select(1, 12, flxGoodList.Rows - 1, 13, False)
            Case 3
                flxGoodList.ColSort(19) = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortStringAscending
                flxGoodList.Select(1, 19, flxGoodList.Rows - 1, 19, False)
            Case 4
                flxGoodList.ColSort(15) = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortGenericAscending
                flxGoodList.Select(1, 15, flxGoodList.Rows - 1, 15, False)
            Case 5
                flxGoodList.ColSort(14) = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortGenericAscending
                flxGoodList.Select(1, 14, flxGoodList.Rows - 1, 14, False)
        End Select
        ' flexSortUseColSort applies each selected column's own ColSort order set above.
        flxGoodList.Sort = C1.Win.C1FlexGrid.Classic.SortSettings.flexSortUseColSort
        ' The key selection is cleared and the cursor moves to row 1, the first row the sort range
        ' covered.
        flxGoodList.Select(-1, -1)
        flxGoodList.Row = 1
        SubAmountBuilder()
        flxGoodList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
    End Sub

    Private Sub CmdLocationTree_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Get Access
        Dim strAccess As Integer = 0
        Dim shtVal As Short = 0
        Dim SecProd As Integer = 603

        ' MenuAccess is asked about entry 603; when it returns False nothing opens.
        If Not MenuAccess(strAccess, shtVal, SecProd) Then Exit Sub

        Dim FrmLocTree As New frmLocationTree
        FrmLocTree.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

        FrmLocTree.Options = CType(17, C1.Win.C1Input.DropDownFormOptionsFlags)

        ' The drop-down is sized to the main form, found by name among the open forms.
        FrmLocTree.Height = Application.OpenForms("frmMain").Height
        FrmLocTree.Width = Application.OpenForms("frmMain").Width

        FrmLocTree.outcall(DevTools.LcnType.LcnZone, 0, True, Me, -1, "%", 0, -1, -1)

    End Sub

End Class
