' A report-parameter form: it loads a report definition and its field rows into a C1FlexGrid, lets
' the user build filter conditions row by row, and then runs the report in one of several ways.
' outcall must run first. It checks access, fills rsReportField and the grid through JRep, and
' shows the form, whose Load handler depends on those rows. Grid edit events hand each edited row
' back to JRep so the condition text and report title stay current. The Crystal report, grid view,
' raw view, OLAP, dashboard and return-to-caller paths all derive their query from viewClass (1, 2
' or 3) and from the checked rows in column 0.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports System.Windows.Forms
Imports C1.Win.Olap
Imports System.Data.OleDb
Imports JMPUB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


''' <summary>
''' Grid columns used by this form are: 0 as the row's "condition active" check, 3 as the operator
''' combo, 4 and 5 as the value cells, 9 as the id of the matching rsReportField row, 11 and 12 as
''' copies of the value and operator, 13 as the stored-procedure parameter value, and 17 as the
''' lookup source for frmDescSearch.
''' </summary>
Friend Class frmReportGenerator
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Holds the loaded report row (rsReport), the per-column edit locks (collock) and the
    ''' filter-string builders that every run path calls.
    ''' </summary>
    Private JRep As New ClsReports
    ''' <summary>
    ''' Set True in outcall when the report has any fieldClass = 1 fields; the Load handler resets
    ''' it to False.
    ''' </summary>
    Private bool2 As Boolean
    Public bool11 As Boolean
    ''' <summary>
    ''' Set by the opening code before outcall; it decides the owner when the form is shown, is
    ''' re-enabled on close, and receives the filter through Text and Tag in returnButton_Click.
    ''' </summary>
    Public callerForm As Form
    ''' <summary>
    ''' Optional header passed to outcall, used only as the Crystal window title.
    ''' </summary>
    Private CaptionRep As String
    ''' <summary>
    ''' Field definitions for the report, ordered by fieldClass descending and then sequence; each
    ''' grid row finds its row here by matching column 9 to the "id" column.
    ''' </summary>
    Public rsReportField As DataTable
    ''' <summary>
    ''' Access rights read in outcall; only IsRead is tested, and only when the form is not opened
    ''' for filtering.
    ''' </summary>
    Private UserAcR As Pub1.typAccess
    ''' <summary>
    ''' When True, returnButton closes this form before showing specialBrowseForm, and FormClosed
    ''' re-enables specialBrowseForm.
    ''' </summary>
    Private UnloadAfterReturn As Boolean
    Private str_Renamed As String
    ''' <summary>
    ''' Browse form passed in as specialForm; when set, the form is owned by it and returnButton
    ''' hands the filter back through Dsc_Srch.BackCallQuery.
    ''' </summary>
    Private specialBrowseForm As Form
    ''' <summary>
    ''' Field rows with fieldClass = 1, also assigned to JRep.fieldComboText.
    ''' </summary>
    Private Rs2 As DataTable
    Private reportName As String
    ''' <summary>
    ''' Report id kept from outcall for the Crystal "_reportID" formula, the dashboard query and
    ''' frmreportview.
    ''' </summary>
    Private ReportIDTemp As Integer
    Private previousField As Short
    Private conditionCount As Short

    ''' <summary>
    ''' Loads report ReportID and shows the form. Setup steps must come before Show, because the
    ''' Load handler reads rsReportField and moves to grid row 1. When ShowDialuge is True, the
    ''' lines after ShowDialog (bool1 = True, loading Rs2) run only after the dialog closes. Any
    ''' runtime error jumps to Err_ and is shown as a message box.
    ''' </summary>
    Public Sub outcall(ByRef ReportID As Integer, Optional ByVal forFilter As Boolean = False, Optional ByVal caption As String = "", Optional ByRef specialForm As Control = Nothing, Optional ByVal Filters As String = "", Optional ByRef UnloadAfterRet As Boolean = True, Optional ByRef CaptionHDR As String = "", Optional ByVal ShowDialuge As Boolean = False)
        Dim OpCode As Integer
        Dim Rs1 As DataTable
        Dim IcolumnCount As Short

        On Error GoTo Err_
        DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = "Caramel"

        ' The dashboard button uses the same check as CmdDash_Click: menu access code 900 for the
        ' user, or DeveloperFlag.
        If Tools.MenuAccess(CShort(MyUserCode), objConnect.SystemCode, 900) Or objConnect.DeveloperFlag Then
            Me.CmdDash.Visible = True
        Else
            Me.CmdDash.Visible = False
        End If
        Me.CmdDash.Visible = True
        Application.DoEvents()

        Me.UnloadAfterReturn = UnloadAfterRet
        ' Filters is handed to JRep as default parameter values before the grid is filled.
        JRep.StrDefValuParam = Filters

        ' The operation row linked to this report supplies OpCode; with no row, OpCode is -1 and
        ' the access check below runs against -1.
        Rs1 = SQLLib.UseX("z_operation", "reportId = " & ReportID)

        If Rs1.Rows.Count > 0 Then
            OpCode = Rs1.Rows(0).Item("OpCode")
        Else
            OpCode = -1
        End If
        Rs1.Dispose()

        ' Access is checked only for a normal run; a filter-only opening (forFilter True) skips
        ' it.
        If Not forFilter Then
            UserAcR = UserAccess.AccessRight(MyUserCode, objConnect.SystemCode, OpCode)

            If Not UserAcR.IsRead Then
                JMPUB.Message.Msg("اجازه اجراي اين گزارش را نداريد", MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        ' Clears every column lock so that a previous report's locks do not carry over; BeforeEdit
        ' sets lock 4 again for each row.
        For IcolumnCount = 0 To Me.reportField.Cols - 1

            JRep.collock(IcolumnCount) = False
        Next IcolumnCount

        Me.ReportIDTemp = ReportID

        ' The return button is only useful when the form was opened to build a filter for another
        ' form.
        If forFilter Then
            Me.returnButton.Visible = True
        Else
            Me.returnButton.Visible = False
        End If

        If specialForm IsNot Nothing Then
            Me.specialBrowseForm = CType(specialForm, Form)
        End If
        ' bool1 stays False until the form has been shown.
        bool1 = False

        previousField = 0
        Me.conditionCount = 0

        JRep.fieldIsSelected = False
        JRep.operatorIsSelected = False

        ' Every later handler reads rsReport.Rows(0), so outcall stops here when the report id has
        ' no row.
        JRep.rsReport = SQLLib.UseX("Z_Report", "reportId = " & ReportID)

        If JRep.rsReport.Rows.Count = 0 Then
            MsgBox(" گزارش شماره " & ReportID & " موجود نيست")
            Exit Sub
        End If

        reportName = JRep.rsReport.Rows(0)("reportName")
        ' The order "fieldClass desc, sequence" fixes the grid row order, and the stored-procedure
        ' parameters are placed by the sequence column of these rows.
        Me.rsReportField = SQLLib.UseX("Z_vwReportField", "reportId = " & ReportID, , " fieldClass desc, sequence")

        If rsReportField.Rows.Count > 0 Then

            ' Tools.ReportFGTable fills the grid from the field rows; if it returns False the form
            ' is never shown.
            If Not Tools.ReportFGTable(Me.rsReportField, Me.reportField, False, True, False, -1, 1) Then
                MsgBox("ERROR IN ResultBool")
                Exit Sub
            End If

            JRep.specifyParamField(Me.reportField, Me.rsReportField)
        End If
        If Not IsDBNull(JRep.rsReport.Rows(0).Item("Description")) Then txtDesc.Text = JRep.rsReport.Rows(0).Item("Description")

        Me.reportField.Col = 2

        ' Default operators, saved conditions and dynamic names are applied in this order once the
        ' grid holds its rows.
        JRep.showDefaultOperators(Me.reportField, Me.rsReportField)
        JRep.fillConditions(Me.reportField, Me.rsReportField, Me.txtRecordNumber, Me.reportTitle)
        JRep.updateDynamicNames(Me.reportField, Me.rsReportField)

        ' Hides the helper columns 9–13 and 15–19 that carry ids, copies and lookup sources, and
        ' keeps column 14 visible.
        Me.reportField.ColHidden(9) = True
        Me.reportField.ColHidden(10) = True
        Me.reportField.ColHidden(11) = True
        Me.reportField.ColHidden(12) = True
        Me.reportField.ColHidden(13) = True
        Me.reportField.ColHidden(15) = True
        Me.reportField.ColHidden(14) = False
        Me.reportField.ColHidden(16) = True
        Me.reportField.ColHidden(17) = True
        Me.reportField.ColHidden(18) = True
        Me.reportField.ColHidden(19) = True

        ' The Crystal run button is offered only when the report row has a FileName.
        If IsDBNull(JRep.rsReport.Rows(0).Item("FileName")) Then
            Me.reportButton.Visible = False
        Else
            Me.reportButton.Visible = True
        End If


        caption = caption & " - شماره : " & JRep.rsReport.Rows(0).Item("ReportID")
        ' suppDetail maps to a checked (1) or unchecked (0) state; reportButton_Click passes it to
        ' the "_SuppDetail" formula.
        Me.chkSuppDetail.CheckState = IIf(JRep.rsReport.Rows(0).Item("suppDetail"), 1, 0)
        str_Renamed = JRep.rsReport.Rows(0).Item("ReportID")

        If caption <> "" Then Me.Text = caption

        If Trim(CaptionHDR) <> "" Then CaptionRep = CaptionHDR
        reportField.AutoSizeMode = 0
        reportField.AutoSize(1, 1, True, 20)

        ' A temporary frmMain is created only to read the bottom of its ribbon, so this form opens
        ' just below the ribbon; it is disposed straight after.
        Dim F As New frmMain
        Me.Top = F.C1Ribbon1.Bottom : F.Dispose()

        If ShowDialuge Then
            Me.ShowDialog()
        Else

            ' Owner choice for a modeless show: with neither specialBrowseForm nor callerForm and
            ' no MdiParent, the open frmReports becomes the owner; otherwise the first of
            ' specialBrowseForm and callerForm that is set is passed to Show.
            If Me.specialBrowseForm Is Nothing And Me.callerForm Is Nothing Then
                If IsNothing(Me.MdiParent) Then
                    Dim r As frmReports = CType(Application.OpenForms("frmReports"), frmReports)
                    Me.Owner = r
                    Me.Show()
                Else
                    Me.Show()
                End If
            Else

                If Not Me.specialBrowseForm Is Nothing Then
                    Me.Show(specialBrowseForm)
                Else

                    If Not Me.callerForm Is Nothing Then
                        Me.Show(callerForm)
                    End If
                End If
            End If
        End If

        ' bool1 is the same flag that the F2 and F4 lookups read after frmDescSearch returns.
        bool1 = True
        ' Field rows with fieldClass = 1 are loaded again into Rs2; any row sets bool2.
        Me.Rs2 = SQLLib.UseX("Z_vwReportField", "reportId = " & ReportID & " and  fieldClass=1")

        If Me.Rs2.Rows.Count > 0 Then
            bool2 = True
        End If
        JRep.fieldComboText = Rs2

        ' Gives focus to the run button, so Enter starts the Crystal report at once.
        If Me.reportButton.Visible Then Me.reportButton.Focus()
        Exit Sub

' Any failure in setup ends here with the error text, and the form may already be shown.
Err_:
        MsgBox("Error : " & Err.Description)
    End Sub

    ''' <summary>
    ''' Loads the user's stored values for this report, system and user into the grid, title and
    ''' detail check through JRep.
    ''' </summary>
    Private Sub cmdDefault_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDefault.Click
        JRep.GetOldUserValueOLE(reportField, JRep.rsReport.Rows(0).Item("ReportID"),
                                objConnect.SystemCode, MyUserCode, reportTitle, chkSuppDetail)
    End Sub

    ''' <summary>
    ''' Builds the query text that a run would use and shows it in frmQuery without executing it. On
    ''' Error Resume Next lets the dialog still open if any step fails.
    ''' </summary>
    Private Sub cmdQShow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQShow.Click
        Dim frm As frmQuery
        Dim strp As String
        Dim strgn As String = ""
        Dim icolumnCount As Integer
        Dim FldName As String
        frm = New frmQuery
        On Error Resume Next
        ' The report file path is RepPath + Path + FileName; RepPath is set by reportButton_Click,
        ' so before a first run it holds whatever objConnect already has.
        crystalReport.ReportFileName = objConnect.RepPath & JRep.rsReport.Rows(0).Item("Path") & JRep.rsReport.Rows(0).Item("FileName")
        crystalReport.Formulas(10) = "UserName = '" & MyUserName & "'"
        crystalReport.Formulas(9) = "_SuppDetail  = " & chkSuppDetail.CheckState
        crystalReport.Formulas(11) = "_reportID  = " & Me.ReportIDTemp
        If Me.reportTitle.Text <> "" Then crystalReport.ReportTitle = Me.reportTitle.Text

        ' viewClass 3 builds a stored-procedure call, 1 a view query and 2 a function query; any
        ' other value leaves strgn empty and the query box keeps its text.
        Select Case JRep.rsReport.Rows(0).Item("viewClass")
            Case 3
                Me.crystalReport.RetrieveDataFiles()
                strp = ""
                ' Worked example: DataFiles(0) "Rep.Proc(dbo.spSales;1)" with database "Acc"
                ' becomes "Acc.Proc(dbo.spSales;1)", then "ACC(DBO.SPSALES;1)" once ".PROC" is
                ' removed, then "ACC.DBO.SPSALES;1." after the brackets become dots, and
                ' "ACC.DBO.SPSALES" after the cut at ";".
                FldName = crystalReport.DataFiles(0)
                strgn = Trim(objConnect.DatabaseName) & Mid(FldName, InStr(1, FldName, "."))
                ' The whole string is upper-cased only when ".PROC" is present; only the first
                ' occurrence is removed.
                If InStr(1, UCase(strgn), ".PROC") > 0 Then

                    strgn = Replace(UCase(strgn), ".PROC", "", 1, 1)
                End If
                strgn = Replace(strgn, "(", ".", 1, 1)
                strgn = Replace(strgn, ")", ".", 1, 1)
                If InStr(1, strgn, ";") > 0 Then
                    strgn = Microsoft.VisualBasic.Left(strgn, InStr(1, strgn, ";") - 1)
                End If
                strgn = strgn & " "

                ' Every checked grid row adds its column 13 value as a quoted literal with single
                ' quotes doubled, so O'Neil becomes 'O''Neil', and the trailing comma is trimmed
                ' afterwards.
                For icolumnCount = 1 To Me.reportField.Rows - 1
                    If Me.reportField.Cell(CellPropertySettings.flexcpChecked, icolumnCount, 0, icolumnCount, 0) = CellCheckedSettings.flexChecked Then

                        strp = strp & "'" & Replace(Me.reportField.TextMatrix(icolumnCount, 13), "'", "''") & "',"
                    End If
                Next icolumnCount
                strp = Microsoft.VisualBasic.Left(strp, Len(strp) - 1)
                strgn = strgn & strp
                frm.txtQType.Text = "Stord Procedure"
            Case 1
                ' The flag set (True, True, False) matches the grid, raw and OLAP views, so the
                ' text shown here matches what those views run.
                strgn = JRep.makeViewFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, True, True, False)
                frm.txtQType.Text = "View"
            Case 2
                strgn = JRep.makeFunctionFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, True, True, False)
                frm.txtQType.Text = "Function"
        End Select

        If strgn <> "" Then frm.txtQuery.Text = strgn
        frm.lblRPName.Text = crystalReport.ReportFileName
        frm.txtQName.Text = JRep.rsReport.Rows(0).Item("viewName")
        frm.ShowDialog()
    End Sub

    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F2 anywhere on the form opens the description lookup for the current grid row when that
    ''' row's column 17 holds a positive source number.
    ''' </summary>
    Private Sub frmReportGenerator_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.F2 Then
            Dim dsCol As Short
            Dim dsRow As Short
            Dim dsSrc As Short
            dsRow = Me.reportField.Row
            ' Column 17 of the row chooses the lookup source; zero or less means the row has no
            ' lookup and the key is ignored.
            dsSrc = Me.reportField.ValueMatrix(Me.reportField.Row, 17)
            If dsSrc > 0 Then
                dsCol = Me.reportField.Col
                dsRow = Me.reportField.Row
                Dim frmDS As New frmDescSearch
                frmDS.outcall(dsSrc)
                ' The lookup result fvpCode is written only when bool1 is True after
                ' frmDescSearch.outcall returns.
                If bool1 Then
                    ' Committing the open editor first stops it from overwriting the value written
                    ' into the cell.
                    Me.reportField.FinishEditing(True)
                    Me.reportField.TextMatrix(dsRow, dsCol) = fvpCode
                    Me.reportField.Cell(CellPropertySettings.flexcpChecked, dsRow, 0, dsRow, 0) = CellCheckedSettings.flexChecked
                    JRep.makeRowCondition(dsRow, Me.reportField, Me.rsReportField, Me.txtRecordNumber, Me.reportTitle)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs during Show, so outcall must already have filled rsReportField. With fields it selects
    ''' grid row 1 and the first value column (4); without fields JRep hides the grid controls.
    ''' </summary>
    Private Sub frmReportGenerator_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        bool11 = False
        Me.bool2 = False

        If rsReportField.Rows.Count > 0 Then
            JRep.setCurrentField(1, reportField, Me.rsReportField)
            reportField.Row = 1
            reportField.Col = 4
        Else
            JRep.hideAllComponent(Me.reportField)
        End If

    End Sub

    ''' <summary>
    ''' Lays the controls out in twips through the VB6 helpers. The form is kept at least 10000 ×
    ''' 4000 twips, about 667 × 267 pixels at 15 twips per pixel (96 DPI).
    ''' </summary>
    Private Sub frmReportGenerator_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Dim err1 As String

        On Error GoTo Err_
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        ' Setting Width or Height here raises Resize again; the second pass passes the minimum
        ' test and only lays out.
        If VB6.PixelsToTwipsX(Me.Width) < 10000 Then Me.Width = VB6.TwipsToPixelsX(10000)
        If VB6.PixelsToTwipsY(Me.Height) < 4000 Then Me.Height = VB6.TwipsToPixelsY(4000)

        Me.reportField.Left = VB6.TwipsToPixelsX(50)
        ' The grid fills the width less 260 twips, and its height leaves room for the command
        ' frame, the description box and 750 twips of margins.
        Me.reportField.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Width) - 260)
        Me.reportField.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - VB6.PixelsToTwipsY(fraCommands.Height) - VB6.PixelsToTwipsY(Me.txtDesc.Height) - 750)
        Me.Frame2.Left = Me.reportField.Left
        ' Frame2, Frame1 and fraCommands sit left to right below the grid with 100-twip gaps, and
        ' fraCommands takes the width that remains.
        Me.Frame1.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Frame2.Left) + VB6.PixelsToTwipsX(Me.Frame2.Width) + 100)
        Me.fraCommands.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Frame1.Left) + VB6.PixelsToTwipsX(Me.Frame1.Width) + 100)
        Me.fraCommands.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.reportField.Width) - VB6.PixelsToTwipsX(Me.Frame1.Width) - VB6.PixelsToTwipsX(Me.Frame1.Left))
        Me.fraCommands.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.reportField.Top) + VB6.PixelsToTwipsY(Me.reportField.Height) + 100)
        Me.Frame1.Top = Me.fraCommands.Top
        Me.Frame2.Top = Me.fraCommands.Top
        Me.reportTitle.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.fraCommands.Width) - VB6.PixelsToTwipsX(Me.Label1.Width) - 350)
        Me.Label1.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.reportTitle.Left) + VB6.PixelsToTwipsX(Me.reportTitle.Width) + 50)
        ' The description box goes 100 twips under the frames and takes the grid's width.
        Me.txtDesc.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Frame1.Top) + VB6.PixelsToTwipsY(Me.Frame1.Height) + 100)
        Me.txtDesc.Width = Me.reportField.Width
        Exit Sub
