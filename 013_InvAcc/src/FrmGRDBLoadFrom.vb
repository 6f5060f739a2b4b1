' Lets the user look up purchased goods for a chosen target type, base number, good group and date
' range, mark the wanted rows by entering amounts, and copy them into a grid owned by the calling
' form. The caller sets the public fields and _VSF before the form loads. Load calls OutCall,
' which fills the type and group combos. Picking a type in CmbHadafTypeNo refills the base-number
' combo. CmdRet runs the stored procedure into fgList, AfterEdit ticks rows with a positive
' amount, and CmdOk copies the ticked rows into _VSF. Report display and Excel export of fgList
' are also provided.
Imports JMPUB
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Data
Friend Class frmGRDBLoadFrom
    Inherits System.Windows.Forms.Form
    Public _TypeNo As Integer                   ' Public Variables ... that the caller program should supply
    Public _TypeDesc As String
    Public _RDBaseNo As Integer
    Public _FinancYear As Integer
    Public _Description As String
    Public _ForGRDB As Boolean                   ' Public Variables ... that the Caller Program requests
    Public _FromDate As String
    Public _ToDate As String
    Public _GID As Integer
    Public _MainClassCode As Integer
    ''' <summary>
    ''' Target grid of the calling form; CmdOk_Click writes into its last row and grows it, so it
    ''' must be assigned before OK is pressed.
    ''' </summary>
    Public WithEvents _VSF As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Private UserAcR As typAccess
    Dim IsMod As Boolean
    ''' <summary>
    ''' The clFG constants are column indexes into fgList as filled by LoadData; column 1 holds the
    ''' tick and column 6 the amount.
    ''' </summary>
    Const clFGSel As Integer = 1

    Const clFgAmount As Integer = 6
    Const clFGSecoundAmount As Integer = 7
    Const clFGGoodCode As Integer = 2
    Const clFGGoodName As Integer = 3
    Const clFGCountUnit As Integer = 5
    Const clFGUnitRatio As Integer = 21
    Const clFGStock As Integer = 10
    Const clFGCenterStock As Integer = 11
    Const clFGHadaf As Integer = 9
    Const clFGPlan As Integer = 17
    Const clFGDarkhast As Integer = 18
    Const clFGFee As Integer = 20
    'constants for the grid's columns ...
    Const clBaseTypeNo As Short = 1
    Const clBaseYear As Short = 2
    Const clBaseNo As Short = 3
    Const clCompFlag As Short = 4
    Const clBaseItemRow As Short = 5
    Const clGoodCode As Short = 6
    Const clGoodName As Short = 7
    Const clBatchNo As Short = 8
    Const clStock As Short = 9
    Const clLogicalStock As Short = 10
    Const clSecondAmount As Short = 11
    Const clSecondUnit As Short = 12
    Const clUnitsRatio As Short = 13
    Const clAmount As Short = 14
    Const clCountUnit As Short = 15
    Const clcreditDate As Short = 16
    Const clstrCreditDate As Short = 17
    Const clBaseIdGRDB As Short = 18
    Const clFee As Short = 19
    Const clPrice As Short = 20
    Const clItemDesc1 As Short = 21
    Const clItemDesc2 As Short = 22
    Const clItemDesc3 As Short = 23
    Const clItemDesc4 As Short = 24
    Const clItemDesc5 As Short = 25
    Const clProdGoodCode As Short = 26
    Const clProdBatchNo As Short = 27
    Const clProdBatchYear As Short = 28
    Const clRowDesc As Short = 29
    Const clBaseID As Short = 30
    Const clID As Short = 31
    Const clBOMid As Short = 32
    Const clItemRow As Short = 33
    '------------------
    Const clBatchYear As Short = 34
    ''' <summary>
    ''' HadafTypeFill runs first, and its SelectedIndex = 0 raises SelectedValueChanged, so the
    ''' base-number combo is filled as a side effect before anything else. Both branches set the
    ''' date range from the financial year's start to the current date.
    ''' </summary>
    Private Sub OutCall()
        HadafTypeFill()
        SuppliyerFill()
        If _ForGRDB = True Then
            CmdOk.Visible = True
            TxtRdBaseNo.Text = _RDBaseNo
            txtTypeNo.Text = _TypeNo
            txtTypeDesc.Text = _TypeDesc
            cmbGoodGroup.SelectedValue = _GID
            MskFromDate.Text = NtoD(objYear.StartDate)
            MskToDate.Text = curDate
        Else
            CmdOk.Visible = False
            TxtRdBaseNo.Text = ""
            txtTypeNo.Text = ""
            txtTypeDesc.Text = ""
            fgList.DataSource = Nothing
            MskFromDate.Text = NtoD(objYear.StartDate)
            MskToDate.Text = curDate
            ' With no group selected, LoadData refuses to run until the user picks one.
            cmbGoodGroup.SelectedValue = -1

            TxtRdBaseNo.Text = _RDBaseNo
            txtTypeNo.Text = _TypeNo
            txtTypeDesc.Text = _TypeDesc
            txtGCode.Text = _GID
        End If

    End Sub


    ''' <summary>
    ''' Lists the GRDBHeader base numbers for the selected type in the caller's financial year; the
    ''' year goes into the SQL as a quoted string. Runs on each type change, including the one
    ''' raised by data binding in HadafTypeFill.
    ''' </summary>
    Private Sub HadafNoFill()
        CmbRDBaseNoH.ValueMember = "RDBaseNo"
        CmbRDBaseNoH.DisplayMember = "RDBaseNo"
        Dim _sql As String
        _sql = String.Format("SELECT GB.RDBaseNo FROM GRDBHeader GB WHERE GB.TypeNo={0} and GB.FinancYear='{1}'", CmbHadafTypeNo.SelectedValue, _FinancYear)
        Dim MyDt As DataTable = SelectX(_sql, Nothing, "", True, 0, 200, False, False, 3600)
        ' If no rows come back, CmbRDBaseNoH is cleared so no earlier base number remains.
        If MyDt.Rows.Count > 0 Then
            CmbRDBaseNoH.DataSource = MyDt
        Else
            CmbRDBaseNoH.DataSource = Nothing
            CmbRDBaseNoH.Items.Clear()
            CmbRDBaseNoH.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' A _MainClassCode of 0, which is also the value of an unset Integer, falls back to main class
    ''' 444.
    ''' </summary>
    Private Sub HadafTypeFill()
        CmbHadafTypeNo.ValueMember = "TypeNo"
        CmbHadafTypeNo.DisplayMember = "TypeDsc"

        Dim MyDt As DataTable
        Dim _sql As String
        If _MainClassCode = 0 Then
            _sql = "SELECT B.TypeNo,B.TypeDsc FROM BaseType B WHERE B.MainClasCode=444"
            MyDt = SelectX(_sql, Nothing, "", True, 0, 200, False, False, 3600)
        Else
            _sql = String.Format("SELECT B.TypeNo,B.TypeDsc FROM BaseType B WHERE B.MainClasCode={0}", _MainClassCode)
            MyDt = SelectX(_sql, Nothing, "", True, 0, 200, False, False, 3600)
        End If

        ' When nothing matches, the combo keeps whatever it was bound to before, and no selection
        ' change fires.
        If MyDt.Rows.Count > 0 Then
            CmbHadafTypeNo.DataSource = MyDt
            CmbHadafTypeNo.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Binds the good groups whose parent group id is 416. If none exist the combo stays empty, and
    ''' the SelectedIndex check in LoadData then blocks every load.
    ''' </summary>
    Private Sub SuppliyerFill()
        cmbGoodGroup.ValueMember = "GId"
        cmbGoodGroup.DisplayMember = "GName"
        Dim _sql As String
        Dim MyDT As DataTable
        _sql = "SELECT GP.GId, GP.GName  from GoodGroup GP WHERE GP.PGId=416"
        MyDT = SelectX(_sql, Nothing, "", True, 0, 200, False, False, 3600)
        If (MyDT.Rows.Count > 0) Then
            cmbGoodGroup.DataSource = MyDT
        End If

    End Sub

    ''' <summary>
    ''' Every exit path, including the error handler, restores redraw, the cursor and CmdRet,
    ''' because they are all switched off or to busy at the start.
    ''' </summary>
    Private Sub LoadData()
        On Error GoTo ErrHandl
        Me.Cursor = Cursors.WaitCursor
        fgList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        CmdRet.Enabled = False
        cond = ""
        If cmbGoodGroup.SelectedIndex = -1 Then
            Me.Cursor = Cursors.Default
            fgList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
            MsgBox("تامین کننده انتخاب گردد")
            cmbGoodGroup.Focus()
            CmdRet.Enabled = True
            Exit Sub
        End If
        ' Arguments are positional and are appended straight after the procedure name: quoted
        ' year, caller base no, caller type no, group id, from and to dates as numbers from DtoN,
        ' the base number chosen in CmbRDBaseNoH (0 when blank), then the chosen target type.
        ' Example: year 5, base 12, type 3, group 7, no base chosen, target type 9 gives "
        ' '5',12,3,7,<from>,<to>,0,9".
        cond = String.Format(" '{0}',{1},{2},{3},{4},{5},{6},{7}", _FinancYear, _RDBaseNo, _TypeNo, cmbGoodGroup.SelectedValue,
                             DtoN(MskFromDate.Text), DtoN(MskToDate.Text), IIf(CmbRDBaseNoH.Text = "", "0", Val(CmbRDBaseNoH.Text)),
                             CmbHadafTypeNo.SelectedValue)
        ' A False result is treated as "no records"; the grid is left as it is and focus moves to
        ' the base-number box.
        Dim retVal As Boolean = Tools.ReportFGOLE("dbo.S_C_GetBuyGood" & cond, fgList, "", False, False, False, -1, 1, Nothing, "")
        If retVal = False Then
            fgList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
            MsgBox("ركورد موجود نمي باشد ")
            TxtRdBaseNo.Focus()
            Me.Cursor = Cursors.Default
            CmdRet.Enabled = True
            Exit Sub
        End If
        fgList.DataSource = Nothing
        fgList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        Me.Cursor = Cursors.Default
        CmdRet.Enabled = True
        ' Rows 1 through Rows - 1 of the amount column are drawn bold and maroon, so the header
        ' row keeps its style.
        fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpFontBold, 1, clFgAmount, fgList.Rows - 1, clFgAmount) = True
        fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpForeColor, 1, clFgAmount, fgList.Rows - 1, clFgAmount) = System.Drawing.Color.Maroon

        Exit Sub
