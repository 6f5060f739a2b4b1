' Runs a report query and presents the resulting table in a pivot grid and a chart, in a window
' owned by the report generator form. outcall must run first: it sets reportId_, fills SData,
' builds one filter-area field per column, sets captions and the chart title, and only then shows
' the form. Every later action works on the viewGrid fields and ChartControl1 that outcall set up:
' exporting, printing, the chart wizard and chart printing, and saving or restoring the layout to
' XML files. Layouts can also be saved to or read from the z_reportolap table, keyed by reportId_
' and the current user code.
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraCharts.Printing
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports JMPUB
Friend Class frmreportview
    Private PointOptions1 As New DevExpress.XtraCharts.PointOptions
    ''' <summary>
    ''' Created anew by each chart-print click; l_CreateDetailArea draws through it, so it must be
    ''' set before that preview builds its pages.
    ''' </summary>
    Private cp As DevExpress.XtraCharts.Printing.ChartPrinter
    ''' <summary>
    ''' A link with no content of its own; its detail-area handler only inserts a page break, which
    ''' puts the chart on a new page after the grid in exports.
    ''' </summary>
    Private WithEvents pageBreakLink As New DevExpress.XtraPrinting.Link

    Private reportTitle As String
    Private specialViewForm As Form
    Private callerForm As frmReportGenerator
    ''' <summary>
    ''' Result table of the last outcall; AddFildGrid builds fields from its columns and the grid is
    ''' bound to it.
    ''' </summary>
    Private SData As New DataTable
    ''' <summary>
    ''' View types for outcall; the two branches differ only in the error-type argument passed to
    ''' SelectX.
    ''' </summary>
    Private Const TYP_VW_or_FUNC As Short = 0
    Private Const TYP_SP As Short = 1

    ''' <summary>
    ''' Set at the end of outcall to the index the caption loop stopped at.
    ''' </summary>
    Private Lidx As Integer
    ''' <summary>
    ''' Key of the saved-layout rows written by SaveLayout and read by TlspLoadData_Click.
    ''' </summary>
    Private reportId_ As Long
    ''' <summary>
    ''' Runs queryStr, binds the result, captions the fields and shows the form non-modally, owned
    ''' by repGenForm; the form is shown only when no error occurs on the way.
    ''' </summary>
    Public Sub outcall(ByVal ReportId As Long, ByVal queryStr As String, ByRef columnName() As String, Optional ByVal caption As String = "", Optional ByRef pReportTitle As String = "", Optional ByRef viewForm As Form = Nothing, Optional ByRef repGenForm As frmReportGenerator = Nothing, Optional ByRef ViewType As Short = TYP_VW_or_FUNC)
        ' Any failure, including the Err.Raise after a negative SqlError, jumps to HNDL, which
        ' skips binding and Show.
        On Error GoTo HNDL
        Dim I As Integer
        reportId_ = ReportId

        ' Aligns header, row header, field header, field value and printed cell text to the far
        ' edge.
        viewGrid.Appearance.HeaderArea.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        viewGrid.Appearance.HeaderFilterButton.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        viewGrid.Appearance.HeaderFilterButton.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        viewGrid.Appearance.RowHeaderArea.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        viewGrid.Appearance.FieldHeader.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        viewGrid.Appearance.FieldValue.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        viewGrid.AppearancePrint.Cell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        txtMessageShow.Visible = True


        ' Passed to SelectX and the error checkers; the view/function branch sends ErrorType + 1,
        ' which is 2, and the stored-procedure branch sends 0.
        Dim ErrorType As Short = 1
        Cursor = Cursors.WaitCursor


        txtQuery.Text = queryStr
        specialViewForm = viewForm
        callerForm = repGenForm
        reportTitle = pReportTitle
        ViewreportTitle.Text = reportTitle
        Select Case ViewType
            Case TYP_VW_or_FUNC
                ' Lets the form repaint the wait cursor and message before the query blocks the UI
                ' thread.
                System.Windows.Forms.Application.DoEvents()

                SData = SQLLib.SelectX(queryStr, Nothing, "", True, ErrorType + 1, 0, False, False, 3600)
                If SQLLib.SqlError < 0 Then Err.Raise(1)

            Case TYP_SP
                System.Windows.Forms.Application.DoEvents()

                SData = SQLLib.SelectX(queryStr, Nothing, "", True, 0, 0, False, False, 3600)
                If SQLLib.SqlError < 0 Then Err.Raise(1)

        End Select

        ' An empty result still goes on: fields are built from the columns, and the message stays
        ' visible at the end.
        If SData.Rows.Count = 0 Then
            txtMessageShow.Text = "اطلاعاتي  موجود نمي باشد"
        End If
        ' Must run before the caption loops, which address viewGrid.Fields by position; fields are
        ' added in SData column order, so Fields(I) is column I.
        AddFildGrid()
        viewGrid.SetDataSourceAsync(SData)

        'For Some Kind
        If ViewType <> TYP_SP Then

            ' columnName(I) renames the field of column I, so the array must list names in query
            ' column order; a Nothing array keeps the column captions.
            I = 0
            If Not IsNothing(columnName) Then
                For I = 0 To UBound(columnName)
                    viewGrid.Fields(I).Caption = columnName(I)
                Next I
            End If
        Else
            I = 0
            For Each TabCol As DataColumn In SData.Columns
                System.Windows.Forms.Application.DoEvents()
                viewGrid.Fields(I).Caption = TabCol.Caption
                I += 1
            Next
        End If
        Lidx = I

        If caption <> "" Then
            Text = caption
        End If
        System.Windows.Forms.Application.DoEvents()
        Cursor = Cursors.Default
        ' The message stays only when the query returned no rows.
        txtMessageShow.Visible = (SData.Rows.Count = 0)
        ChartControl1.AutoBindingSettingsEnabled = True

        '**** Chart Part*********************
        Dim ct As New DevExpress.XtraCharts.ChartTitle
        ' The chart title repeats the report title at a small Tahoma font.
        ct.Text = reportTitle
        ct.Font = New Font("Tahoma", 6.25, FontStyle.Regular, GraphicsUnit.Point, 178)
        ChartControl1.Titles.Add(ct)
        ' The owner is the generator form passed in, so this window stays above it.
        Me.Show(repGenForm)

        Exit Sub