' Layout errors are shown with a Persian prefix instead of being thrown.
Err_:
        err1 = "خطاي در تغيير اندازه فرم" + Err.Description

        JMPUB.Message.Msg(err1, MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Lets other forms close this one.
    ''' </summary>
    Public Sub UnloadMe()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter in the operator combo is passed to Tools.MoveHandle.
    ''' </summary>
    Private Sub operatorsCombo_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            Tools.MoveHandle(KeyCode)
        End If

    End Sub

    ''' <summary>
    ''' Lets other code start the Crystal run as if the run button had been clicked.
    ''' </summary>
    Public Sub RunRep()

        reportButton_Click(reportButton, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Gives control back to the forms that opened this one; specialBrowseForm only when
    ''' UnloadAfterReturn is set, callerForm always.
    ''' </summary>
    Private Sub frmReportGenerator_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        If Me.specialBrowseForm IsNot Nothing And Me.UnloadAfterReturn Then
            Me.specialBrowseForm.Enabled = True
            Me.specialBrowseForm.Cursor = System.Windows.Forms.Cursors.Default
        End If

        If Me.callerForm IsNot Nothing Then
            Me.callerForm.Enabled = True
            Me.callerForm.Cursor = System.Windows.Forms.Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Reads the local configuration database named in the connection string. On any failure it
    ''' shows the exception text and returns an empty table, so callers get no rows instead of an
    ''' error.
    ''' </summary>
    Private Shared Function LoadData(ByVal cmdText As String) As DataTable

        Dim dtConnectionInfo As DataTable = Nothing

        ' |DataDirectory| is resolved by ADO.NET to the application's data directory.
        Const connectionString As String = ("Provider=Microsoft.Jet.OLEDB.4.0;" + "Data Source=|DataDirectory|\Config.mdb")

        dtConnectionInfo = New DataTable()
        Try
            Dim dataAdapter As OleDbDataAdapter = New OleDbDataAdapter(cmdText, connectionString)
            ' CommandTimeout is in seconds, so 3000 allows 50 minutes.
            dataAdapter.SelectCommand.CommandTimeout = 3000
            dataAdapter.Fill(dtConnectionInfo)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return dtConnectionInfo
    End Function
    ''' <summary>
    ''' Returns the ConValue of the first row whose ConType equals Key ignoring case, trimmed and
    ''' lower-cased; an empty string when no row matches, for example "REPORTDIRPATH" matches
    ''' "ReportDirPath".
    ''' </summary>
    Public Shared Function GetConectionValue(ByVal dtConnectionInfo As DataTable, ByVal Key As String) As String
        For Each rowInfo As DataRow In dtConnectionInfo.Rows
            Dim RowType As String

            RowType = rowInfo("ConType").ToString
            If rowInfo("ConType").ToString.ToLower = Key.ToLower Then
                Return rowInfo("ConValue").ToString.Trim.ToLower
            End If
        Next

        Return String.Empty
    End Function
    ''' <summary>
    ''' Builds the report folder from the configured path plus the last segment of the application
    ''' folder; with an empty path it returns the application folder followed by \Reports\~\.
    ''' </summary>
    Public Function ChangeRepCon(ByVal FldPath As String) As String
        Dim Location As Short
        ' A non-empty path gets a trailing backslash, so "D:\Rep" becomes "D:\Rep\".
        If FldPath <> "" AndAlso Not FldPath.EndsWith("\") Then FldPath = FldPath & "\"
        Location = 1

        ' The loop leaves Location at the last backslash in the application folder: for
        ' "C:\App\Bin" the backslashes are at 3 and 7, so Location ends as 7 and Mid gives "\Bin".
        While InStr(Location + 1, My.Application.Info.DirectoryPath, "\", vbTextCompare) > 0

            Location = InStr(Location + 1, My.Application.Info.DirectoryPath, "\", vbTextCompare)
        End While

        ' Worked example: FldPath "D:\Rep" with folder "C:\App\Bin" returns "D:\Rep\" & "\Bin",
        ' which is "D:\Rep\\Bin".
        Return IIf(FldPath = "", My.Application.Info.DirectoryPath + "\Reports\~\", FldPath + Mid(My.Application.Info.DirectoryPath, Location))
    End Function

    ''' <summary>
    ''' Runs the Crystal report. It sets RepPath from the configuration table, sets the file,
    ''' formulas and title, then passes the query or procedure parameters by viewClass and starts
    ''' the run. The button is disabled during the run and re-enabled on both the normal and the
    ''' error path.
    ''' </summary>
    Private Sub reportButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles reportButton.Click
        Dim Response As Short
        Dim blnFlag As Boolean
        Dim strP As String
        Dim i As Integer

        On Error GoTo Err1
        reportButton.Enabled = False

        Response = 1
        Dim ConfigStr As String = "SELECT Id, ConType, ConValue FROM ConnectionInfo"
        Dim r As String
        r = "Report"

        ' RepPath is worked out again on every run from the ReportDirPath entry in ConnectionInfo.
        Dim dtConnectionInfo As DataTable = LoadData(ConfigStr)
        Dim ConfigPath As String
        ConfigPath = GetConectionValue(dtConnectionInfo, "ReportDirPath")

        objConnect.RepPath = ChangeRepCon(ConfigPath)

        Me.Cursor = Cursors.WaitCursor
        crystalReport.ReportFileName = objConnect.RepPath & JRep.rsReport.Rows(0).Item("Path") & JRep.rsReport.Rows(0).Item("FileName")

        ' Formulas 9, 10 and 11 carry the detail check, the date plus user name, and the report id
        ' to the report.
        crystalReport.Formulas(9) = "_SuppDetail  = " & Trim(chkSuppDetail.CheckState)
        crystalReport.Formulas(10) = "UserName = '" & Trim(DateConvert.sdate) & "      " & Trim(MyUserName) & "'"
        crystalReport.Formulas(11) = "_reportID  = " & Trim(Me.ReportIDTemp)
        If Me.reportTitle.Text <> "" Then crystalReport.ReportTitle = Me.reportTitle.Text
        ' CaptionRep comes from outcall's CaptionHDR and is used only when it is not blank.
        If Trim(Me.CaptionRep) <> "" Then crystalReport.WindowTitle = Me.CaptionRep
        crystalReport.WindowState = Crystal.WindowStateConstants.crptMaximized

        ' viewClass 3 passes parameters to the report's stored procedure; 1 and 2 replace the
        ' report's SQL with a filter string built by JRep.
        Select Case JRep.rsReport.Rows(0).Item("viewClass")

            Case 3

                Me.crystalReport.RetrieveDataFiles()
                strP = Me.crystalReport.DataFiles(0)
                ' Keeps the part of the data file from its first "." and puts the current database
                ' name in front, e.g. "Rep.dbo.spSales" with "Acc" becomes "Acc.dbo.spSales".
                Me.crystalReport.DataFiles(0) = Trim(objConnect.DatabaseName) & Mid(strP, InStr(1, strP, "."))

                Me.crystalReport.Connect = objConnect.ODBCRepConnect

                ' Unchecked rows are skipped, so their procedure parameters keep the report's own
                ' values.
                For i = 1 To Me.reportField.Rows - 1
                    If Me.reportField.Cell(CellPropertySettings.flexcpChecked, i, 0, i, 0) = CellCheckedSettings.flexChecked Then
                        ' The field row with the grid row's id gives the parameter position:
                        ' sequence 1 goes to StoredProcParam(0), sequence 2 to StoredProcParam(1).
                        Dim rowSelector() As DataRow = rsReportField.Select("id = " & Me.reportField.TextMatrix(i, 9), "id")
                        Me.crystalReport.StoredProcParam(rowSelector(0).Item("sequence") - 1) = Me.reportField.TextMatrix(i, 13)
                    End If
                Next i

                ' Setting Action to 1 starts the report run.
                crystalReport.Action = 1


            ' Views and functions both connect through RepCon, while stored procedures use
            ' ODBCRepConnect.
            Case 1
                Me.crystalReport.SQLQuery = JRep.makeViewFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, False, True, False)

                Me.crystalReport.Connect = objConnect.RepCon
                Me.crystalReport.Action = 1
            Case 2
                Me.crystalReport.SQLQuery = JRep.makeFunctionFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, False, True, False)
                Me.crystalReport.Connect = objConnect.RepCon
                Me.crystalReport.Action = 1
        End Select

        Me.Cursor = System.Windows.Forms.Cursors.Default
        reportButton.Enabled = True
        Exit Sub
' Errors go through SQLLib's ADO and VB checks; only when neither recognises the error is a
' generic message pushed together with Crystal's LastErrorString, and DevTools.QueryErrors then
' reports them.
Err1:
        If Not SQLLib.CheckAdoErr(Err, Response, False) Then
            If Not SQLLib.CheckVBErr(Response) Then
                SQLLib.PushErr("CmdReport: Unknown Error! ", Response)
                SQLLib.PushErr(crystalReport.LastErrorString, Response)
            End If
        End If

        If blnFlag Then
            blnFlag = False
        End If

        DevTools.QueryErrors()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        reportButton.Enabled = True
    End Sub

    ''' <summary>
    ''' After a cell edit, this moves the cursor to the next value cell still needed, and once a row
    ''' is complete it rebuilds its condition through JRep and checks column 0.
    ''' </summary>
    Private Sub reportField_AfterEdit(ByVal sender As Object, ByVal eventArgs As RowColEventArgs) Handles reportField.AfterEdit
        On Error GoTo Err_
        Dim obj As New System.Windows.Forms.ComboBox

        If Me.reportField.Cell(CellPropertySettings.flexcpChecked, eventArgs.Row, 0, eventArgs.Row, 0) = CellCheckedSettings.flexChecked Then
            Me.reportField.Row = eventArgs.Row
        End If

        ' Unless column 4 is locked for this row, the cursor goes back to the first value column
        ' after every edit.
        If Not JRep.collock(4) Then Me.reportField.Col = 4

        Select Case eventArgs.Col
            Case 0
                JRep.makeRepTitle(Me.reportField, Me.reportTitle)
            Case 7
                Tools.validateOrderNoOLE(Me.reportField, eventArgs.Row, eventArgs.Col)
                Tools.ordinateOrderNoOLE(Me.reportField, eventArgs.Col)
            Case 6
                JRep.checkForOrderNo(Me.reportField, eventArgs.Row, eventArgs.Col)
            ' An operator change stores the combo's SelectedValue in column 12, then asks first
            ' for value 4 and then value 5 while each is unlocked and empty; only when both are
            ' filled or locked is the condition built.
            Case 3

                If TypeOf Me.reportField.ColumnCollection(3).Editor Is System.Windows.Forms.ComboBox Then
                    obj = CType(Me.reportField.ColumnCollection(3).Editor, System.Windows.Forms.ComboBox)
                    Me.reportField.TextMatrix(eventArgs.Row, 12) = obj.SelectedValue
                    JRep.operatorsCombo_Change(Me.reportField)

                    If JRep.rsOperator.Rows.Count > 0 Then

                        If Not JRep.collock(4) And Trim(Me.reportField.TextMatrix(eventArgs.Row, 4)) = "" Then
                            Me.reportField.Col = 4
                            Exit Sub
                        End If

                        If Not JRep.collock(5) And Trim(Me.reportField.TextMatrix(eventArgs.Row, 5)) = "" Then
                            Me.reportField.Col = 5
                            Exit Sub
                        End If

                        ' Building the condition also checks column 0, so the row takes part in
                        ' every later query.
                        JRep.makeRowCondition(eventArgs.Row, Me.reportField, Me.rsReportField, Me.txtRecordNumber, Me.reportTitle)
                        Me.reportField.Cell(CellPropertySettings.flexcpChecked, eventArgs.Row, 0, eventArgs.Row, 0) = CellCheckedSettings.flexChecked
                    End If
                End If

            ' Value 1: an empty entry, or for fieldType 4 or 5 an entry where DateConvert.DtoN
            ' gives less than zero, is cleared and the row is left unchanged.
            Case 4

                If Trim(Me.reportField.TextMatrix(eventArgs.Row, 4)) = "" Or ((JRep.fieldType = 5 Or JRep.fieldType = 4) And DateConvert.DtoN(Me.reportField.TextMatrix(eventArgs.Row, 4)) < 0) Then
                    Me.reportField.TextMatrix(eventArgs.Row, 4) = ""
                    Exit Sub
                End If

                ' For combo-backed fields only the text before the first backslash is kept, so
                ' "12\Name" becomes "12".
                If JRep.comboSql Then

                    If Me.reportField.TextMatrix(eventArgs.Row, 4).Contains("\") Then
                        Me.reportField.TextMatrix(eventArgs.Row, 4) = Me.reportField.TextMatrix(eventArgs.Row, 4).Split("\")(0)
                    End If
                End If

                ' The second value is asked for before the condition is built unless column 5 is
                ' locked.
                If Not JRep.collock(5) And Trim(Me.reportField.TextMatrix(eventArgs.Row, 5)) = "" Then
                    Me.reportField.Col = 5
                    Exit Sub
                End If

                JRep.makeRowCondition(eventArgs.Row, Me.reportField, Me.rsReportField, Me.txtRecordNumber, Me.reportTitle)
                Me.reportField.Cell(CellPropertySettings.flexcpChecked, eventArgs.Row, 0, eventArgs.Row, 0) = CellCheckedSettings.flexChecked
                ' Only a change to value 1 refreshes dependent defaults in other rows.
                JRep.updateDynamicDefaults(eventArgs.Row, Me.reportField, Me.rsReportField)
            ' Value 2 follows the same checks as value 1; when the field is not combo-backed it is
            ' also copied to column 11.
            Case 5

                If Trim(Me.reportField.TextMatrix(eventArgs.Row, 5)) = "" Or ((JRep.fieldType = 5 Or JRep.fieldType = 4) And DateConvert.DtoN(Me.reportField.TextMatrix(eventArgs.Row, 5)) < 0) Then
                    Me.reportField.TextMatrix(eventArgs.Row, 5) = ""
                    Exit Sub
                End If

                If JRep.comboSql Then

                    If Me.reportField.TextMatrix(eventArgs.Row, 5).Contains("\") Then
                        Me.reportField.TextMatrix(eventArgs.Row, 5) = Me.reportField.TextMatrix(eventArgs.Row, 5).Split("\")(0)
                    End If
                Else
                    Me.reportField.TextMatrix(eventArgs.Row, 11) = Me.reportField.TextMatrix(eventArgs.Row, 5)
                End If

                If Not JRep.collock(4) And Trim(Me.reportField.TextMatrix(eventArgs.Row, 4)) = "" Then
                    Me.reportField.Col = 4
                    Exit Sub
                End If

                JRep.makeRowCondition(eventArgs.Row, Me.reportField, Me.rsReportField, Me.txtRecordNumber, Me.reportTitle)
                Me.reportField.Cell(CellPropertySettings.flexcpChecked, eventArgs.Row, 0, eventArgs.Row, 0) = CellCheckedSettings.flexChecked

        End Select

        Exit Sub
Err_:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Only a move to another row, with both old and new ranges valid, tells JRep which field is
    ''' current; column moves inside a row do nothing.
    ''' </summary>
    Private Sub reportField_AfterRowColChange(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles reportField.AfterRowColChange

        On Error GoTo Err_

        If eventArgs.NewRange.IsValid And eventArgs.OldRange.IsValid Then

            If eventArgs.NewRange.r1 <> eventArgs.OldRange.r1 Then
                JRep.setCurrentField(eventArgs.NewRange.r1, Me.reportField, Me.rsReportField)
            End If
        End If

        Exit Sub
Err_:
        MsgBox(Err.Description)
    End Sub

    Private Sub reportField_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles reportField.AfterSelChange

    End Sub

    ''' <summary>
    ''' Locks or unlocks column 4 for the row from the field's FixeDefault flag before editing
    ''' starts. Column 1 is never editable, and any column that collock marks is cancelled.
    ''' </summary>
    Private Sub reportField_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles reportField.BeforeEdit

        On Error Resume Next

        ' The field row is found by the id in grid column 9.
        Dim rowSelector() As DataRow = rsReportField.Select("id = " & Me.reportField.TextMatrix(eventArgs.Row, 9), "id")

        If rowSelector(0)("FixeDefault") Then
            JRep.collock(4) = True
        Else
            JRep.collock(4) = False
        End If

        If eventArgs.Col = 1 Then eventArgs.Cancel = True
        If JRep.collock(eventArgs.Col) = True Then eventArgs.Cancel = True
    End Sub

    ''' <summary>
    ''' A column 0 change updates the title and dynamic names, and unchecking a row (text "0")
    ''' clears its values in columns 4, 5, 13 and 14, so an old value cannot reach the next query.
    ''' </summary>
    Private Sub reportField_CellChanged(ByVal sender As Object, ByVal eventArgs As RowColEventArgs) Handles reportField.CellChanged
        Dim Col As Integer
        On Error GoTo Err_
        Col = eventArgs.Col

        Select Case Col
            Case 0
                JRep.makeRepTitle(Me.reportField, Me.reportTitle)
                JRep.updateDynamicNames(Me.reportField, Me.rsReportField)

                If Me.reportField.TextMatrix(eventArgs.Row, 0) = "0" Then
                    Me.reportField.TextMatrix(eventArgs.Row, 4) = ""
                    Me.reportField.TextMatrix(eventArgs.Row, 5) = ""
                    Me.reportField.TextMatrix(eventArgs.Row, 13) = ""
                    Me.reportField.TextMatrix(eventArgs.Row, 14) = ""
                End If
            Case Else

                If Col = eventArgs.Col Then
                End If
        End Select

        Exit Sub
Err_:
        MsgBox(Err.Description)
    End Sub

    Private Sub reportField_EnterCell(ByVal sender As Object, ByVal e As EventArgs) Handles reportField.EnterCell

    End Sub

    ''' <summary>
    ''' Grid keys: F5 runs the Crystal report, F6 opens the grid view, and F4 opens the description
    ''' lookup just like F2 on the form, but without committing the editor first.
    ''' </summary>
    Private Sub reportField_KeyDown(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles reportField.KeyDown

        If eventArgs.KeyCode = System.Windows.Forms.Keys.F5 Then
            reportButton_Click(reportButton, New System.EventArgs())
        End If

        If eventArgs.KeyCode = System.Windows.Forms.Keys.F6 Then
            viewButton_Click(viewButton, New System.EventArgs())
        End If

        If eventArgs.KeyCode = System.Windows.Forms.Keys.Insert Then

            If reportField.TextMatrix(reportField.Rows - 1, 1) <> "" Then

                If Me.bool2 Then
                End If
            End If
        End If


        If eventArgs.KeyCode = System.Windows.Forms.Keys.F4 Then
            Dim dsCol As Short
            Dim dsRow As Long
            Dim dsSrc As Short
            dsRow = Me.reportField.Row
            dsSrc = Me.reportField.ValueMatrix(dsRow, 17)
            If dsSrc > 0 Then
                dsCol = Me.reportField.Col
                dsRow = Me.reportField.Row
                Dim frmDS As New frmDescSearch
                frmDS.outcall(dsSrc)
                ' bool1 after the lookup decides whether fvpCode is written into the current cell
                ' and the row is checked.
                If bool1 Then
                    Me.reportField.TextMatrix(dsRow, dsCol) = fvpCode
                    Me.reportField.Cell(CellPropertySettings.flexcpChecked, dsRow, 0, dsRow, 0) = CellCheckedSettings.flexChecked
                    JRep.makeRowCondition(dsRow, Me.reportField, Me.rsReportField, Me.txtRecordNumber, Me.reportTitle)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the filter for views (viewClass 1) or functions (2) and hands it back through
    ''' Dsc_Srch: fvpDesc gets the filter text and fvpCond gets the report title. viewClass 3 sets
    ''' neither value here, so the older Dsc_Srch values are passed on.
    ''' </summary>
    Private Sub returnButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles returnButton.Click
        Dim SRetStr As String
        Dim Response As Short
        Dim blnFlag As Boolean

        On Error GoTo Err_
        Response = 1

        Select Case JRep.rsReport.Rows(0).Item("viewClass")

            Case 1
                SRetStr = JRep.makeViewFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, False, True, True)
                Dsc_Srch.fvpDesc = SRetStr
                Dsc_Srch.fvpCond = reportTitle.Text
            Case 2
                SRetStr = JRep.makeFunctionFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, False, True, True)
                Dsc_Srch.fvpDesc = SRetStr
                Dsc_Srch.fvpCond = reportTitle.Text
        End Select

        ' With no browse form the filter stays in Dsc_Srch and this form is disposed; otherwise
        ' the browse form receives it in BackCallQuery and is shown modally, after this form
        ' closes if UnloadAfterReturn is set.
        If Me.specialBrowseForm Is Nothing Then
            Me.Dispose()
        Else
            Dsc_Srch.BackCallQuery = Dsc_Srch.fvpDesc

            If Me.UnloadAfterReturn Then Me.Close()
            Me.specialBrowseForm.ShowDialog()
        End If

        ' A caller form gets the condition in its Text and the filter in its Tag, and is enabled
        ' and focused again.
        If Me.callerForm IsNot Nothing Then
            Dsc_Srch.strMoveFilterRet = Dsc_Srch.fvpDesc
            Dsc_Srch.FirstLastRet = True
            Dsc_Srch.condRet = Dsc_Srch.fvpCond
            Me.callerForm.Text = Dsc_Srch.fvpCond
            Me.callerForm.Tag = Dsc_Srch.fvpDesc
            Me.callerForm.Enabled = True
            Me.callerForm.Focus()
        End If

        Exit Sub
