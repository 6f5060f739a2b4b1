' Issues invoices in bulk from approved customer requests and prints the invoices that were
' issued. The load button fills the request grid through a nested search dialog, and picking a
' request row loads its goods into a second, read-only grid. The calculate loop calls a stored
' procedure for each unprocessed row and records each row's outcome as a colour in both the row's
' back colour and its RowData. Pausing saves the resume row in CalculateI, and refresh clears the
' colours so rows can be run again. Export looks up the invoice behind each green row and picks
' the report to show for it.
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid.Classic
Imports JMPUB
Imports JMPUB.Pub1

Friend Class frmFactAuto
    Inherits DevExpress.XtraEditors.XtraForm

    Private UserAcR As typAccess
    Public CallType As Byte
    'Constants for flxGRDB Cols Order
    Private Const clRowID As Short = 0
    Private Const clRDBaseNo As Short = 1
    Private Const clStrDate As Short = 2
    Private Const clDetailCode1 As Short = 3
    Private Const clDetailAccDesc As Short = 4
    Private Const clMargin As Short = 5
    Private Const clAward As Short = 6
    Private Const clInDelayFact As Short = 7
    Private Const clDescription As Short = 8
    Private Const clFNo As Short = 9
    Private Const clPrice As Short = 10
    Private Const clRNo As Short = 11
    Private Const clJNo As Short = 12
    ''' <summary>
    ''' Hidden key of a request row; it is the value sent to the stored procedure and used in every
    ''' lookup for that row.
    ''' </summary>
    Private Const clidGRDB As Short = 13

    ''' <summary>
    ''' Edit lock for each flxGRDB column, read by flxGRDB_StartEdit; the bounds 0 to 13 match the
    ''' 14 column constants above.
    ''' </summary>
    Dim collock(13) As Boolean
    'Constants for flxGoods Columns Order
    Private Const clGoodCode As Short = 1
    Private Const clGoodName As Short = 2
    Private Const clAmount As Short = 3
    Private Const clItemDesc1 As Short = 4
    Private Const clItemDesc2 As Short = 5
    Private Const clItemDesc5 As Short = 6
    Private Const clRowDesc As Short = 7
    ''' <summary>
    ''' Row status colours, kept in RowData as well as the back colour. Green means issued, pink
    ''' means failed, lime means in progress, and white or Nothing means not yet processed.
    ''' </summary>
    Private clrFullOK As System.Drawing.Color = System.Drawing.Color.PaleGreen
    Private clrHalfOK As System.Drawing.Color = System.Drawing.Color.Pink
    Private clrWarning As System.Drawing.Color = System.Drawing.Color.Yellow
    Private clrReset As System.Drawing.Color = System.Drawing.Color.White
    Private clrRunTime As System.Drawing.Color = System.Drawing.Color.LimeGreen
    ''' <summary>
    ''' Set by cmdPause and polled by the calculate loop on each iteration.
    ''' </summary>
    Private PauseCalculate As Boolean
    Private StandardI As Integer
    ''' <summary>
    ''' Row where the next calculation run starts; it is set to 1 after a load and to the stopped
    ''' row when a run is paused.
    ''' </summary>
    Private CalculateI As Integer


    Private Sub cmbInvCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbInvCode.KeyDown

    End Sub

    Private Sub cmbInvCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbInvCode.KeyPress
        ' PrgKeyPress may rewrite the key code or set it to zero; a zero marks the key as handled
        ' so it is dropped.
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.numeric_)
        e.KeyChar = ChrW(KeyAscii) : e.Handled = (KeyAscii = 0)
    End Sub


    ''' <summary>
    ''' Issues one invoice per unprocessed request row, from CalculateI to the last row, and colours
    ''' each row with its outcome.
    ''' </summary>
    Private Sub cmdCalculate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalculate.Click
        Dim flagStandardError As Boolean
        Dim ErrCode As Short
        Dim strSQL As String
        Dim I As Integer
        Dim ErrDesc As String = ""

        On Error GoTo Err_Handler
        ' A financial year is required before anything runs.
        If Trim(txtFinancYear.Text) = "" Then
            MsgBox(" سال مالي را وارد نماييد") : If txtFinancYear.Enabled Then txtFinancYear.Focus()
            Exit Sub
        End If

        ' During a run the pause button takes the place of the calculate button, and reloading is
        ' blocked so the grid cannot change under the loop.
        PauseCalculate = False
        cmdCalculate.Visible = False
        cmdPause.Visible = True
        cmdLoadData.Enabled = False

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ErrCode = 1
        With flxGRDB
            flxGoodDays.Enabled = False
            .Enabled = False
            prgCalculate.Minimum = 0
            ' The range matches the loop bounds, so the bar fills once the last row is reached.
            prgCalculate.Maximum = flxGRDB.Rows - 1
            prgCalculate.Visible = True
            strSQL = ""
            For I = CalculateI To flxGRDB.Rows - 1
                If PauseCalculate Then
                    CalculateI = I
                    Exit For
                End If
                ' Without DoEvents the pause click could not be handled until the loop ended.
                Application.DoEvents()
                prgCalculate.Value = I
                ' Rows that are already green or pink are skipped, so running again never reissues
                ' them. Only rows reset by CmdRefresh or never touched are processed.
                If .RowData(I) Is Nothing Or (CType(.RowData(I), Color) = clrReset) Then
                    .Cell(CellPropertySettings.flexcpBackColor, I, 0, I, .Cols - 1) = clrRunTime
                    .RowData(I) = clrRunTime
                    If Not .RowIsVisible(I) Then .TopRow = I
                    ' If a pause arrives at this point, the row goes back to the unprocessed state
                    ' and becomes the resume point.
                    If PauseCalculate Then .Cell(CellPropertySettings.flexcpBackColor, I, 0, I, .Cols - 1) = clrReset : .RowData(I) = Nothing : CalculateI = I : Exit For
                    ' The arguments, in order, are the row id (column 13), system code, user,
                    ' column 7 text, today's date, the margin (column 5), 1 or 0 depending on
                    ' whether the award cell holds the marker text, and the numeric columns 9, 11
                    ' and 12.
                    strSQL = " I_spDRFactInsert " & SqlText(flxGRDB.TextMatrix(I, 13)) & "," & CStr(objConnect.SystemCode) & "," & MyUserCode & "," & SqlText(Trim(flxGRDB.TextMatrix(I, 7))) & "," _
                             & CURDATEN.ToString & "," & Trim(CStr(flxGRDB.ValueMatrix(I, 5))) & "," & IIf(flxGRDB.TextMatrix(I, 6) = "دارد", 1, 0) & "," & flxGRDB.ValueMatrix(I, 9) & "," & flxGRDB.ValueMatrix(I, 11) & "," & flxGRDB.ValueMatrix(I, 12)
                    ' A return below -1 counts as failure: the row turns pink and the text in
                    ' ErrDesc goes into its description. A return of -1 or higher turns the row
                    ' green.
                    If SQLLib.ExecuteXWithMsg(strSQL, False, 200, False, True, ErrCode + 1, Nothing, ErrDesc) < -1 Then
                        .Cell(CellPropertySettings.flexcpBackColor, I, 0, I, .Cols - 1) = clrHalfOK
                        .RowData(I) = clrHalfOK
                        .TextMatrix(I, clDescription) = ErrDesc
                    Else
                        .Cell(CellPropertySettings.flexcpBackColor, I, 0, I, .Cols - 1) = clrFullOK
                        .RowData(I) = clrFullOK

                    End If
                End If
            Next
            .Enabled = True
        End With
        flxGoodDays.Enabled = True
        cmdLoadData.Enabled = True
        cmdCalculate.Visible = True
        cmdPause.Visible = False
        ' After a pause the progress bar stays visible and a different message is shown.
        If Not PauseCalculate Then
            prgCalculate.Visible = False
            MsgBox(" صدور فاکتور انجام شد ")
        End If
        If PauseCalculate Then
            MsgBox("صدور فاکتور متوقف شد")
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default

        Exit Sub
' The error is classified as an ADO error first, then as a VB error, and pushed as a generic error
' only if neither applies. The queued errors are then shown.
Err_Handler:
        If SQLLib.CheckAdoErr(Err, ErrCode) = False Then
            If SQLLib.CheckVBErr(ErrCode) = False Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", ErrCode)
            End If
        End If
        If flagStandardError Then
            flagStandardError = False
        End If
        DevTools.QueryErrors()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub


    End Sub


    Private Sub cmdexit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close() ' خروج
    End Sub


    ''' <summary>
    ''' Empties the request grid down to its header, then lets the search dialog fill it with
    ''' approved requests (base type 1801), limited to the inventory in txtInvcode when that box is
    ''' filled.
    ''' </summary>
    Private Sub cmdLoadData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoadData.Click
        Dim ErrCode As Short
        On Error GoTo Err_Handler
        ErrCode = 1

        flxGRDB.Rows = 1
        NestedBaseSearchCustom(enuSRCH_Type.AutoSrchVchr, 1801, "تایید درخواست مشتری", Nothing, flxGRDB, -1, -1, txtInvcode, True, 1, False, True, True)

        ' A new list always starts calculating from the first data row.
        CalculateI = 1
        StandardI = 1

        Exit Sub
