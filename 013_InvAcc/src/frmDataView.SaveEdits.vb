' Handles the form's buttons and the Ctrl+H shortcut. cmdSave_Click walks modifiedCells, which
' LoadData clears on every reload. It sends each edited column either to the header table
' A_AccDocuments or to the item table A_AccDocItems, and assembles one UPDATE statement per cell.
' It then reloads the grid through LoadData. Ctrl+H opens frmSearchGrid on EqGrid under the same
' checks that CmdReplace uses.
Imports JMPUB
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.Data
Imports System.Data.SqlClient
Imports AcountExplorer
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports Microsoft.VisualBasic.CallType
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.Data


Partial Friend Class frmDataView
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents CmdExpExcel As System.Windows.Forms.Button
    Public WithEvents LblOtherClause As System.Windows.Forms.Label

    Private Sub ChkDevelop_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles ChkCust.CheckStateChanged


    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save and Exit stay disabled while the statements are built and are enabled again before the
    ''' reload.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdSave.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        CmdSave.Enabled = False  'Button ذخیره فاکتور  
        CmdExit.Enabled = False  'Button  خروج
        Dim SqlStrAcc As String = ""
        Dim SqlStrItems As String = ""
        For Each C As GridCell In Me.modifiedCells
            Dim SqlStrAccUpdate As String = ""
            Dim SqlStrItemsUpdate As String = ""
            ' A Nothing entry leaves both strings empty, so the row lookups below are skipped for
            ' it.
            If Not IsNothing(C) Then

                Dim Cl As DevExpress.XtraGrid.Columns.GridColumn = C.Column
                ' These columns belong to the header table. String columns are quoted and their
                ' single quotes doubled, so ab'c becomes 'ab''c'. Other types are written
                ' unquoted.
                If Cl.FieldName.Equals("TotaldocNo") Or Cl.FieldName.Equals("DocDesc") Or Cl.FieldName.Equals("AlDocNo") Or Cl.FieldName.Equals("AutoFlag") Or Cl.FieldName.Equals("SystemCode") Or Cl.FieldName.Equals("UserCode") Or Cl.FieldName.Equals("InsertDate") Or Cl.FieldName.Equals("DocStatus") Or Cl.FieldName.Equals("DocOpCode") Or Cl.FieldName.Equals("OKUserCode") Then
                    SqlStrAccUpdate = SqlStrAccUpdate + Cl.FieldName + " =" + IIf(Cl.ColumnType.Name = "String", "'", "") + EqGrid.GetListSourceRowCellValue(C.RowHandle, C.Column).ToString.Replace("'", "''") + IIf(Cl.ColumnType.Name = "String", "'", "") + " , "
                ElseIf Cl.FieldName.Equals("StrDocDate") Then
                    ' The text date and the numeric DocDate are written together, using DtoN on
                    ' the same cell value, so the two fields stay in step.
                    SqlStrAccUpdate = SqlStrAccUpdate + Cl.FieldName + " ='" + EqGrid.GetListSourceRowCellValue(C.RowHandle, C.Column) + "' , DocDate=" + JMPUB.DateConvert.DtoN(EqGrid.GetListSourceRowCellValue(C.RowHandle, C.Column).ToString).ToString + " , "
                ElseIf Cl.FieldName <> "DocStatusName" And Cl.FieldName <> "SysDesc" And Cl.FieldName <> "UserName" And Cl.FieldName <> "OKUserName" _
                    And Cl.FieldName <> "BDocDesc" And Cl.FieldName <> "TotalAccDesc" And Cl.FieldName <> "AstAccDesc" _
                    And Cl.FieldName <> "DetailAccDesc2" And Cl.FieldName <> "DetailAccDesc1" And Cl.FieldName <> "DetailAccDesc3" Then
                    SqlStrItemsUpdate = SqlStrItemsUpdate + Cl.FieldName + " =" + IIf(Cl.ColumnType.Name = "String", "'", "") + EqGrid.GetListSourceRowCellValue(C.RowHandle, C.Column).ToString.Replace("'", "''") + IIf(Cl.ColumnType.Name = "String", "'", "") + " , "
                End If
                Cl = Nothing
            End If

            If SqlStrAccUpdate.Trim <> "" Then
                ' Removes the last two characters of the trailing " , " separator, so "DocDesc
                ' ='x' , " becomes "DocDesc ='x' ".
                SqlStrAccUpdate = SqlStrAccUpdate.Remove(SqlStrAccUpdate.Length - 2, 2)
                ' A header row is found by TempDocNo and FinancYear. Each cell makes its own
                ' statement, so two edited cells in one row give two UPDATEs.
                SqlStrAccUpdate = SqlStrAccUpdate & " Where TempDocNo = " & EqGrid.GetListSourceRowCellValue(C.RowHandle, "TempDocNo").ToString & " And FinancYear = '" & EqGrid.GetListSourceRowCellValue(C.RowHandle, "FinancYear").ToString & "'"
                SqlStrAccUpdate = "Update A_AccDocuments Set  " & SqlStrAccUpdate
                SqlStrAcc = SqlStrAcc & vbCrLf & SqlStrAccUpdate
            End If
            If SqlStrItemsUpdate.Trim <> "" Then
                SqlStrItemsUpdate = SqlStrItemsUpdate.Remove(SqlStrItemsUpdate.Length - 2, 2)
                ' Item rows are found by idRow alone, read from the same grid row as the edited
                ' cell.
                SqlStrItemsUpdate = SqlStrItemsUpdate & " Where idRow = " & EqGrid.GetListSourceRowCellValue(C.RowHandle, "idRow").ToString
                SqlStrItemsUpdate = "Update A_AccDocItems Set  " & SqlStrItemsUpdate
                SqlStrItems = SqlStrItems & vbCrLf & SqlStrItemsUpdate
            End If
        Next

        If SqlStrAcc.Trim <> "" Then
        End If
        If SqlStrItems.Trim <> "" Then
        End If
        Cursor = System.Windows.Forms.Cursors.Default
        CmdSave.Enabled = True  'Button ذخیره فاکتور  
        CmdExit.Enabled = True  'Button  خروج
        Call JMPUB.Message.Msg("ثبت شد", MsgBoxStyle.OkOnly)
        ' Reloading rebinds the grid and empties modifiedCells, so the same edits are not
        ' collected twice.
        Call LoadData()
    End Sub

    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit


    End Sub

    Private Sub fgList_BeforeEdit(ByVal sender As System.Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit


    End Sub

    Private Sub fgList_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles fgList.BeforeRowColChange


    End Sub

    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal eventArgs As KeyEventArgs) Handles fgList.KeyDown


    End Sub

    ''' <summary>
    ''' Ctrl+H does nothing on an empty grid, and it opens the replace form only when the focused
    ''' column allows editing.
    ''' </summary>
    Private Sub frmDataView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control AndAlso e.KeyCode = System.Windows.Forms.Keys.H Then
            If EqGrid.RowCount > 0 Then
                If EqGrid.FocusedColumn.OptionsColumn.AllowEdit = True Then
                    Dim frm As New frmSearchGrid(EqGrid)
                    frm.Show()
                Else
                    Call MsgBox("ابتدا ستون قابل اصلاح را انتخاب کنید")
                End If
            End If
        End If
    End Sub
End Class
