' Runs a find-and-replace on one column of the DevExpress grid view passed to the constructor. On
' load, the combo is filled with the view's visible, editable columns, the focused column is
' preselected, and the find box is prefilled with the focused cell's value. The OK button replaces
' every matching cell in the chosen column and then closes with OK. Cancel closes without touching
' the view.
Imports DevExpress.XtraGrid.Views.Grid

Public Class frmSearchGrid
    Inherits DevExpress.XtraEditors.XtraForm

    Private _view As GridView
    Public Sub New(ByVal view As GridView)
        InitializeComponent()
        If view IsNot Nothing Then
            Me._view = view
        End If
    End Sub


    Private Sub BindCombo()
        Dim dt As New DataTable()
        dt.Columns.Add("FieldName")
        dt.Columns.Add("Caption")

        ' Only visible, editable columns are offered, so hidden or read-only columns can never be
        ' the replace target.
        For Each col As DevExpress.XtraGrid.Columns.GridColumn In _view.Columns
            If col.Visible AndAlso col.OptionsColumn.AllowEdit Then
                Dim r As DataRow = dt.NewRow()
                r("FieldName") = col.FieldName
                r("Caption") = col.Caption
                dt.Rows.Add(r)
            End If
        Next col
        dt.AcceptChanges()
        ColumnsCombo.DataSource = dt
        ColumnsCombo.DisplayMember = "Caption"
        ColumnsCombo.ValueMember = "FieldName"
        ColumnsCombo.SelectedValue = _view.FocusedColumn.FieldName
    End Sub

    Private Sub DoSearchReplace()
        ' SelectedValue is the field name, because ValueMember was set to FieldName in BindCombo.
        Dim _col As DevExpress.XtraGrid.Columns.GridColumn = _view.Columns.ColumnByFieldName(ColumnsCombo.SelectedValue)
        If _col IsNot Nothing Then
            ' BeginSort/EndSort batch the edits so the view re-sorts once at the end rather than
            ' after each SetRowCellValue. Finally guarantees EndSort runs even if a set throws.
            _view.BeginSort()
            Try
                For i As Integer = 0 To _view.DataRowCount - 1
                    If _view.GetRowCellValue(i, _col) IsNot Nothing Then
                        ' The match is an exact, case-sensitive comparison on the whole value. For
                        ' example, finding "12" replaces a cell holding 12 but not one holding
                        ' 123.
                        If _view.GetRowCellValue(i, _col).ToString() = FindwhatText.Text Then
                            _view.SetRowCellValue(i, _col, ReplacewithText.Text)
                        End If
                    Else
                        ' Cells with no value are compared by their display text instead.
                        If _view.GetRowCellDisplayText(i, _col).ToString() = FindwhatText.Text Then
                            _view.SetRowCellValue(i, _col, ReplacewithText.Text)
                        End If
                    End If
                Next i
            Finally
                _view.EndSort()
            End Try
        End If
    End Sub

    Private Sub frmSearchGrid_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        BindCombo()
        If _view.FocusedValue IsNot Nothing Then
            FindwhatText.Text = _view.FocusedValue.ToString()
        Else
            FindwhatText.Text = ""
        End If
    End Sub

    Private Sub simpleButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles simpleButton1.Click
        DoSearchReplace()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton2.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
End Class
