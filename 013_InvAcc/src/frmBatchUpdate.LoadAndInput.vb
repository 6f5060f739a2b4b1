' Loads and edits the inputs of a batch-update form built from two grids. LoadData fills the goods
' grid from the inv_fnRDGoodBatch table function, using the financial year, movement type,
' inventory, document number, good code and date range. It then fills the batch grid with the
' batches of the first good. Moving to a row with a different good code refills the batch grid,
' and mouse and key events on the goods grid rerun SubAmountBuilder. The good-code and inventory
' text boxes are checked against the Good table and the inventory combo, which is loaded when the
' form opens. Values spliced into SQL text pass through SqlText or SqlNumber first.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid.Classic
Imports DevExpress.Xpo
Imports DevExpress.DataAccess
Imports DevExpress.DataAccess.ConnectionParameters
Imports JMPUB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmBatchUpdate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Marks the current goods row by painting column 11 lime and restoring the old row to
    ''' LavenderBlush. In individual mode, when opnLoadType(0) is not checked, it refills the batch
    ''' grid for the new good, then always reruns SubAmountBuilder.
    ''' </summary>
    Private Sub flxGoodList_AfterRowColChange(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxGoodList.AfterRowColChange
        Dim strSQl As String
        Dim mrcFrthrd As DataTable
        Dim I As Integer = 1
        Dim blnResult As Boolean
        With flxGoodList
            ' If either range is invalid, nothing is painted or reloaded.
            If EventArgs.OldRange.IsValid And EventArgs.NewRange.IsValid Then
                .Cell(CellPropertySettings.flexcpBackColor, EventArgs.OldRange.r1, 11, EventArgs.OldRange.r1, 11) = Color.LavenderBlush
                .Cell(CellPropertySettings.flexcpBackColor, EventArgs.NewRange.r1, 11, EventArgs.NewRange.r1, 11) = Color.Lime
                If opnLoadType(0).Checked = False Then
                    ' A reload happens only when the row changes and the good code in hidden
                    ' column 7 differs. For example, moving from row 3 to row 4 when both hold the
                    ' same good keeps the current batch grid.
                    If EventArgs.OldRange.r1 <> EventArgs.NewRange.r1 And Not flxGoodList.TextMatrix(EventArgs.NewRange.r1, 7) = flxGoodList.TextMatrix(EventArgs.OldRange.r1, 7) Then
                        ' Setting Rows to 1 keeps only the header row before the refill.
                        flxBatchList.Rows = 1
                        If RadBatchSel.SelectedIndex = 0 Then
                            ' Choice 0 lists only batches that have a GoodStock row, joined to
                            ' G_GoodBatch for the description. The CASE turns the INA_fnAmani
                            ' result 1, 2, 3 or NULL into a text label.
                            strSQl = " (Select S.* , GB.BatchDsc,case when dbo.INA_fnAmani(S.GoodCode,S.BatchNo,S.BatchYear) = 1 then 'امانی' when dbo.INA_fnAmani(S.GoodCode,S.BatchNo,S.BatchYear) = 2 then 'قطعی' when dbo.INA_fnAmani(S.GoodCode,S.BatchNo,S.BatchYear) = 3 then 'هردو (قطعی)' when dbo.INA_fnAmani(S.GoodCode,S.BatchNo,S.BatchYear) Is Null then  'نامشخص(قطعی)' end  as AmaniState From GoodStock S Left Outer Join G_GoodBatch GB ON S.BatchYear = GB.FinancYear AND S.GoodCode = GB.GoodCode AND S.BatchNo = GB.batchNo ) T "
                            ' Filters by year and good code, and adds an inventory filter unless
                            ' txtInvCode holds "-1", the value of the added all-inventories entry.
                            blnResult = ReportFGOLE(strSQl, flxBatchList, "FinancYear='" & SqlText(Trim(txtFinance.Text)) & "' and GoodCode ='" + SqlText(Trim(.TextMatrix(.Row, 7))) & "'" & IIf(txtInvCode.Text.Trim <> "-1", " And InvCode = " & SqlNumber(txtInvCode.Text.Trim), ""), False, True, False, -1, 1, Nothing, "")
                            If blnResult = False Then GoTo ErrHandler
                        Else
                            ' The other choice crosses every batch of the good with every
                            ' inventory and left-joins that year's stock, so a batch with no stock
                            ' row shows Stock 0.
                            blnResult = ReportFGOLE(" ( SELECT  DISTINCT  T.InvCode,T.GoodCode,T.BatchNo,T.BatchYear,ISNULL(S.Stock,0) AS Stock,T.batchDsc,case when dbo.INA_fnAmani(T.GoodCode,T.BatchNo,T.BatchYear) = 1 then 'امانی' when dbo.INA_fnAmani(T.GoodCode,T.BatchNo,T.BatchYear) = 2 then 'قطعی' when dbo.INA_fnAmani(T.GoodCode,T.BatchNo,T.BatchYear) = 3 then 'هردو (قطعی)' when dbo.INA_fnAmani(T.GoodCode,T.BatchNo,T.BatchYear) Is Null then  'نامشخص(قطعی)' end  as AmaniState FROM (SELECT I.InvCode AS InvCode,ggb.GoodCode,ggb.batchNo,ggb.FinancYear AS BatchYear,ggb.batchDsc FROM G_GoodBatch ggb CROSS JOIN Inventory I WHERE ggb.GoodCode ='" & SqlText(Me.flxGoodList.TextMatrix(Me.flxGoodList.Row, 7)) & "' ) T   LEFT OUTER JOIN (select * from goodStock where FinancYear='" & SqlText(txtFinance.Text) & "' ) s   ON T.GoodCode = S.GoodCode     AND T.InvCode = S.InvCode  AND T.BatchNo = S.BatchNo   AND T.BatchYear  = S.BatchYear ) T ", flxBatchList, " GoodCode ='" + SqlText(Trim(.TextMatrix(.Row, 7))) & "'" & IIf(txtInvCode.Text.Trim <> "-1", " And InvCode = " & SqlNumber(Me.txtInvCode.Text), ""), False, True, False, -1, 1, Nothing, "InvCode,GoodCode,BatchYear,BatchNo")
                            If blnResult = False Then GoTo ErrHandler
                        End If
                        ' The stock checkbox handler is called directly so its setting is applied
                        ' again to the rows just loaded.
                        chkStock_CheckStateChanged(chkStock, New System.EventArgs())
                        flxBatchList.AutoSize(0, flxBatchList.Cols - 1)
                    End If
                    SubAmountBuilder()
                End If
            End If
        End With
        Exit Sub
' Reached by GoTo when ReportFGOLE returns False. The checks run in order, the first one that
' recognises the error skips the rest, and QueryErrors runs on every path.
ErrHandler:
        If SQLLib.CheckAdoErr(Err, I) = True Then
            GoTo ExitHandler
        End If
        If SQLLib.CheckVBErr(I) = True Then
            GoTo ExitHandler
        End If
        SQLLib.PushErr("CmdSave: Unknown Error! ", I)
ExitHandler:
        QueryErrors()
    End Sub

    ''' <summary>
    ''' Only columns 8 and 9, the batch number and batch year, accept edits. Their trimmed values
    ''' are kept in OLDBN and OLDBY so the values from before the edit are still available.
    ''' </summary>
    Private Sub flxGoodList_BeforeEdit(ByVal sender As Object, ByVal eventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGoodList.BeforeEdit
        With flxGoodList
            If eventArgs.Col <> 8 And eventArgs.Col <> 9 Then
                eventArgs.Cancel = True
            Else
                OLDBN = Trim(.TextMatrix(.Row, 8))
                OLDBY = Trim(.TextMatrix(.Row, 9))
            End If
        End With
    End Sub

    Private Sub flxGoodList_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles flxGoodList.KeyPressEdit
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        JMPUB.Tools.PrgKeyPress(KeyAscii)
    End Sub

    Private Sub flxGoodList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flxGoodList.KeyUp
        SubAmountBuilder()
    End Sub

    ''' <summary>
    ''' Copies the row's batch number and year into the old-batch boxes and runs their validation at
    ''' once, as if the user had typed them.
    ''' </summary>
    Private Sub flxGoodList_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flxGoodList.MouseDoubleClick
        txtBatchNoOld.Text = CStr(flxGoodList.Item(flxGoodList.Row, 8))
        txtBatchYearOld.Text = CStr(flxGoodList.Item(flxGoodList.Row, 9))
        txtBatchNoOld_Validating(txtBatchNoOld, New System.ComponentModel.CancelEventArgs())
    End Sub

    Private Sub flxGoodList_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles flxGoodList.MouseUp
        SubAmountBuilder()
    End Sub

    ''' <summary>
    ''' Keeps txtInvCode equal to the combo's selected value. txtInvCode_Validating syncs in the
    ''' other direction.
    ''' </summary>
    Private Sub dcmInvCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dcmInvCode.TextChanged
        txtInvCode.Text = CStr(dcmInvCode.SelectedValue)
    End Sub

    Private Sub frmBatchUpdate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim frs1Branch As DataTable
        Dim I As Short
        Dim strSQl As String
        Dim MainFrm As frmMain
        ' Reads this user's access rights for entry 601 of the current system into UserAcR.
        UserAcR = JMPUB.UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 601)
        ToggleSwitch1.IsOn = True
        If ToggleSwitch1.IsOn = False Then
            SplitContainerControlMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
        End If
        MainFrm = CType(Application.OpenForms("frmMain"), frmMain)
        ' The default date range and financial year come from objYear. txtFinance feeds the year
        ' filter of the batch queries.
        mseFDate.Text = NtoD(objYear.StartDate)
        mseTDate.Text = NtoD(objYear.EndDate)
        txtFinance.Text = objYear.Financyear
        Dim dtbInv As New DataTable
        ' In developer mode the list is read from Inventory with an extra -1 row, matching
        ' LoadData's "-1" default for all inventories. Otherwise a copy of ABranch is used.
        If objConnect.DeveloperFlag Then
            strSQl = "SELECT I.InvCode,I.InvName " & _
                     "FROM dbo.Inventory I " & _
                     "UNION ALL " & _
                     "SELECT -1 AS InvCode " & _
                     ",'همه' AS InvName " & _
                     "ORDER BY InvCode"

            dtbInv = JMPUB.SQLLib.SelectX(strSQl, Nothing, "", True, 0, 200, False, False, 60 * 60)
        Else
            dtbInv = ABranch.Copy
        End If
        ' DefaultView.ToTable gives the combo its own table rather than binding dtbInv directly.
        dcmInvCode.DataSource = dtbInv.DefaultView.ToTable
        With flxGoodList
            ' Restrict-rows merging joins equal neighbouring cells in columns 0, 3, 5 and 6.
            ' LoadData later switches columns 7 and 13 back on in individual mode.
            .MergeCells = MergeSettings.flexMergeRestrictRows
            .MergeCol(0) = True
            .MergeCol(3) = True
            .MergeCol(6) = True
            .MergeCol(5) = True
            .ColHidden(14) = True
            .ColHidden(15) = True
            .ColHidden(7) = True
            .ColHidden(13) = True
        End With
        ' Sizes the form from its parent's client area, so the form needs a parent form when it
        ' loads.
        Me.Width = Me.ParentForm.ClientSize.Width - 40
        Me.Height = Me.ParentForm.ClientSize.Height - 200
        SplitContainerControlParam.Height = SplitContainerControlMain.Height / 3.328
        SplitContainerControlParam.Height = SplitContainerControlMain.Height / 3.328
        SplitContainer1.SplitterPosition = 385
    End Sub

    ''' <summary>
    ''' Acts only for the option that became checked. Group mode (index 0) shows the good frame and
    ''' clears the document number, and individual mode (index 1) shows the inventory frame and
    ''' clears the good code and name.
    ''' </summary>
    Private Sub opnLoadType_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opnLoadType.CheckedChanged
        If eventSender.Checked Then
            Select Case opnLoadType.GetIndex(eventSender)
                Case 0 'گروهی
                    frmGood.Visible = True
                    frmInv.Visible = False
                    txtRDNo.Text = ""
                Case 1 'فردی
                    frmGood.Visible = False
                    frmInv.Visible = True
                    txtGoodCode.Text = ""
                    txtGoodDesc.Text = ""
            End Select
        End If
    End Sub

    ''' <summary>
    ''' PrgKeyPress may change or zero the key. A zero key is marked Handled so the character is
    ''' dropped, and any other value replaces the typed character.
    ''' </summary>
    Private Sub opnLoadType_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles opnLoadType.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Dim Index As Short = opnLoadType.GetIndex(eventSender)
        JMPUB.Tools.PrgKeyPress(KeyAscii)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub opnRDType_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles opnRDType.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        Dim Index As Short = opnRDType.GetIndex(eventSender)
        JMPUB.Tools.PrgKeyPress(KeyAscii)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' F2 opens the goods search, which fills code and name, then runs validation right away to
    ''' refresh the name.
    ''' </summary>
    Private Sub txtGoodCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGoodCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            DscSrch(enmSearchCode.SCdstGood, txtGoodCode, txtGoodDesc)
            txtGoodCode_Validating(txtGoodCode, New System.ComponentModel.CancelEventArgs(False))
        End If
    End Sub

    Private Sub txtGoodCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGoodCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' Numeric key mode, so the same zero-and-drop rule keeps the box to numeric input.
        JMPUB.Tools.PrgKeyPress(KeyAscii, JMPUB.mduRS.KeyMode.adNumericKey)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Looks the code up with LIKE, so a % or _ in the text acts as a wildcard and the first
    ''' matching row's goodname is shown. An empty box leaves the name unchanged, and the Cancel
    ''' flag passes through unchanged.
    ''' </summary>
    Private Sub txtGoodCode_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtGoodCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        If Trim(txtGoodCode.Text) <> "" Then
            Dim GoodTbl As DataTable
            GoodTbl = JMPUB.SQLLib.UseX(" Good ", "GoodCode like '" & Replace(txtGoodCode.Text.Trim, "'", "''") & "'", Nothing, "", 1, 200, False, 3600)
            If GoodTbl.Rows.Count > 0 Then
                txtGoodDesc.Text = Trim(CStr(GoodTbl.Rows(0)("goodname")))
            Else
                txtGoodDesc.Text = ""
            End If
            GoodTbl.Dispose()
        End If
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub txtInvCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInvCode.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        ' Unlike the good code, inventory codes allow letters and dashes as well as digits.
        JMPUB.Tools.PrgKeyPress(KeyAscii, JMPUB.mduRS.KeyMode.adAlphaDashNumericKey)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtInvCode_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtInvCode.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        ' An inventory code not found in the list leaves SelectedIndex at -1, and the text box is
        ' cleared. A typed code keeps the focus once; the emptied box may be left.
        Dim Typed As String = Trim(txtInvCode.Text)
        dcmInvCode.SelectedValue = Typed
        If dcmInvCode.SelectedIndex = -1 Then
            txtInvCode.Text = ""
            Cancel = (Typed <> "")
        Else
        End If
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub txtRDNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRDNo.KeyPress
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        JMPUB.Tools.PrgKeyPress(KeyAscii)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Starts a drag of the divider between the grids. It records the start X and stops both grids
    ''' redrawing until the mouse is released.
    ''' </summary>
    Private Sub frmShieft_MouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        MouseDown_ = True
        PereviousX = X
        flxGoodList.Redraw = RedrawSettings.flexRDNone
        flxBatchList.Redraw = RedrawSettings.flexRDNone
    End Sub
    Private Sub frmShieft_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        If MouseDown_ = True Then
            ' The move is allowed only while the goods grid's left edge stays under 10860 twips
            ' and the batch grid stays wider than 1000 twips. For example, a left of 10000 twips
            ' with a 900 twip drag gives 10900, so nothing moves.
            If VB6.PixelsToTwipsX(flxGoodList.Left) + X - PereviousX < 10860 And VB6.PixelsToTwipsX(flxBatchList.Width) + X - PereviousX > 1000 Then
                flxGoodList.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(flxGoodList.Left) + X - PereviousX)
                flxGoodList.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(flxGoodList.Width) + PereviousX - X)
                flxBatchList.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(flxBatchList.Width) + X - PereviousX)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends the drag by restoring direct redraw and fitting both grids' columns to their new
    ''' widths.
    ''' </summary>
    Private Sub frmShieft_MouseUp(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
        MouseDown_ = False
        PereviousX = 0
        flxGoodList.Redraw = RedrawSettings.flexRDDirect
        flxBatchList.Redraw = RedrawSettings.flexRDDirect
        flxGoodList.AutoSize(0, flxGoodList.Cols - 1)
        flxBatchList.AutoSize(0, flxBatchList.Cols - 1)
    End Sub

    ''' <summary>
    ''' Reloads both grids. The "-1" defaults mean no filter on type, inventory or document, and "%"
    ''' matches any good code.
    ''' </summary>
    Public Sub LoadData(ByRef FinancYear_ As String, _
                        Optional ByRef RDType_ As String = "-1", _
                        Optional ByRef InvCode_ As String = "-1", _
                        Optional ByRef RDNo_ As String = "-1", _
                        Optional ByRef GoodCode_ As String = "%", _
                        Optional ByRef FDate_ As String = "", _
                        Optional ByRef TDate_ As String = "")
        Dim I As Short
        Dim blnResult As Boolean
        ' Runtime errors from here on go to ErrHandler.
        On Error GoTo ErrHandler
        Me.Cursor = Cursors.WaitCursor
        I = 1
        ' Clears the selection indicators, RowChanged_ and the old and new batch boxes, so nothing
        ' from the previous load stays.
        cmdAction(1).Enabled = False
        shpChecked.Visible = False
        lblChecked.Text = ""
        shpAmount.Visible = False
        lblAmount.Text = ""
        RowChanged_ = 0
        txtBatchNoNew.Text = ""
        txtBatchYearNew.Text = ""
        txtBatchNoOld.Text = ""
        txtBatchYearOld.Text = ""
        Dim strSql_ As String
        With flxGoodList
            .ClearFilter()
            .Redraw = RedrawSettings.flexRDNone
            flxBatchList.Rows = 1
            .Rows = 1
            ' Group mode shows columns 0, 3 and 6 and hides 7 and 13, and individual mode does the
            ' reverse.
            Select Case opnLoadType(0).Checked
                Case False

                    .ColHidden(7) = False
                    .ColHidden(13) = False
                    .ColHidden(3) = True
                    .ColHidden(0) = True
                    .ColHidden(6) = True
                Case True

                    .ColHidden(7) = True
                    .ColHidden(13) = True
                    .ColHidden(3) = False
                    .ColHidden(0) = False
                    .ColHidden(6) = False
            End Select
            ' Builds the table-function call: quoted year, movement type, batch-choice index,
            ' inventory, document number, quoted good-code pattern, and the dates converted by
            ' DtoN.
            strSql_ = "inv_fnRDGoodBatch('" & Replace(Trim(FinancYear_), "'", "''") & "'," & SqlNumber(RDType_) & "," & _
                 CStr(RadBatchSel.SelectedIndex) & "," & _
                 SqlNumber(InvCode_) & "," & SqlNumber(RDNo_) & ",'" & Replace(Trim(GoodCode_), "'", "''") & "'," & _
                 DtoN(mseFDate.Text) & "," & DtoN(mseTDate.Text) & ")"
            ' Wraps the function in a DISTINCT select that adds the same AmaniState label as the
            ' batch queries.
            strSql_ = " (Select distinct   RDType,TypeNo,RecDlvTypeDsc , strDate , InvCode,InvName , RDNo, IdRD , RD_UID , GoodCode , GoodName , BatchYear , BatchNo, batchDsc , Amount,StockLine,batchDscDest,case when dbo.INA_fnAmani(GoodCode,BatchNo,BatchYear) = 1 then 'امانی' when dbo.INA_fnAmani(GoodCode,BatchNo,BatchYear) = 2 then 'قطعی' when dbo.INA_fnAmani(GoodCode,BatchNo,BatchYear) = 3 then 'هردو (قطعی)' when dbo.INA_fnAmani(GoodCode,BatchNo,BatchYear) Is Null then  'نامشخص(قطعی)' end  as AmaniState From " & strSql_ & ") T"
            ' When chkOrder is unchecked, rows sort by date, type and document number. When it is
            ' checked, they sort by batch.
            strSql_ = strSql_ & IIf(chkOrder.CheckState = CheckState.Unchecked, " Order By strDate , RDType  , RDNo ", " Order By BatchYear , BatchNo")
            ' On failure, control jumps straight to ExitHandler, which still reports queued errors
            ' and restores the cursor and redraw.
            If ReportFGOLE(strSql_, flxGoodList, "", False, True, False, I + 1, 1, Nothing, "") = False Then GoTo ExitHandler
            ' Selects the first row and loads its batches with the same two queries as the
            ' row-change handler. Here the inventory filter comes from the InvCode_ argument
            ' instead of txtInvCode.
            If .Rows > 1 Then
                .Row = 1
                If RadBatchSel.SelectedIndex = 0 Then
                    strSql_ = " (Select S.* , GB.BatchDsc,case when dbo.INA_fnAmani(S.GoodCode,S.BatchNo,S.BatchYear) = 1 then 'امانی' when dbo.INA_fnAmani(S.GoodCode,S.BatchNo,S.BatchYear) = 2 then 'قطعی' when dbo.INA_fnAmani(S.GoodCode,S.BatchNo,S.BatchYear) = 3 then 'هردو (قطعی)' when dbo.INA_fnAmani(S.GoodCode,S.BatchNo,S.BatchYear) Is Null then  'نامشخص(قطعی)' end  as AmaniState From GoodStock S Left Outer Join G_GoodBatch GB ON S.BatchYear = GB.FinancYear AND S.GoodCode = GB.GoodCode AND S.BatchNo = GB.batchNo ) T "
                    blnResult = ReportFGOLE(strSql_, flxBatchList, "FinancYear='" & SqlText(Trim(txtFinance.Text)) & "' and GoodCode ='" + SqlText(Trim(.TextMatrix(.Row, 7))) & "'" & IIf(InvCode_ <> -1, " And InvCode = " & SqlNumber(InvCode_), ""), False, True, False, -1, 1, Nothing, "")
                    If blnResult = False Then GoTo ErrHandler
                Else
                    strSql_ = " ( SELECT  DISTINCT  T.InvCode,T.GoodCode,T.BatchNo,T.BatchYear,ISNULL(S.Stock,0) AS Stock,T.batchDsc,case when dbo.INA_fnAmani(T.GoodCode,T.BatchNo,T.BatchYear) = 1 then 'امانی' when dbo.INA_fnAmani(T.GoodCode,T.BatchNo,T.BatchYear) = 2 then 'قطعی' when dbo.INA_fnAmani(T.GoodCode,T.BatchNo,T.BatchYear) = 3 then 'هردو (قطعی)' when dbo.INA_fnAmani(T.GoodCode,T.BatchNo,T.BatchYear) Is Null then  'نامشخص(قطعی)' end  as AmaniState FROM (SELECT I.InvCode AS InvCode,ggb.GoodCode,ggb.batchNo,ggb.FinancYear AS BatchYear,ggb.batchDsc FROM G_GoodBatch ggb CROSS JOIN Inventory I WHERE ggb.GoodCode ='" & SqlText(Me.flxGoodList.TextMatrix(Me.flxGoodList.Row, 7)) & "' ) T   LEFT OUTER JOIN (select * from goodStock where FinancYear='" & SqlText(txtFinance.Text) & "' ) s   ON T.GoodCode = S.GoodCode     AND T.InvCode = S.InvCode  AND T.BatchNo = S.BatchNo   AND T.BatchYear  = S.BatchYear ) T "
                    blnResult = ReportFGOLE(strSql_, flxBatchList, " GoodCode ='" + SqlText(Trim(.TextMatrix(.Row, 7))) & "'" & IIf(InvCode_ <> -1, " And InvCode = " & SqlNumber(InvCode_), ""), False, True, False, -1, 1, Nothing, "InvCode,GoodCode,BatchYear,BatchNo")
                    If blnResult = False Then GoTo ErrHandler
                End If
                chkStock_CheckStateChanged(chkStock, New EventArgs())
                flxBatchList.AutoSize(0, flxBatchList.Cols - 1)
                ' Paints the first row's marker cell, as the row-change handler does for later
                ' moves.
                .Cell(CellPropertySettings.flexcpBackColor, .Row, 11, .Row, 11) = Color.Lime
            End If
            .Redraw = RedrawSettings.flexRDDirect
            .AutoSize(0, .Cols - 1)
        End With
        Me.Cursor = Cursors.Default
        Exit Sub
ErrHandler:
        If SQLLib.CheckAdoErr(Err, I) = True Then
            GoTo ExitHandler
        End If
        If SQLLib.CheckVBErr(I) = True Then
            GoTo ExitHandler
        End If
        SQLLib.PushErr("CmdSave: Unknown Error! ", I)
ExitHandler:
        QueryErrors()
        ' The error path also restores the cursor and the grid redraw set at the start.
        Me.Cursor = Cursors.Default
        flxGoodList.Redraw = RedrawSettings.flexRDDirect
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the text can sit inside a quoted SQL literal, for example O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Whole numbers within Long range come back unquoted, so " 007 " becomes 7 and "-1" stays -1.
    ''' Anything else, such as "A1" or a 20-digit string, comes back as a quoted literal with its
    ''' quotes doubled.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal value As String) As String
        Dim number As Long
        If Long.TryParse(Trim(value), number) Then Return CStr(number)
        Return "'" & Replace(Trim(value), "'", "''") & "'"
    End Function
End Class
