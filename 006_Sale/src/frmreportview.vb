' Shows the result of a report query in a pivot grid, next to a chart, and lets the user reshape,
' export, print and save that grid. outcall is the entry point: it runs the query into SData, adds
' one filter-area field per column through AddFildGrid, binds the table, sets field captions,
' titles the chart and shows the form. The report id stored by outcall is the key that SaveLayout
' and TlspLoadData_Click use for rows in z_reportolap, so those two need outcall to have run
' first. Layouts go to an XML file through SaveTo and LoadTo, and into the database through
' SaveLayout. ExportTo joins grid and chart into one composite document.
Imports JMPUB
Imports System.Drawing.Printing
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.IO


Friend Class frmreportview
    Private PointOptions1 As New DevExpress.XtraCharts.PointOptions
    ''' <summary>
    ''' Set in mnuchartchap_Click and read by l_CreateDetailArea while the preview builds, so it has
    ''' to be a field rather than a local.
    ''' </summary>
    Dim cp As DevExpress.XtraCharts.Printing.ChartPrinter


    ''' <summary>
    ''' Holds no content of its own. Its detail area only inserts a page break, so in an export the
    ''' grid and the chart fall on separate pages.
    ''' </summary>
    Private WithEvents pageBreakLink As New DevExpress.XtraPrinting.Link

    Private reportTitle As String
    Private specialViewForm As System.Windows.Forms.Form
    Private callerForm As frmReportGenerator
    ''' <summary>
    ''' Query result. AddFildGrid builds the grid's fields from its columns, in column order.
    ''' </summary>
    Private SData As New DataTable
    ''' <summary>
    ''' Values for outcall's ViewType argument.
    ''' </summary>
    Private Const TYP_VW_or_FUNC As Short = 0
    Private Const TYP_SP As Short = 1
    ''' <summary>
    ''' Number of captions assigned in outcall. Three entries in columnName leave the For loop with
    ''' i = 3, and a five-column stored-procedure result gives 5.
    ''' </summary>
    Private Lidx As Integer
    ''' <summary>
    ''' Key for saved layout rows. It stays 0 until outcall sets it.
    ''' </summary>
    Private reportId_ As Long

    ''' <summary>
    ''' The captions in columnName are applied to the fields by position. ViewType picks how the
    ''' query is run and where the captions come from. Any other ViewType value runs no query and
    ''' leaves SData as it was.
    ''' </summary>
    Public Sub outcall(ByVal ReportId As Long, ByVal queryStr As String, ByRef columnName() As String, Optional ByVal caption As String = "", Optional ByRef pReportTitle As String = "", Optional ByRef viewForm As System.Windows.Forms.Form = Nothing, Optional ByRef repGenForm As frmReportGenerator = Nothing, Optional ByRef ViewType As Short = 0)


        Dim i As Int32
        Dim L As DevExpress.XtraCharts.ChartTitle
        Dim ErrNo As Short
        Dim DErr As Boolean
        Dim ErrName As String
        ' Any failure below jumps to errlabel, including the Err.Raise used when SqlError is
        ' negative. On that path MyBase.Show is never reached, so the form stays hidden.
        On Error GoTo errlabel
        reportId_ = ReportId
        viewGrid.Appearance.HeaderArea.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        viewGrid.Appearance.HeaderFilterButton.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        viewGrid.Appearance.HeaderFilterButton.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        viewGrid.Appearance.RowHeaderArea.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        viewGrid.Appearance.FieldHeader.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        viewGrid.Appearance.FieldValue.GetTextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        viewGrid.AppearancePrint.Cell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center


        txtMessageShow.Visible = True
        ' ErrNo is the number given to the error checks in errlabel. The view or function query
        ' also passes ErrNo + 1 to SelectX.
        ErrNo = 1
        Me.Cursor = Cursors.WaitCursor
        txtQuery.Text = queryStr
        specialViewForm = viewForm
        callerForm = repGenForm
        reportTitle = pReportTitle
        ViewreportTitle.Text = reportTitle
        Select Case ViewType
            Case TYP_VW_or_FUNC 'view or function 
                Application.DoEvents()
                SData = SelectX(queryStr, , , True, ErrNo + 1)
                If SqlError < 0 Then Err.Raise(1)
            Case TYP_SP
                Application.DoEvents()
                SData = SelectX(queryStr, , , True)
                If SqlError < 0 Then Err.Raise(1)
        End Select
        If SData.Rows.Count = 0 Then
            txtMessageShow.Text = "اطلاعاتي  موجود نمي باشد"
        End If
        ' Fields must exist before the caption loops below, which index viewGrid.Fields by the
        ' same position as the columns.
        Call AddFildGrid()
        viewGrid.SetDataSourceAsync(SData)
        If Not ViewType = TYP_SP Then
            i = 0

            ' With a view, columnName(0) captions Fields(0), and so on. A names array longer than
            ' the field list raises an error that ends in errlabel.
            If Not IsNothing(columnName) Then
                For i = 0 To UBound(columnName)
                    viewGrid.Fields(i).Caption = columnName(i)
                Next
            End If
        Else
            i = 0
            For Each col As DataColumn In SData.Columns
                Application.DoEvents()
                viewGrid.Fields(i).Caption = col.Caption
                i = i + 1
            Next
        End If

        Lidx = i
        If caption <> "" Then Me.Text = caption
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        ' The message is left visible only when there are no rows.
        txtMessageShow.Visible = (SData.Rows.Count = 0)
        ChartControl1.AutoBindingSettingsEnabled = True
        L = New DevExpress.XtraCharts.ChartTitle()
        L.Text = reportTitle
        L.Font = New System.Drawing.Font("Tahoma", 6.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        ChartControl1.Titles.Add(L)
        ' Shown modeless, with repGenForm as owner.
        MyBase.Show(repGenForm)
        Exit Sub
errlabel:
        ' CheckAdoErr is tried first, then CheckVBErr. Only when both return False is a generic
        ' entry pushed before QueryErrors runs.
        DErr = False
        If Not CheckAdoErr(Err, ErrNo, DErr) Then
            If Not CheckVBErr(ErrNo) Then
                ErrName = "CmdSave: Unknown Error! "
                Call PushErr(ErrName, ErrNo)
            End If
        End If
        txtMessageShow.Visible = False
        Call QueryErrors()
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    Private Sub returnButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Every column becomes a field in the filter area, so the grid opens with nothing in its rows,
    ''' columns or data. FieldName is taken from the column's Caption, which the DataTable makes
    ''' equal to ColumnName unless a caption was set.
    ''' </summary>
    Private Sub AddFildGrid()
        Dim field As PivotGridField
        For Each col As DataColumn In SData.Columns
            field = New PivotGridField()
            field.Area = DevExpress.XtraPivotGrid.PivotArea.FilterArea
            ' Every value-type column gets "n0", including Boolean and DateTime columns. "n0"
            ' gives no decimals and group separators, so 1234.5 shows as 1,235.
            If col.DataType.IsValueType Then
                ' These two lines change the shared static default for decimal fields, not just
                ' this field.
                PivotGridFieldBase.DefaultDecimalFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                PivotGridFieldBase.DefaultDecimalFormat.FormatString = "n0"
                field.ValueFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                field.ValueFormat.FormatString = "n0"


                field.CellFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                field.CellFormat.FormatString = "n0"
            End If
            field.Caption = col.Caption
            field.FieldName = col.Caption
            viewGrid.Fields.Add(field)
        Next
    End Sub
    ''' <summary>
    ''' exportFormat has to be one of the uppercase keys in the Select below. For any other value a
    ''' document is built but nothing is written. The filter only shapes the dialog.
    ''' </summary>
    Private Sub ExportTo(ByVal title As String, ByVal filter As String, ByVal exportFormat As String)
        If viewGrid Is Nothing Then
            Return
        End If
        Dim FileName As String
        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.Filter = filter
        SaveFileDialog1.Title = title
        SaveFileDialog1.DefaultExt = exportFormat
        SaveFileDialog1.OverwritePrompt = True
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        SaveFileDialog1.RestoreDirectory = True
        If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
            FileName = SaveFileDialog1.FileName
            If FileName <> "" Then
                Dim oldCursor As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                ' The composite prints viewGrid first, then the page-break link, then
                ' ChartControl1, whatever the local names suggest.
                Dim compositeLnk As New DevExpress.XtraPrintingLinks.CompositeLink(printingSystem1)
                Dim CompositeLinkGrid As New DevExpress.XtraPrinting.PrintableComponentLink()
                Dim CompositeLinkChart As New DevExpress.XtraPrinting.PrintableComponentLink()
                CompositeLinkGrid.Component = ChartControl1
                ' Removing the handler before adding it keeps exactly one subscription, however
                ' many exports run.
                RemoveHandler pageBreakLink.CreateDetailArea, AddressOf pageBreakLink_CreateDetailArea
                AddHandler pageBreakLink.CreateDetailArea, AddressOf pageBreakLink_CreateDetailArea
                CompositeLinkChart.Component = viewGrid
                compositeLnk.Links.AddRange(New Object() {CompositeLinkChart, pageBreakLink, CompositeLinkGrid})

                compositeLnk.Margins.Left = 5
                compositeLnk.Margins.Right = 5
                compositeLnk.PaperKind = PaperKind.A3
                compositeLnk.Landscape = True
                compositeLnk.CreateDocument(printingSystem1)
                Try
                    Select Case exportFormat
                        Case "HTML"
                            ' Paged formats are fitted to one page wide. The Excel cases use 0, so
                            ' wide grids keep their natural width across columns.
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
                            ' Only the .xls export opens the written file afterwards, with the
                            ' program associated with that extension.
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
                    ' The error is shown and swallowed, so the cursor is restored and the links
                    ' disposed on every outcome.
                    MessageBox.Show(ex.Message)
                Finally

                End Try
                Cursor.Current = oldCursor
                CompositeLinkGrid.Dispose()
                CompositeLinkChart.Dispose()
                compositeLnk.Dispose()

            End If
        End If
        SaveFileDialog1.Dispose()
    End Sub
    Private Sub ExpHTMLMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExpHTMLMenuItem.Click

        ExportTo("HTML Document", "HTML Documents|*.html", "HTML")
    End Sub
    Private Sub ExpEXCEL2003MenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExpEXCEL2003MenuItem.Click
        ExportTo("Microsoft Excel Document", "Microsoft Excel|*.xls", "XLS")

       
    End Sub

    Private Sub ExpEXCEL2007MenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExpEXCEL2007MenuItem.Click
        ExportTo("Microsoft Excel 2007 Document", "Microsoft Excel 2007|*.xlsx", "XLSX")
    End Sub

    Private Sub ExpEXCELRTFMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExpRTFMenuItem.Click
        ExportTo("RTF Document", "RTF Documents|*.rtf", "RTF")
    End Sub

    Private Sub ExpEXCELTXTMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExpTXTMenuItem.Click
        ExportTo("Text Document", "Text Files|*.txt", "TXT")

    End Sub
    Private Sub ExpEXCELPDFMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExpPDFMenuItem.Click
        ExportTo("PDF Document", "PDF Documents|*.pdf", "PDF")
    End Sub

    Private Sub ExpMHTMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExpMHTMenuItem.Click
        ExportTo("MHT Document", "MHT Documents|*.mht", "MHT")
    End Sub
    ''' <summary>
    ''' These page settings stay on viewGrid.OptionsPrint. A later PrintMenuItem_Click uses them
    ''' too, but only once a preview has been opened.
    ''' </summary>
    Private Sub PrintPreviewMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintPreviewMenuItem.Click
        If viewGrid Is Nothing Then
            Return
        End If
        viewGrid.OptionsPrint.PageSettings.Margins.Left = 5
        viewGrid.OptionsPrint.PageSettings.Margins.Right = 5
        viewGrid.OptionsPrint.PageSettings.Landscape = True
        viewGrid.OptionsPrint.PageSettings.PaperKind = PaperKind.A3
        viewGrid.OptionsPrint.VerticalContentSplitting = DevExpress.XtraPrinting.VerticalContentSplitting.Smart
        viewGrid.OptionsPrint.UsePrintAppearance = False

        viewGrid.ShowPrintPreview()
    End Sub

    Private Sub PrintMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PrintMenuItem.Click
        If viewGrid Is Nothing Then
            Return
        End If
        viewGrid.Print()
    End Sub

    Private Sub mnucharttype_Click(sender As System.Object, e As System.EventArgs) Handles mnucharttype.Click

        ' The wizard edits ChartControl1 in place, and the changes apply to later exports and
        ' chart prints.
        Dim m As New DevExpress.XtraCharts.Wizard.ChartWizard(ChartControl1)
        m.ShowDialog()

    End Sub
    ''' <summary>
    ''' Writes the grid's full layout as XML. The data itself is not saved. SaveFormat only sets the
    ''' dialog's default extension.
    ''' </summary>
    Private Sub SaveTo(ByVal title As String, ByVal filter As String, ByVal SaveFormat As String)
        If viewGrid Is Nothing Then
            Return
        End If
        Dim FileName As String
        Dim SaveFileDialog1 As New SaveFileDialog
        ' Once this is set, any failure moves on to the next statement. The dialog is therefore
        ' still disposed, and a failed save is reported from Err after the save.
        On Error Resume Next
        SaveFileDialog1.Filter = filter
        SaveFileDialog1.Title = title
        SaveFileDialog1.DefaultExt = SaveFormat
        SaveFileDialog1.OverwritePrompt = True
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        SaveFileDialog1.RestoreDirectory = True
        If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
            FileName = SaveFileDialog1.FileName
            If FileName <> "" Then
                Dim oldCursor As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                ' Clearing here means the check after the save reports only the save's own
                ' failure.
                Err.Clear()
                viewGrid.SaveLayoutToXml(FileName, DevExpress.Utils.OptionsLayoutBase.FullLayout)
                Cursor.Current = oldCursor
                If Err.Number <> 0 Then MsgBox(Err.Description)

            End If
        End If
        SaveFileDialog1.Dispose()
    End Sub
    Private Sub LoadTo(ByVal title As String, ByVal filter As String, ByVal LoadFormat As String)
        If viewGrid Is Nothing Then
            Return
        End If
        Dim FileName As String
        Dim LoadFileDialog1 As New OpenFileDialog
        On Error Resume Next
        LoadFileDialog1.Filter = filter
        LoadFileDialog1.Title = title
        LoadFileDialog1.DefaultExt = LoadFormat
        LoadFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        LoadFileDialog1.RestoreDirectory = True
        If (LoadFileDialog1.ShowDialog() = DialogResult.OK) Then
            FileName = LoadFileDialog1.FileName
            If FileName <> "" Then
                Dim oldCursor As Cursor = Cursor.Current
                Cursor.Current = Cursors.WaitCursor
                ' Snapshot of the current layout, taken before the fields are cleared, so a failed
                ' load can be rolled back.
                Dim oldLayout As New MemoryStream()
                viewGrid.SaveLayoutToStream(oldLayout, DevExpress.Utils.OptionsLayoutBase.FullLayout)
                ' Fields are removed first, so the file's field list replaces the current fields instead
                ' of being merged with them. If the file cannot be read, the earlier layout is put back.
                viewGrid.Fields.Clear()
                Err.Clear()
                viewGrid.RestoreLayoutFromXml(FileName, DevExpress.Utils.OptionsLayoutBase.FullLayout)
                If Err.Number <> 0 Then
                    Dim loadError As String = Err.Description
                    ' Fields are cleared again so that anything partly restored from the bad file
                    ' does not mix with the snapshot.
                    viewGrid.Fields.Clear()
                    ' SaveLayoutToStream leaves the position at the end, so the stream has to be
                    ' rewound before it is read back.
                    oldLayout.Seek(0, SeekOrigin.Begin)
                    viewGrid.RestoreLayoutFromStream(oldLayout, DevExpress.Utils.OptionsLayoutBase.FullLayout)
                    MsgBox(loadError)
                End If
                oldLayout.Dispose()
                Cursor.Current = oldCursor

            End If
        End If
        LoadFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' An empty or all-blank name, which includes a cancelled InputBox, adds nothing. Otherwise the
    ''' name becomes the FieldName of an unbound Object field in the filter area, and the expression
    ''' editor opens on it at once.
    ''' </summary>
    Private Sub InsertCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertCol.Click
        Dim ColMane As String
        ColMane = ""
        ColMane = Trim(InputBox("لطفا نام فیلد راوارد نمایید", "توجه"))
        If ColMane <> "" Then
            Dim f As PivotGridField = New PivotGridField(ColMane, DevExpress.XtraPivotGrid.PivotArea.FilterArea)
            f.UnboundType = DevExpress.Data.UnboundColumnType.Object
            f.GroupInterval = PivotGroupInterval.Custom
            f.Options.ShowUnboundExpressionMenu = True
            f.Options.AllowRunTimeSummaryChange = True
            f.Options.AllowEdit = False
            viewGrid.Fields.Add(f)
            viewGrid.ShowUnboundExpressionEditor(f)
        End If
    End Sub

    ''' <summary>
    ''' The filter-area headers are left out of printed and exported output.
    ''' </summary>
    Private Sub frmreportview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        viewGrid.OptionsPrint.PrintFilterHeaders = DevExpress.Utils.DefaultBoolean.False
    End Sub

    ''' <summary>
    ''' Prints only the chart, on A4 landscape and stretched to the page, through a link with its
    ''' own PrintingSystem. ShowPreviewDialog is modal, so the release and disposal after it run
    ''' only when the preview closes.
    ''' </summary>
    Private Sub mnuchartchap_Click(sender As System.Object, e As System.EventArgs) Handles mnuchartchap.Click
        Dim l As DevExpress.XtraPrinting.Link = New DevExpress.XtraPrinting.Link(New DevExpress.XtraPrinting.PrintingSystem())
        l.Landscape = True
        l.PaperKind = PaperKind.A4

        cp = New DevExpress.XtraCharts.Printing.ChartPrinter(ChartControl1)
        cp.Initialize(l.PrintingSystem, l)
        cp.SizeMode = DevExpress.XtraCharts.Printing.PrintSizeMode.Stretch
        AddHandler l.CreateDetailArea, AddressOf l_CreateDetailArea

        l.ShowPreviewDialog()
        cp.Release()
        l.PrintingSystem.Dispose()
        l.Dispose()

    End Sub
    Private Sub l_CreateDetailArea(ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs)
        cp.CreateDetail(e.Graph)
    End Sub
    Private Sub pageBreakLink_CreateDetailArea(ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs)
        ' The break sits at offset 0 of this link's area, so whatever follows begins on a new
        ' page.
        e.Graph.PrintingSystem.InsertPageBreak(0.0F)
    End Sub
    ''' <summary>
    ''' Uses the default layout options, unlike the FullLayout calls elsewhere. GetBuffer returns
    ''' the stream's internal array, whose length is its capacity rather than the count of bytes
    ''' written.
    ''' </summary>
    Private Function GetLayoutData(ByVal Grid As DevExpress.XtraPivotGrid.PivotGridControl) As Byte()
        Dim LayoutStream As New MemoryStream()
        Grid.SaveLayoutToStream(LayoutStream)
        Return LayoutStream.GetBuffer()
    End Function
    ''' <summary>
    ''' Each call inserts a new row rather than updating one. The row is keyed by reportId_ and the
    ''' user code and stamped with the time of day and Pub1.curDate. TlspLoadData_Click later picks
    ''' the newest of these rows.
    ''' </summary>
    Private Sub SaveLayout()
        Dim ErrNo As Integer
        Dim DErr As Boolean
        Dim Stream As Stream = New MemoryStream
        viewGrid.SaveLayoutToStream(Stream, DevExpress.Utils.OptionsLayoutBase.FullLayout)
        Stream.Seek(0, SeekOrigin.Begin)
        Dim Reader As StreamReader = New StreamReader(Stream)
        ' The layout is stored as text. Single quotes are doubled below so that it fits inside the
        ' SQL literal: it's becomes it''s.
        Dim LayoutAsString As String = Reader.ReadToEnd()
        Dim QueryStr As String
        QueryStr = "INSERT INTO z_reportolap(reportId,UserCode,SavedTime,Saveddate,Data) " _
                   & "Values (" & reportId_.ToString & "," & Pub1.MyUserCode.ToString & ",'" & System.DateTime.Now.TimeOfDay.ToString & "','" & Pub1.curDate & "','" & Replace(LayoutAsString, "'", "''") & "')"
        Dim res As Integer
        res = ExecuteX(QueryStr)
        ' Only results below -1 count as failure, so -1 itself goes on to the success message.
        ' ErrNo is never assigned, so errlabel pushes 0.
        If res < -1 Then GoTo errlabel
        Reader.Close()
        Reader.Dispose()
        Stream.Close()
        Stream.Dispose()
        MsgBox("وضعیت ذخیره شد")
        Exit Sub
errlabel:
        Dim ErrName As String = "CmdSAve: Can't Complete The Operations!"
        PushErr(ErrName, ErrNo)
        DErr = False
        Call QueryErrors()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Copies the bytes into a fresh stream and rewinds it, because RestoreLayoutFromStream reads
    ''' from the current position.
    ''' </summary>
    Private Sub LoadLayout(ByVal Grid As DevExpress.XtraPivotGrid.PivotGridControl, ByVal layoutData As Byte())
        Dim LayoutStream As New MemoryStream()
        LayoutStream.Write(layoutData, 0, layoutData.Length)
        LayoutStream.Seek(0, SeekOrigin.Begin)
        Grid.RestoreLayoutFromStream(LayoutStream, DevExpress.Utils.OptionsLayoutBase.FullLayout)
    End Sub

    Private Sub TlspFileSave_Click(sender As Object, e As System.EventArgs) Handles TlspFileSave.Click
        SaveTo("XML Document", "XML Documents|*.xml", "XML")
    End Sub

    Private Sub TlspLoadFile_Click(sender As System.Object, e As System.EventArgs) Handles TlspLoadFile.Click
        ' LoadTo removes the current fields once a file is chosen, so the file's field list
        ' replaces them instead of being merged with them.
        LoadTo("XML Document", "XML Documents|*.xml", "XML")
    End Sub


    ''' <summary>
    ''' Also handles MnuSave, so the menu and the toolbar save the same way.
    ''' </summary>
    Private Sub TlspDataSave_Click(sender As System.Object, e As System.EventArgs) Handles TlspDataSave.Click, MnuSave.Click
        SaveLayout()
    End Sub

    Private Sub TlspLoadData_Click(sender As System.Object, e As System.EventArgs) Handles TlspLoadData.Click, MnuLoad.Click
        Dim QueryStr As String
        Dim tb As DataTable
        ' Top 1, together with the descending date-then-time ordering text given to SelectX, aims
        ' at the user's latest save for this report.
        QueryStr = "SELECT Top 1 FID,reportId,UserCode,Data,Saveddate,SavedTime FROM z_reportolap " _
                        & " WHERE UserCode = " & Pub1.MyUserCode & " And  ReportId=" & reportId_.ToString
        tb = SelectX(QueryStr, , "Saveddate Desc,SavedTime Desc")
        ' When nothing is saved, the grid is left unchanged and no message is shown.
        If tb.Rows.Count > 0 Then
            Dim ssss As String
            ssss = tb.Rows(0)("Data")
            Dim bb() As Byte
            ' The stored text is turned back into bytes as UTF-16 before the layout is restored
            ' from them.
            bb = System.Text.Encoding.Unicode.GetBytes(ssss)
            Dim LayoutStream As MemoryStream
            LayoutStream = New MemoryStream(bb)
            viewGrid.RestoreLayoutFromStream(LayoutStream, DevExpress.Utils.OptionsLayoutBase.FullLayout)
            LayoutStream.Close()
            LayoutStream.Dispose()
        End If

    End Sub

End Class
