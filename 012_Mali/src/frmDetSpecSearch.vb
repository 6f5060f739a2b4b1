' Lets the user pick a goods category, type spec values into a one-row criteria grid, and list the
' matching goods in a second grid. Load sets up fifteen spec columns in both grids, with list
' column = criteria column + 3, and binds the category source. Picking a category hides the
' columns whose SpecDesc is empty and refreshes the cell editor. The search click turns the filled
' cells into a filter on the I_vwGoodSpec view. OK copies the chosen row's code and description
' out before closing.
Imports JMPUB
Imports C1.Win.C1FlexGrid

Friend Class frmDetSpecSearch

    Dim NumOfSpec As Short
    ''' <summary>
    ''' Filter text, rebuilt from scratch on each search click.
    ''' </summary>
    Dim cond As String
    Sub fillfgCriteria()

        ' Clears every typed criterion in row 1 so that values from the previous category are not
        ' reused in the next search.
        fgCriteria.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpText, 1, 0, 1, fgCriteria.Cols - 1) = ""

        If cboGoodCat.SelectedIndex = -1 Then Exit Sub

        '-- find selected category in binding source
        With adcGoodCat
            .Sort = "CatCode"
            ' Sorting on CatCode lets Find locate the row, and setting Position makes it Current
            ' for the column checks below.
            .Position = .Find("CatCode", cboGoodCat.SelectedValue)
        End With

        For i As Short = 1 To fgCriteria.Cols - 1

            ' A null or zero/False SpecDesc means the category lacks that spec. For example, a
            ' null SpecDesc3 hides criteria column 3 and list column 6.
            If IsDBNull(adcGoodCat.Current("SpecDesc" & CStr(i))) = True OrElse adcGoodCat.Current("SpecDesc" & CStr(i)) = False Then
                fgCriteria.ColHidden(i) = True
                fgList.ColHidden(i + 3) = True
            Else
                fgCriteria.ColHidden(i) = False
                fgList.ColHidden(i + 3) = False
            End If

        Next
        ' Called directly so the current column gets its value-list editor without waiting for the
        ' user to move the cursor.
        fgCriteria_AfterRowColChange(fgCriteria, New C1.Win.C1FlexGrid.RangeEventArgs(fgList.GetCellRange(0, 0), fgList.GetCellRange(fgCriteria.Row, fgCriteria.Col)))

    End Sub

    Private Sub cboGoodCat_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboGoodCat.SelectedIndexChanged
        fillfgCriteria()
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

        Me.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        ' Needs at least one data row below the header, with a data row selected.
        If fgList.Rows < 2 Or fgList.Row < 1 Then Exit Sub

        fvpCode = CInt(fgList.TextMatrix(fgList.Row, 1))
        fvpDesc = fgList.TextMatrix(fgList.Row, 2)

        Me.Close()

    End Sub

    Private Sub cmdSrch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSrch.Click

        Dim i As Short

        cond = " catCode = " & cboGoodCat.SelectedValue

        For i = 1 To fgCriteria.Cols - 1
            ' Only non-blank cells add a clause, and single quotes are doubled. For example,
            ' category 5 with O'Neil in column 2 gives " catCode = 5 And Spec2 = 'O''Neil'".
            cond = cond & IIf(Trim(fgCriteria.TextMatrix(1, i)) <> "", " And Spec" & i & " = '" & Replace(Trim(fgCriteria.TextMatrix(1, i)), "'", "''") & "'", "")
        Next

        Me.Cursor = Cursors.WaitCursor

        ReportFGOLE("I_vwGoodSpec", fgList, cond, False, True, False, -1, 1, Nothing, "")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub fgCriteria_AfterRowColChange(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgCriteria.AfterRowColChange

        Dim UcList As DataTable
        Dim targetCombo As New ComboBox()


        ' The editor is built only once per column, and later visits reuse the existing combo.
        If IsNothing(fgCriteria.ColumnCollection(eventArgs.NewRange.c1).Editor) = True Then

            ' Fills the combo with the distinct trimmed values already stored for this spec in the
            ' selected category.
            UcList = SelectX("select distinct ltrim(rtrim(spec" & eventArgs.NewRange.c1 & ")) as dsc from GoodCompInfo inner join Good on Good.GoodCode = GoodCompInfo.GoodCode where catCode = " & cboGoodCat.SelectedValue, Nothing, "dsc", True, 0, 200, False, False, 3600)

            targetCombo.DataSource = UcList
            targetCombo.DisplayMember = "dsc"
            targetCombo.SelectedValue = "dsc"

            fgCriteria.ColumnCollection(eventArgs.NewRange.c1).Editor = targetCombo
        End If

    End Sub

    Private Sub frmDetSpecSearch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Me.cboGoodCat.Focus()
        ' With the combo focused, the Down key moves its selection when a next item exists. This
        ' raises SelectedIndexChanged, which fills the criteria grid.
        SendKeys.Send("{down}")
    End Sub

    Private Sub frmDetSpecSearch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        Dim i As Short
        Dim SpecVal As String

        dt = UseX("GoodCatFeature", "", Nothing, "", 0, 200, False, 3600)

        ' Without feature rows, adcGoodCat is never bound.
        If dt.Rows.Count = 0 Then
            Message.Msg(".براي هيچكدام از طبقات كالا ويژگي تعريف نشده است", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        With dt
            ' Sixteen criteria columns hold specs 1 to 15 after column 0. The list keeps three
            ' leading columns, so spec i sits at column i+3.
            fgCriteria.Cols = 16
            fgList.Cols = 19
            For i = 1 To fgCriteria.Cols - 1
                fgCriteria.ColHidden(i) = True
                fgList.ColHidden(i + 3) = True
                fgList.ColKey(i + 3) = "spec" & i
            Next
            For i = 1 To fgCriteria.Cols - 1
                SpecVal = "SpecDesc" & i
                ' Column headers come from the first feature row only, and a null entry leaves
                ' that header unchanged.
                If Not IsDBNull(.Rows(0)(SpecVal)) Then
                    fgCriteria.TextMatrix(0, i) = .Rows(0)(SpecVal)
                    fgList.TextMatrix(0, i + 3) = .Rows(0)("specDesc" & i)
                End If
            Next
            .Dispose()
        End With

        ''------- Binding Control to Bindingsource---------
        adcGoodCat.DataSource = UseX("GoodCategory", "SpecDesc1 > 0 ", Nothing, "", 0, 200, False, 3600)

    End Sub

End Class
