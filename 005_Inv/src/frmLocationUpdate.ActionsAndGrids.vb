' Manages a stock-location update screen: action buttons, a goods grid (flxGoodList) and a
' location grid (flxLocationList), plus the form's startup. The load button checks its inputs and
' calls LoadData, and the apply button checks write rights, calls PostData and then reloads
' through the load button. Picking a location row, by double-click or Enter, writes that location
' into each checked goods row and moves the row's amount between location rows through RowLcn and
' ChangeAmountLcn. Edits to the location columns of the goods grid use the shared fields OLDBN and
' OLDBY: BeforeEdit saves them and AfterEdit compares against them to detect a real change. Many
' grid events end by calling SubAmountBuilder.
Imports JMPUB
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Drawing
Imports DevExpress.XtraPrinting.BarCode
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports C1.C1Excel
Imports System.Runtime.InteropServices
Imports System.Drawing.Color


Partial Friend Class frmLocationUpdate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The cmdAction control array is told apart by index: 0 closes, 1 posts and 2 loads. Case 1
    ''' reuses case 2 by calling this handler again with cmdAction.Item(2) as sender.
    ''' </summary>
    Private Sub cmdAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAction.Click
        Dim Index As Integer = cmdAction.GetIndex(eventSender)
        Select Case Index
            Case 0
                '---------- Close Form
                Me.Close()
            Case 1
                '--------- apply Batch Locaiton
                Cursor = Cursors.WaitCursor
                If Not UserAcR.IsWrite Then
                    Cursor = Cursors.Default
                    Message.Msg("اجازه ثبت نداريد", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' Both outcomes reload the grids before showing their message, so the user sees
                ' data reread after the post attempt.
                If PostData() Then
                    cmdAction_Click(cmdAction.Item(2), New System.EventArgs())
                    MsgBox("اصلاحات انجام شد.")
                Else
                    cmdAction_Click(cmdAction.Item(2), New System.EventArgs())
                    MsgBox("اصلاحات انجام نشد.")
                    ' After a failed post, button 1 is explicitly enabled so the user can try
                    ' again.
                    cmdAction(1).Enabled = True
                End If
            Case 2
                '------------- load 
                If opnLoadType.Item(0).Checked = True Then
                    '--- list goods
                    If Trim(txtGoodCode.Text) = "" Then
                        MsgBox("لطفا كد كالا را وارد نماييد.")
                        txtGoodCode.Focus()
                        Exit Sub
                    End If
                    If Trim(txtInvCode.Text) = "" Then
                        MsgBox("لطفا كد انبار را وارد نماييد.")
                        txtInvCode.Focus()
                        Exit Sub
                    End If
                    ' The check treats a negative result from DateConvert.DtoN as a date it could
                    ' not accept.
                    If DateConvert.DtoN(mseFDate.Text) < 0 Then
                        MsgBox("تاریخ شروع صحیح وارد گردد.")
                        mseFDate.Focus()
                        Exit Sub
                    End If
                    If DateConvert.DtoN(mseTDate.Text) < 0 Then
                        MsgBox("تاریخ پایان محدوده صحیح وارد گردد.")
                        mseTDate.Focus()
                        Exit Sub
                    End If

                    ' In good mode the document type and number arguments are both "-1", and the
                    ' good code is trimmed.
                    LoadData(txtFinance.Text, "-1", txtInvCode.Text, "-1", Trim(txtGoodCode.Text), mseFDate.Text, mseTDate.Text)
                Else
                    If Trim(txtInvCode.Text) = "" Then
                        MsgBox("لطفا كد انبار را وارد نماييد.")
                        txtInvCode.Focus()
                        Exit Sub
                    End If
                    ' In document mode the type argument is "1" when the first opnRDType option is
                    ' checked and "2" otherwise, and the good code argument is "%".
                    If Trim(txtRDNo.Text) = "" Then
                        MsgBox("لطفا شماره رسيد / تحويل را وارد نماييد.")
                        txtRDNo.Focus()
                        Exit Sub
                    End If
                    '------------------
                    LoadData(txtFinance.Text, IIf(opnRDType.Item(0).Checked, "1", "2"), txtInvCode.Text, txtRDNo.Text, "%", mseFDate.Text, mseTDate.Text)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Despite its name, this handles flxLocationList.BeforeEdit and cancels every edit, so the
    ''' location grid cannot be typed into.
    ''' </summary>
    Private Sub flxBatchList_BeforeEdit(sender As Object, e As RowColEventArgs) Handles flxLocationList.BeforeEdit
        e.Cancel = True

    End Sub


    ''' <summary>
    ''' Only subtotal rows are recoloured. Column 1 turns red on black when its value is below
    ''' column 9, for example 5 against 8, and azure with violet text otherwise, for example 8
    ''' against 8.
    ''' </summary>
    Private Sub flxLocationList_CellChanged(sender As Object, e As RowColEventArgs) Handles flxLocationList.CellChanged
        If flxLocationList.IsSubtotal(e.Row) Then
            If flxLocationList.ValueMatrix(e.Row, 1) < flxLocationList.ValueMatrix(e.Row, 9) Then
                flxLocationList.Cell(CellPropertySettings.flexcpBackColor, e.Row, 1) = System.Drawing.Color.Red
                flxLocationList.Cell(CellPropertySettings.flexcpForeColor, e.Row, 1) = System.Drawing.Color.Black
            Else
                flxLocationList.Cell(CellPropertySettings.flexcpBackColor, e.Row, 1) = System.Drawing.Color.Azure
                flxLocationList.Cell(CellPropertySettings.flexcpForeColor, e.Row, 1) = System.Drawing.Color.MediumVioletRed
            End If
        End If

    End Sub

    Private Sub flxLocationList_DoubleClick(sender As Object, e As EventArgs) Handles flxLocationList.DoubleClick
        applyLcn()
    End Sub
    ''' <summary>
    ''' The location comes from the current location row, or the row below it when the current row
    ''' is a subtotal. The current goods row is first forced to checked. Each checked goods row then
    ''' saves its old location into OLDBN/OLDBY, takes the location's column 6 and 5 values into its
    ''' columns 9 and 10, has its amount moved and is unchecked again.
    ''' </summary>
    Sub applyLcn()
        Dim xRow, xCol As Integer

        ' Rows counts the fixed header row, so a count of 1 or less means there are no location
        ' rows.
        If flxLocationList.Rows <= 1 Then
            MsgBox("لیست مکان خالی است")
            LcnLocationSel.Focus()
            Exit Sub
        End If
        If flxLocationList.Rows > 1 Then
            flxGoodList(flxGoodList.Row, 0) = True
            For g As Integer = flxGoodList.FixedRows To flxGoodList.Rows - 1
                xRow = IIf(flxLocationList.IsSubtotal(flxLocationList.Row), flxLocationList.Row + 1, flxLocationList.Row)
                '----- check select
                xCol = g
                If flxGoodList(g, 0) = True Then
                    ' ---
                    Dim Bno As String = Trim(flxGoodList.TextMatrix(xCol, 6))
                    '--- 
                    LcnLocationSel.Value = flxLocationList.TextMatrix(xRow, 6)
                    txtLcnIDSel.Text = flxLocationList.TextMatrix(xRow, 5)
                    txtLcnCodeDescSel.Text = flxLocationList.TextMatrix(xRow, 6)
                    '-----
                    OLDBN = Trim(flxGoodList.TextMatrix(xCol, 9))
                    OLDBY = Trim(flxGoodList.TextMatrix(xCol, 10))
                    flxGoodList(xCol, 9) = flxLocationList.TextMatrix(xRow, 6)
                    flxGoodList(xCol, 10) = flxLocationList.TextMatrix(xRow, 5)
                    '--- producejob
                    ProduceJob(xCol)
                    ' These values are read after ProduceJob, so they reflect whatever ProduceJob
                    ' leaves in columns 9 and 10.
                    Dim BN As String = Trim(flxGoodList.TextMatrix(xCol, 9))
                    Dim BY As String = Trim(flxGoodList.TextMatrix(xCol, 10))
                    '-------Charge amount of source location
                    ChangeAmountLcn(RowLcn(OLDBN, OLDBY, Bno), RowLcn(BN, BY, Bno), Trim(flxGoodList.TextMatrix(xCol, 16)), IIf(Trim(flxGoodList.TextMatrix(xCol, 2) = "رسيد"), 1, 2))
                    flxGoodList(xCol, 0) = False
                End If
            Next
        End If
    End Sub
    Private Sub flxLocationList_KeyPress(sender As Object, e As KeyPressEventArgs) Handles flxLocationList.KeyPress
        ' Enter, Chr(13), triggers the same action as a double-click.
        If e.KeyChar = Chr(13) Then
            flxLocationList_DoubleClick(flxLocationList, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Columns 0 and 11 leave at once, and an emptied column 9 is cancelled, so only non-empty
    ''' location edits go on to the sync and the amount move.
    ''' </summary>
    Private Sub flxGoodList_AfterEdit(sender As Object, eventArgs As RowColEventArgs) Handles flxGoodList.AfterEdit
        If eventArgs.Col = 0 Or eventArgs.Col = 11 Then
            eventArgs.Cancel = True
            Exit Sub
        End If
        If eventArgs.Col = 9 And flxGoodList.TextMatrix(eventArgs.Row, 9).Trim() = "" Then
            eventArgs.Cancel = True
            Exit Sub
        End If
        Dim mSubName_ As String
        With flxGoodList
            Select Case eventArgs.Col
                Case 9

                    ' LocationDepend_ returns "-99999" when it finds nothing, and in that case the
                    ' paired column keeps its old value. A name edit fills the code column and a
                    ' code edit fills the name column.
                    mSubName_ = LocationDepend_(Trim(.TextMatrix(.Row, 10)), Trim(.TextMatrix(.Row, 9)), 6)
                    If mSubName_ <> "-99999" Then
                        .TextMatrix(.Row, 10) = mSubName_
                    Else
                    End If
                Case 10
                    mSubName_ = LocationDepend_(Trim(.TextMatrix(.Row, 10)), Trim(.TextMatrix(.Row, 9)), 5)
                    If mSubName_ <> "-99999" Then
                        .TextMatrix(.Row, 9) = mSubName_
                    Else
                    End If
                Case 0
                    mSubName_ = LocationDepend_(Trim(.TextMatrix(.Row, 10)), Trim(.TextMatrix(.Row, 9)), 5)
                    If mSubName_ <> "-99999" Then
                        .TextMatrix(.Row, 9) = mSubName_
                    Else
                    End If
                    mSubName_ = LocationDepend_(Trim(.TextMatrix(.Row, 10)), Trim(.TextMatrix(.Row, 9)), 6)
                    If mSubName_ <> "-99999" Then
                        .TextMatrix(.Row, 10) = mSubName_
                    Else
                    End If

            End Select

            '----
            Dim BN_ As String = Trim(.TextMatrix(eventArgs.Row, 9))
            Dim BY_ As String = Trim(.TextMatrix(eventArgs.Row, 10))
            Dim GoodCode_ As String = Trim(.TextMatrix(eventArgs.Row, 6))
            '----- check location changed 
            If OLDBN <> BN_ Or OLDBY <> BY_ Then
                ChangeAmountLcn(RowLcn(OLDBN, OLDBY, GoodCode_), RowLcn(BN_, BY_, GoodCode_), Trim(.TextMatrix(eventArgs.Row, 16)), IIf(Trim(.TextMatrix(eventArgs.Row, 2) = "رسيد"), 1, 2))
            End If
        End With
        '---- compute unitlco
        ProduceJob(eventArgs.Row)
    End Sub
    Private Sub ToggleSwitch1_Toggled(ByVal sender As Object, ByVal e As EventArgs) Handles ToggleSwitch1.Toggled
        ' On shows both split panels; off leaves only Panel1.
        If ToggleSwitch1.IsOn = True Then
            SplitContainerControlMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
        Else
            SplitContainerControlMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        End If
    End Sub

    Private Sub flxGoodList_AfterFilter(sender As Object, e As EventArgs) Handles flxGoodList.AfterFilter
        ' The subtotal rebuild after filtering is skipped while the grid has 10 or fewer columns.
        If flxGoodList.Cols > 10 Then
            SubAmountBuilder()
        End If
    End Sub
    Private Sub flxGoodList_AfterRowColChange(sender As Object, EventArgs As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxGoodList.AfterRowColChange
        Dim ThisProc As Integer = 1
        If EventArgs.OldRange.IsValid And EventArgs.NewRange.IsValid Then
            With flxGoodList
                ' Entering column 11 on a row that has a location name makes the cell editable
                ' with CmdBarcodePrintMain as its editor and opens it at once. Without a location
                ' name, the editor is removed and editing is blocked.
                If EventArgs.NewRange.c1 = 11 Then
                    If flxGoodList.TextMatrix(EventArgs.NewRange.r1, 9).Trim() <> "" Then

                        flxGoodList.ColumnCollection(11).AllowEditing = True

                        flxGoodList.ColumnCollection(11).Editor = CmdBarcodePrintMain
                        flxGoodList.EditCell()
                    Else
                        flxGoodList.ColumnCollection(11).Editor = Nothing
                        flxGoodList.ColumnCollection(11).AllowEditing = False
                    End If
                End If


                ' Column 16 of the row being left goes back to LavenderBlush, and the newly
                ' current row is marked Lime.
                .Cell(CellPropertySettings.flexcpBackColor, EventArgs.OldRange.r1, 16, EventArgs.OldRange.r1, 16) = System.Drawing.Color.LavenderBlush
                .Cell(CellPropertySettings.flexcpBackColor, EventArgs.NewRange.r1, 16, EventArgs.NewRange.r1, 16) = System.Drawing.Color.Lime
                ' In good-code mode the location grid is not reloaded on row changes.
                If opnLoadType.Item(0).Checked = True Then
                    Exit Sub
                End If
                ' The location grid is refilled only when the row changes to a different good in
                ' column 8 and the first batch option is selected. The filter uses that good and
                ' txtInvCode, with single quotes doubled.
                If EventArgs.OldRange.r1 <> EventArgs.NewRange.r1 And flxGoodList.TextMatrix(EventArgs.NewRange.r1, 8) <> flxGoodList.TextMatrix(EventArgs.OldRange.r1, 8) _
               And RadBatchSel.SelectedIndex = 0 Then
                    flxLocationList.Rows = 1
                    Dim ssql As String
                    If RadBatchSel.SelectedIndex = 0 Then
                        ssql = " (Select S.*  From GoodStock_Lcn S where S.GoodCode Is Not Null ) T "
                        ' When ReportFGOLE returns False, control jumps to the error block instead
                        ' of finishing the refresh.
                        If Not ReportFGOLE(ssql, flxLocationList, " GoodCode ='" & Replace(Trim(flxGoodList.TextMatrix(flxGoodList.Row, 8)), "'", "''") & "' And InvCode = '" & Replace(txtInvCode.Text, "'", "''") & "'", False, True, False, -1, 1, Nothing, "") Then GoTo EventExitSub
                    Else
                        ssql = " (Select  S.FinancYear ,ISNULL(S.InvCode," & dcmInvCode.SelectedValue.ToString & ") AS  InvCode,S.GoodCode ,S.GoodName, S.LcnID , S.LcnCode ,S.LcnName , S.Stock ,S.LastDate " & _
                            " From   GoodStock_Lcn  S     ) T "
                        If Not ReportFGOLE(ssql, flxLocationList, " InvCode = '" & Replace(txtInvCode.Text, "'", "''") & "'", False, True, False, -1, 1, Nothing, "LcnCode,InvCode,GoodCode") Then GoTo EventExitSub

                    End If
                    ' The stock checkbox handler is run again on the newly loaded rows, then the
                    ' columns are autosized.
                    chkStock_CheckStateChanged(chkStock, New System.EventArgs())
                    flxLocationList.AutoSize(0, flxLocationList.Cols - 1)
                End If
                SubAmountBuilder()
            End With
        End If
        ' Without this exit, the normal path would fall into the error block.
        Exit Sub
EventExitSub:
        ' The error is first checked as an ADO error, then as a VB error, and only if neither
        ' claims it is a generic message pushed. QueryErrors(False) is called in every case.
        If Not CheckAdoErr(Err, ThisProc, False) Then
            If Not CheckVBErr(ThisProc) Then
                PushErr("CmdSave: Unknown Error! ", ThisProc)
            End If
        End If
        QueryErrors(False)
    End Sub

    Private Sub flxGoodList_BeforeEdit(sender As Object, eventArgs As RowColEventArgs) Handles flxGoodList.BeforeEdit
        With flxGoodList
            ' Only columns 0, 9 and 11 may be edited. For these, the current location is saved so
            ' AfterEdit can detect a change.
            If eventArgs.Col <> 0 And eventArgs.Col <> 9 And eventArgs.Col <> 11 Then
                eventArgs.Cancel = True
            Else
                OLDBN = Trim(.TextMatrix(.Row, 9)) 'Old Location Name By Edit (Change)
                OLDBY = Trim(.TextMatrix(.Row, 10)) 'Old Location Code By Edit (Change )
            End If
        End With
    End Sub

    Private Sub flxGoodList_KeyPressEdit(sender As Object, e As KeyPressEditEventArgs) Handles flxGoodList.KeyPressEdit
        ' Every key typed in a cell editor goes to PrgKeyPress in numeric-only mode.
        Tools.PrgKeyPress(AscW(e.KeyChar), mduRS.KeyMode.kNumericOnly)
    End Sub

    Private Sub flxGoodList_KeyUp(sender As Object, e As KeyEventArgs) Handles flxGoodList.KeyUp
        '------------------------------------
        SubAmountBuilder()
    End Sub

    Private Sub flxGoodList_MouseDown(sender As Object, e As MouseEventArgs) Handles flxGoodList.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-click opens the pop_gcat menu at the pointer.
            pop_gcat.Show(Me.flxGoodList, e.X, e.Y)
        End If
    End Sub
    Private Sub flxGoodList_MouseUp(sender As Object, e As MouseEventArgs) Handles flxGoodList.MouseUp

        '------------------------------------------------

        SubAmountBuilder()
    End Sub

    Private Sub dcmInvCode_TextChanged(sender As Object, e As EventArgs) Handles dcmInvCode.TextChanged
        ' txtInvCode mirrors the combo's selected value; the load checks, LoadData and the
        ' location query all read it.
        txtInvCode.Text = dcmInvCode.SelectedValue

    End Sub

    Private Sub frmBatchUpdate_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load

        ' Access rights for this screen are loaded here, and the apply button checks their IsWrite
        ' flag.
        UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 603)


        ToggleSwitch1.IsOn = True
        If ToggleSwitch1.IsOn = False Then
            SplitContainerControlMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
        End If
        '----
        Dim frmM As frmMain
        frmM = Application.OpenForms("frmMain")
        '------------
        mseFDate.Text = DateConvert.NtoD(objYear.StartDate)
        mseTDate.Text = DateConvert.NtoD(objYear.EndDate)
        txtFinance.Text = objYear.FinancYear
        '------------
        Dim dtb As New DataTable
        ' With DeveloperFlag set, all inventories are read from dbo.Inventory; otherwise a copy of
        ' ABranch is used.
        If objConnect.DeveloperFlag Then
            dtb = SelectX("SELECT I.InvCode,I.InvName" & _
                          " FROM dbo.Inventory I  ORDER BY InvCode", Nothing, "", True, 0, 200, False, False, 3600)
        Else
            dtb = ABranch.Copy
        End If
        dcmInvCode.DataSource = dtb.DefaultView.ToTable
        '----
        LcnLocationSel.DropDownFormClassName = GetType(frmLocationTree).FullName
        Dim SFL As frmLocationTree = LcnLocationSel.DropDownForm
        SFL.SplitContainerControl1.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        flxGoodList.ColumnCollection(9).Editor = LcnLocationSel

        '------------
        With flxGoodList
            ' With restricted merging, repeated values in columns 1, 2, 3 and 6 merge only where
            ' the cells above them also merged.
            .MergeCells = MergeSettings.flexMergeRestrictRows

            .MergeCol(2) = True
            .MergeCol(6) = True
            .MergeCol(3) = True
            .MergeCol(1) = True
            .ColHidden(20) = True
            .ColHidden(21) = True
            .ColHidden(8) = True
            .ColHidden(18) = True


            ' Only columns named Sel or LcnCode, or captioned as the print column, allow editing;
            ' BeforeEdit narrows this further by index.
            For M As Integer = 0 To .Cols - 1
                Dim ISCH As Boolean = .ColumnCollection(M).Name = "Sel" Or _
                              .ColumnCollection(M).Name = "LcnCode" Or _
                              .ColumnCollection(M).Caption = "چاپ"
                If ISCH Then
                    .ColumnCollection(M).AllowEditing = True
                Else
                    .ColumnCollection(M).AllowEditing = False
                End If
            Next

            ' Column 10 is hidden but still holds the location code read by applyLcn and
            ' AfterEdit.
            .ColHidden(10) = True
        End With


        '----
        Me.Width = ParentForm.ClientSize.Width - 40

        Me.Height = ParentForm.ClientSize.Height - 200
        SplitContainerControlParam.Height = CInt(SplitContainerControlMain.Height / 3.328)
        SplitContainerControlParam.Height = CInt(SplitContainerControlMain.Height / 3.328)
        SplitContainer1.SplitterPosition = 385
        Dim LcnBarHeight, LcnbarWidth As String
        ' LcnBarcodeClientSize is split on "*", with height first and width second, and an empty
        ' or missing part becomes "20". For example, "3*5" gives height 3 and width 5, while "3"
        ' gives height 3 and width 20.
        LcnBarHeight = IIf(Tools.NullCheck(rsConfig.Item(0)("LcnBarcodeClientSize").ToString.Split("*")(0), "") = "", "20", Tools.NullCheck(rsConfig.Item(0)("LcnBarcodeClientSize").ToString.Split("*")(0), ""))
        LcnbarWidth = If(Tools.NullCheck(rsConfig.Item(0)("LcnBarcodeClientSize").ToString.Split("*"), "").Length > 1, IIf(Tools.NullCheck(rsConfig.Item(0)("LcnBarcodeClientSize").ToString.Split("*")(1), "") = "", "20", Tools.NullCheck(rsConfig.Item(0)("LcnBarcodeClientSize").ToString.Split("*")(1), "")), "20")
        BrCodeControl.Width = CentimeterToPixel(Me, LcnbarWidth)
        BrCodeControl.Height = CentimeterToPixel(Me, LcnBarHeight)
        '----
        PrintDocument1.DefaultPageSettings.PaperSize = New PaperSize("BarCodeClientPaper", CentimeterToPixel(Me, LcnbarWidth), CentimeterToPixel(Me, LcnBarHeight))
        PageSetupDialog1.Document = PrintDocument1

    End Sub
End Class