Err_Handler:
        If SQLLib.CheckAdoErr(Err, ErrCode) = False Then
            If SQLLib.CheckVBErr(ErrCode) = False Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", ErrCode)
            End If
        End If
        DevTools.QueryErrors()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub


    End Sub

    ''' <summary>
    ''' Only raises the flag; the running loop stops at its next check and restores the buttons
    ''' itself.
    ''' </summary>
    Private Sub cmdPause_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPause.Click
        PauseCalculate = True
        cmdLoadData.Enabled = True
    End Sub

    Private Sub flxGoodDays_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGoodDays.BeforeEdit
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Reloads the goods grid when the selected row changes. With only one data row (Rows = 2) it
    ''' reloads even when the row is unchanged, and an empty grid is ignored.
    ''' </summary>
    Private Sub flxGoods_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxGRDB.AfterRowColChange
        If flxGRDB.Rows <> 1 Then
            If (e.OldRange.r1 <> e.NewRange.r1) Or flxGRDB.Rows = 2 Then
                FillGoodRDBase(e.NewRange.r1)
            End If

        End If
    End Sub

    Private Sub flxGoods_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGRDB.BeforeEdit

    End Sub

    Private Sub flxGoods_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxGRDB.Click
        With flxGRDB
        End With

    End Sub


    ''' <summary>
    ''' Binds the inventory combo to a copy of the branch table, shows the current financial year
    ''' and sets the per-column edit locks.
    ''' </summary>
    Private Sub frmFactAuto_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim YearClosedOK As Boolean
        YearClosedOK = False

        UserAcR = UserAccess.AccessRight(0, 0, 2)

        Dim OBdt As DataTable
        OBdt = New DataTable
        OBdt = ABranch.Copy
        Me.cmbInvCode.DataSource = OBdt
        Me.txtFinancYear.Text = objYear.Financyear

        With flxGRDB
            .ColHidden(clidGRDB) = True
        End With
        'Defining Controls accessability in Grid
        Dim I As Integer
        ' Every column is unlocked first, then the fixed columns are locked. The description
        ' column is never locked.
        For I = 0 To flxGRDB.Cols - 1
            collock(I) = False
        Next

        collock(clRowID) = True
        collock(clRDBaseNo) = True
        collock(clStrDate) = True
        collock(clDetailCode1) = True
        collock(clDetailAccDesc) = True
        collock(clMargin) = True
        collock(clPrice) = True
        ' Only developers may edit the delay, award and the three number columns that feed the
        ' stored procedure call.
        If Not objConnect.DeveloperFlag Then
            collock(clInDelayFact) = True
            collock(clFNo) = True
            collock(clRNo) = True
            collock(clJNo) = True
            collock(clAward) = True
        End If

    End Sub

    Private Sub frmFactAuto_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub


    ''' <summary>
    ''' This box and cmbInvCode update each other through their change handlers, so either one can
    ''' be used to pick an inventory.
    ''' </summary>
    Private Sub txtInvcode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInvcode.TextChanged
        Me.cmbInvCode.SelectedValue = Trim(Me.txtInvcode.Text)

    End Sub

    ''' <summary>
    ''' Shows the goods of the given request row in flxGoodDays. A row without an id leaves the
    ''' goods grid unchanged.
    ''' </summary>
    Public Sub FillGoodRDBase(ByRef Row_ As Integer)

        Dim ErrCode As Short
        On Error GoTo Err_Handler
        ErrCode = 1

        If Trim(flxGRDB.TextMatrix(Row_, clidGRDB)) = "" Then
            Exit Sub
        End If
        With flxGRDB
            ' Cut back to the header row so the new result does not add to the rows of the
            ' previous request.
            flxGoodDays.Rows = 1
            Dim SQL As String
            SQL = " Select GoodCode , GoodName , Amount , ItemDesc1 , ItemDesc2 , ItemDesc5 , RowDesc  "
            SQL &= " From    GoodRDBaseV GB  Where  idGRDB =" & SqlText(.TextMatrix(Row_, clidGRDB))
            ' If the fill fails, control jumps to L1, which shows the queued errors without
            ' pushing another generic one.
            If Not Tools.ReportFGOLE(SQL, flxGoodDays, "", False, False, False, 0, ErrCode + 1, Nothing, "ItemRow") Then
                GoTo L1
            End If
        End With
        Exit Sub
