' Decides, cell by cell, which editor the grid GV opens and whether the column being edited is
' read-only. Each decision rests on fixed row handles and the column's field name. Most branches
' rebind one shared detail grid, GridContains with its view GridViewContains, to a form-level
' DataTable. They then relabel and lock its columns by position and return ContainerEdit as the
' cell's editor, so that grid and its column setup are rebuilt each time such a cell enters edit
' mode. Rows 2 and 13 can instead get the GridSale, GridBuy or GridVerify editors.
Imports DevExpress.XtraGrid.Views.Grid

Namespace RP
Partial Class frmCalcporsant
    Inherits DevExpress.XtraEditors.XtraForm



    ''' <summary>
    ''' Runs each time GV needs an editor for a cell about to be edited. Where no branch assigns
    ''' e.RepositoryItem, the cell keeps the editor the column already has. That happens for other
    ''' rows and fields, and for a null or empty table.
    ''' </summary>
    Private Sub GV_CustomRowCellEditForEditing(ByVal sender As Object, ByVal e As CustomRowCellEditEventArgs) Handles GV.CustomRowCellEditForEditing
        Dim _View As GridView = TryCast(sender, GridView)

        ' The Desc column is locked for every row except handles 5, 14, 15 and 16. ReadOnly is a
        ' column setting, not a per-cell one, so it is recomputed on every edit request. Any
        ' column that is not Desc, and Desc on those four rows, gets ReadOnly set to False.
        If Not (e.RowHandle = 5 Or e.RowHandle = 14 Or e.RowHandle = 15 Or e.RowHandle = 16) AndAlso e.Column.FieldName Is "Desc" Then
            e.Column.OptionsColumn.ReadOnly = True
        Else
            e.Column.OptionsColumn.ReadOnly = False
        End If
        ' On row 2, the two price fields get separate editors: GridSale for the PriceSale_S side
        ' and GridBuy for the PriceSale_B side.
        If e.RowHandle = 2 AndAlso e.Column.FieldName Is "PriceSale_S" Then
            e.RepositoryItem = GridSale
        ElseIf e.RowHandle = 2 AndAlso e.Column.FieldName Is "PriceSale_B" Then
            e.RepositoryItem = GridBuy
        ElseIf e.RowHandle = 13 AndAlso e.Column.FieldName Is "PriceSale_S" AndAlso (TblVerify Is Nothing OrElse TblVerify.Rows.Count = 0) Then
            e.RepositoryItem = GridVerify
        ElseIf e.RowHandle = 4 AndAlso e.Column.FieldName Is "PriceSale_S" Then
            ' The table is checked for Nothing before Rows is read; an empty table leaves the
            ' cell's editor unchanged.
            If CheqTable IsNot Nothing Then
                If CheqTable.Rows.Count > 0 Then
                    ' Clearing DataSource first makes the grid drop the previous table. That table
                    ' may be any of the five others bound by the branches below. PopulateColumns
                    ' then builds a fresh column set from the newly bound table.
                    GridContains.DataSource = Nothing
                    GridContains.DataSource = CheqTable
                    GridViewContains.PopulateColumns()

                    ' Columns are addressed by index, not by name, so the order of CheqTable's
                    ' columns is part of the contract. This branch needs at least nine columns,
                    ' and index 0 is the only selection column. A shorter table makes Columns(n)
                    ' fail.
                    GridViewContains.Columns(0).Caption = "انتخاب"
                    GridViewContains.Columns(0).OptionsColumn.AllowEdit = True

                    GridViewContains.Columns(1).Caption = "سال"
                    GridViewContains.Columns(1).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(2).Caption = "مبلغ"
                    ' The N0 format shows the amount with group separators and no decimals, so
                    ' 1234567.6 displays as 1,234,568 under a culture that groups with commas.
                    ' Only the display changes; the stored value keeps its fraction.
                    GridViewContains.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    GridViewContains.Columns(2).DisplayFormat.FormatString = "N0"
                    GridViewContains.Columns(2).OptionsColumn.AllowEdit = True

                    GridViewContains.Columns(3).Caption = "شماره چک"
                    GridViewContains.Columns(3).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(4).Caption = "تاریخ چک"
                    GridViewContains.Columns(4).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(5).Caption = "وضعیت"
                    GridViewContains.Columns(5).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(6).Caption = "تاریخ وضعیت"
                    GridViewContains.Columns(6).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(7).Caption = "فاکتورها"
                    ' AllowEdit True together with ReadOnly True lets the in-place editor open in
                    ' this column while blocking changes to its value. Column 5 of the costs table
                    ' uses the same pairing.
                    GridViewContains.Columns(7).OptionsColumn.AllowEdit = True
                    GridViewContains.Columns(7).OptionsColumn.ReadOnly = True

                    GridViewContains.Columns(8).Caption = "شناسه چک"
                    GridViewContains.Columns(8).OptionsColumn.AllowEdit = False
                    GridViewContains.Columns(8).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    ' The identifier column stays in the bound table but is hidden from the user.
                    GridViewContains.Columns(8).Visible = False

                    ' View-level editing must be on, or the per-column AllowEdit settings above
                    ' could not make the selection and amount cells editable.
                    GridViewContains.OptionsBehavior.Editable = True
                    GridContains.Dock = DockStyle.Fill
                    GridViewContains.BestFitColumns()
                    ' The detail grid is returned as the cell's editor only after its columns are
                    ' fully set up. The editor therefore always shows the table just bound.
                    e.RepositoryItem = ContainerEdit
                End If
            End If


        ElseIf e.RowHandle = 9 AndAlso e.Column.FieldName Is "PriceSale_S" Then
            ' Row 9 follows the same pattern with SalaryTable. It needs at least five columns, and
            ' only the selection column and the amount at index 4 accept edits.
            If SalaryTable IsNot Nothing Then
                If SalaryTable.Rows.Count > 0 Then
                    GridContains.DataSource = Nothing
                    GridContains.DataSource = SalaryTable
                    GridViewContains.PopulateColumns()

                    GridViewContains.Columns(0).Caption = "انتخاب"
                    GridViewContains.Columns(0).OptionsColumn.AllowEdit = True

                    GridViewContains.Columns(1).Caption = "کد"
                    GridViewContains.Columns(1).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(2).Caption = "نام"
                    GridViewContains.Columns(2).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(3).Caption = "عنوان"
                    GridViewContains.Columns(3).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(4).Caption = "مبلغ"
                    GridViewContains.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    GridViewContains.Columns(4).DisplayFormat.FormatString = "N0"
                    GridViewContains.Columns(4).OptionsColumn.AllowEdit = True
                    GridViewContains.Columns(4).OptionsColumn.ReadOnly = False

                    GridViewContains.OptionsBehavior.Editable = True
                    GridContains.Dock = DockStyle.Fill
                    GridViewContains.BestFitColumns()
                    e.RepositoryItem = ContainerEdit
                End If
            End If

        ElseIf e.RowHandle = 10 AndAlso e.Column.FieldName Is "PriceSale_S" Then
            ' Row 10 binds FactSOpen and needs at least ten columns. Every column except the
            ' selection column at index 0 is locked. Both the amount at index 6 and the balance at
            ' index 9 use N0 formatting.
            If FactSOpen IsNot Nothing Then
                If FactSOpen.Rows.Count > 0 Then
                    GridContains.DataSource = Nothing
                    GridContains.DataSource = FactSOpen
                    GridViewContains.PopulateColumns()

                    GridViewContains.Columns(0).Caption = "انتخاب"
                    GridViewContains.Columns(0).OptionsColumn.AllowEdit = True

                    GridViewContains.Columns(1).Caption = "سال"
                    GridViewContains.Columns(1).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(2).Caption = "ش.فاکتور"
                    GridViewContains.Columns(2).OptionsColumn.AllowEdit = False


                    GridViewContains.Columns(3).Caption = "فرجه"
                    GridViewContains.Columns(3).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(4).Caption = "تاریخ"
                    GridViewContains.Columns(4).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(5).Caption = "تأخیر"
                    GridViewContains.Columns(5).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(6).Caption = "مبلغ"
                    GridViewContains.Columns(6).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    GridViewContains.Columns(6).DisplayFormat.FormatString = "N0"
                    GridViewContains.Columns(6).OptionsColumn.AllowEdit = False


                    GridViewContains.Columns(7).Caption = "کد"
                    GridViewContains.Columns(7).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(8).Caption = "مشتری"
                    GridViewContains.Columns(8).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(9).Caption = "مانده"
                    GridViewContains.Columns(9).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    GridViewContains.Columns(9).DisplayFormat.FormatString = "N0"
                    GridViewContains.Columns(9).OptionsColumn.AllowEdit = False


                    GridViewContains.OptionsBehavior.Editable = True
                    ' Here BestFitColumns runs before Dock is set, the reverse of the other
                    ' branches. Column widths are fitted to the content and captions either way.
                    GridViewContains.BestFitColumns()
                    GridContains.Dock = DockStyle.Fill
                    e.RepositoryItem = ContainerEdit
                End If
            End If


        ElseIf e.RowHandle = 11 AndAlso e.Column.FieldName Is "PriceSale_S" Then
            ' Row 11 binds GiftTable and needs at least five columns. Only the selection column is
            ' editable; the gift amount at index 4 is display-only.
            If GiftTable IsNot Nothing Then
                If GiftTable.Rows.Count > 0 Then
                    GridContains.DataSource = Nothing
                    GridContains.DataSource = GiftTable
                    GridViewContains.PopulateColumns()


                    GridViewContains.Columns(0).Caption = "انتخاب"
                    GridViewContains.Columns(0).OptionsColumn.AllowEdit = True

                    GridViewContains.Columns(1).Caption = "ماه"
                    GridViewContains.Columns(1).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(2).Caption = "کد"
                    GridViewContains.Columns(2).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(3).Caption = "نام"
                    GridViewContains.Columns(3).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(4).Caption = "مبلغ عیدی"
                    GridViewContains.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    GridViewContains.Columns(4).DisplayFormat.FormatString = "N0"
                    GridViewContains.Columns(4).OptionsColumn.AllowEdit = False

                    GridViewContains.OptionsBehavior.Editable = True
                    GridContains.Dock = DockStyle.Fill
                    GridViewContains.BestFitColumns()
                    e.RepositoryItem = ContainerEdit
                End If
            End If


        ElseIf e.RowHandle = 12 AndAlso e.Column.FieldName Is "PriceSale_S" Then
            ' Row 12 binds CostsTable and needs at least six columns. The selection column and the
            ' cost amount at index 4 accept edits. The documents column at index 5 can be opened
            ' but not changed.
            If CostsTable IsNot Nothing Then
                If CostsTable.Rows.Count > 0 Then
                    GridContains.DataSource = Nothing
                    GridContains.DataSource = CostsTable
                    GridViewContains.PopulateColumns()

                    GridViewContains.Columns(0).Caption = "انتخاب"
                    GridViewContains.Columns(0).OptionsColumn.AllowEdit = True

                    GridViewContains.Columns(1).Caption = "سال"
                    GridViewContains.Columns(1).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(2).Caption = "کد"
                    GridViewContains.Columns(2).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(3).Caption = "شرح معین"
                    GridViewContains.Columns(3).OptionsColumn.AllowEdit = False

                    GridViewContains.Columns(4).Caption = "مبلغ هزینه"
                    GridViewContains.Columns(4).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    GridViewContains.Columns(4).DisplayFormat.FormatString = "N0"
                    GridViewContains.Columns(4).OptionsColumn.AllowEdit = True

                    GridViewContains.Columns(5).Caption = "اسناد"
                    GridViewContains.Columns(5).OptionsColumn.AllowEdit = True
                    GridViewContains.Columns(5).OptionsColumn.ReadOnly = True


                    GridViewContains.OptionsBehavior.Editable = True
                    GridContains.Dock = DockStyle.Fill
                    GridViewContains.BestFitColumns()
                    e.RepositoryItem = ContainerEdit
                End If
            End If


        ElseIf e.RowHandle = 13 AndAlso e.Column.FieldName Is "PriceSale_S" Then
            ' Reached only when TblVerify has rows, because the earlier row 13 branch catches the
            ' Nothing and empty cases. These two checks therefore always pass here.
            If TblVerify IsNot Nothing Then
                If TblVerify.Rows.Count > 0 Then
                    GridContains.DataSource = Nothing
                    GridContains.DataSource = TblVerify
                    GridViewContains.PopulateColumns()

                    ' TblVerify needs at least four columns. This branch sets captions and N0
                    ' formats but no per-column AllowEdit. Its columns keep the defaults
                    ' PopulateColumns gives them, while view-level editing is switched on.
                    GridViewContains.Columns(0).Caption = "سال"
                    GridViewContains.Columns(1).Caption = "جمع"
                    GridViewContains.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    GridViewContains.Columns(1).DisplayFormat.FormatString = "N0"
                    GridViewContains.Columns(2).Caption = "مبلغ اضافات"
                    GridViewContains.Columns(2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    GridViewContains.Columns(2).DisplayFormat.FormatString = "N0"
                    GridViewContains.Columns(3).Caption = "مبلغ کسورات"
                    GridViewContains.Columns(3).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    GridViewContains.Columns(3).DisplayFormat.FormatString = "N0"
                    GridViewContains.OptionsBehavior.Editable = True
                    GridContains.Dock = DockStyle.Fill
                    GridViewContains.BestFitColumns()
                    ' As in the other branches, the rebound GridContains is shown through the same
                    ' ContainerEdit editor. Only one detail table can be displayed at a time.
                    e.RepositoryItem = ContainerEdit
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes the form when the exit button is clicked.
    ''' </summary>
    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

End Class
End Namespace
