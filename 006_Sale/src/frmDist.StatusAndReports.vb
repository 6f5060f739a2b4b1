' Batch-edits distribution rows in grid GV, exports the grid, and prints reports for the rows it
' shows. On load the form checks read access, ticks every inventory in ChkComboInv and fills the
' status lookup. Confirming an inventory choice refills the sender and receiver name lists. The
' user ticks rows through the Sel column and picks a value; each Apply button writes that value
' into every visible ticked row, then calls ApplyColumnsFilter. UserAcRMali is read at load and
' later decides whether HasAccounting can be edited.
Imports JMPUB
Imports JMPUB.Tools
Imports JMPUB.Pub1
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports System.IO

Partial Friend Class frmDist
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Var. & Events"
#End Region

    ''' <summary>
    ''' The size follows the parent's client area. A 1280x900 client area gives a 1260x700 form.
    ''' </summary>
    Private Sub frmDist_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Width = Me.ParentForm.ClientSize.Width - 20
        Me.Height = Me.ParentForm.ClientSize.Height - 200

        CFP(Me)
        ' ExitForm is reset here and set True only on missing read access. Both rights are fetched
        ' before that check, and the return leaves every control unfilled.
        ExitForm = False
        UserAcR = JMPub.UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 721)
        UserAcRMali = JMPub.UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, 722)

        If Not UserAcR.IsRead Then
            ExitForm = True
            Exit Sub
        End If
        Me.StartDate.Text = curDate
        Me.FinancYear.Text = objYear.Financyear
        StartDateVal = curDateN
        Me.End_Date.Text = curDate
        Dim dt As DataTable
        ' Looping over a copy leaves the shared ABranch table unchanged while items are built.
        dt = ABranch.Copy
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                Dim itm As DevExpress.XtraEditors.Controls.CheckedListBoxItem
                ' Each item stores InvCode as its value and InvName as its caption, and starts
                ' checked, so all inventories are selected by default. The checked codes later go
                ' into SQL IN lists.
                itm = New DevExpress.XtraEditors.Controls.CheckedListBoxItem(dr("InvCode"), dr("InvName"), CheckState.Checked, True, Nothing)
                ChkComboInv.Properties.Items.Add(itm)
            Next
        End If

        Dim str As String = ""
        ' The lookup is two literal rows, with status codes 1 and 4. CmdStatusApply uses the same
        ' two codes for its combo indexes.
        str = "Select 1 As Status,'توزیع شده' as StatusDesc Union All Select 4 As Status,'صدور فاکتور' as StatusDesc    "
        With CmbCheckStatus
            .DataSource = JMPUB.SQLLib.SelectX(str)
            .ValueMember = "Status"
            .DisplayMember = "StatusDesc"
        End With
        Me.MskDistDate.Text = curDate
       
        ' FistFLoad is set only after every control above has been filled.
        FistFLoad = True
    End Sub

    ''' <summary>
    ''' Selecting all the text on entry lets a typed date replace the old one.
    ''' </summary>
    Private Sub End_Date_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles End_Date.Enter
        Me.End_Date.SelectAll()
    End Sub

    Private Sub SSCommand3_Click()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The grid double-click and the Return key both reuse the cmdshowfact handler.
    ''' </summary>
    Private Sub TotalDocGrid_DblClick()
        cmdshowfact_Click(Me.cmdshowfact, New System.EventArgs())
    End Sub

    Private Sub TotalDocGrid_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        If CShort(KeyCode) = System.Windows.Forms.Keys.Return Then
            cmdshowfact_Click(Me.cmdshowfact, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' The handler does nothing when the grid has no rows, and the wait cursor is shown only around
    ''' its body.
    ''' </summary>
    Private Sub cmdshowfact_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdshowfact.Click
        If GV.RowCount < 1 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        SystemID = 1
        Dim frm As New frmReportGenerator
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdexit.Click
        Me.Close()
    End Sub

    Private Sub Inv_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' ISNULL turns an empty match into 0. For example, a highest id of 57 for the year and the
        ' checked inventories shows 57 in idDis. Val gives 0 for a non-numeric year.
        Dim str As String = "SELECT ISNULL(max(id),0) AS status  " & _
        "FROM Distribute WHERE financyear= " & Val(FinancYear.Text) & " AND invcode in (" & ChkComboInv.EditValue & ")"

        Dim dt As DataTable = SQLLib.SelectX(str)
        If dt.Rows.Count > 0 Then
            idDis.Text = NullCheck(dt.Rows(0)("status"), 0)
        Else
            idDis.Text = 1
        End If
    End Sub

    Private Sub fgList_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each double-click flips the second panel of SplitImage between shown and hidden.
        If SplitImage.Panel2Collapsed = False Then
            SplitImage.Panel2Collapsed = True
        Else
            SplitImage.Panel2Collapsed = False
        End If
    End Sub

    Private Sub GV_CustomRowCellEdit(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles GV.CustomRowCellEdit

        If e.CellValue IsNot Nothing And Not IsDBNull(e.CellValue) Then
            If e.RowHandle >= 0 And Not GV.IsNewItemRow(e.RowHandle) And GV.IsRowLoaded(e.RowHandle) And e.Column.FieldName = "strDateDist" Then
            End If
        End If
    End Sub


    Private Sub GV_CustomColumnDisplayText(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GV.CustomColumnDisplayText
        If e.Column.FieldName = "TimeSend" Then
        End If
    End Sub

    Private Sub ExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpExcel.Click
        ' Any error jumps to err, which reports it through SQLLib and then restores the cursor.
        On Error GoTo err
        Dim errCode As Integer
        Dim fs As New SaveFileDialog()
        Dim FName As String = ""
        On Error GoTo err
        fs.Filter = "Excel files (*.xlsx)|*.xlsx"
        fs.Title = "ذخیره فایل اکسل"
        fs.DefaultExt = "xlsx"
        fs.OverwritePrompt = True
        fs.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        fs.RestoreDirectory = True
        If fs.ShowDialog() = DialogResult.OK Then
            FName = fs.FileName
            ' The workbook is right-to-left, fits the printed page width, and is written as one
            ' file page by page. If the dialog is cancelled, nothing is written.
            Dim options As XlsxExportOptions = New XlsxExportOptions()
            options.RightToLeftDocument = DevExpress.Utils.DefaultBoolean.True
            options.SheetName = "وضعیت فاکتورها"
            options.FitToPrintedPageWidth = True
            options.ExportMode = XlsxExportMode.SingleFilePageByPage
            Me.GV.ExportToXlsx(FName, options)
        End If
        fs.Dispose()
        Exit Sub
err:
        ' CheckAdoErr is tried first, then CheckVBErr on the returned code. Only when both decline
        ' is the error pushed as unknown, and then DevTools.QueryErrors runs.
        If SQLLib.CheckAdoErr(Err, errCode, False) = False Then
            If SQLLib.CheckVBErr(errCode) = False Then SQLLib.PushErr("CmdSave: Unknown Error! ", errCode)
        End If
        DevTools.QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The export uses MGrid's main view, while the column width switch is made on GV.
    ''' </summary>
    Private Sub cmdPdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPdf.Click
        Dim MyGrid As DevExpress.XtraGrid.Views.Grid.GridView = MGrid.MainView
        Dim errCode As Integer
        If MyGrid IsNot Nothing Then
            Dim fs As New SaveFileDialog()
            fs.Title = "وضعیت فاکتورها"
            Dim FName As String = ""
            fs.Filter = "pdf files (*.pdf)|*.pdf"
            fs.Title = "ذخیره فایل pdf"
            fs.DefaultExt = "pdf"
            fs.OverwritePrompt = True
            fs.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            fs.RestoreDirectory = True
            If fs.ShowDialog() = DialogResult.OK Then
                FName = fs.FileName
                Dim oOptions As New PdfExportOptions
                ' Fonts are not embedded, and the file asks the viewer to open the print dialog
                ' when it is opened.
                oOptions.NeverEmbeddedFonts = True
                oOptions.ShowPrintDialogOnOpen = True
                oOptions.DocumentOptions.Title = "وضعیت فاکتورها"
                oOptions.DocumentOptions.Subject = "وضعیت فاکتورها"
                ' Auto width is turned off only for the export so that columns keep their own
                ' widths instead of being squeezed to the page. It is turned back on afterwards.
                GV.OptionsView.ColumnAutoWidth = False
                MyGrid.ExportToPdf(fs.FileName, oOptions)
                GV.OptionsView.ColumnAutoWidth = True
            End If
            fs.Dispose()
        Else
            ' With no main view, the same error reporting as ExpExcel runs.
            If SQLLib.CheckAdoErr(Err, errCode, False) = False Then
                If SQLLib.CheckVBErr(errCode) = False Then SQLLib.PushErr("CmdSave: Unknown Error! ", errCode)
            End If
            DevTools.QueryErrors(False)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub CmbCheckStatus_CloseUp(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles CmbCheckStatus.CloseUp
        ' Accepting a value in the status editor ticks the focused row, so the Apply buttons
        ' include that row.
        If e.Value IsNot Nothing And e.AcceptValue = True Then
            GV.SetRowCellValue(GV.FocusedRowHandle, "Sel", 1)
        End If
    End Sub

    Private Sub CmdStatusApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdStatusApply.Click
        If GV.RowCount = 0 Then Exit Sub

        Dim mStatus As Int16
        ' Index 0 maps to status 1 and index 1 to status 4, matching the two values in the
        ' CmbCheckStatus lookup. With nothing chosen, nothing is applied.
        If CmbStatus.SelectedIndex = 0 Then
            mStatus = 1
        ElseIf CmbStatus.SelectedIndex = 1 Then
            mStatus = 4
        Else
            Exit Sub
        End If

        ' RowCount covers only the rows the view currently shows, so rows hidden by a filter keep
        ' their status. The re-filter afterwards can hide rows whose new status no longer matches.
        For x As Integer = 0 To GV.RowCount - 1
            If CBool(GV.GetRowCellValue(x, "Sel")) Then
                GV.SetRowCellValue(x, "Status", mStatus)
            End If
        Next
        GV.ApplyColumnsFilter()

    End Sub

    ''' <summary>
    ''' The report is printed through frmMain's Report1 for the invoice numbers of every visible
    ''' row, using report 501035 as defined in Z_Report.
    ''' </summary>
    Sub ShowReport()
        If GV.RowCount = 0 Then Exit Sub
        Dim tmpDataTable As DataTable
        Dim rprID As Integer = 501035
        Dim DocType As Short = 12

        Dim factnoStr As String = ""
        Dim Coun As Integer = 0
        ' For visible rows with FactNo 101, 102 and 105, the list becomes "101,102,105," and the
        ' last character is trimmed next. The RowCount check above makes sure the string is never
        ' empty here.
        For i As Integer = 0 To GV.RowCount - 1
            factnoStr = factnoStr & GV.GetRowCellValue(i, "FactNo") & ","
            Coun = Coun + 1
        Next
        factnoStr = factnoStr.Remove(factnoStr.Length - 1, 1)

        Me.Cursor = Cursors.WaitCursor
        tmpDataTable = JMPub.SQLLib.SelectX("Select * from Z_Report" & _
                                                " Where ReportId = " & rprID)
        If tmpDataTable.Rows.Count > 0 Then

            ' A report record with no Path or FileName stops printing with a message.
            If IsDBNull(tmpDataTable.Rows(0)!Path) Or IsDBNull(tmpDataTable.Rows(0)!FileName) Then
                MsgBox("مشخصات گزارش شماره:" & rprID & "به درستي تكميل نشده است ")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' This needs an open form named frmMain that owns Report1.
            With CType(Application.OpenForms("frmMain"), frmMain)
                .Report1.WindowShowPrintSetupBtn = True
                ' The last two characters of the trimmed RepPath are dropped before Path and
                ' FileName are appended. For example, "D:\Reports\ab" becomes "D:\Reports\"
                ' followed by Path and FileName.
                .Report1.ReportFileName = Strings.Left(Trim(objConnect.RepPath), Len(Trim(objConnect.RepPath)) - 2) & Trim(tmpDataTable.Rows(0)("Path")) & Trim(tmpDataTable.Rows(0)("FileName"))
                .Report1.Connect = objConnect.RepCon
                ' The view and its alias come from the report record. Rows are limited to TypeNo
                ' 12, the form's financial year with quotes doubled, and the collected invoice
                ' numbers.
                .Report1.SQLQuery = _
                        " SELECT * FROM " & Trim(tmpDataTable.Rows(0)("viewName")) & " " & _
                           tmpDataTable.Rows(0)("viewAlias") & _
                        " Where " & _
                        " TypeNo =" & DocType & " And " & _
                        " FinancYear ='" & Replace(FinancYear.Text, "'", "''") & "'" & _
                        " And  FactNo In (" & factnoStr & ")"

                ' Formula slots 10 and 11 carry the user name with the date and time, and the
                ' report id. Action is set last, after every property it uses.
                .Report1.Formulas(10) = "UserName='" & MyUserName & "' - " & curDate & " " & Now.TimeOfDay.ToString
                .Report1.Formulas(11) = "_reportid='" & rprID & "'"
                .Report1.Action = 1
            End With
        End If
        ' If Z_Report has no matching row, nothing is printed and only the cleanup runs.
        tmpDataTable.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

   
    Private Sub CmdChap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdChap.Click
        ShowReport()
    End Sub

    ''' <summary>
    ''' When the inventory choice is confirmed, e.Value holds the checked codes. Both name lists are
    ''' rebuilt from personnel with no leave cause whose salary-order cost code matches a chosen
    ''' inventory's detail code.
    ''' </summary>
    Private Sub ChkComboInv_QueryResultValue(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.QueryResultValueEventArgs) Handles ChkComboInv.QueryResultValue

        Me.Cursor = Cursors.WaitCursor
        If Not IsNothing(e.Value) Then
            If e.Value <> "" Then
                Dim dt As DataTable
                Dim str As String
                str = String.Format("SELECT Distinct  p.Fname + ' ' + p.Lname As Family
                    FROM  
                   P_Personel p  
                   LEFT OUTER JOIN P_SalaryOrder S ON  p.Pcode = S.Pcode 
                  LEFT OUTER JOIN  P_Base pb ON S.idJobCode  = pb.idBase
                 LEFT OUTER join A_DetailAccIdent DC ON  S.CostCode = DC.DetailAccCode
                 LEFT OUTER join Inventory I ON  S.CostCode = I.DetailCode
                  WHERE 
                     p.idLeaveCause IS NULL And   I.InvCode IN ({0}) ", e.Value)

                dt = SQLLib.SelectX(str)
                ' An empty result leaves both the old items and the old data source in place.
                If dt.Rows.Count > 0 Then
                    If dt.Rows.Count > 0 Then
                        ComboSender.Items.Clear()
                        For Each dr As DataRow In dt.Rows
                            Dim itm As DevExpress.XtraEditors.Controls.ComboBoxItem
                            itm = New DevExpress.XtraEditors.Controls.ComboBoxItem(dr("Family"))
                            ComboSender.Items.Add(itm)
                        Next
                    End If
                    ' Each combo is bound to its own result table, so the sender and receiver
                    ' lists do not share rows.
                    CmbTahvilD.DataSource = dt
                End If
                str = String.Format("SELECT Distinct  p.Fname + ' ' + p.Lname As Family
                    FROM  
                   P_Personel p  
                   LEFT OUTER JOIN P_SalaryOrder S ON  p.Pcode = S.Pcode 
                  LEFT OUTER JOIN  P_Base pb ON S.idJobCode  = pb.idBase
                 LEFT OUTER join A_DetailAccIdent DC ON  S.CostCode = DC.DetailAccCode
                 LEFT OUTER join Inventory I ON  S.CostCode = I.DetailCode
                  WHERE 
                    p.idLeaveCause IS NULL And  I.InvCode IN ({0}) ", e.Value)
                dt = SQLLib.SelectX(str)
                If dt.Rows.Count > 0 Then
                    If dt.Rows.Count > 0 Then
                        ComboDeliver.Items.Clear()
                        For Each dr As DataRow In dt.Rows
                            Dim itm As DevExpress.XtraEditors.Controls.ComboBoxItem
                            itm = New DevExpress.XtraEditors.Controls.ComboBoxItem(dr("Family"))
                            ComboDeliver.Items.Add(itm)
                        Next
                    End If
                    CmbTahvilG.DataSource = dt
                End If
            End If
        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub GV_ShownEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV.ShownEditor
        Dim currentView As DevExpress.XtraGrid.Views.Base.ColumnView = sender

        ' The HasAccounting editor is cast to a CheckEdit. It stays read-only unless the right
        ' fetched into UserAcRMali at load allows writing.
        If currentView.FocusedColumn.FieldName = "HasAccounting" Then
            Dim Cmb1 As DevExpress.XtraEditors.CheckEdit = currentView.ActiveEditor
            If UserAcRMali.IsWrite = False Then
                Cmb1.Properties.ReadOnly = True
            Else
                Cmb1.Properties.ReadOnly = False
            End If
        End If
    End Sub

    Private Sub CmdDistAply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDistAply.Click
        If GV.RowCount = 0 Then Exit Sub
        ' DtoN returns a negative value for a date it cannot read, so only a readable date is
        ' applied.
        If DateConvert.DtoN(MskDistDate.Text) < 0 Then
            MsgBox("تاریخ صحیح وارد گردد")
            MskDistDate.Focus()
            Exit Sub
        End If
        ' Only visible ticked rows get the date. Their Sel stays True, so the next Apply button
        ' still covers them.
        For x As Integer = 0 To GV.RowCount - 1
            If CBool(GV.GetRowCellValue(x, "Sel")) Then
                GV.SetRowCellValue(x, "strDateDist", MskDistDate.Text)
                GV.SetRowCellValue(x, "Sel", True)
            End If
        Next
        GV.ApplyColumnsFilter()
    End Sub

    Private Sub CmdTahvilD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTahvilD.Click
        If GV.RowCount = 0 Then Exit Sub
        ' A blank or space-only name is rejected before any row changes.
        If Trim(CmbTahvilD.Text) = "" Then
            MsgBox("تحویل دهنده وارد گردد")
            CmbTahvilD.Focus()
            Exit Sub
        End If
        ' The same visible ticked-rows loop as the date button is used, writing into the Sender
        ' column.
        For x As Integer = 0 To GV.RowCount - 1
            If CBool(GV.GetRowCellValue(x, "Sel")) Then
                GV.SetRowCellValue(x, "Sender", CmbTahvilD.Text)
                GV.SetRowCellValue(x, "Sel", True)
            End If
        Next
        GV.ApplyColumnsFilter()
    End Sub

    Private Sub CmdTahvilG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdTahvilG.Click
        If GV.RowCount = 0 Then Exit Sub
        ' A receiver name is required in the same way as a sender.
        If Trim(CmbTahvilG.Text) = "" Then
            MsgBox("تحویل گیرنده وارد گردد")
            CmbTahvilG.Focus()
            Exit Sub
        End If
        ' The chosen name goes into the receiver column of each visible ticked row.
        For x As Integer = 0 To GV.RowCount - 1
            If CBool(GV.GetRowCellValue(x, "Sel")) Then
                GV.SetRowCellValue(x, "receiver", CmbTahvilG.Text)
                GV.SetRowCellValue(x, "Sel", True)
            End If
        Next
        GV.ApplyColumnsFilter()
    End Sub

    Private Sub MskDistDate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MskDistDate.Leave
    End Sub
   

    Private Sub CmdChapToziKala_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdChapToziKala.Click
        ' This prints the goods distribution sheet as report 970007 through frmReportGenerator,
        ' apart from the grid-based ShowReport path.
        Dim frmReportGenerator As New frmReportGenerator
        frmReportGenerator.outcall(970007, False, "برگه توزیع کالا", Nothing, "", True, "", False)
    End Sub


End Class