Err_Handler:
        If SQLLib.CheckAdoErr(Err, ErrCode) = False Then
            If SQLLib.CheckVBErr(ErrCode) = False Then
                SQLLib.PushErr("CmdSave: Unknown Error! ", ErrCode)
            End If
        End If

' Shared by the failed-fill path and the error handler.
L1:
        DevTools.QueryErrors()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub


    End Sub


    Private Sub txtInvcode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInvcode.KeyPress
        Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.numeric_)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtGoodCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = CShort(AscW(eventArgs.KeyChar))
        ' Same filter as the other key handlers, but in good-code mode.
        Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.GoodCode)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Builds the session temp table #GoodList, keyed on GoodCode and RDDate, after an existence
    ''' check and drop. All errors are ignored under Resume Next.
    ''' </summary>
    Sub CreateTempTable()
        Dim ErrCode As Short
        On Error Resume Next
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ErrCode = 1
        Dim strSQL As String
        strSQL = " If exists (select * from dbo.sysobjects where id = object_id(N'[#GoodList]') and OBJECTPROPERTY(id, N'IsUserTable') = 1) "
        strSQL &= " Drop Table [#GoodList] "
        strSQL &= " CREATE TABLE #GoodList ( [GoodCode] [varchar] (20) NOT NULL ,"
        strSQL &= "[RDDate] [int] NOT NULL ,"
        strSQL &= "[ErrDesc] [char] (250) NULL , [PricingType] [Int] Null, [strPricingType] [char] (100) Null  )  "
        strSQL &= " ALTER TABLE #GoodList ADD CONSTRAINT " & "  PK_#GoodList PRIMARY KEY CLUSTERED ( GoodCode, RDDate ) ON [PRIMARY]"
        If SQLLib.ExecuteX(strSQL, False, 200, False, True, ErrCode + 1, Nothing) < 0 Then
            Resume Next
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Counterpart of CreateTempTable; errors, such as the table not existing, are ignored.
    ''' </summary>
    Sub DropTempTable()
        Dim ErrCode As Short
        On Error Resume Next

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ErrCode = 1
        Dim strSQL As String
        strSQL = "Drop TABLE #GoodList "
        If SQLLib.ExecuteX(strSQL, False, 200, False, True, ErrCode + 1, Nothing) < 0 Then
            Resume Next
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Returns True and writes a shortage note into the description when any stock-tracked good in
    ''' the request has less stock to date than it needs. Otherwise it returns the default False.
    ''' </summary>
    Function IsStandardPricing(ByRef Row_ As Integer) As Boolean
        Dim strSQL As String
        Dim J As Integer
        Dim rsPricing As DataTable
        Dim StockDesc As String = "موجودی کالای"
        With flxGRDB

            ' With an award, the amount needed includes the award share: for Amount 10, gaward 1
            ' and gcount 5 it is 10 + 10*1/5 = 12, so a stock of 11 is listed as short.
            If Trim(flxGRDB.TextMatrix(Row_, clAward)) = "دارد" Then
                strSQL = "Select  distinct    GB.goodcode  "
                strSQL &= " FROM  dbo.I_ToDateStock('" & objYear.Financyear & "'," & CURDATEN.ToString & ") S " _
                          & " INNER JOIN   dbo.GoodRDBaseV GB" _
                          & vbTab & "ON " & vbTab & "S.InvCode = GB.InvCode "
                strSQL &= "AND  " & vbTab & "S.GoodCode = GB.GoodCode  "
                strSQL &= "AND    S.FinancYear = GB.FinancYear "
                strSQL &= "inner join inventory on GB.invcode = Inventory.invcode "
                strSQL &= "Left Outer join dbo.GetLastGAward(" & CURDATEN.ToString & ")GA on GA.GoodCode = GB.GoodCode And GA.InvCode = inventory.InvCode "
                strSQL &= "where (GB.idGRDB =" & SqlText(.TextMatrix(Row_, clidGRDB)) & ")  and (Inventory.Stockflag = 1) and (S.Stock - (GB.Amount + (GB.Amount * isnull(GA.gaward,0)) / isnull(GA.gcount,0)) < 0) "
            Else
                strSQL = "Select  distinct    GB.goodcode  "
                strSQL &= " FROM  dbo.I_ToDateStock('" & objYear.Financyear & "'," & CURDATEN.ToString & ") S " _
                          & " INNER JOIN   dbo.GoodRDBaseV GB" _
                          & vbTab & "ON " & vbTab & "S.InvCode = GB.InvCode "
                strSQL &= "AND  " & vbTab & "S.GoodCode = GB.GoodCode  "
                strSQL &= "AND    S.FinancYear = GB.FinancYear "
                strSQL &= "inner join inventory on GB.invcode = Inventory.invcode "
                strSQL &= "where GB.idGRDB =" & SqlText(.TextMatrix(Row_, clidGRDB)) _
                          & "  and Inventory.Stockflag = 1 and S.Stock - GB.amount < 0 "
            End If
            rsPricing = SQLLib.SelectX(strSQL)
            If rsPricing.Rows.Count > 0 Then
                For J = 0 To rsPricing.Rows.Count - 1
                    ' The codes of the short goods are appended directly after the fixed prefix.
                    StockDesc &= rsPricing.Rows(J).Item("goodcode")
                Next
                IsStandardPricing = True
                .TextMatrix(Row_, clDescription) = StockDesc & "کمتر از درخواست"
            End If
        End With
        Exit Function

    End Function



    Private Sub cmbInvCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInvCode.TextChanged
        Me.txtInvcode.Text = Me.cmbInvCode.SelectedValue
    End Sub

    Private Sub cmbTypeNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.numeric_)
        Exit Sub
    End Sub


    Private Sub txtTypeNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = CShort(AscW(e.KeyChar))
        Tools.PrgKeyPress(KeyAscii, mduRS.KeyMode.numeric_)
        e.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets up and shows the modal nested search dialog, then copies its results from the shared
    ''' Dsc_Srch fields back into the passed controls.
    ''' </summary>
    Private Sub NestedBaseSearchCustom(ByRef pSrch_Type As enuSRCH_Type, ByRef pBaseType As Short, ByRef pBaseDesc As String, Optional ByRef pOutYear As System.Windows.Forms.TextBox = Nothing, Optional ByRef pOutList As Object = Nothing, Optional ByRef pDetailCode1 As Integer = -1, Optional ByRef pDetailCode2 As Integer = -1, Optional ByVal pInvCode As System.Windows.Forms.TextBox = Nothing, Optional ByRef pGoodCodeLock As Boolean = False, Optional ByRef pParent As Short = 1, Optional ByRef pLockPassedDetails As Boolean = False, Optional ByRef pAllowDifferentDet1 As Boolean = True, Optional ByRef pAllowDifferentDet2 As Boolean = True)

        ' Reset so that an inventory code left over from an earlier search is not taken as this
        ' search's result.
        Dsc_Srch.fvpInvCode = 0 ' This statement is very very important.

        Dim SearchForm As New frmCustomBaseSearchNested
        With SearchForm
            .allowDifferentDet1 = pAllowDifferentDet1
            .allowDifferentDet2 = pAllowDifferentDet2
            .Srch_Type = pSrch_Type
            .BaseType = pBaseType
            .ParentForm_Renamed = pParent
            .Text = "جستجو روي " & pBaseDesc
            ' A filled inventory box fixes the dialog's inventory and locks it. CInt needs numeric
            ' text, which the numeric key filter on txtInvcode supplies.
            If Not pInvCode Is Nothing Then
                .dcmInvCode.DataSource = SQLLib.UseX("Inventory")
                If pInvCode.Text <> "" Then
                    .dcmInvCode.SelectedValue = CInt(pInvCode.Text)
                    .dcmInvCode.Enabled = False
                    .chkInvCode.CheckState = CheckState.Checked
                    .chkInvCode.Enabled = False
                End If
            End If 'Not pInvCode Is Nothing Then
            ' The dialog receives the target grid and fills it directly.
            .OutList = pOutList
            ' Passed detail codes are prefilled, and locked only when locking was requested and
            ' the code is not zero.
            If pDetailCode1 > -1 Then
                .DetailCode1.Text = CStr(pDetailCode1) : If pLockPassedDetails And pDetailCode1 <> 0 Then .DetailCode1.ReadOnly = True
            End If
            If pDetailCode2 > -1 Then
                .DetailCode2.Text = CStr(pDetailCode2)
                If pLockPassedDetails And pDetailCode2 <> 0 Then .DetailCode2.ReadOnly = True
            End If
            If Not pGoodCodeLock Then
                .Command1(1).Visible = True
                .Command1(0).Visible = False
            Else
                .Command1(1).Visible = False
                .Command1(0).Visible = True
            End If
            CType(SearchForm, Form).ShowDialog()
        End With

        ' A selected base number writes the year and number back to the outputs. In both branches
        ' a nonzero inventory code is copied back to pInvCode.
        If Dsc_Srch.fvpBaseNo <> 0 Then

            pOutYear.Text = Dsc_Srch.fvpBaseYear

            pOutList.Text = Dsc_Srch.fvpBaseNo

            If Dsc_Srch.fvpInvCode Then pInvCode.Text = CStr(Dsc_Srch.fvpInvCode)
        Else
            If Dsc_Srch.fvpInvCode Then pInvCode.Text = CStr(Dsc_Srch.fvpInvCode)
        End If


        Exit Sub
    End Sub


    Private Sub flxGRDB_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGRDB.StartEdit
        ' Editing is cancelled for any column whose collock entry was set at load.
        If collock(flxGRDB.Col) Then e.Cancel = True

    End Sub

    ''' <summary>
    ''' Prints the invoice of every row that calculation marked green, in grid order.
    ''' </summary>
    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        Dim RRow As Int16
        Dim DT As DataTable
        On Error GoTo Err_
        For RRow = 1 To Me.flxGRDB.Rows - 1
            ' Only column 1's colour is tested; calculation paints the whole row, so that is
            ' enough.
            If CType(flxGRDB.Cell(CellPropertySettings.flexcpBackColor, RRow, 1, RRow, 1), Color) = clrFullOK Then
                ' The hidden id (column 13) finds the issued invoice. If no Fact_ref row exists,
                ' Rows(0) raises an error and the handler shows its message, ending the loop.
                DT = SQLLib.SelectX("Select  TypeNo, FinancYear, FactNo from Fact_ref where idGRDB =" & SqlText(CStr(Me.flxGRDB(RRow, 13))))
                FactChap(DT.Rows(0).Item("FactNo"), DT.Rows(0).Item("TypeNo"), DT.Rows(0).Item("FinancYear"))
                Me.Cursor = Cursors.Default
            End If
        Next
        Exit Sub
