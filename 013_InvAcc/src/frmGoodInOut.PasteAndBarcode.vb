' Pastes tab-separated clipboard rows into the vsfGoodList grid and runs a barcode picking panel
' beside it. PastRows splits the clipboard text into CopyData, then calls AddNrowEmpty to open
' space at the current row before writing the cells. fillProviders loads groups into chkProvider,
' whose comma-separated selection CmdBarcodeRet hands to fillGoods, which binds goods to MGrid. GV
' draws each row's GoodCode as a barcode image through the shared BarCodeControl1, and CmdSel
' copies rows that have an Amount into vsfGoodList columns 5, 6 and 13.
Imports System.Data.Odbc
Imports JMPUB
Imports C1.Win.C1FlexGrid.Classic
Imports InvAcc.MainReceive
Imports InvAcc.MainReceive.HFC
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils
Imports System.Drawing.Printing
Imports System.Drawing
Partial Public Class frmGoodInOut
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub PastRows()
        '// check if the clipboard has something to copy
        If Clipboard.ContainsText = False Then
            MessageBox.Show("No Text in the Clipboard!")
            Exit Sub
        End If
        '// the first List(Of string) is the rows and the second in the columns
        Dim i As Integer = 0 '// to record the rows
        Dim j As Integer = 0 '// to record the columns
        ' CopyData is shared form state, so it is cleared before every paste and ends up holding
        ' one inner list per clipboard line.
        CopyData.Clear()
        vsfGoodList.Col = 0
        '// whole copyed string
        Dim strCopy As String = Clipboard.GetText
        '// the whole copyed string separate into rows
        Dim lstrCopy As String() = strCopy.Split(vbCrLf)
        '//the each row separate into column
        While i < lstrCopy.Count
            j = 0
            Dim strArr As String() = lstrCopy(i).Split(vbTab)
            CopyData.Add(New List(Of String))
            While j <= strArr.Count - 1
                CopyData(i).Add(strArr(j).Trim)
                j += 1
            End While
            i += 1
        End While

        ' Room is made first, so the pasted values overwrite blank rows rather than the rows that
        ' were already below the cursor.
        AddNrowEmpty(vsfGoodList.Row, CopyData.Count)
        Dim k As Integer = 0
        ' The grid row-count check stops the writes at the last row, so a short grid cannot throw.
        While k < CopyData.Count AndAlso vsfGoodList.Row + k < vsfGoodList.Rows
            '//the first column is focs column so need +1
            For m As Integer = 1 To CopyData(k).Count
                ' Cell k,m takes pasted field m-1, so the first pasted field lands in column 1,
                ' the column after the fixed one.
                vsfGoodList(vsfGoodList.Row + k, m) = CopyData(k)(m - 1)
            Next
            k += 1
        End While
        vsfGoodList.FinishEditing()
        ' The cursor ends on the last pasted row; pasting 3 lines at row 4 leaves it on row 6.
        vsfGoodList.Row = vsfGoodList.Row + CopyData.Count - 1
    End Sub
    ''' <summary>
    ''' Inserts n blank rows at CRow. It does this by lifting every row from CRow down, adding the
    ''' blanks, and then re-adding the lifted rows after them.
    ''' </summary>
    Public Sub AddNrowEmpty(ByVal CRow As Integer, ByVal n As Integer)

        Dim Data As New List(Of List(Of String))
        Data.Clear()
        ' A trailing row with no good code in column 5 is the blank entry row, so it is dropped
        ' and not pushed down with the data.
        If vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 5).Trim = "" Then
            vsfGoodList.RemoveItem(vsfGoodList.Rows - 1)
        End If
        Dim Rcount = vsfGoodList.Rows - vsfGoodList.Row
        Dim j = 0
        ' This walks bottom-up, so the row indexes still to be read stay valid after each
        ' RemoveItem. Data is therefore filled in reverse row order.
        For i As Integer = vsfGoodList.Rows - 1 To CRow Step -1
            Data.Add(New List(Of String))
            For k As Integer = 1 To vsfGoodList.Cols - 1
                Data(j).Add(vsfGoodList.TextMatrix(i, k))
            Next
            vsfGoodList.RemoveItem(i)
            j += 1
        Next
        For i As Integer = 1 To n
            vsfGoodList.AddItem("")
        Next
        j = 0
        ' Reading Data backwards restores the original order. With CRow 3 and n 2, old rows 3, 4
        ' and 5 return as rows 5, 6 and 7.
        For i As Integer = Data.Count - 1 To 0 Step -1
            vsfGoodList.AddItem("")
            For k As Integer = 1 To vsfGoodList.Cols - 1
                vsfGoodList(CRow + n + j, k) = Data(i)(k - 1)
            Next
            j += 1
        Next
        ' Row numbers are rewritten because every row from CRow onward has moved.
        Tools.insertRowNumberOLE(vsfGoodList)

        vsfGoodList.Row = CRow
    End Sub
    ''' <summary>
    ''' Ticking the box widens the form and shows the barcode panel; unticking it restores the
    ''' collapsed width and hides the panel.
    ''' </summary>
    Private Sub ChkBarcode_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBarcode.CheckStateChanged
        If ChkBarcode.Checked Then
            Me.Width = originalFormwidth
            SplitMain.Panel1Collapsed = False
        Else
            Me.Width = originalFormCollapsed
            SplitMain.Panel1Collapsed = True
        End If
    End Sub
    Private Sub fillProviders()
        Dim SQLStr As String = $"SELECT GID,GName FROM dbo.GoodGroup "
        Dim dt = SQLLib.SelectX(SQLStr)
        ' Display and value members are both set, so the checked editor shows GName but yields GID
        ' values.
        chkProvider.Properties.DataSource = dt
        chkProvider.Properties.DisplayMember = "GName"
        chkProvider.Properties.ValueMember = "GID"
    End Sub
    ''' <summary>
    ''' Each call overwrites BarCodeControl1.Text and renders it into a new bitmap sized to column
    ''' 1's width and the grid's row height.
    ''' </summary>
    Private Function GetQRCodeImage(ByVal view As AdvBandedGridView, ByVal listRowSourceIndex As Integer) As Object
        Dim cellText As String = view.GetRowCellDisplayText(listRowSourceIndex, "GoodCode")
        BarCodeControl1.Text = cellText
        Dim bmp As New System.Drawing.Bitmap(view.Columns(1).Width, view.RowHeight)
        Dim rect1 As New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(bmp.Width, bmp.Height))
        BarCodeControl1.DrawToBitmap(bmp, rect1)
        Return bmp
    End Function
    Private Sub fillGoods(providerStr As String)
        Dim ids As New List(Of String)
        For Each id As String In providerStr.Split(","c)
            ' Each id is wrapped as an N'' literal with its single quotes doubled, so "a,b"
            ' becomes N'a',N'b' for the IN list.
            ids.Add("N'" & id.Trim.Replace("'", "''") & "'")
        Next
        ' Sel, Amount and SecondAmount start as constants, giving the user editable columns. Only
        ' goods with BatchFlag = 1 in the chosen groups are returned.
        Dim SQLStr As String = $"SELECT cast(0 as Bit) AS Sel ,G.GoodCode, G.GoodName, G.CountUnit, G.UnitsRatio, G.SecondUnit, G.Spec9, G.Spec10,0 as Amount, 0 as SecondAmount,OtherT3,Gp.PicData FROM GoodV G left Outer  JOIN GoodPicture gp ON G.GoodCode = gp.GoodCode Where  G.BatchFlag = 1  And  G.GId IN ({String.Join(",", ids)}) "
        Dim dt = SQLLib.SelectX(SQLStr)
        ' When nothing matches, a message is shown and the grid keeps its previous data source.
        If dt.Rows.Count = 0 Then
            MsgBox("اقلام  موجود نمی باشد")
            Exit Sub
        End If
        MGrid.DataSource = dt

    End Sub
    Private Sub CmdBarcodeRet_Click(sender As Object, e As EventArgs) Handles CmdBarcodeRet.Click
        If chkProvider.EditValue <> "" Then
            fillGoods(chkProvider.EditValue)
        End If
    End Sub
    Private Sub GV_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles GV.CustomUnboundColumnData
        ' Only the BarCode column is filled, and only for rows whose GoodCode is not empty.
        If e.Column.FieldName = "BarCode" AndAlso GV.GetRowCellDisplayText(e.ListSourceRowIndex, "GoodCode") <> "" Then
            If e.IsGetData Then
                e.Value = GetQRCodeImage(GV, e.ListSourceRowIndex)
            End If
        End If
    End Sub
    Private Sub ExpExcel_Click(sender As Object, e As EventArgs) Handles ExpExcel.Click
        If GV Is Nothing Then Exit Sub
        Dim sfdFileDialog As SaveFileDialog = New SaveFileDialog
        sfdFileDialog.Filter = "Microsoft Excel 2007|*.xlsx"
        sfdFileDialog.Title = "Microsoft Excel 2007 Document"
        sfdFileDialog.DefaultExt = "XLSX"
        sfdFileDialog.OverwritePrompt = True
        sfdFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        sfdFileDialog.RestoreDirectory = True
        Dim filename As String
        If sfdFileDialog.ShowDialog = DialogResult.OK Then
            filename = sfdFileDialog.FileName
            If filename <> "" Then
                GV.ExportToXlsx(filename)
            End If
        End If
    End Sub
    Private Sub CmdSel_Click(sender As Object, e As EventArgs) Handles CmdSel.Click
        If GV.RowCount <= 0 Then
            Exit Sub
        End If
        For i As Int32 = 0 To GV.RowCount - 1
            ' Only rows with a code and a positive Amount are taken.
            If CStr(GV.GetRowCellValue(i, "GoodCode")).Trim <> "" AndAlso GV.GetRowCellValue(i, "Amount") > 0 Then
                ' The last grid row is reused while its code cell is still blank; otherwise a row
                ' is appended.
                If vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 5).Trim <> "" Then
                    vsfGoodList.Rows = vsfGoodList.Rows + 1
                End If
                vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 5) = GV.GetRowCellValue(i, "GoodCode")
                vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 6) = GV.GetRowCellValue(i, "GoodName")
                vsfGoodList.TextMatrix(vsfGoodList.Rows - 1, 13) = GV.GetRowCellValue(i, "Amount")

                ' Resetting Amount and Sel prevents the same good from being copied again on the
                ' next click.
                GV.SetRowCellValue(i, "Amount", 0)
                GV.SetRowCellValue(i, "Sel", False)
            End If

        Next
        vsfGoodList.Col = 5
        Tools.insertRowNumberOLE(vsfGoodList)
        vsfGoodList.StartEditing()
        ' Clearing the find filter and reopening the panel readies the picker for the next search.
        GV.ApplyFindFilter("")
        GV.ShowFindPanel()
    End Sub
    Private Sub MGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles MGrid.KeyDown
        If GV.RowCount >= 0 Then
            If e.KeyCode = Keys.Enter Then
                ' Pressing Enter in the Amount column marks that row selected and resets the
                ' search.
                If GV.FocusedColumn.FieldName = "Amount" Then
                    GV.SetRowCellValue(GV.FocusedRowHandle, "Sel", True)
                    GV.ApplyFindFilter("")
                    GV.ShowFindPanel()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows ActiveControl through nested containers until it reaches a control that is not a
    ''' container, and returns that innermost focused control.
    ''' </summary>
    Public Shared Function FindFocusedControl(ByVal control As Control) As Control
        Dim container As Object = TryCast(control, IContainerControl)
        While container IsNot Nothing
            control = container.ActiveControl
            container = TryCast(control, IContainerControl)
        End While
        Return control
    End Function
End Class
