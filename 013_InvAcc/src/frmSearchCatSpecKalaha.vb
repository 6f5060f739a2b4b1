' Implements a search form that finds goods by category and by up to fifteen specification values.
' On load, it labels the spec columns from the first GoodCatFeature row and binds the category
' source. Choosing a category clears a per-column combo cache, then fillfgCriteria shows only the
' spec columns that category uses. Column editors are drop-downs built the first time a column
' gets focus. Search builds a filter string and loads I_vwGoodSpec into fgList, and OK hands the
' chosen row's code and description back through fvpCode and fvpDesc.
Imports JMPUB.Message
Imports JMPUB.Tools
Imports JMPUB.SQLLib
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Friend Class frmSearchCatSpecKalaha
    Inherits DevExpress.XtraEditors.XtraForm
    Dim NumOfSpec As Short
    ''' <summary>
    ''' Caches one drop-down editor per fgCriteria column, indexed by column number 0 to 15; Nothing
    ''' means not built yet for the current category.
    ''' </summary>
    Dim cboArray As New ArrayList(15)
    Dim cond As String

    Sub fillfgCriteria()
        ' Clears all criteria in row 1 so values from the previous category are not carried into a
        ' new search.
        fgCriteria.Cell(CellPropertySettings.flexcpText, 1, 0, 1, fgCriteria.Cols - 1) = ""
        If cboGoodCat.SelectedIndex = -1 Then Return
        Dim i As Short
        With adcGoodCatSource
            .Sort = "CatCode"
            ' Narrows the source to the chosen category, so List(0) is that category's row;
            ' cmdSrch removes this filter again.
            .Filter = "CatCode = " & cboGoodCat.SelectedValue
            For i = 1 To fgCriteria.Cols - 1
                If IsDBNull(.List(0)("SpecDesc" & i)) OrElse .List(0)("SpecDesc" & i) = False Then
                    fgCriteria.ColHidden(i) = True
                    ' Spec column i in fgCriteria matches fgList column i+3; for example, spec 1
                    ' is list column 4, because columns 1 and 2 hold the code and description read
                    ' by cmdOK.
                    fgList.ColHidden(i + 3) = True
                Else
                    fgCriteria.ColHidden(i) = False
                    fgList.ColHidden(i + 3) = False
                End If
            Next
            ' Runs the editor setup for the current cell, since the event does not fire on its own
            ' when the category changes.
            fgCriteria_AfterRowColChange(fgCriteria, New RangeEventArgs(fgCriteria.GetCellRange(0, 0), fgCriteria.GetCellRange(fgCriteria.Row, fgCriteria.Col)))
        End With
    End Sub

    Private Sub cboGoodCat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGoodCat.TextChanged
        Dim i As Short
        ' Refills with sixteen Nothing entries so every column rebuilds its drop-down with the new
        ' category's values.
        cboArray.Clear()
        For i = 0 To 15
            cboArray.Add(Nothing)
        Next
        fillfgCriteria()
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Needs a data row selected below the header row.
        If fgList.Rows < 2 Or fgList.Row < 1 Then Exit Sub
        fvpCode = CInt(fgList.TextMatrix(fgList.Row, 1))
        fvpDesc = fgList.TextMatrix(fgList.Row, 2)
        Me.Close()
    End Sub

    Private Sub cmdSrch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSrch.Click
        Dim i As Short
        cond = " catCode = " & cboGoodCat.SelectedValue
        For i = 1 To fgCriteria.Cols - 1
            ' Adds one equality term per non-blank criterion, with quotes doubled; for example,
            ' category 7 with "O'Neil" in column 2 gives " catCode = 7 And Spec2 = 'O''Neil'".
            cond = cond & IIf(Trim(fgCriteria.TextMatrix(1, i)) <> "", " And Spec" & i & " = '" & Replace(Trim(fgCriteria.TextMatrix(1, i)), "'", "''") & "'", "")
        Next
        Me.Cursor = Cursors.WaitCursor
        ReportFGOLE("I_vwGoodSpec", fgList, cond, False, True, False, -1, 1, Nothing, "")
        Me.Cursor = Cursors.Default
        adcGoodCatSource.Filter = ""
    End Sub

    Private Sub fgCriteria_AfterRowColChange(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgCriteria.AfterRowColChange
        Dim cbo As New ComboBox
        If IsNothing(cboArray.Item(e.NewRange.c1)) Then
            ' Loads the distinct trimmed values of that spec column within the category, and binds
            ' them as both value and display text.
            Dim dt As DataTable = SelectX("select distinct ltrim(rtrim(spec" & e.NewRange.c1 & ")) as dsc from GoodCompInfo inner join Good on Good.GoodCode = GoodCompInfo.GoodCode where catCode = " & cboGoodCat.SelectedValue, Nothing, "dsc", True, 0, 200, False, False, 3600)
            cbo.ValueMember = "dsc"
            cbo.DisplayMember = "dsc"
            cbo.DataSource = dt
            cboArray.Item(e.NewRange.c1) = cbo
        End If
        fgCriteria.ColumnCollection(e.NewRange.c1).Editor = CType(cboArray.Item(e.NewRange.c1), Control)
    End Sub

    Private Sub frmSearchCatSpecKalaha_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        cboGoodCat.Focus()
    End Sub

    Private Sub frmSearchCatSpecKalaha_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        With UseX("GoodCatFeature", "", Nothing, "", 0, 200, False, 3600)
            If .Rows.Count = 0 Then
                Msg(".براي هيچكدام از طبقات كالا ويژگي تعريف نشده است", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' One criteria column per spec (1 to 15) plus column 0; fgList has three leading
            ' columns before the specs.
            fgCriteria.Cols = 16
            fgList.Cols = 19
            Dim i As Short
            For i = 1 To fgCriteria.Cols - 1
                fgCriteria.ColHidden(i) = True
                fgList.ColHidden(i + 3) = True
                ' Keys list columns spec1 to spec15 so they line up with the fields the search
                ' fills.
                fgList.ColKey(i + 3) = "spec" & i
            Next
            Dim s As String
            For i = 1 To fgCriteria.Cols - 1
                s = "SpecDesc" & i
                If Not IsDBNull(.Rows(0).Item(s)) Then
                    fgCriteria.TextMatrix(0, i) = .Rows(0).Item(s)
                    fgList.TextMatrix(0, i + 3) = .Rows(0).Item("specDesc" & i)
                End If
            Next
            .Dispose()
        End With
        ' Lists only categories whose first spec flag is set.
        adcGoodCatSource.DataSource = UseX("GoodCategory", "SpecDesc1 > 0 ", Nothing, "", 0, 200, False, 3600)
    End Sub
End Class