ErrHandl:
        fgList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        Me.Cursor = Cursors.Default
        CmdRet.Enabled = True
        MsgBox(Err.Description)
    End Sub

    Private Sub frmGRDBModify_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown

    End Sub

    ''' <summary>
    ''' CFP(Me) runs before any combo is filled. Access rights for code 103 are read into UserAcR
    ''' between two OutCall runs, and the second run re-queries the combos and resets every field
    ''' again.
    ''' </summary>
    Private Sub frmGRDBModify_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Call Tools.CFP(Me)
        OutCall()
        UserAcR = AccessRight(CShort(MyUserCode), objConnect.SystemCode, 103)	' In your Form_Load() procedure
        OutCall()


    End Sub

    ''' <summary>
    ''' Keys in the description box go to Tools.MoveHandle, which receives only the key code.
    ''' </summary>
    Private Sub ModDesc_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles TxtDescription.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call Tools.MoveHandle(KeyCode) ' Call the Keyboard Handler procedure 
    End Sub

    Private Sub NewAmount_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs)
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
    End Sub
    Private Sub NewStrCreditDate_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles MskToDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
    End Sub


    ''' <summary>
    ''' PrgKeyPress in numeric mode sets KeyAscii to 0 for a rejected key; the key is then marked
    ''' handled so the character never reaches the box.
    ''' </summary>
    Private Sub RDNo_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles TxtRdBaseNo.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Tools.PrgKeyPress(KeyAscii, KeyMode.Num)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Finds the reports tied to _TypeNo. With no match it shows a message. With several, frmCHAP
    ''' lets the user choose and leaves the choice in the shared ReportId_. With exactly one, its
    ''' ModReportID is used directly. Every route that shows a report filters by the base number,
    ''' the financial-year box and _TypeNo.
    ''' </summary>
    Private Sub cmdExport_Click()
        On Error GoTo ErrHandl
        If TxtRdBaseNo.Text = "" Then Exit Sub
        Dim rsCHAP As DataTable
        Dim sqlChap As String = " Select BP.TypeNo , 0 as Selected , BP.Row , BP.ModReportId , BP.ChapDesc ,BP.AddShowFlag , BP.RedShowFlag" &
            " , Z.ReportName , Z.FileName , Z.Path , Z.ViewName , Z.ViewAlias " &
            " From BaseTypeChap BP Right Outer  Join Z_Report Z On BP.ModReportId = Z.ReportId" &
            " Where BP.TypeNo = " & Trim(_TypeNo)
        rsCHAP = SelectX(sqlChap, Nothing, "", True, 0, 200, False, False, 3600)
        If rsCHAP.Rows.Count = 0 Then
            MsgBox("گزارشي براي اين نوع اصلاح مبنا موجود نيست")
            Exit Sub
        ElseIf rsCHAP.Rows.Count > 1 Then
            ' ReportId_ is set to -1 first, so a stale id from an earlier call is not taken as a
            ' choice. After frmCHAP returns, -1 means no choice was made and 0 means no report.
            ReportId_ = -1
            Dim Fch As New frmCHAP
            Fch.outcall(sqlChap, rsCHAP.Rows(0).Item("typeNo"))
            If ReportId_ = -1 Then
                Exit Sub
            End If
            If ReportId_ = 0 Then
                MsgBox("گزارشي براي اين نوع اصلاح مبنا موجود نيست")
                Exit Sub
            End If
            ShowReport(" RDBaseNo = " & TxtRdBaseNo.Text & " AND FinancYear = " & txtFinancYear.Text &
                   " AND TypeNo=" & _TypeNo & " ORDER BY [ID] ")

        Else
            ReportId_ = rsCHAP.Rows(0).Item("ModReportID")
            ShowReport(" RDBaseNo = " & TxtRdBaseNo.Text & " AND FinancYear = " & txtFinancYear.Text &
                   " AND TypeNo=" & _TypeNo & " ORDER BY [ID] ")
        End If
        rsCHAP = Nothing
        Exit Sub