Err_:
        MsgBox(Err.Description)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Picks the report for an invoice type and shows it for one invoice. No mapping gives a
    ''' message, one mapping is used directly, and several let the user choose.
    ''' </summary>
    Private Sub FactChap(Factno As Integer, Typeno As Integer, Financyear As String)
        Dim RelationsTable As DataTable
        On Error GoTo Err_
        RelationsTable = SQLLib.SelectX(" Select  BP.factTypeNo as TypeNo , 0 as Selected  , BP.ReportId , BP.ChapDesc , Z.ReportName , Z.FileName , Z.Path , Z.ViewName , Z.ViewAlias  From FactTypeChap BP Left Outer  Join Z_Report Z On BP.ReportId = Z.ReportId Where BP.factTypeNo = " & Typeno)
        With RelationsTable
            If .Rows.Count = 0 Then
                MsgBox("گزارشي براي اين نوع فاکتور موجود نيست")
                Exit Sub
            ElseIf .Rows.Count > 1 Then
                ' Preset to -1 so that a value left unchanged after the chooser closes means the
                ' user cancelled. A chosen value of 0 means no report exists.
                mduRS.ReportId_ = -1
                Dim FAC As New frmCHAPFact
                FAC.outcall(12)
                If mduRS.ReportId_ = -1 Then  'به معني اين است که کار بوسيله کاربر کنسل شده است
                    Exit Sub
                ElseIf mduRS.ReportId_ = 0 Then
                    MsgBox("گزارشي براي اين نوع فاکتور موجود نيست")
                    Exit Sub
                Else
                    Dim sWhereClause As String
                    sWhereClause = " FactNo = " & Factno & " AND FinancYear = '" & Financyear & "' And TypeNo = " & Typeno
                    ShowReport(sWhereClause, Factno, Typeno)

                End If

            Else
                mduRS.ReportId_ = .Rows(0).Item("ReportID")
                Dim sWhereClause As String
                sWhereClause = " FactNo = " & Factno & " AND FinancYear = '" & Financyear & "' And TypeNo = " & Typeno
                ShowReport(sWhereClause, Factno, Typeno)

            End If

        End With
        Exit Sub
