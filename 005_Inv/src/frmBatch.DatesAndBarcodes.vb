' Handles the date fields, the barcode panel and grid export of the batch form. Ctrl+D in any date
' or location box runs DownKey, which converts every date field between the two calendars through
' SQL queries and flips lblLanguage, so lblLanguage always names the format the date texts are in.
' The two option buttons decide whether the expire date or the best-use-before date is typed, and
' the Create methods derive one date from the other using the good's batchLife. Goods from the
' checked groups fill MGrid, whose unbound BarCode column is drawn from BrCodeControl, and
' ExportTo writes that grid through printingSystem1.
Imports Telerik.WinControls.UI
Imports DevExpress.XtraEditors.Repository
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.Printing
Imports DevExpress.Printing.ExportHelpers
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Partial Friend Class frmBatch
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shared by every date and InvPlace KeyDown handler: key code 17 (Keys.ControlKey) sets
    ''' ControlPress_, and 68 (Keys.D) while it is set swaps all four date fields and the labels to
    ''' the other calendar, so Ctrl+D toggles between FA and EN.
    ''' </summary>
    Public Sub DownKey(ByRef Key_ As Short)
        If (Key_ = 17) Then
            ControlPress_ = True
        End If
        If ((Key_ = 68) And ControlPress_) Then
            ' Each field is converted before lblLanguage changes, because the converters choose
            ' their path from the language passed in. Here it is still "EN", so ConvertDateToFarsi
            ' takes its SQL branch.
            If lblLanguage.Text = "EN" Then
                mseExpireDate.Text = ConvertDateToFarsi(lblLanguage.Text, mseExpireDate.Text)
                mseConstractDate.Text = ConvertDateToFarsi(lblLanguage.Text, mseConstractDate.Text)
                mskProductDate.Text = ConvertDateToFarsi(lblLanguage.Text, mskProductDate.Text)
                TestDatestr.Text = ConvertDateToFarsi(lblLanguage.Text, TestDatestr.Text)
                lblLanguage.Text = "FA"
                opnDate(0).Text = "تاريخ انقضاء"
                opnDate(1).Text = "بهترين تاريخ مصرف"
                lblReTest.Text = "تاريخ تست مجدد"
                lblConstractDate.Text = "تاريخ ساخت"
                LabelLang.Text = "تاریخ شمسی"
            Else
                ' DtoN turns the shown text into a number first. lblLanguage is still "FA" here,
                ' so ConvertDateToEnglish takes its SQL branch instead of NtoD.
                mseExpireDate.Text = ConvertDateToEnglish(lblLanguage.Text, JMPUB.DateConvert.DtoN(mseExpireDate.Text))
                mseConstractDate.Text = ConvertDateToEnglish(lblLanguage.Text, JMPUB.DateConvert.DtoN(mseConstractDate.Text))
                mskProductDate.Text = ConvertDateToEnglish(lblLanguage.Text, JMPUB.DateConvert.DtoN(mskProductDate.Text))
                TestDatestr.Text = ConvertDateToEnglish(lblLanguage.Text, JMPUB.DateConvert.DtoN(TestDatestr.Text))
                lblLanguage.Text = "EN"
                opnDate(0).Text = "ExpireDate"
                opnDate(1).Text = "Best use before date"
                lblReTest.Text = "ReTest Date"
                lblConstractDate.Text = "Constract Date"
                LabelLang.Text = "تاریخ میلادی"
            End If

            ' Cleared after a swap so holding Ctrl and pressing D again needs a fresh Ctrl press;
            ' UpKey also clears it on Ctrl release.
            ControlPress_ = False
        End If
    End Sub
    Public Sub UpKey(ByRef Key_ As Short)
        If Key_ = 17 Then
            ControlPress_ = False
        End If
    End Sub


    ''' <summary>
    ''' The Shift value is computed but only the key code is passed on.
    ''' </summary>
    Private Sub mseExpireDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles mseExpireDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim key_ As Short = KeyCode
        DownKey(key_)
    End Sub
    Private Sub mseExpireDate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles mseExpireDate.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim key_ As Short = KeyCode
        UpKey(key_)
    End Sub
    ''' <summary>
    ''' An empty or mask-only input gives the blank mask, and a date already marked "FA" comes back
    ''' unchanged. Anything else is sent to SQL Server, which counts days from a fixed base date to
    ''' the entered date, adds a fixed offset and formats the result with dbo.ntod.
    ''' </summary>
    Public Function ConvertDateToFarsi(ByRef Language_ As String, ByRef strDate_ As String) As String
        Dim V_Temp_Date As String = "____/__/__"
        If strDate_ = "" Or strDate_ = "____/__/__" Then
            V_Temp_Date = "____/__/__"
        ElseIf Language_ = "FA" Then
            V_Temp_Date = strDate_
        Else
            Dim strSelect As String
            Dim dt As DataTable
            ' Quotes are doubled so an apostrophe in the text cannot end the SQL string literal;
            ' SQL Server must be able to parse the text as a date for datediff.
            strSelect = "select dbo.ntod(datediff(day ,  '2002/08/25' ,  '" & Replace(strDate_, "'", "''") & "'   )+11481) as X"
            dt = JMPUB.SQLLib.SelectX(strSelect, Nothing, "", True, 16, 200, False, False, 3600)
            If JMPUB.SQLLib.SqlError <> 0 Then
                ' On a query error the blank mask is returned after the warning, so the field is
                ' cleared rather than left half-converted.
                MsgBox("تاريخ نامعتبر است", MsgBoxStyle.Exclamation)
            Else
                If dt.Rows.Count > 0 Then
                    V_Temp_Date = Trim(dt.Rows(0).Item("X"))
                End If
                dt = Nothing
            End If
        End If

        ConvertDateToFarsi = V_Temp_Date
    End Function
    ''' <summary>
    ''' Takes a numeric date from DtoN. Zero or negative gives the blank mask. A non-"FA" language
    ''' formats it directly with NtoD, and "FA" asks SQL Server to subtract the fixed offset, add
    ''' the days to the fixed base date and return year, month and day separately.
    ''' </summary>
    Public Function ConvertDateToEnglish(ByRef Language_ As String, ByRef strDblDate_ As Double) As String
        Dim strSelect As String
        Dim dt As DataTable

        If strDblDate_ <= 0 Then
            ConvertDateToEnglish = "____/__/__"
        ElseIf Language_ <> "FA" Then
            ConvertDateToEnglish = JMPUB.DateConvert.NtoD(strDblDate_)
        Else
            strSelect = "select datepart(year,(DATEADD(day," & strDblDate_ & " -11481,'2002/08/25'))) as Y, datepart(month,(DATEADD(day, " & strDblDate_ & " -11481,'2002/08/25'))) as M, datepart(day,(DATEADD(day, " & strDblDate_ & " -11481,'2002/08/25'))) as D"

            dt = JMPUB.SQLLib.SelectX(strSelect, Nothing, "", True, 0, 200, False, False, 3600)
            If JMPUB.SQLLib.SqlError <> 0 Then
                MsgBox("تاريخ نامعتبر است", MsgBoxStyle.Exclamation)
                Exit Function
            End If
            If dt.Rows.Count > 0 Then
                ' Year is used as returned, while month and day go through Doublex, so month 3 and
                ' day 9 become ".../03/09" to match the ____/__/__ mask.
                ConvertDateToEnglish = Trim(dt.Rows(0).Item("Y")) & "/" & Doublex(CStr(dt.Rows(0).Item("M"))) & "/" & Doublex(CStr(dt.Rows(0).Item("d")))
            End If
            dt = Nothing
        End If

    End Function
    ''' <summary>
    ''' Left-pads a one-digit number with a zero: "7" becomes "07", "12" is returned as is, and ""
    ''' stays "". Only values below 10 are padded, so " 5" becomes "05" after trimming.
    ''' </summary>
    Public Function Doublex(ByRef strValue_ As String) As String
        If strValue_ = "" Then
            Doublex = ""
        ElseIf CDbl(Trim(strValue_)) < 10 Then
            Doublex = "0" & Trim(strValue_)
        Else
            Doublex = strValue_
        End If
    End Function
    Private Sub mskProductDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles mskProductDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim key_ As Short = KeyCode
        DownKey(key_)
    End Sub
    Private Sub mskProductDate_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles mskProductDate.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim key_ As Short = KeyCode
        UpKey(key_)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being cleared and the one being set, so only the newly
    ''' checked button acts. Option 0 makes the expire date editable and option 1 the product date;
    ''' any real date typed in the now-disabled box is moved to the enabled one, and the disabled
    ''' box is reset to the mask.
    ''' </summary>
    Private Sub opnDate_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opnDate.CheckedChanged
        If eventSender.Checked Then

            Select Case opnDate.GetIndex(eventSender)
                Case 0
                    mskProductDate.Enabled = False
                    mseExpireDate.Enabled = True
                    ' A blank value may appear as the mask, as ten spaces or as "", so all three
                    ' are treated as empty and not copied.
                    If mskProductDate.Text <> "____/__/__" And mskProductDate.Text <> "          " And mskProductDate.Text <> "" Then
                        mseExpireDate.Text = mskProductDate.Text
                    End If
                    mskProductDate.Text = "____/__/__"
                Case 1
                    mskProductDate.Enabled = True
                    mseExpireDate.Enabled = False
                    If mseExpireDate.Text <> "____/__/__" And mseExpireDate.Text <> "          " And mseExpireDate.Text <> "" Then
                        mskProductDate.Text = mseExpireDate.Text
                    End If
                    mseExpireDate.Text = "____/__/__"
            End Select
        End If
    End Sub

    Private Sub TestDatestr_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TestDatestr.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim key_ As Short = KeyCode
        DownKey(key_)
    End Sub

    Private Sub TestDatestr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TestDatestr.KeyPress


    End Sub

    Private Sub TestDatestr_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles TestDatestr.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim key_ As Short = KeyCode
        UpKey(key_)
    End Sub

    ''' <summary>
    ''' Fills the construct date by going back batchLife from the expire date. For example, if DtoN
    ''' gives 5000 and batchLife is 365, NtoD(4635) is written. It does nothing when the expire date
    ''' is blank or a construct date is already there, so a typed date is never overwritten.
    ''' </summary>
    Sub CreateConsDate(ByRef ExpireDate_ As String)
        ' Any runtime error, such as a failed lookup or a bad date, is skipped and execution moves
        ' on, so the caller never sees an exception from here.
        On Error Resume Next
        Dim dt As DataTable
        Dim intDate As Integer
        If Trim(ExpireDate_) = "" Or Trim(ExpireDate_) = "____/__/__" Or (Trim(mseConstractDate.Text) <> "" And Trim(mseConstractDate.Text) <> "____/__/__") Then
            Exit Sub
        End If
        dt = JMPUB.SQLLib.SelectX("Select * from Good Where GoodCode='" & Replace(Trim(GoodCode.Text), "'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)
        If dt.Rows.Count > 0 Then
            ' Only DBNull is excluded, so a batchLife of 0 copies the expire date unchanged into
            ' the construct date.
            If Not IsDBNull(dt.Rows(0).Item("batchLife")) Then
                intDate = JMPUB.DateConvert.DtoN(ExpireDate_)
                intDate = intDate - dt.Rows(0).Item("batchLife")
                mseConstractDate.Text = JMPUB.DateConvert.NtoD(intDate)
            End If
        End If
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' The reverse of CreateConsDate: adds batchLife to the construct date to fill the expire date.
    ''' It is skipped in best-use-before mode (option 1), where the expire box is disabled and kept
    ''' as the mask.
    ''' </summary>
    Sub CreateExpireDate(ByRef ConstDate_ As String)
        On Error Resume Next
        Dim dt As DataTable
        Dim intDate As Integer
        If Trim(ConstDate_) = "" Or Trim(ConstDate_) = "____/__/__" Or opnDate(1).Checked Then
            Exit Sub
        End If
        dt = JMPUB.SQLLib.SelectX("Select * from Good Where GoodCode='" & Replace(Trim(GoodCode.Text), "'", "''") & "'", Nothing, "", True, 0, 200, False, False, 3600)
        If dt.Rows.Count > 0 Then
            ' NullCheck maps DBNull to 0, so a missing or zero batchLife leaves the expire date
            ' untouched.
            If JMPUB.Tools.NullCheck(dt.Rows(0).Item("batchLife"), 0) <> 0 Then
                intDate = JMPUB.DateConvert.DtoN(ConstDate_)
                intDate = intDate + dt.Rows(0).Item("batchLife")
                mseExpireDate.Text = JMPUB.DateConvert.NtoD(intDate)
            End If
        End If
        dt.Dispose()
    End Sub
    Private Sub Company_Click(sender As Object, e As EventArgs) Handles Company.Enter

    End Sub

    Private Sub Country_Click(sender As Object, e As EventArgs) Handles Country.Enter

    End Sub

    ''' <summary>
    ''' Selecting the whole text on entry lets a new location replace the old one in a single entry.
    ''' </summary>
    Private Sub InvPlace_Enter(sender As Object, e As EventArgs) Handles InvPlace.Enter
        InvPlace.SelectAll()
    End Sub

    Private Sub InvPlace_KeyDown(sender As Object, EventArgs As KeyEventArgs) Handles InvPlace.KeyDown
        Dim KeyCode As Short = EventArgs.KeyCode
        Dim Shift As Short = EventArgs.KeyData \ &H10000
        Dim KeyAscii As Short = KeyCode

        DownKey(KeyAscii)
    End Sub

    Private Sub InvPlace_KeyUp(sender As Object, EventArgs As KeyEventArgs) Handles InvPlace.KeyUp
        Dim KeyCode As Short = EventArgs.KeyCode
        Dim Shift As Short = EventArgs.KeyData \ &H10000
        Dim KeyAscii As Short = KeyCode
        UpKey(KeyAscii)
    End Sub

#Region "BarCode"

    ''' <summary>
    ''' Checked shows the barcode panel at originalFormwidth; unchecked hides it and narrows the
    ''' form to originalFormCollapsed.
    ''' </summary>
    Private Sub ChkBarcode_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles ChkBarcode.CheckStateChanged
        If ChkBarcode.Checked = True Then
            Me.Width = originalFormwidth
            SplitMain.Panel1Collapsed = False
        Else
            Me.Width = originalFormCollapsed
            SplitMain.Panel1Collapsed = True
        End If
    End Sub

    ''' <summary>
    ''' Binds all goods groups to chkProvider, displaying GName and keeping GID as the value, so the
    ''' edit value is made of GIDs.
    ''' </summary>
    Private Sub fillProviders()
        Dim provSql As String
        Dim dt As DataTable
        provSql = $"SELECT GID,GName FROM dbo.GoodGroup "
        dt = JMPUB.SQLLib.SelectX(provSql, Nothing, "", True, 0, 200, False, False, 3600)

        chkProvider.Properties.DataSource = (dt)
        chkProvider.Properties.DisplayMember = "GName"
        chkProvider.Properties.ValueMember = "GID"

    End Sub
    Private Sub CmdBarcodeRet_Click(sender As System.Object, e As System.EventArgs) Handles CmdBarcodeRet.Click
        ' An empty selection does nothing; otherwise the checked groups' edit value is passed on
        ' as a list of GIDs.
        If chkProvider.EditValue <> "" Then
            Call fillGoods(chkProvider.EditValue)


        End If
    End Sub
    Private Sub fillGoods(providerStr As String)

        Dim getgoodSql As String
        Dim dt As DataTable
        ' The GID list is placed straight into the IN clause. The inner join keeps only goods that
        ' have a GoodPicture row, and Sel, Amount and SecondAmount start at 0 as columns for the
        ' grid.
        getgoodSql = $"SELECT cast(0 as Bit) AS Sel ,G.GoodCode, G.GoodName, G.CountUnit, G.UnitsRatio, G.SecondUnit, G.Spec9, G.Spec10,0 as Amount, 0 as SecondAmount,Gp.PicData FROM GoodV G inner JOIN GoodPicture gp ON G.GoodCode = gp.GoodCode WHERE G.GId IN ({providerStr}) "
        dt = JMPUB.SQLLib.SelectX(getgoodSql, Nothing, "", True, 0, 200, False, False, 3600)
        ' With no matching goods the message is shown and MGrid keeps its previous data source.
        If dt.Rows.Count = 0 Then
            MsgBox("اقلام  موجود نمی باشد")
            Exit Sub
        End If
        MGrid.DataSource = dt
    End Sub
    ''' <summary>
    ''' Supplies the unbound BarCode column on read requests only, and only for rows whose GoodCode
    ''' text is not empty.
    ''' </summary>
    Private Sub GV_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles GV.CustomUnboundColumnData
        If e.Column.FieldName = "BarCode" Then
            If GV.GetRowCellDisplayText(e.ListSourceRowIndex, "GoodCode") <> "" Then
                If e.IsGetData Then
                    e.Value = GetQRCodeImage(GV, e.ListSourceRowIndex)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reuses the single BrCodeControl as a drawing surface: its text is set to the row's GoodCode
    ''' and it is drawn into a bitmap sized to the width of column 1 and the grid's row height. Each
    ''' call overwrites the control's text, so the returned bitmap is the only per-row result.
    ''' </summary>
    Private Function GetQRCodeImage(ByVal view As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView, ByVal listRowSourceIndex As Integer) As Object

        BrCodeControl.Text = view.GetRowCellDisplayText(listRowSourceIndex, "GoodCode")
        Dim bmp As Bitmap = New Bitmap(CType(view.Columns(1), DevExpress.XtraGrid.Columns.GridColumn).Width, view.RowHeight)
        BrCodeControl.DrawToBitmap(bmp, New Rectangle(New Point(), New Size(bmp.Width, bmp.Height)))

        Return bmp
    End Function

    ''' <summary>
    ''' Same body as ChkBarcode_CheckStateChanged, but it has no Handles clause here.
    ''' </summary>
    Private Sub CheckBox1_CheckStateChanged(sender As Object, e As EventArgs)
        If ChkBarcode.Checked = True Then
            Me.Width = originalFormwidth
            SplitMain.Panel1Collapsed = False
        Else
            Me.Width = originalFormCollapsed
            SplitMain.Panel1Collapsed = True
        End If
    End Sub

#End Region

    Private Sub ExpExcel_Click(sender As Object, e As EventArgs) Handles ExpExcel.Click
        ExportTo("Microsoft Excel 2007 Document", "Microsoft Excel 2007|*.xlsx", "XLSX")

    End Sub
    ''' <summary>
    ''' Builds a composite of the grid link and pageBreakLink, renders it with printingSystem1 and
    ''' exports to the file picked in the dialog. A cancelled dialog or empty file name exports
    ''' nothing, and an unlisted format creates the document without writing a file.
    ''' </summary>
    Private Sub ExportTo(ByVal title As String, ByVal filter As String, ByVal exportFormat As String)
        If GV Is Nothing Then
            Return
        End If
        Dim fl As String
        Dim sfd As New SaveFileDialog()
        sfd.Filter = filter
        sfd.Title = title
        sfd.DefaultExt = exportFormat

        ' Prompt before overwriting an existing file.
        sfd.OverwritePrompt = True

        ' Set the initial location shown in the Save As dialog. 
        sfd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        sfd.RestoreDirectory = True

        If sfd.ShowDialog() = DialogResult.OK Then
            fl = sfd.FileName
            If fl <> "" Then
                Dim oldCursor As Cursor = Cursor.Current

                Cursor.Current = Cursors.WaitCursor
                ' Create a link that will be used for exports.
                Dim composite As New CompositeLink(printingSystem1)

                ' Create a link for the grid.
                Dim gridLink As New PrintableComponentLink()
                ' Removing before adding keeps pageBreakLink with one CreateDetailArea handler, so
                ' repeated exports do not insert extra page breaks.
                RemoveHandler pageBreakLink.CreateDetailArea, AddressOf pageBreakLink_CreateDetailArea
                AddHandler pageBreakLink.CreateDetailArea, AddressOf pageBreakLink_CreateDetailArea

                gridLink.Component = MGrid
                composite.Links.AddRange(New Object() {gridLink, pageBreakLink})
                composite.Margins.Left = 0
                composite.Margins.Right = 0
                composite.PaperKind = System.Drawing.Printing.PaperKind.A4
                ' Zero side margins with landscape A4 give the wide banded grid the most width
                ' before it is split across pages.
                composite.Landscape = True
                composite.CreateDocument(printingSystem1)
                Try

                    Select Case exportFormat
                        Case "HTML"
                            printingSystem1.Document.AutoFitToPagesWidth = 1
                            composite.ExportToHtml(fl)

                            Exit Select
                        Case "MHT"
                            printingSystem1.Document.AutoFitToPagesWidth = 1
                            composite.ExportToMht(fl)

                            Exit Select
                        Case "PDF"
                            printingSystem1.Document.AutoFitToPagesWidth = 1
                            composite.ExportToPdf(fl)

                            Exit Select
                        Case "XLS"
                            printingSystem1.Document.AutoFitToPagesWidth = 0
                            composite.ExportToXls(fl)
                            ' Only the two Excel formats open the written file with its associated
                            ' program, and XLSX leaves AutoFitToPagesWidth as it is.
                            Process.Start(fl)
                            Exit Select
                        Case "XLSX"
                            composite.ExportToXlsx(fl)
                            Process.Start(fl)
                            Exit Select
                        Case "RTF"
                            printingSystem1.Document.AutoFitToPagesWidth = 1
                            composite.ExportToRtf(fl)
                            Exit Select
                        Case "TXT"
                            printingSystem1.Document.AutoFitToPagesWidth = 1
                            composite.ExportToText(fl)
                            Exit Select
                    End Select

                Catch ex As Exception
                    ' Export errors are shown to the user, and the cursor is still restored and
                    ' the links disposed after the message.
                    MessageBox.Show(ex.Message)
                Finally
                End Try

                Cursor.Current = oldCursor
                gridLink.Dispose()
                composite.Dispose()
            End If

            sfd.Dispose()
        End If
    End Sub
    Private Sub pageBreakLink_CreateDetailArea(sender As Object, e As CreateAreaEventArgs)
        ' Puts a page break at the start of pageBreakLink's area, so the following link begins on
        ' a new page.
        e.Graph.PrintingSystem.InsertPageBreak(0)
    End Sub
    ''' <summary>
    ''' After a page prints, the pages are searched for the first BarCodeBrick, which is drawn alone
    ''' into a new PrintingSystem and exported as "image.png" in the current working directory. Exit
    ''' Sub stops after that first barcode, so any later ones are not exported.
    ''' </summary>
    Private Sub printingSystem1_AfterPagePrint(sender As Object, e As PageEventArgs) Handles printingSystem1.AfterPagePrint

        For Each printPage As DevExpress.XtraPrinting.Page In CType(sender, PrintingSystem).Pages
            For Each pageBrick As Object In printPage
                Dim barBrick As BarCodeBrick = TryCast(pageBrick, BarCodeBrick)
                If barBrick IsNot Nothing Then
                    Dim memStream As New PrintingSystem()
                    Dim graph As BrickGraphics = memStream.Graph
                    graph.PageUnit = GraphicsUnit.Document
                    memStream.Begin()
                    graph.Modifier = BrickModifier.MarginalHeader
                    graph.DrawBrick(barBrick)
                    memStream.[End]()
                    memStream.ExportToImage("image.png", New DevExpress.XtraPrinting.ImageExportOptions(System.Drawing.Imaging.ImageFormat.Png))
                    Exit Sub
                End If
            Next
        Next

    End Sub
End Class