ErrHandl:
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Builds the report file path from RepPath with its last two characters cut off, then the
    ''' report's Path and FileName. Example: RepPath "C:\Rep\ab" gives "C:\Rep\" &amp; Path &amp;
    ''' FileName. It then queries the report's view with the given filter, and setting Action to 1
    ''' runs it. If no Z_Report row exists, nothing is shown and only the cursor is reset.
    ''' </summary>
    Sub ShowReport(ByRef WhereClause_ As String)
        On Error GoTo ErrHandl

        Dim rsView As DataTable
        Dim IntReturn As Short
        IntReturn = 1
        Me.Cursor = Cursors.WaitCursor
        rsView = SelectX("Select * from Z_Report Where ReportId = " & ReportId_, Nothing, "", True, 0, 200, False, False, 3600)
        If rsView.Rows.Count > 0 Then
            ' Both Path and FileName must be non-null; a missing one stops with a message naming
            ' ReportId_.
            If IsDBNull(rsView.Rows(0).Item("Path")) Or IsDBNull(rsView.Rows(0).Item("FileName")) Then
                MsgBox("مشخصات گزارش شماره:" & ReportId_ & "به درستي تكميل نشده است ")
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                frmMain.Report1.ReportFileName = VB.Left(Trim(objConnect.RepPath), Len(Trim(objConnect.RepPath)) - 2) & Trim(rsView.Rows(0).Item("Path")) & Trim(rsView.Rows(0).Item("FileName"))
                frmMain.Report1.Connect = objConnect.RepCon
            End If
            frmMain.Report1.SQLQuery = " SELECT * FROM " & Trim(rsView.Rows(0).Item("viewName")) & " WHERE " & Trim(WhereClause_)
            frmMain.Report1.Action = 1
        End If
        rsView.Dispose()
        Me.Cursor = Cursors.Default
        Exit Sub
