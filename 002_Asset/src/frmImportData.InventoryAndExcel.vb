' Loads asset rows into the grid from two sources and writes the grid back out. One source is an
' inventory receipt query over a date range; the other is the first sheet of an Excel workbook.
' Both handlers store the result in the shared Tmp table and bind it through GridDataRefresh,
' replacing whatever the grid showed. The export writes a sheet named Sheet1, the same sheet the
' Excel import reads.
Imports JMPUB

Partial Public Class frmImportData
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private WithEvents label24 As System.Windows.Forms.Label
    Public WithEvents dtpLogin As System.Windows.Forms.MaskedTextBox
    Private WithEvents txtLoginer As System.Windows.Forms.TextBox
    Private WithEvents label23 As System.Windows.Forms.Label

    Private Sub BTNInvOut_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNInvOut.ItemClick
        ' Exits without a message unless the user has write access on right 715 or the developer
        ' flag is set.
        If Not UserAccess.AccessRight(0, 0, 715).IsWrite And Not Pub1.mvarDeveloperFlag Then Exit Sub
        If Not (IsDate(DtpFromDate.EditValue) And IsDate(DtpToDate.EditValue)) Then
            MsgBox("لطفا محدوده تاریخ صحیح وارد گردد")
            Exit Sub
        End If
        ' The user name has its single quotes doubled before being embedded. The null document
        ' columns, the unchecked Selected flag and the true status_ flag are added to the returned
        ' rows.
        Dim strSql As String = "Select  bh,mc,xh,zclb,gbbh,xxpz,sccj,sccjdesc,ccrq,zjfs,sybm,syqk,cfdd,bgry,rzrq,sl,dw,dj,zcyz,ljzj, zcjz, jczl,zjff, nx, djrq, " & _
                               "Cast('" & Replace(Pub1.MyUserName, "'", "''") & "' As Varchar(50)) AS djr, " & _
                               "CAST(NULL AS float) AS tempdocno ,CAST(NULL AS float) AS docyear,CAST(rdnouse AS float) AS rdnouse,invname,CAST(yearrdnouse AS float) AS yearrdnouse,cast(0 as bit) as Selected,cast(tempdocnouse as float) as tempdocnouse,CAST(docyearuse  AS FLOAT) AS docyearuse,detailcode as detailcode,detailcodedesc as detailcodedesc,valdispose as valdispose," & _
                               "cast(1 AS bit) AS status_ " & _
                               "From dbo.As_fnImportFromInvRec(20,2," & DateConvert.DtoN(CType(DtpFromDate.EditValue, String)) & " , " & DateConvert.DtoN(CType(DtpToDate.EditValue, String)) & ") as infotbl ORDER BY invname,yearrdnouse, rdnouse"
        ' Uses a 3600-second timeout for the query.
        Tmp = SQLLib.SelectX(strSql, Nothing, "", True, 0, 200, False, False, 3600)
        If Tmp.Rows.Count = 0 Then
            MsgBox("اطلاعات انبار یافت نشد")
            Exit Sub
        End If
        GridDataRefresh(Tmp)
    End Sub
    Private Sub BTNExcel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNExcel.ItemClick
        If Not UserAccess.AccessRight(0, 0, 716).IsWrite And Not Pub1.mvarDeveloperFlag Then Exit Sub
        ' Asks for confirmation only when the grid already has rows, since loading replaces them.
        If Not EqGrid.RowCount <= 0 Then
            If MsgBox(" در صورت بارگذاری مجدد کلیه اطلاعات جاری حذف خواهند شد ایا مطمئن هستید ؟", MsgBoxStyle.YesNo, "توجه") = vbNo Then Exit Sub
        End If
        Dim FilePath As String = ""
        If OpenFileDialogExcel.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        FilePath = OpenFileDialogExcel.FileName
        Try

            ' Reads the chosen workbook through the Jet OLE DB Excel 8.0 provider.
            Dim ExcelCon As New OleDb.OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0; Data Source='" & FilePath & "';Extended Properties=Excel 8.0;")
            Dim DaExcel As New OleDb.OleDbDataAdapter("select * from [Sheet1$]", ExcelCon)
            DaExcel.TableMappings.Add("Table", "Asset")
            Dim DtExcel As New DataSet
            DaExcel.Fill(DtExcel)
            Tmp = DtExcel.Tables(0)
            ExcelCon.Close()

            ' Sets detailcode to Bound, so it takes its values from a matching sheet column.
            EqGrid.Columns("detailcode").UnboundType = DevExpress.Data.UnboundColumnType.Bound

            ' Renames each sheet column whose header, with double quotes removed, equals a grid
            ' caption to that column's field name. Headers that match nothing keep their names.
            For Each col As DevExpress.XtraGrid.Columns.GridColumn In EqGrid.Columns
                For i As Integer = 0 To Tmp.Columns.Count - 1
                    If Tmp.Columns(i).ToString.Replace("""", "") = col.Caption Then
                        Tmp.Columns(i).ColumnName = col.FieldName
                    End If
                Next
            Next
            For i As Integer = 0 To Tmp.Rows.Count - 1
                ' Overwrites the first column of every imported row with False.
                Tmp.Rows(i)(0) = False
            Next

            GridDataRefresh(Tmp)

        Catch ex As Exception
            ' Any failure while reading or mapping the file is shown as a message, and the grid is
            ' left unchanged.
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub BTNExportExcel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNExportExcel.ItemClick
        Dim FilePath As String = ""
        If SaveFileDialogExcel.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        FilePath = SaveFileDialogExcel.FileName
        Dim xlsExportOptions1 As New DevExpress.XtraPrinting.XlsExportOptions()
        ' Cells are exported as text instead of typed values.
        xlsExportOptions1.TextExportMode = DevExpress.XtraPrinting.TextExportMode.Text
        xlsExportOptions1.SheetName = "Sheet1"

        EqGrid.ExportToXls(FilePath, xlsExportOptions1)
    End Sub

    Private Sub GridDataRefresh(ByVal dt As System.Data.DataTable)
        ' Binds the table's default view, so the grid follows that table's current rows.
        EqList.DataSource = dt.DefaultView
    End Sub

End Class