' Errors are sorted by SQLLib and reported through DevTools.QueryErrors, and the cursor is reset.
Err_:

        If Not SQLLib.CheckAdoErr(Err, Response, False) Then
            If Not SQLLib.CheckVBErr(Response) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", Response)
            End If
        End If

        If blnFlag Then
            blnFlag = False
        End If

        DevTools.QueryErrors()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens frmreportview with the query from MakeQueryStr; nothing opens when the query is empty,
    ''' for example for an unknown viewClass.
    ''' </summary>
    Private Sub viewButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles viewButton.Click
        Dim specialViewForm As String
        Dim frmreportview As frmreportview
        Dim Response As Short
        Dim blnFlag As Boolean
        Dim Qstr As String
        On Error GoTo Err_
        Response = 1
        Me.Cursor = Cursors.WaitCursor
        Qstr = ""

        Qstr = MakeQueryStr(JRep.rsReport.Rows(0).Item("viewClass"), JRep.rsReport.Rows(0).Item("viewName"))

        If Qstr <> "" Then
            specialViewForm = ""
            If Not IsDBNull(JRep.rsReport.Rows(0).Item("specialViewForm")) Then specialViewForm = JRep.rsReport.Rows(0).Item("specialViewForm")
            frmreportview = New frmreportview

            ' The header is reportName plus the title in brackets, unless the title is a single
            ' space; the last argument is 1 for stored procedures and 0 otherwise.
            frmreportview.outcall(Me.ReportIDTemp, Qstr, JRep.columnName, Me.Text, reportName & IIf(reportTitle.Text = " ", "", "(" & reportTitle.Text & ")"), Me.specialBrowseForm, Me, IIf(JRep.rsReport.Rows(0).Item("viewClass") = 3, 1, 0))
        End If

        Me.Cursor = Cursors.Default
        Exit Sub