' Errors are checked first as ADO errors and then as VB errors; anything left is pushed with a
' generic label. QueryErrors displays the queue only when CheckAdoErr did not claim the error.
ErrHandl:
        Me.Cursor = Cursors.Default
        If Not CheckAdoErr(Err, IntReturn, False) Then
            If Not CheckVBErr(IntReturn) Then
                PushErr("CmdSave: Unknown Error! ", IntReturn)
            End If
            QueryErrors(False)
        End If

    End Sub

    ''' <summary>
    ''' Exports fgList to an .xlsx chosen by the user; cancelling the dialog writes nothing. Any
    ''' failure goes through the same error chain as ShowReport, but here QueryErrors always runs.
    ''' </summary>
    Private Sub ExpExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpExcel.Click

        On Error GoTo ErrHandl

        Dim IntReturn As Integer
        Dim dlgfile As New SaveFileDialog()
        Dim filename As String = ""

        On Error GoTo ErrHandl
        dlgfile.Filter = "Excel files (*.xlsx)|*.xlsx"
        dlgfile.Title = "ذخیره فایل اکسل"
        dlgfile.DefaultExt = "xlsx"
        dlgfile.OverwritePrompt = True
        dlgfile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        dlgfile.RestoreDirectory = True
        If dlgfile.ShowDialog() = DialogResult.OK Then
            filename = dlgfile.FileName
            ' Only visible rows and columns are written, with the fixed header cells included.
            fgList.SaveExcel(filename, C1.Win.C1FlexGrid.FileFlags.VisibleOnly + C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
        End If
        dlgfile.Dispose()
        '--------------------------------
        Exit Sub

ErrHandl:
        If Not CheckAdoErr(Err, IntReturn, False) Then
            If Not CheckVBErr(IntReturn) Then
                PushErr("CmdSave: Unknown Error! ", IntReturn)
            End If
        End If
        QueryErrors(False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRet.Click
        LoadData()
    End Sub

    ''' <summary>
    ''' Each type change reloads the base numbers, so a base number from the previous type does not
    ''' stay in the list.
    ''' </summary>
    Private Sub CmbHadafTypeNo_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbHadafTypeNo.SelectedValueChanged
        Call HadafNoFill()
    End Sub


    ''' <summary>
    ''' Keeps txtGCode showing the id of the selected group.
    ''' </summary>
    Private Sub cmbGoodGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbGoodGroup.SelectedIndexChanged

        txtGCode.Text = cmbGoodGroup.SelectedValue
    End Sub
    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        ' Column 6 is the amount. Any positive value ticks the row in column 1 and shades it
        ' Bisque. Example: entering 5 ticks the row; changing it to 0 unticks it.
        If fgList.ValueMatrix(e.Row, 6) > 0 Then
            fgList(e.Row, 1) = True
            fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, 1, e.Row, fgList.Cols - 1) = System.Drawing.Color.Bisque

        Else
            ' A zero or negative amount unticks the row. The whole row is reset to white.
            fgList(e.Row, 1) = False
            fgList.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, e.Row, 1, e.Row, fgList.Cols - 1) = System.Drawing.Color.White
        End If
    End Sub


    ''' <summary>
    ''' The first copied row goes into the caller grid's existing last row, and a new row is added
    ''' only after it is filled. Closing the form is left to the user.
    ''' </summary>
    Private Sub CmdOk_Click(sender As Object, e As EventArgs) Handles CmdOk.Click
        ' Rows are appended from the caller grid's last row down. Each copied row adds
        ' one row to _VSF, so the next pick lands below it.
        Dim curRow = _VSF.Rows - 1
        For iRowCnt = 1 To fgList.Rows - 1
            ' A row is copied only when it is ticked and its amount text is non-blank and
            ' positive, so a row ticked by hand with a blank amount is skipped.
            If fgList(iRowCnt, 1) And fgList.TextMatrix(iRowCnt, 6) <> "" And fgList.ValueMatrix(iRowCnt, 6) > 0 Then   ' is there any valid good 
                ' fgList columns map onto the caller grid: code to 6, name to 7, stock to 9,
                ' center stock to 10, second amount to 11, unit ratio to 13, amount to 14 and
                ' count unit to 15. Columns 9, 17 and 18 of fgList go to 22, 23 and 24.
                _VSF.TextMatrix(curRow, 6) = fgList(iRowCnt, clFGGoodCode)
                _VSF.TextMatrix(curRow, 7) = fgList(iRowCnt, clFGGoodName)
                _VSF.TextMatrix(curRow, 9) = fgList(iRowCnt, clFGStock)
                _VSF.TextMatrix(curRow, 10) = fgList(iRowCnt, clFGCenterStock)
                _VSF.TextMatrix(curRow, 11) = fgList(iRowCnt, clFGSecoundAmount)
                _VSF.TextMatrix(curRow, 14) = fgList(iRowCnt, clFgAmount)
                _VSF.TextMatrix(curRow, 13) = fgList(iRowCnt, clFGUnitRatio)
                _VSF.TextMatrix(curRow, 15) = fgList(iRowCnt, clFGCountUnit)

                _VSF.TextMatrix(curRow, 22) = fgList(iRowCnt, clFGHadaf)
                _VSF.TextMatrix(curRow, 23) = fgList(iRowCnt, clFGPlan)
                _VSF.TextMatrix(curRow, 24) = fgList(iRowCnt, clFGDarkhast)
                ' The unit fee goes to column 19. clFGFee (20) is then used as a column of _VSF
                ' and receives fee times amount, for example 1500 × 4 = 6000.
                _VSF.TextMatrix(curRow, 19) = fgList(iRowCnt, clFGFee)
                _VSF.TextMatrix(curRow, clFGFee) = fgList.ValueMatrix(iRowCnt, clFGFee) * fgList.ValueMatrix(iRowCnt, clFgAmount)
                ' Unticking the source row means a second press of OK will not copy it again,
                ' while its amount stays visible.
                fgList(iRowCnt, 1) = False
                _VSF.Rows = _VSF.Rows + 1
                curRow = curRow + 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes the form without copying; rows already copied into _VSF remain there.
    ''' </summary>
    Private Sub TlbExit_Click(sender As Object, e As EventArgs) Handles TlbExit.Click
        Me.Close()
    End Sub
End Class