Err_:
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Runs the report whose id is in mduRS.ReportId_ on the main form's report control. The form
    ''' named frmMain must be open.
    ''' </summary>
    Sub ShowReport(ByRef WhereClause_ As String, factno As Integer, typeno As Integer)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim rsreport As DataTable
        Dim strSQL As String
        strSQL = "Select * from Z_Report Where ReportId = " & CStr(mduRS.ReportId_)
        rsreport = SQLLib.SelectX(strSQL)
        With rsreport
            If .Rows.Count > 0 Then
                ' A report without a path or file name cannot be located, so it stops with a
                ' message. When no Z_Report row exists, nothing is shown.
                If IsDBNull(.Rows(0).Item("Path")) Or IsDBNull(.Rows(0).Item("FileName")) Then
                    MsgBox("مشخصات گزارش شماره:" & CStr(mduRS.ReportId_) & "به درستي تكميل نشده است ")
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                Else
                    With CType(Application.OpenForms("frmMain"), frmMain)
                        .Report1.WindowShowPrintSetupBtn = True
                        ' The last two characters of the configured report path are dropped before
                        ' the report's own path and file name are added. For example, "ABCDE"
                        ' becomes "ABC" plus the path and file name.
                        .Report1.ReportFileName = Strings.Left(Trim(objConnect.RepPath), Len(Trim(objConnect.RepPath)) - 2) & Trim(rsreport.Rows(0).Item("Path")) & Trim(rsreport.Rows(0).Item("FileName"))
                        .Report1.Connect = objConnect.RepCon
                        ' The view is called as a function with type, financial year (taken from
                        ' the textbox) and invoice number, followed by the stored alias.
                        .Report1.SQLQuery = " SELECT * FROM " & Trim(rsreport.Rows(0).Item("viewName")) & "(" & CStr(typeno) & "," & Me.txtFinancYear.Text & "," & CStr(factno) & ") " & rsreport.Rows(0).Item("viewAlias")
                        .Report1.Action = 1
                    End With
                End If
            End If
        End With
        rsreport.Dispose()

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    ''' <summary>
    ''' Returns every data row to the unprocessed state so the next calculation handles it again.
    ''' CalculateI is unchanged, so the run still starts at the saved row.
    ''' </summary>
    Private Sub CmdRefresh_Click(sender As Object, e As EventArgs) Handles CmdRefresh.Click
        Dim I As Int32

        With Me.flxGRDB
            For I = 1 To .Rows - 1
                .Cell(CellPropertySettings.flexcpBackColor, I, 0, I, .Cols - 1) = clrReset
                .RowData(I) = Nothing
                .TextMatrix(I, clDescription) = ""
            Next
        End With
    End Sub

    Private Sub cmbInvCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbInvCode.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Builds a Unicode SQL literal with doubled quotes; for example, a'b becomes N'a''b'.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return "N'" & Replace(Value, "'", "''") & "'"
    End Function
End Class