' Each error is pushed together with a follow-up message, then reported, and the cursor is reset.
Err_:
        If Not SQLLib.CheckAdoErr(Err, Response, False) Then
            If Not SQLLib.CheckVBErr(Response) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", Response)
            End If
        End If

        If blnFlag Then
            blnFlag = False
        End If

        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", Response)

        DevTools.QueryErrors()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens frmReportviewRaw with the same query text that MakeQueryStr builds for each viewClass.
    ''' </summary>
    Private Sub viewButtonRaw_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles viewButtonRaw.Click
        Dim frmReportviewRaw As frmReportviewRaw
        Dim Response As Short
        Dim blnFlag As Boolean
        Dim Qstr As String
        On Error GoTo Err_
        Response = 1
        Me.Cursor = Cursors.WaitCursor
        Qstr = ""
        Dim strP As String
        Select Case JRep.rsReport.Rows(0).Item("viewClass")
            Case 3

                strP = ""
                Qstr = JRep.rsReport.Rows(0).Item("viewName")

                For i = 1 To Me.reportField.Rows - 1

                    If Me.reportField.Cell(CellPropertySettings.flexcpChecked, i, 0, i, 0) = CellCheckedSettings.flexChecked Then
                        strP = strP + "'" + Replace(Me.reportField.TextMatrix(i, 13), "'", "''") + "',"
                    End If
                Next i

                If strP <> "" Then strP = Microsoft.VisualBasic.Left(strP, Len(strP) - 1)
                Qstr = Qstr & " " & strP

            Case 1
                Qstr = JRep.makeViewFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, True, True, False)
            Case 2
                Qstr = JRep.makeFunctionFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, True, True, False)

        End Select
        If Qstr <> "" Then
            Dim specialViewForm As String
            specialViewForm = ""
            If Not IsDBNull(JRep.rsReport.Rows(0).Item("specialViewForm")) Then specialViewForm = JRep.rsReport.Rows(0).Item("specialViewForm")
            frmReportviewRaw = New frmReportviewRaw
            ' Takes the same arguments as frmreportview apart from the report id.
            frmReportviewRaw.outcall(Qstr, JRep.columnName, Me.Text, reportName & IIf(reportTitle.Text = " ", "", "(" & reportTitle.Text & ")"), specialBrowseForm, Me, IIf(JRep.rsReport.Rows(0).Item("viewClass") = 3, 1, 0))
        End If

        Me.Cursor = Cursors.Default
        Exit Sub
Err_:
        If Not SQLLib.CheckAdoErr(Err, Response, False) Then
            If Not SQLLib.CheckVBErr(Response) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", Response)
            End If
        End If
        If blnFlag Then
            blnFlag = False
        End If

        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", Response)

        DevTools.QueryErrors()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens frmreportviewOLAP with the same query text and arguments as the raw view.
    ''' </summary>
    Private Sub OLAPViewButton_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles OLAPViewButton.Click
        Dim specialViewForm As String
        Dim frmreportviewOLAP As frmreportviewOLAP
        Dim Response As Short
        Dim blnFlag As Boolean
        Dim Qstr As String
        On Error GoTo Err_
        Response = 1
        Me.Cursor = Cursors.WaitCursor
        Qstr = ""
        Dim strP As String
        Select Case JRep.rsReport.Rows(0).Item("viewClass")
            Case 3

                strP = ""
                Qstr = JRep.rsReport.Rows(0).Item("viewName")

                For i = 1 To Me.reportField.Rows - 1

                    If Me.reportField.Cell(CellPropertySettings.flexcpChecked, i, 0, i, 0) = CellCheckedSettings.flexChecked Then
                        strP = strP + "'" + Replace(Me.reportField.TextMatrix(i, 13), "'", "''") + "',"
                    End If
                Next i

                If strP <> "" Then strP = Microsoft.VisualBasic.Left(strP, Len(strP) - 1)
                Qstr = Qstr & " " & strP

            Case 1
                Qstr = JRep.makeViewFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, True, True, False)
            Case 2
                Qstr = JRep.makeFunctionFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, True, True, False)

        End Select
        If Qstr <> "" Then
            specialViewForm = ""
            If Not IsDBNull(JRep.rsReport.Rows(0).Item("specialViewForm")) Then specialViewForm = JRep.rsReport.Rows(0).Item("specialViewForm")
            frmreportviewOLAP = New frmreportviewOLAP
            frmreportviewOLAP.outcall(Qstr, JRep.columnName, Me.Text, reportName & IIf(reportTitle.Text = " ", "", "(" & reportTitle.Text & ")"), Me.specialBrowseForm, Me, IIf(JRep.rsReport.Rows(0).Item("viewClass") = 3, 1, 0))
        End If

        Me.Cursor = Cursors.Default
        Exit Sub