' Select Case True runs the checkers in order and stops at the first that returns True; only if
' neither claims the error is a generic message pushed.
HNDL:
        Select Case True
            Case SQLLib.CheckAdoErr(Err, ErrorType, False)

            Case SQLLib.CheckVBErr(ErrorType)

            Case Else
                SQLLib.PushErr("CmdSave: Unknown Error! ", ErrorType)
        End Select
        txtMessageShow.Visible = False

        DevTools.QueryErrors(False)
        Cursor = Cursors.Default



    End Sub
    Private Sub returnButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub
    ''' <summary>
    ''' Creates one filter-area field per SData column and binds each by the column Caption, which
    ''' equals ColumnName unless a caption was set.
    ''' </summary>
    Private Sub AddFildGrid()


        For Each TabCol As DataColumn In SData.Columns
            Dim field As PivotGridField = New PivotGridField
            field.Area = PivotArea.FilterArea

            ' Value-type columns other than dates and booleans get the n0 format. n0 means
            ' grouped thousands and no decimals, so 1234.56 shows as 1,235 with comma separators.
            If TabCol.DataType.IsValueType AndAlso TabCol.DataType IsNot GetType(Date) AndAlso TabCol.DataType IsNot GetType(Boolean) Then
                ' DefaultDecimalFormat is shared through the type, so this also changes the
                ' default for every other PivotGridField in the process.
                DevExpress.XtraPivotGrid.PivotGridField.DefaultDecimalFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                DevExpress.XtraPivotGrid.PivotGridField.DefaultDecimalFormat.FormatString = "n0"
                field.ValueFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                field.ValueFormat.FormatString = "n0"
                field.CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                field.CellFormat.FormatString = "n0"
            End If

            field.Caption = TabCol.Caption
            field.FieldName = TabCol.Caption

            viewGrid.Fields.Add(field)
        Next
    End Sub

    ''' <summary>
    ''' Builds a composite of grid, page break and chart on printingSystem1, lays it out A3
    ''' landscape with 5-unit side margins, and writes it in the format named by exportFormat.
    ''' </summary>
    Private Sub ExportTo(ByVal title As String, ByVal filter As String, ByVal exportFormat As String)
        If viewGrid Is Nothing Then Return
        Dim FileName As String
        Dim dlg As New SaveFileDialog


        dlg.Filter = filter
        dlg.Title = title
        dlg.DefaultExt = exportFormat
        dlg.OverwritePrompt = True
        dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        dlg.RestoreDirectory = True


        If dlg.ShowDialog() = DialogResult.OK Then
            FileName = dlg.FileName
            If FileName <> "" Then
                Dim saveCursor As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor

                Dim compositeLnk As CompositeLink = New CompositeLink(printingSystem1)
                Dim pcl1 As New PrintableComponentLink
                Dim pcl2 As New PrintableComponentLink
                pcl1.Component = ChartControl1
                ' Removing before adding keeps exactly one page-break handler attached, however
                ' many exports run.
                RemoveHandler pageBreakLink.CreateDetailArea, AddressOf pageBreakLink_CreateDetailArea
                AddHandler pageBreakLink.CreateDetailArea, AddressOf pageBreakLink_CreateDetailArea
                pcl2.Component = Me.viewGrid
                ' The order gives grid first, then the page break, then the chart, so the chart
                ' starts on its own page.
                compositeLnk.Links.AddRange(New Object() {pcl2, pageBreakLink, pcl1})

                '' تنظیمات صفحه
                compositeLnk.Margins.Left = 5
                compositeLnk.Margins.Right = 5
                compositeLnk.PaperKind = System.Drawing.Printing.PaperKind.A3
                compositeLnk.Landscape = True
                compositeLnk.CreateDocument(printingSystem1)

                Try
                    ' Page formats fit the width to one page; XLS and XLSX use 0, so no width
                    ' fitting is applied. A format string that matches no Case writes nothing.
                    Select Case exportFormat
                        Case "HTML"
                            printingSystem1.Document.AutoFitToPagesWidth = 1
                            compositeLnk.ExportToHtml(FileName)
                        Case "MHT"
                            printingSystem1.Document.AutoFitToPagesWidth = 1
                            compositeLnk.ExportToMht(FileName)
                        Case "PDF"
                            printingSystem1.Document.AutoFitToPagesWidth = 1
                            compositeLnk.ExportToPdf(FileName)
                        Case "XLS"
                            printingSystem1.Document.AutoFitToPagesWidth = 0
                            compositeLnk.ExportToXls(FileName)
                            ' Only the XLS export opens the new file afterwards, with the program
                            ' Windows associates with it.
                            System.Diagnostics.Process.Start(FileName)
                        Case "XLSX"
                            printingSystem1.Document.AutoFitToPagesWidth = 0
                            compositeLnk.ExportToXlsx(FileName)
                        Case "RTF"
                            printingSystem1.Document.AutoFitToPagesWidth = 1
                            compositeLnk.ExportToRtf(FileName)
                        Case "TXT"
                            printingSystem1.Document.AutoFitToPagesWidth = 1
                            compositeLnk.ExportToText(FileName)
                    End Select


                Catch ex As Exception
                    ' An export error is shown, and the links are still disposed afterwards.
                    MessageBox.Show(ex.Message)
                Finally

                End Try
                Cursor.Current = saveCursor
                pcl1.Dispose()
                pcl2.Dispose()
                compositeLnk.Dispose()
            End If

            dlg.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' The third argument must match a Case in ExportTo exactly, e.g. "HTML".
    ''' </summary>
    Private Sub ExpHTMLMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExpHTMLMenuItem.Click
        ExportTo("HTML Document", "HTML Documents|*.html", "HTML")
    End Sub
    Private Sub ExpEXCEL2003MenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExpEXCEL2003MenuItem.Click
        ExportTo("Microsoft Excel Document", "Microsoft Excel|*.xls", "XLS")
    End Sub
    Private Sub ExpEXCEL2007MenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExpEXCEL2007MenuItem.Click
        ExportTo("Microsoft Excel 2007 Document", "Microsoft Excel 2007|*.xlsx", "XLSX")
    End Sub
    Private Sub ExpEXCELRTFMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExpRTFMenuItem.Click
        ExportTo("RTF Document", "RTF Documents|*.rtf", "RTF")
    End Sub
    Private Sub ExpEXCELTXTMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExpTXTMenuItem.Click
        ExportTo("Text Document", "Text Files|*.txt", "TXT")
    End Sub
    Private Sub ExpEXCELPDFMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExpPDFMenuItem.Click
        ExportTo("PDF Document", "PDF Documents|*.pdf", "PDF")
    End Sub
    Private Sub ExpMHTMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExpMHTMenuItem.Click
        ExportTo("MHT Document", "MHT Documents|*.mht", "MHT")
    End Sub

    ''' <summary>
    ''' These settings stay on the grid, so a later Print also uses A3 landscape; the chart is not
    ''' part of this preview.
    ''' </summary>
    Private Sub PrintPreviewMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewMenuItem.Click
        If viewGrid Is Nothing Then Return
        ' تنظیمات صفحه
        viewGrid.OptionsPrint.PageSettings.Margins.Left = 5
        viewGrid.OptionsPrint.PageSettings.Margins.Right = 5
        viewGrid.OptionsPrint.PageSettings.Landscape = True
        viewGrid.OptionsPrint.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A3
        ' توزیع بهینه ستون ها
        viewGrid.OptionsPrint.VerticalContentSplitting = DevExpress.XtraPrinting.VerticalContentSplitting.Smart
        ' تنظیم پیش فرض رنگ آمیزی چاپ
        viewGrid.OptionsPrint.UsePrintAppearance = False
        ' نمایش پیش نمایش چاپ
        viewGrid.ShowPrintPreview()
    End Sub

    ''' <summary>
    ''' Prints the grid with whatever OptionsPrint holds, including settings left by an earlier
    ''' preview.
    ''' </summary>
    Private Sub PrintMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintMenuItem.Click
        If viewGrid Is Nothing Then Return
        viewGrid.Print()
    End Sub

    ''' <summary>
    ''' The wizard edits ChartControl1 in place; its changes show up in later exports and chart
    ''' prints.
    ''' </summary>
    Private Sub mnucharttype_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnucharttype.Click
        Dim chartwizard As DevExpress.XtraCharts.Wizard.ChartWizard
        chartwizard = New DevExpress.XtraCharts.Wizard.ChartWizard(ChartControl1)
        chartwizard.ShowDialog()
    End Sub
    ''' <summary>
    ''' Writes the grid's full layout, meaning fields, areas and options, to an XML file; SaveFormat
    ''' only sets the default extension.
    ''' </summary>
    Private Sub SaveTo(ByVal title As String, ByVal filter As String, ByVal SaveFormat As String)
        If viewGrid Is Nothing Then
            Return
        End If

        Dim FileName As String
        Dim dlg As New SaveFileDialog

        ' From here any failure moves on to the next statement; a failed layout write is reported
        ' from Err after the write.
        On Error Resume Next
        dlg.Filter = filter
        dlg.Title = title
        dlg.DefaultExt = SaveFormat
        dlg.OverwritePrompt = True
        dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        dlg.RestoreDirectory = True
        If dlg.ShowDialog() = DialogResult.OK Then
            FileName = dlg.FileName
            If FileName <> "" Then
                Dim SaveCursor As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor

                Err.Clear()
                viewGrid.SaveLayoutToXml(FileName, DevExpress.Utils.OptionsLayoutBase.FullLayout)
                Cursor.Current = SaveCursor
                ' Checked after the cursor is restored, so the error box appears with the normal
                ' cursor.
                If Err.Number <> 0 Then MsgBox(Err.Description)
            End If

            dlg.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Replaces the grid layout with one read from an XML file, keeping a memory copy of the
    ''' current layout so it can be put back.
    ''' </summary>
    Private Sub LoadTo(ByVal title As String, ByVal filter As String, ByVal LoadFormat As String)

        If viewGrid Is Nothing Then
            Return
        End If

        Dim FileName As String
        Dim dlg As New OpenFileDialog
        On Error Resume Next
        dlg.Filter = filter
        dlg.Title = title
        dlg.DefaultExt = LoadFormat
        dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        dlg.RestoreDirectory = True


        If dlg.ShowDialog() = DialogResult.OK Then
            FileName = dlg.FileName
            If FileName <> "" Then
                Dim SaveCursor As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                Dim oldLayout As New System.IO.MemoryStream()
                viewGrid.SaveLayoutToStream(oldLayout, DevExpress.Utils.OptionsLayoutBase.FullLayout)
                ' The file's fields replace the current ones; an unreadable file puts these back.
                viewGrid.Fields.Clear()
                Err.Clear()
                viewGrid.RestoreLayoutFromXml(FileName, DevExpress.Utils.OptionsLayoutBase.FullLayout)
                If Err.Number <> 0 Then
                    Dim loadError As String = Err.Description
                    viewGrid.Fields.Clear()
                    ' Saving left the stream at its end, so it is rewound before restoring from
                    ' it.
                    oldLayout.Seek(0, System.IO.SeekOrigin.Begin)
                    viewGrid.RestoreLayoutFromStream(oldLayout, DevExpress.Utils.OptionsLayoutBase.FullLayout)
                    MsgBox(loadError)
                End If
                oldLayout.Dispose()
                Cursor.Current = SaveCursor
            End If

            dlg.Dispose()
        End If

    End Sub


    ''' <summary>
    ''' A blank or whitespace-only name does nothing; otherwise it adds an unbound, non-editable
    ''' field with that name in the filter area and opens the expression editor so its formula can
    ''' be defined.
    ''' </summary>
    Private Sub InsertCol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InsertCol.Click
        Dim masg As String = ""
        masg = Trim(InputBox("لطفا نام فیلد راوارد نمایید", "توجه", ""))
        If masg <> "" Then
            Dim newField As PivotGridField = New PivotGridField(masg, PivotArea.FilterArea)
            newField.UnboundType = DevExpress.Data.UnboundColumnType.Object
            newField.GroupInterval = CType(17, DevExpress.XtraPivotGrid.PivotGroupInterval)
            newField.Options.ShowUnboundExpressionMenu = True
            newField.Options.AllowRunTimeSummaryChange = True
            newField.Options.AllowEdit = False
            viewGrid.Fields.Add(newField)
            viewGrid.ShowUnboundExpressionEditor(newField)

        End If

    End Sub

    Private Sub frmreportview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Filter-area headers are left out of printed output.
        viewGrid.OptionsPrint.PrintFilterHeaders = DevExpress.Utils.DefaultBoolean.False
    End Sub
    Private Sub mnuchartchap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuchartchap.Click

        ' Uses its own PrintingSystem, so the chart preview is separate from printingSystem1 and
        ' the grid.
        Dim link As DevExpress.XtraPrinting.Link = New DevExpress.XtraPrinting.Link(New DevExpress.XtraPrinting.PrintingSystem())
        link.Landscape = True
        link.PaperKind = System.Drawing.Printing.PaperKind.A4

        cp = New DevExpress.XtraCharts.Printing.ChartPrinter(ChartControl1)

        cp.Initialize(link.PrintingSystem, link)
        ' Configure printing options. 
        cp.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Stretch
        ' Fit a chart into a page.
        AddHandler link.CreateDetailArea, AddressOf l_CreateDetailArea
        ' The preview dialog is modal, so cp is released only after it closes.
        link.ShowPreviewDialog()
        ' Release resources allocated by the chart printer. 
        cp.Release()
    End Sub
    Private Sub l_CreateDetailArea(ByVal sender As Object, ByVal e As CreateAreaEventArgs)
        cp.CreateDetail(e.Graph)
    End Sub
    ''' <summary>
    ''' A page break at offset 0 pushes everything after this link onto a new page.
    ''' </summary>
    Private Sub pageBreakLink_CreateDetailArea(ByVal sender As Object, ByVal e As CreateAreaEventArgs)
        e.Graph.PrintingSystem.InsertPageBreak(0)
    End Sub
#Region "Older Uses"
    ''' <summary>
    ''' Returns the stream's underlying buffer, whose length can be larger than the number of bytes
    ''' written.
    ''' </summary>
    Private Function GetLayoutData(ByVal Grid As PivotGridControl) As Byte()
        Dim Stream As New System.IO.MemoryStream()
        Grid.SaveLayoutToStream(Stream)
        Return Stream.GetBuffer()
    End Function

    ''' <summary>
    ''' Serializes the full layout to text and inserts it as a new row with the report id, user
    ''' code, time of day and current date; any earlier rows stay.
    ''' </summary>
    Private Sub SaveLayout()
        Dim ErrorType As Integer

        Dim Stream As System.IO.Stream = New System.IO.MemoryStream()
        viewGrid.SaveLayoutToStream(Stream, DevExpress.Utils.OptionsLayoutBase.FullLayout)
        ' Rewinds the stream so the reader starts at the first byte of the layout.
        Stream.Seek(0, System.IO.SeekOrigin.Begin)

        Dim sr As New System.IO.StreamReader(Stream)
        Dim str As String
        str = sr.ReadToEnd

        Dim sqlstr As String
        Dim FuncReturn As Integer
        ' Doubling single quotes keeps the literals intact: a'b becomes a''b.
        sqlstr = "INSERT INTO z_reportolap(reportId,UserCode,SavedTime,Saveddate,Data) Values (" & reportId_.ToString & "," & Pub1.MyUserCode.ToString & ",'" & DateTime.Now.TimeOfDay.ToString & "','" & Replace(Pub1.curDate, "'", "''") & "','" & Replace(str, "'", "''") & "')"

        FuncReturn = SQLLib.ExecuteX(sqlstr, False, 200, False, True, ErrorType + 1, Nothing)

        ' Any result from -1 upward counts as success, e.g. -1 succeeds and -2 fails; only success
        ' closes the streams and confirms.
        If Not (FuncReturn < -1) Then
            sr.Close()
            sr.Dispose()

            Stream.Close()
            Stream.Dispose()

            MsgBox("وضعیت ذخیره شد")

            Exit Sub
        End If

        SQLLib.PushErr("CmdSAve: Can't Complete The Operations!", ErrorType)
        DevTools.QueryErrors(False)
        Cursor = Cursors.Default

    End Sub
#End Region

    Private Sub TlspFileSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TlspFileSave.Click
        SaveTo("XML Document", "XML Documents|*.xml", "XML")
    End Sub
    Private Sub TlspLoadFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TlspLoadFile.Click
        LoadTo("XML Document", "XML Documents|*.xml", "XML")
    End Sub
    ''' <summary>
    ''' The toolbar button and the menu item both save the layout to the database.
    ''' </summary>
    Private Sub TlspDataSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TlspDataSave.Click, MnuSave.Click
        SaveLayout()
    End Sub
    Private Sub TlspLoadData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TlspLoadData.Click, MnuLoad.Click

        Dim Tbl As DataTable
        ' Reads one saved row for this user and report; the string passed to SelectX lists
        ' Saveddate then SavedTime descending.
        Dim sqlstr As String = "SELECT Top 1 FID,reportId,UserCode,Data,Saveddate,SavedTime FROM z_reportolap  WHERE UserCode = " & Pub1.MyUserCode & " And  ReportId=" & reportId_.ToString
        Tbl = SQLLib.SelectX(sqlstr, Nothing, "Saveddate Desc,SavedTime Desc", True, 0, 200, False, False, 3600)

        If Tbl.Rows.Count > 0 Then
            Dim s As String = Tbl.Rows(0).Item("Data")
            ' The text is turned into UTF-16 bytes and wrapped in a stream for
            ' RestoreLayoutFromStream; with no row the layout is unchanged.
            Dim b() As Byte = System.Text.Encoding.Unicode.GetBytes(s)
            Dim newSteam As New System.IO.MemoryStream(b)

            viewGrid.RestoreLayoutFromStream(newSteam, DevExpress.Utils.OptionsLayoutBase.FullLayout)
            ' Dispose of the stream data.
            newSteam.Close() : newSteam.Dispose()
        End If


    End Sub


End Class