Err_:
        If Not SQLLib.CheckAdoErr(Err, Response, False) Then
            If Not SQLLib.CheckVBErr(Response) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", Response)
            End If
        End If
        If blnFlag Then
            blnFlag = False
        End If
        SQLLib.PushErr("CmdSave: Can't Complete The Operations!", Response)

        DevTools.QueryErrors()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the text that the view buttons and the dashboard run. For viewClass 3 it is the
    ''' procedure name followed by the checked rows' column 13 values as quoted literals; for 1 and
    ''' 2 it comes from JRep with flags (True, True, False); for any other value it is empty.
    ''' </summary>
    Private Function MakeQueryStr(ByVal ViewClass As Short, ByVal ViewName As String) As String
        Dim Qstr As String = ""
        Dim strP As String
        Select Case ViewClass
            Case 3

                strP = ""
                Qstr = ViewName

                ' Worked example: name "spSales" with checked values 10 and A'B gives "spSales
                ' '10','A''B'"; with no rows checked the result is "spSales " with a trailing
                ' space.
                For i = 1 To Me.reportField.Rows - 1

                    If Me.reportField.Cell(CellPropertySettings.flexcpChecked, i, 0, i, 0) = CellCheckedSettings.flexChecked Then
                        strP = strP + "'" + Replace(Me.reportField.TextMatrix(i, 13), "'", "''") + "',"
                    End If
                Next i

                If strP <> "" Then strP = Microsoft.VisualBasic.Left(strP, Len(strP) - 1)
                Qstr = Qstr & " " & strP

            Case 1
                Qstr = JRep.makeViewFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, True, True, False)
            Case 2
                Qstr = JRep.makeFunctionFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, True, True, False)

        End Select
        Return Qstr
    End Function

    ''' <summary>
    ''' Runs the report's query and opens the dashboard designer on the result. The access test is
    ''' repeated here because the button is shown regardless of it.
    ''' </summary>
    Private Sub CmdDash_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles CmdDash.Click
        Dim i As Integer
        If Not Tools.MenuAccess(CShort(MyUserCode), objConnect.SystemCode, 900) AndAlso Not objConnect.DeveloperFlag Then Exit Sub
        Dim querydt As DataTable = Nothing

        Dim strQ As String = ""

        ' The report row is read again here rather than taken from JRep.rsReport.
        Dim rs3 As DataTable = SQLLib.UseX("Z_Report", "reportId = " & ReportIDTemp)

        If rs3.Rows.Count = 0 Then
            MsgBox(" گزارش شماره " & mduRS.ReportId_ & " موجود نيست")
            Exit Sub
        End If
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        ' Views and functions use JRep's flags (False, True, True), as returnButton does; stored
        ' procedures use MakeQueryStr.
        Select Case rs3.Rows(0).Item("ViewClass")
            Case 1 ' View

                strQ = JRep.makeViewFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, False, True, True)
                querydt = SQLLib.SelectX(strQ, , , True, i + 1, 0)

                ' A negative SqlError after SelectX sends control to ErrMsg, and the designer is
                ' not opened.
                If SQLLib.SqlError < 0 Then GoTo ErrMsg
            Case 2 ' Function

                strQ = JRep.makeFunctionFilterString(Me.reportField, Me.rsReportField, Me.Check1, Me.txtRecordNumber, False, True, True)
                querydt = SQLLib.SelectX(strQ, , , True, i + 1, 0)

                If SQLLib.SqlError < 0 Then GoTo ErrMsg
            Case 3 ' Stored Procedure

                strQ = MakeQueryStr(rs3.Rows(0).Item("ViewClass"), rs3.Rows(0).Item("viewName"))

                querydt = SQLLib.SelectX(strQ, , , True, 0, 0)

                If SQLLib.SqlError < 0 Then GoTo ErrMsg
        End Select
        ' An empty result only shows a message; the designer still opens with the columns and no
        ' rows.
        If querydt.Rows.Count = 0 Then

            Me.Cursor = Cursors.Default
            MsgBox("اطلاعاتي  موجود نمي باشد")
        End If
        DevTools.DashBoardQuery = strQ
        ' Each result column whose trimmed name matches a field's FieldName takes that field's
        ' persianName as its caption; if several fields match, the last one wins.
        For Each col As DataColumn In querydt.Columns
            For Each rowInfo As DataRow In rsReportField.Rows
                If col.ColumnName.Trim() = rowInfo("FieldName").trim Then
                    col.Caption = rowInfo("persianName")
                End If
            Next
        Next
        ' The data source name, component name and table are passed through DevTools before
        ' frmDashboardDesigner is created.
        DevTools.DashBoardDataSourceComponentName = rs3.Rows(0).Item("viewName")

        DevTools.DashBoardDataSourceName = ReportIDTemp.ToString
        DevTools.DashboardDataSource = querydt
        Dim frmreportDashbord As frmDashboardDesigner = New frmDashboardDesigner()
        frmreportDashbord.Text = "طراحی داشبورد  " & ReportIDTemp.ToString & ": " & rs3.Rows(0).Item("reportName").ToString
        frmreportDashbord.WindowState = FormWindowState.Maximized
        frmreportDashbord.StartPosition = FormStartPosition.CenterScreen
        Me.Cursor = Cursors.Default

        frmreportDashbord.ShowDialog(Me)
        Exit Sub

' Reached only through the SqlError checks; errors are sorted by SQLLib using i as the response
' code, then reported.
ErrMsg:

        If Not SQLLib.CheckAdoErr(Err, i, False) Then

            If Not SQLLib.CheckVBErr(i) Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", i)
            End If

        End If
        DevTools.QueryErrors()
        Me.Cursor = Cursors.Default
    End Sub
End Class
