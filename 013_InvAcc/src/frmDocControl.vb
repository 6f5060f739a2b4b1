' Loads receipt and delivery records from a filterable SQL query into a C1 FlexGrid, lets the user
' tick rows, and then either generates inventory documents row by row or deletes pricing for the
' ticked rows as one batch, with the database work run on a BackgroundWorker. outcall fixes the
' mode (CallType), and that mode chooses the default view and EstType filter in LoadData and which
' of the insert and delete buttons FormBusyMode enables. Each button sets ClickType and starts the
' worker; DoWork then dispatches to docGenerate, to undo_Estimation followed by LoadData, or to
' LoadData alone. The session temp table #idrds, created on Load, is left-joined by LoadData to
' fetch notes and is filled by undo_Estimation before the deletion procedure runs. The Cut flag
' set by the cancel button is checked in every row loop so that a run can stop between rows.
Imports System.Data.SqlClient
Imports JMPUB


Friend Class frmDocControl
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Grid column indexes. Columns 9 to 12 are hidden on Load. clChecked (4) is also written as
    ''' the literal 4 in docGenerate, the KeyDown handler and ChkSelAllRD, so moving that column
    ''' means changing those places as well.
    ''' </summary>
    Const clRow As Short = 0
    Const clType As Short = 1
    Const clInv As Short = 2
    Const clTypeNo As Short = 3
    Const clChecked As Short = 4
    Const clRDNo As Short = 5
    Const clRDDate As Short = 6
    Const clEstDesc As Short = 7
    Const clErrDesc As Short = 8
    Const clID_RD As Short = 9
    Const clmomOpCode As Short = 10
    Const clDocDesc As Short = 11
    Const clEstType As Short = 12

    ''' <summary>
    ''' Mode passed to outcall (1 to 4). LoadData reads it to choose the query, and FormBusyMode
    ''' reads it to choose which of the insert and delete buttons to enable.
    ''' </summary>
    Dim CallType As Short
    Dim RSEstType As DataTable
    ''' <summary>
    ''' Last filter SQL. It is copied into Dsc_Srch.fvpDesc before the filter dialog opens and is
    ''' passed to frmReportGenerator.outcall together with FilCaption.
    ''' </summary>
    Dim OldfvpDesc As String
    Dim FilCaption As String
    ''' <summary>
    ''' Tells DoWork what to run: 1 generates documents, 2 deletes pricing and then reloads, and any
    ''' other value (3, set by CmdRet) only reloads. RunWorkerCompleted also checks for 3 to tick
    ''' every row.
    ''' </summary>
    Dim ClickType As Short
    Dim LoadType As Short
    ''' <summary>
    ''' Set only in FormClosing, so that RunWorkerCompleted leaves the controls alone while the form
    ''' is going away.
    ''' </summary>
    Dim bClosingForm As Boolean = False
    ''' <summary>
    ''' Cancel flag. CmdCancel_Click sets it, and the row loops and DoWork poll it. Only the CmdRet
    ''' branch clears it, so after a cancel DoWork cancels every generate or delete run at once
    ''' until the list has been reloaded.
    ''' </summary>
    Dim Cut As Boolean

    Private Sub chkForm_Click()
    End Sub

    ''' <summary>
    ''' Busy state (or Cut) leaves only Cancel enabled and shows the wait cursor. The CallType block
    ''' runs afterwards and overrides both branches: modes 2, 3 and 4 enable insert and disable
    ''' delete, mode 1 does the reverse, and any other mode keeps the busy or idle setting.
    ''' </summary>
    Private Sub FormBusyMode(ByVal IsBusy As Boolean)
        If IsBusy Or Cut Then
            CmdCancel.Enabled = True
            CmdClose.Enabled = False
            CmdDocDel.Enabled = False
            CmdDocIns.Enabled = False
            CmdFilter.Enabled = False
            cmdRemFilter.Enabled = False
            CmdRet.Enabled = False
            Me.Cursor = Cursors.WaitCursor
        Else
            CmdCancel.Enabled = False
            CmdClose.Enabled = True
            CmdDocDel.Enabled = True
            CmdDocIns.Enabled = True
            CmdFilter.Enabled = True
            cmdRemFilter.Enabled = True
            CmdRet.Enabled = True
            Me.Cursor = Cursors.Default
        End If
        Select Case CallType
            Case 2
                CmdDocIns.Enabled = True
                CmdDocDel.Enabled = False
            Case 1
                CmdDocIns.Enabled = False
                CmdDocDel.Enabled = True
            Case 3
                CmdDocIns.Enabled = True
                CmdDocDel.Enabled = False
            Case 4
                CmdDocIns.Enabled = True
                CmdDocDel.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves six buttons and dispatches on the control's Name string, so renaming a
    ''' button in the designer silently removes its branch.
    ''' </summary>
    Private Sub cmdForm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdClose.Click, CmdFilter.Click, cmdRemFilter.Click, CmdDocIns.Click, CmdDocDel.Click, CmdRet.Click
        Dim Index As String = eventSender.name

        Dim Res As Boolean
        Dim Res1 As Integer

        Dim lINDEX As Integer = 1
        Dim sqlstring As String
        Dim tempstring As String
        Dim iError As Integer

        ' Rows = 1 means only the header row is present, so there is nothing to generate or
        ' delete.
        If (Index = "CmdDocIns" Or Index = "CmdDocDel") And flxDocControl.Rows = 1 Then
            MsgBox("ليست خالي است")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        CmdCancel.Enabled = True
        Select Case Index
            'Start  CMDCLOSE_Click()       
            Case "CmdClose"
                Me.Cursor = Cursors.Default
                '--------------------------------------------------------------------------
                Me.Close()
                '-End     CMDCLOSE_Click()
                '--------------------------------------------------------------------------
                'Start  CMDDOCINS_Click()
            Case "CmdDocIns"
                ' ClickType 1 makes DoWork call docGenerate. The progress bar's Maximum is still
                ' the Rows - 1 that the previous RunWorkerCompleted set, which matches
                ' docGenerate's ReportProgress(i).
                PrgInsDelDoc.Visible = True
                lblDesc.ForeColor = System.Drawing.Color.Green
                lblDesc.Text = "در حال صدور اسناد انبار"
                ClickType = 1
                BackgroundWorker1.RunWorkerAsync()
                '-End     CMDDOCINS_Click()

            Case "CmdRet"
                ' Reloads the list. Unlike insert and delete, this branch also disables most
                ' buttons itself before the worker starts.
                PrgInsDelDoc.Visible = True
                Me.Cursor = Cursors.WaitCursor
                CmdFilter.Enabled = False
                cmdRemFilter.Enabled = False
                CmdRet.Enabled = False
                CmdCancel.Enabled = False
                CmdDocDel.Enabled = False
                CmdClose.Enabled = False


                lblDesc.ForeColor = System.Drawing.Color.Green
                lblDesc.Text = "در حال بازیابی لیست اسناد برای صدور"

                ClickType = 3

                ' Setting Rows to 1 drops every data row, and setting it to 2 leaves one blank row
                ' so that DoWork's Rows > 1 test passes and LoadData runs. If the query returns
                ' nothing, LoadData leaves that blank row in place.
                flxDocControl.Rows = 1

                flxDocControl.Rows = 2

                ' Clearing Cut here is what re-arms the worker after a cancel.
                Cut = False
                ' LoadData's run reports 0 and 100, so the bar needs this 0 to 100 range.
                ' RunWorkerCompleted later resets Maximum to Rows - 1 for docGenerate.
                PrgInsDelDoc.Maximum = 100
                PrgInsDelDoc.Minimum = 0

                BackgroundWorker1.RunWorkerAsync()

                '--------------------------------------------------------------------------
                '-End     CMDRET_Click()
                '--------------------------------------------------------------------------

                'Start  CMDDOCDEL_Click()
            Case "CmdDocDel"

                ' ClickType 2 makes DoWork call undo_Estimation and then LoadData, so the grid is
                ' rebuilt after the deletion.
                CmdFilter.Enabled = False
                cmdRemFilter.Enabled = False
                CmdRet.Enabled = False
                CmdCancel.Enabled = False
                CmdDocDel.Enabled = False
                CmdClose.Enabled = False
                PrgInsDelDoc.Visible = True


                lblDesc.ForeColor = System.Drawing.Color.Red
                lblDesc.Text = "در حال حذف اسناد انبار"
                ClickType = 2

                BackgroundWorker1.RunWorkerAsync()

                ' Sets the bar to its end straight after the worker starts; undo_Estimation then
                ' reports 1, 30 and 90 as it goes.
                BackgroundWorker1.ReportProgress(100)
                '--------------------------------------------------------------------------
                '-End     CMDDOCDEL_Click()
                '--------------------------------------------------------------------------

                'Start  CMDFILTER_Click(Index As Integer)
            Case "CmdFilter"
                ' Puts the last filter back into Dsc_Srch.fvpDesc before report generator 305
                ' opens with this form as its caller. Once outcall returns, only Filter, Remove
                ' filter and Reload are re-enabled.
                Dsc_Srch.fvpDesc = OldfvpDesc
                CmdFilter.Enabled = False
                cmdRemFilter.Enabled = False
                CmdRet.Enabled = False
                CmdCancel.Enabled = False
                CmdDocDel.Enabled = False
                CmdClose.Enabled = False
                Dim HH As New frmReportGenerator
                HH.callerForm = Me
                HH.outcall(305, True, "‌تعيين محدوده ارزيابيها", Nothing, OldfvpDesc, True, FilCaption, False)

                CmdFilter.Enabled = True
                cmdRemFilter.Enabled = True
                CmdRet.Enabled = True
                Me.Cursor = Cursors.Default

                '--------------------------------------------------------------------------
                '-End     CMDFILTER_Click(Index As Integer)
                'Start  CMDREMFILTER_Click(Index As Integer)        
            Case "cmdRemFilter"
                ' An empty fvpDesc makes the next LoadData fall back to the mode's default view.
                ' The grid itself is not reloaded here.
                Dsc_Srch.fvpDesc = ""
                Me.Text = ""
                Me.Cursor = Cursors.Default
                '--------------------------------------------------------------------------
                '-End     CMDREMFILTER_Click(Index As Integer)
                'Start  cmdLeave_Click()        
            Case "CmdCancel"
                PrgInsDelDoc.Visible = True
                lblDesc.ForeColor = System.Drawing.Color.Purple
                lblDesc.Text = "ثبت اسناد قطع شد"
                ClickType = 1
                flxDocControl.Rows = 1
                BackgroundWorker1.RunWorkerAsync()
                BackgroundWorker1.ReportProgress(1)
                FormBusyMode(False)


        End Select

    End Sub

    ''' <summary>
    ''' For each ticked row, opens its own transaction on MyCn and runs
    ''' dbo.INA_spDocControlDocGenWithiDRD with the financial year and five values: a date-mode
    ''' code, an optional date, the system code, the user code and the row's idRD. Each row is
    ''' committed or rolled back alone, so one failure does not undo other rows. The outcome is
    ''' written to the error column and the row is unticked.
    ''' </summary>
    Private Sub docGenerate()

        On Error GoTo ErrHandler
        Dim param As String = ""
        Dim i As Integer
        Dim iError As Integer = 1

        ' With only the header row, both loops below run zero times.
        If flxDocControl.Rows = 0 Then Exit Sub

        With flxDocControl

            BackgroundWorker1.ReportProgress(0)

            ' Checked before any transaction starts and over every row, ticked or not. If any
            ' row's date converts to a value greater than the chosen custom date, a message is
            ' shown and nothing is generated.
            If optDocDateCust.Checked Then
                For i = 1 To flxDocControl.Rows - 1
                    If Cut Then
                        BackgroundWorker1.CancelAsync()
                        Exit For
                    End If
                    If JMPUB.DateConvert.DtoN(flxDocControl(i, clRDDate)) > JMPUB.DateConvert.DtoN(mseDocDate.Text) Then
                        MsgBox("تاريخ سند بايد از تاريخ :" & flxDocControl(i, clRDDate) & "بزرگتر يا مساوي با آن باشد")
                        BackgroundWorker1.CancelAsync()
                        Exit Sub
                    End If
                Next i
            End If

            Dim sqlstring As String = ""
            Dim Res1 As Integer
            Dim InvListI As String

            Dim Trans As SqlTransaction
            For i = 1 To flxDocControl.Rows - 1
                If Cut Then
                    BackgroundWorker1.CancelAsync()
                    Exit For
                End If
                ' Column 4 is read as a Boolean. ChkSelAllRD writes True or False there, while the
                ' edit handlers write the strings "-1" and "0", which VB converts to True and
                ' False.
                If flxDocControl(i, 4) Then
                    Trans = MyCn.BeginTransaction

                    If optDocDateArz.Checked = True Then

                        ' Mode code 0 (optDocDateArz) and code 1 (optDocDateRD) leave the date,
                        ' system code and user code as NULL; only code 2 fills them in.
                        InvListI = "0,NULL,NULL,NULL," & flxDocControl(i, clID_RD)

                        sqlstring = "  Exec dbo.INA_spDocControlDocGenWithiDRD  '" & txtFinancYear.Text & "'," & InvListI
                        ' Arguments are MsgFlag True, timeout 0, the main connection, cmdMsgFlag
                        ' False and the row transaction. With cmdMsgFlag False, param receives
                        ' only the error description, without the command text.
                        Res1 = ExecuteXWithMsg(sqlstring, True, 0, False, False, iError + 1, Trans, param)

                    End If

                    If optDocDateRD.Checked = True Then
                        InvListI = "1,NULL,NULL,NULL," & flxDocControl(i, clID_RD)

                        sqlstring = "  Exec dbo.INA_spDocControlDocGenWithiDRD  '" & txtFinancYear.Text & "'," & InvListI
                        Res1 = ExecuteXWithMsg(sqlstring, True, 0, False, False, iError + 1, Trans, param)
                    End If


                    If optDocDateCust.Checked = True Then


                        ' Custom-date mode passes the date from mseDocDate as a number, plus the
                        ' system code and the current user code.
                        InvListI = "2," & DateConvert.DtoN(mseDocDate.Text) & "," & objConnect.SystemCode & "," & MyUserCode & "," & flxDocControl(i, clID_RD)
                        sqlstring = "  Exec dbo.INA_spDocControlDocGenWithiDRD  '" & txtFinancYear.Text & "'," & InvListI
                        Res1 = ExecuteXWithMsg(sqlstring, True, 0, False, False, iError + 1, Trans, param)
                    End If

                    ' A negative result means the command failed, either -2 or the negated
                    ' SqlException number. The row is rolled back and its error column turns
                    ' yellow with the message. On success the column turns green and is cleared.
                    ' In both cases the row is unticked, so a second run skips it.
                    If Res1 < 0 Then

                        Trans.Rollback()
                        .TextMatrix(i, clErrDesc) = param.Trim
                        .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, i, clErrDesc) = Color.Yellow
                        .RowData(i) = 1
                        .TextMatrix(i, clChecked) = "0"
                    Else
                        Trans.Commit()
                        .TextMatrix(i, clErrDesc) = ""
                        .Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, i, clErrDesc) = Color.Green
                        .RowData(i) = 1
                        .TextMatrix(i, clChecked) = "0"
                    End If

                End If
                ' Reports every row index, ticked or not, which is why RunWorkerCompleted sets the
                ' bar's Maximum to Rows - 1.
                BackgroundWorker1.ReportProgress(i)
            Next i


        End With

        Exit Sub
' Cancels the worker and pushes the error onto the JMPUB.SQLLib stack at level iError, adding the
' last procedure message held in param.
ErrHandler:
        BackgroundWorker1.CancelAsync()
        If Not JMPUB.SQLLib.CheckAdoErr(Err, iError) Then
            If Not JMPUB.SQLLib.CheckVBErr(iError) Then JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", iError)
        End If
        JMPUB.SQLLib.PushErr("CmdSave: Can't Complete The Operations!" & param, iError)
        DevTools.QueryErrors()
    End Sub

    ''' <summary>
    ''' Runs as one transaction. Each ticked row's idRD and EstType go into #idrds, and then
    ''' dbo.INA_spDeletePricing runs in the same transaction and connection session. Any failure
    ''' rolls the whole batch back. local_OK records whether the transaction is still open, so the
    ''' handler knows whether to roll back.
    ''' </summary>
    Private Sub undo_Estimation()
        Dim lINDEX As Integer = 1
        Dim iRow As Integer
        Dim local_OK As Boolean
        Dim TmpSQL As String
        Dim tmpRs As System.Data.DataTable
        Dim t As SqlTransaction
        On Error GoTo ErrHandler
        t = MyCn.BeginTransaction
        local_OK = True
        BackgroundWorker1.ReportProgress(1)
        For iRow = 1 To flxDocControl.Rows - 1
            If Cut Then
                BackgroundWorker1.CancelAsync()
                Exit For
            End If


            ' Reads the cell's checkbox state (flexcpChecked), not its text, to decide whether the
            ' row is selected.
            If flxDocControl.Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpChecked, iRow, clChecked) = C1.Win.C1FlexGrid.CheckEnum.Checked Then

                ' Skips any idRD already in #idrds, so an id listed on several grid rows is
                ' inserted only once.
                TmpSQL = "Select * from #idrds Where IdRD =" & flxDocControl.TextMatrix(iRow, clID_RD)
                tmpRs = SQLLib.SelectX(TmpSQL, t)

                If tmpRs.Rows.Count = 0 Then
                    TmpSQL = "insert into #idRDS (idRD , EstType ) values ( " & flxDocControl.TextMatrix(iRow, clID_RD) & "," & flxDocControl.TextMatrix(iRow, clEstType) & " ) "
                    ' A negative ExecuteX result jumps to the handler, which rolls back every
                    ' insert made so far together with the procedure call.
                    If ExecuteX(TmpSQL, False, , , True, lINDEX + 1, t) < 0 Then GoTo ErrHandler

                End If

            End If

        Next iRow

        BackgroundWorker1.ReportProgress(30)

        If ExecuteX("dbo.INA_spDeletePricing ", False, 0, False, True, 1, t) < 0 Then GoTo ErrHandler

        t.Commit()
        BackgroundWorker1.ReportProgress(90)

        ' Cleared after the commit so that the handler never calls Rollback on a committed
        ' transaction.
        local_OK = False


        Exit Sub
ErrHandler:
        BackgroundWorker1.CancelAsync()
        If Not SQLLib.CheckAdoErr(Err, lINDEX) Then
            If Not SQLLib.CheckVBErr(lINDEX) Then SQLLib.PushErr("CmdSave: Unknown Error! ", lINDEX)
        End If
        If local_OK Then
            t.Rollback()
            local_OK = False
        End If
        SQLLib.PushErr("undo_Estimation: Can't Complete The Operations!", lINDEX)
        DevTools.QueryErrors()

    End Sub

    Private Sub Exit_Click()
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggles a row between two states kept in RowData. State 1 becomes 0 (white, strikethrough,
    ''' "-1" in the check column), and any other value becomes 1 (yellow, "0"). PaintC moves the
    ''' current cell to column clErrDesc, so the strikethrough lands on that cell, and the saved
    ''' column is restored at the end.
    ''' </summary>
    Private Sub flxDocControl_AfterEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxDocControl.AfterEdit


        Dim lRow As Integer = EventArgs.Row
        Dim lCol As Integer
        Dim lColor As System.Drawing.Color
        With flxDocControl
            lCol = .Col
            If .RowData(lRow) = 1 Then
                .RowData(lRow) = 0
                lColor = Color.White
                Call PaintC(lRow, lColor)
                .CellFontStrikethru = True
                .TextMatrix(lRow, clChecked) = "-1"
            Else
                .RowData(lRow) = 1
                lColor = Color.Yellow
                Call PaintC(lRow, lColor)
                .CellFontStrikethru = False
                .TextMatrix(lRow, clChecked) = "0"
            End If
            .Col = lCol
        End With
    End Sub
    ''' <summary>
    ''' Intentionally empty; edits proceed without any pre-check.
    ''' </summary>
    Private Sub flxDocControl_BeforeEdit(ByVal sender As Object, ByVal EventArgs As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxDocControl.BeforeEdit
        With flxDocControl
        End With
    End Sub
    Private Sub flxDocControl_Enter(ByVal sender As Object, ByVal EventArgs As System.EventArgs) Handles flxDocControl.Enter
        ' lblDesc is enabled only after LoadData has found a row with a note, so the label appears
        ' on focus only in that case.
        If lblDesc.Enabled Then lblDesc.Visible = True
    End Sub


    ''' <summary>
    ''' Delete does the same toggle as AfterEdit. The current column moves to 4 so that its back
    ''' colour can be read, and rows whose column-4 cell is GrayText are left unchanged. The
    ''' original column is restored afterwards.
    ''' </summary>
    Private Sub flxDocControl_KeyDown(ByVal sender As Object, ByVal EventArgs As System.Windows.Forms.KeyEventArgs) Handles flxDocControl.KeyDown

        With flxDocControl
            Dim lCol As Integer = .Col
            Dim lColor As System.Drawing.Color
            .Col = 4
            lColor = .CellBackColor
            Select Case EventArgs.KeyCode
                Case System.Windows.Forms.Keys.Delete

                    If Not lColor.Equals(SystemColors.GrayText) Then
                        If .RowData(.Row) = 1 Then
                            .RowData(.Row) = 0
                            lColor = Color.White
                            Call PaintC(.Row, lColor)
                            .CellFontStrikethru = True
                            .TextMatrix(.Row, clChecked) = "-1"
                        Else
                            .RowData(.Row) = 1
                            lColor = Color.Yellow
                            Call PaintC(.Row, lColor)
                            .CellFontStrikethru = False
                            .TextMatrix(.Row, clChecked) = "0"
                        End If
                    End If

            End Select
            .Col = lCol
        End With

    End Sub


    Private Sub flxDocControl_Leave(ByVal sender As Object, ByVal EventArgs As System.EventArgs) Handles flxDocControl.Leave
        lblDesc.Visible = False
    End Sub
    ''' <summary>
    ''' The financial year is required. Without it the method exits before hiding columns, setting
    ''' the default date and creating #idrds, so later queries that join #idrds have no table to
    ''' join.
    ''' </summary>
    Private Sub frmDocControl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        Dim param As String

        txtFinancYear.Text = Trim(Pub1.objYear.Financyear)
        If Trim(txtFinancYear.Text) = "" Then
            MsgBox("سال مشخص نشده است")
            Exit Sub
        End If


        With Me.flxDocControl
            ' Hides the idRD, momOpCode, DocDesc and EstType columns. They are still read by
            ' docGenerate, undo_Estimation and LoadData.
            .ColHidden(10) = True
            .ColHidden(9) = True
            .ColHidden(11) = True
            .ColHidden(12) = True

        End With
        CmdCancel.Enabled = False
        mseDocDate.Text = JMPUB.DateConvert.sdate()

        ' Drops any existing copy of #idrds and then creates it on the main connection's session.
        ' The table lasts only as long as that session, which FormClosing ends.
        param = " If exists (select * from dbo.sysobjects where id = object_id(N'[#idrds]') and OBJECTPROPERTY(id, N'IsUserTable') = 1) " & _
                " Drop Table [#idrds] "
        param = param & " CREATE TABLE #idrds (idrd bigint NOT NULL,note char(50) NULL , EstType TINYINT null , momOpCode smallint NULL,DocDesc varchar(50) NULL , UserCode int  null , docDate int null)  "
        ' ExecuteNonQuery returns -1 for statements that report no row count, as here, so only
        ' values below -1 (ExecuteX's -2 or a negated SQL error number) count as failure.
        If ExecuteX(param, , , , True, 1) < -1 Then
            DevTools.QueryErrors()
        End If


    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move focus. Any key for which IsNumber returns 0 is swallowed by
    ''' setting the ByRef KeyAscii to 0.
    ''' </summary>
    Private Sub mskForm_KeyPress(ByRef Index As Integer, ByRef KeyAscii As Short)
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        If IsNumber(KeyAscii) = 0 Then
            KeyAscii = 0
        End If
    End Sub
    ''' <summary>
    ''' The document date box is used only in custom-date mode, so it is shown only when neither the
    ''' Arz option nor the RD option is checked.
    ''' </summary>
    Private Sub optDocDate_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDocDateCust.CheckedChanged, optDocDateArz.CheckedChanged, optDocDateRD.CheckedChanged

        If optDocDateArz.Checked = True Or optDocDateRD.Checked = True Then
            mseDocDate.Visible = False
            lblDocDate.Visible = False
        Else
            mseDocDate.Visible = True
            lblDocDate.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Same key rules as mskForm_KeyPress: Enter becomes Tab and non-numeric keys are cleared.
    ''' </summary>
    Private Sub txtForm_KeyPress(ByRef Index As Integer, ByRef KeyAscii As Short)
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        If IsNumber(KeyAscii) = 0 Then
            KeyAscii = 0
        End If
    End Sub
    ''' <summary>
    ''' Wraps the current filter SQL, or the mode's default view, as the derived table C. It
    ''' left-joins #idrds to pick up each record's note, filters by EstType and financial year, and
    ''' orders by rdtype, InvCode, TypeNo and RdNo. For CallType 3 with no filter the query is
    ''' Select C.*, I.note from (Select * from Ina_vuAdjustEvaluateControl) C left outer join #idrds
    ''' ... Where C.EstType In (4,5,6).
    ''' </summary>
    Private Sub LoadData()
        On Error GoTo ErrHandler
        Dim lINDEX As Integer = 1
        Dim lRow As Integer
        Dim local_OK As Boolean
        Dim TmpSQL As String
        Dim RS As System.Data.DataTable = New Data.DataTable()

        With flxDocControl

            Select Case CallType

                Case 2 '----- صدوراسنادانبار
                    ' The default view is written back into Dsc_Srch.fvpDesc, so it remains the
                    ' filter for later loads until cmdRemFilter clears it.
                    If Trim(Dsc_Srch.fvpDesc) = "" Then
                        Dsc_Srch.fvpDesc = "Select * from dbo.Ina_vuAdjustDocControl"
                    End If

                    TmpSQL = "Select C.* , I.note from ( " & Trim(Dsc_Srch.fvpDesc) & ") C" & " left outer join #idrds I on C.idRD =I.idRD " & " Where C.EstType = 0 And FinancYear=" & txtFinancYear.Text & "  order by  rdtype , InvCode , TypeNo , RdNo "
                    RS = JMPUB.SQLLib.SelectX(TmpSQL, Nothing, "", True, lINDEX, 0, False, False, 60 * 60)

                Case 1 '------- حذف ارزيابي هاي استاندارد
                    If Trim(Dsc_Srch.fvpDesc) = "" Then
                        Dsc_Srch.fvpDesc = "Select * from dbo.Ina_vuAdjustEvaluateControl"
                    End If
                    TmpSQL = "Select C.* , I.note from ( " & Trim(Dsc_Srch.fvpDesc) & ") C" & " left outer join #idrds I on C.idRD =I.idRD " & " Where C.EstType = 0 " & " And FinancYear=" & txtFinancYear.Text & " order by  rdtype , InvCode , TypeNo , RdNo "
                    RS = JMPUB.SQLLib.SelectX(TmpSQL, Nothing, "", True, lINDEX, 0, False, False, 60 * 60)


                Case 3 ' ‌صدور اسنادانبار درتکنولوژی فرآیند
                    If Trim(Dsc_Srch.fvpDesc) = "" Then
                        Dsc_Srch.fvpDesc = "Select * from Ina_vuAdjustEvaluateControl"
                    End If
                    TmpSQL = "Select C.* , I.note from ( " & Trim(Dsc_Srch.fvpDesc) & " ) C" & " left outer join #idrds I on C.idRD =I.idRD" _
                    & " Where C.EstType In (4,5,6)  And FinancYear=" & txtFinancYear.Text & " order by  rdtype , InvCode , TypeNo , RdNo "
                    RS = JMPUB.SQLLib.SelectX(TmpSQL, Nothing, "", True, lINDEX, 0, False, False, 60 * 60)

                Case 4 ' ‌صدور اسناد قیمت محصول فرآیند
                    If Trim(Dsc_Srch.fvpDesc) = "" Then
                        Dsc_Srch.fvpDesc = "Select * from dbo.Ina_vuAdjustDocControl"
                    End If
                    TmpSQL = "Select C.* , I.note from ( " & Trim(Dsc_Srch.fvpDesc) & "  ) C" & " left outer join #idrds I on C.idRD =I.idRD " & " Where C.EstType In (4,5,6,9) and CatCode = 31  And FinancYear=" & txtFinancYear.Text & " order by  rdtype , InvCode , TypeNo , RdNo "
                    RS = JMPUB.SQLLib.SelectX(TmpSQL, Nothing, "", True, lINDEX, 0, False, False, 60 * 60)

            End Select


            ' With no result rows the grid is left as it was. After CmdRet that means the header
            ' plus one blank row.
            If RS.Rows.Count > 0 Then
                ' Row 0 is the header, so three records give Rows = 4 and data rows 1 to 3.
                .Rows = RS.Rows.Count + 1
                lRow = 0
                For Each row As System.Data.DataRow In RS.Rows
                    lRow = lRow + 1
                    ' A fresh row has RowData 0 and is ticked ("-1" below). This is the state that
                    ' the edit toggles switch away from.
                    .RowData(lRow) = 0
                    .CellBackColor = SystemColors.GrayText
                    .TextMatrix(lRow, clRow) = CStr(lRow)
                    ' RDType 1 gets one label and every other value gets the other.
                    .TextMatrix(lRow, clType) = IIf(row("RDType") = 1, "رسيد", "تحويل")
                    .TextMatrix(lRow, clInv) = row("InvName")
                    .TextMatrix(lRow, clRDNo) = CStr(row("RDNo"))
                    .TextMatrix(lRow, clTypeNo) = CStr(row("RecDlvTypeDsc"))
                    ' The stored integer date is shown through NtoD. docGenerate converts it back
                    ' with DtoN for the custom-date check.
                    .TextMatrix(lRow, clRDDate) = JMPUB.DateConvert.NtoD(CInt(row("RDDate")))
                    .TextMatrix(lRow, clID_RD) = row("idRD")
                    .TextMatrix(lRow, clmomOpCode) = NullCheck(row("momOpCode"))
                    .TextMatrix(lRow, clDocDesc) = Trim(NullCheck(row("DocDesc")))
                    .TextMatrix(lRow, clEstDesc) = Trim(NullCheck(row("EstDesc")))
                    .TextMatrix(lRow, clEstType) = NullCheck(row("EstType"))
                    .TextMatrix(lRow, clChecked) = "-1"
                    .TextMatrix(lRow, clErrDesc) = Trim(NullCheck(row("note")))

                    ' A non-null note from #idrds marks the row: it turns yellow, gets RowData 1
                    ' and is unticked, and lblDesc is enabled so the note hint can show.
                    If Not IsDBNull(row("note")) Then


                        .CellBackColor = Color.Yellow
                        Call PaintC(lRow, Color.Yellow)
                        .RowData(lRow) = 1
                        lblDesc.Enabled = True
                        .TextMatrix(lRow, clChecked) = "0"

                    End If

                Next

            End If

            ' Merges repeated values in columns 1, 2, 3, 5 and 6. The ORDER BY places equal values
            ' on neighbouring rows.
            .MergeCells = C1.Win.C1FlexGrid.Classic.MergeSettings.flexMergeRestrictRows
            .MergeCol(1) = True
            .MergeCol(3) = True
            .MergeCol(2) = True
            .MergeCol(5) = True
            .MergeCol(6) = True

        End With

        Exit Sub
ErrHandler:
        BackgroundWorker1.CancelAsync()
        If Not JMPUB.SQLLib.CheckAdoErr(Err, lINDEX) Then
            If Not JMPUB.SQLLib.CheckVBErr(lINDEX) Then JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", lINDEX)
        End If
        If local_OK Then local_OK = False
        JMPUB.SQLLib.PushErr("CmdSave: Can't Complete The Operations!", lINDEX)
        DevTools.QueryErrors()

    End Sub

    ''' <summary>
    ''' Paints cells 5 through clErrDesc (8) of Row_. For example, row 3 gets cells (3,5) to (3,8).
    ''' The current row and column are left at (Row_, 8), so callers save and restore Col around the
    ''' call.
    ''' </summary>
    Public Sub PaintC(ByRef Row_ As Integer, ByRef Color_ As System.Drawing.Color)
        Dim lINDEX As Integer = 5
        With flxDocControl
            .Row = Row_
            Do While lINDEX <= clErrDesc
                .Col = lINDEX
                .CellBackColor = Color_
                lINDEX = lINDEX + 1
            Loop
        End With
    End Sub
    ''
    ''=============================================================================
    ''
    Public Sub outcall(ByVal Index As Integer, ByVal OwnerForm As System.Windows.Forms.Form)
        ' Entry point for callers. It stores the mode, sets the caption and tooltip, and shows the
        ' date options for every mode except 1, which only deletes and so needs no document date.
        ' No data is loaded here; the list fills when the user presses CmdRet.
        On Error GoTo ErrHandler
        CallType = Index
        Dim lINDEX As Integer = 1

        Me.Cursor = Cursors.WaitCursor

        Select Case Index

            Case 1 '---- حذف ارزيابي هاي استاندارد
                Me.Text = "حذف ارزيابي هاي استاندارد"

                ToolTip1.SetToolTip(CmdDocDel, "حذف ارزيابي هاي استاندارد")
                CmdDocDel.Visible = True

                optDocDateArz.Visible = False
                optDocDateRD.Visible = False
                optDocDateCust.Visible = False

            Case 2 '----- صدوراسنادانبار
                Me.Text = "صدور اسناد ارزيابي استاندارد"

                ToolTip1.SetToolTip(CmdDocIns, "صدور اسناد ارزيابي استاندارد")

                optDocDateArz.Visible = True
                optDocDateRD.Visible = True
                optDocDateCust.Visible = True

            Case 3 ' ‌صدور اسنادانبار درتکنولوژی فرآیند
                Me.Text = "صدوراسنادانبار"

                ToolTip1.SetToolTip(CmdDocIns, "صدوراسنادانبار")

                optDocDateArz.Visible = True
                optDocDateRD.Visible = True
                optDocDateCust.Visible = True

            Case 4 '----- حذف اسناد قیمت محصول  
                Me.Text = "صدوراسناد قیمت محصول"

                ToolTip1.SetToolTip(CmdDocIns, "صدوراسنادصورتحساب محصول")

                optDocDateArz.Visible = True
                optDocDateRD.Visible = True
                optDocDateCust.Visible = True
        End Select

        '---------------
        Me.Cursor = Cursors.Default
        ' Shows the form modelessly with OwnerForm as owner, so outcall returns at once.
        Me.Show(OwnerForm)
        '--------------------------------------------------------------------------

        Exit Sub
ErrHandler:
        If Not JMPUB.SQLLib.CheckAdoErr(Err, lINDEX) Then
            If Not JMPUB.SQLLib.CheckVBErr(lINDEX) Then JMPUB.SQLLib.PushErr("CmdSave: Unknown Error! ", lINDEX)
        End If
        DevTools.QueryErrors()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Does nothing when Cut is already set. Otherwise it runs only if the grid has a row beyond
    ''' the header, which is why CmdRet leaves Rows at 2. Redraw is switched off here and switched
    ''' back to direct drawing in RunWorkerCompleted.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim tmpSql As String = ""
        Dim param As String = ""
        Dim i As Integer = 0
        If Cut Then
            e.Cancel = True
        Else
            If flxDocControl.Rows > 1 Then
                If ClickType = 1 Then
                    Call docGenerate()
                    flxDocControl.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
                ElseIf ClickType = 2 Then
                    Call undo_Estimation()
                    flxDocControl.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
                    Call LoadData()
                Else
                    flxDocControl.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
                    BackgroundWorker1.ReportProgress(0)
                    Call LoadData()
                    BackgroundWorker1.ReportProgress(100)
                End If

                ' Cut is checked again after the work, so a stop requested mid-run is reported to
                ' RunWorkerCompleted as Cancelled.
                If Cut Then
                    e.Cancel = True
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Copies the reported number straight into the bar, so each value must lie between the bar's
    ''' Minimum and Maximum at that moment.
    ''' </summary>
    Private Sub backgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        PrgInsDelDoc.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Skipped entirely while the form is closing. Otherwise it restores the idle button state,
    ''' hides the bar, resets its range to 0 to Rows - 1 for the next docGenerate run, redraws the
    ''' grid and sets the status text: a finish message if not cancelled, otherwise a stop message
    ''' or the error text.
    ''' </summary>
    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        Dim lCol As Integer = -1
        If bClosingForm = False Then
            lblDesc.Text = "عملیات قطع شد"
            CmdCancel.Enabled = False
            CmdClose.Enabled = True
            CmdDocDel.Enabled = True
            CmdDocIns.Enabled = True
            CmdFilter.Enabled = True
            cmdRemFilter.Enabled = True
            CmdRet.Enabled = True
            CmdCancel.Enabled = False
            CmdClose.Enabled = True
            PrgInsDelDoc.Visible = False

            PrgInsDelDoc.Minimum = 0
            PrgInsDelDoc.Maximum = flxDocControl.Rows - 1
            flxDocControl.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
            Me.Cursor = Cursors.Default
            ' A reloaded list (CmdRet) is ticked whole once the worker has filled it, not while it fills it.
            If ClickType = 3 And flxDocControl.Rows > 2 Then ChkSelAllRD.Checked = True
            If Not e.Cancelled Then

                lblDesc.ForeColor = System.Drawing.Color.Green
                lblDesc.Text = "اتمام عملیات"
            ElseIf e.Cancelled = True Or e.Error IsNot Nothing Then
                lblDesc.ForeColor = System.Drawing.Color.Purple
                lblDesc.Text = "عملیات قطع شد"
                If e.Error Is Nothing Then
                Else
                    lblDesc.Text = "خطا : " & e.Error.Message
                End If
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Flags the close so that RunWorkerCompleted stays quiet, and asks the worker to stop. Closing
    ''' and reopening the shared connection ends the session that held #idrds. CreateTemporaries
    ''' then runs on the new session, as ExecuteX does whenever it has to open a connection.
    ''' </summary>
    Private Sub frmDocControl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        bClosingForm = True
        If Not BackgroundWorker1 Is Nothing Then
            BackgroundWorker1.CancelAsync()
        End If
        MyCn.Close()
        MyCn.Open()
        JMPUB.CreateDoc.CreateTemporaries()

    End Sub

    ''' <summary>
    ''' Writes the box's Boolean value into column 4 of every data row, including rows marked yellow
    ''' by a note or an earlier run.
    ''' </summary>
    Private Sub ChkSelAllRD_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSelAllRD.CheckStateChanged
        Dim i As Integer = 0
        For i = 1 To flxDocControl.Rows - 1
            flxDocControl(i, 4) = ChkSelAllRD.Checked
        Next
    End Sub
    ''' <summary>
    ''' Same as ExecuteX, except that on failure it returns the message through errmsg instead of
    ''' showing a MsgBox, and its ODBC path also honours pTimeOut. A timeout of 0 or less becomes 0,
    ''' which SqlCommand treats as no limit. It returns the affected row count or a negative code: a
    ''' SqlException with Number N gives -N, and any other error gives -2.
    ''' </summary>
    Function ExecuteXWithMsg(ByRef cmd As String, Optional ByRef MsgFlag As Boolean = True, Optional ByRef pTimeOut As Integer = 200, Optional ByRef UseSecondCnn As Boolean = False, Optional ByRef cmdMsgFlag As Boolean = True, Optional ByRef ErrLevel As Short = 0, Optional ByRef OwnTrans As IDbTransaction = Nothing, Optional ByRef errmsg As String = "") As Integer

        '---------------------------------------------------------------------------------------
        ' INPUT            : cmd COMMAND STRING TO EXECUTE
        '                  : (OPT)pTimeOut COMMAND TIMEOUT
        ' OUTPUT           : errmsg ERROR MESSAGE
        ' RETURNS          : >=0 AFFECTED ROWS ; <0 ERROR CODE (-2:UNKOWN ERROR)
        '---------------------------------------------------------------------------------------
        errmsg = ""
        ' Clears the shared SQLLib error state so that a caller never sees an error left over from
        ' an earlier command.
        SQLLib.SqlError = 0
        SQLLib.SqlErrorDesc = ""
        Err.Clear()
        On Error GoTo ErrHandler
        Dim rs As Integer
        Dim adp As System.Data.Odbc.OdbcDataAdapter
        Dim cmdp As System.Data.Odbc.OdbcCommand
        Dim cnn As System.Data.Odbc.OdbcConnection
        Dim adps As System.Data.SqlClient.SqlDataAdapter
        Dim cmds As System.Data.SqlClient.SqlCommand
        Dim cnns As System.Data.SqlClient.SqlConnection

        If UseSecondCnn Then
            ' A closed connection is reopened, and CreateTemporaries is called before the command
            ' runs on it.
            If Pub1.MyCn2.State <> ConnectionState.Open Then Pub1.MyCn2.Open() : JMPUB.CreateDoc.CreateTemporaries()
            cnn = Pub1.MyCn2
            adp = New System.Data.Odbc.OdbcDataAdapter
            If OwnTrans Is Nothing Then
                cmdp = New System.Data.Odbc.OdbcCommand(cmd, cnn)
            Else
                cmdp = New System.Data.Odbc.OdbcCommand(cmd, cnn, OwnTrans)
            End If
            cmdp.CommandTimeout = IIf(pTimeOut > 0, pTimeOut, 0)
            rs = cmdp.ExecuteNonQuery()
            adp.Dispose()
            cmdp.Dispose()
        Else
            If Pub1.MyCn.State <> ConnectionState.Open Then Pub1.MyCn.Open() : JMPUB.CreateDoc.CreateTemporaries()
            cnns = Pub1.MyCn
            adps = New System.Data.SqlClient.SqlDataAdapter
            If OwnTrans Is Nothing Then
                cmds = New SqlClient.SqlCommand(cmd, cnns)
            Else
                cmds = New SqlClient.SqlCommand(cmd, cnns, OwnTrans)
            End If
            cmds.CommandTimeout = IIf(pTimeOut > 0, pTimeOut, 0)
            rs = cmds.ExecuteNonQuery()
            cmds.Dispose()
            adps.Dispose()
        End If
        SQLLib.SqlError = 0
        ExecuteXWithMsg = rs
        Exit Function
' errmsg first gets the bare description. When MsgFlag is set it is rebuilt, adding the command
' text and error number only if cmdMsgFlag is also set. The error is then pushed onto the SQLLib
' stack one level below ErrLevel.
ErrHandler:
        SQLLib.SqlError = -1
        SQLLib.SqlErrorDesc = Err.Description
        errmsg = Err.Description
        rs = -2
        If UseSecondCnn Then
            If Not (adp Is Nothing Or cmdp Is Nothing) Then adp.Dispose() : cmdp.Dispose()
            ' The ODBC ErrorCode is returned as it is, without negation, unlike the SqlClient path
            ' below.
            If TypeOf Err.GetException Is System.Data.Odbc.OdbcException Then rs = CType(Err.GetException, System.Data.Odbc.OdbcException).ErrorCode
        Else
            If Not (adps Is Nothing Or cmds Is Nothing) Then adps.Dispose() : cmds.Dispose()
            If TypeOf Err.GetException Is SqlClient.SqlException Then rs = -1 * CType(Err.GetException, SqlClient.SqlException).Number
        End If
        If MsgFlag = True Then
            Dim errRes As String
            errRes = Err.Description & IIf(Not cmdMsgFlag, "", vbCr & vbCr & " Command : " & cmd & vbCr & " Errore Code : " & CStr(Err.Number))
            errmsg = errRes
        End If
        If Not SQLLib.CheckAdoErr(Err, ErrLevel + 1) Then
            If Not SQLLib.CheckVBErr(ErrLevel + 1) Then SQLLib.PushErr("Unknown Error! ", ErrLevel + 1) : SQLLib.PushErr("", ErrLevel + 1)
        End If
        Return (rs)
    End Function

    ''' <summary>
    ''' Runs one non-query command on the main SqlClient connection, or on the second ODBC
    ''' connection when UseSecondCnn is set, optionally inside OwnTrans. It returns the affected row
    ''' count, the negated SqlException number, the raw ODBC error code, or -2. When MsgFlag is set,
    ''' a failure is shown in a message box.
    ''' </summary>
    Public Function ExecuteX(ByRef cmd As String, Optional ByRef MsgFlag As Boolean = False, Optional ByRef pTimeOut As Integer = 200, Optional ByRef UseSecondCnn As Boolean = False, Optional ByRef cmdMsgFlag As Boolean = True, Optional ByRef ErrLevel As Short = 0, Optional ByRef OwnTrans As IDbTransaction = Nothing) As Integer
        '---------------------------------------------------------------------------------------
        ' INPUT            : cmd COMMAND STRING TO EXECUTE
        '                  : (OPT)pTimeOut COMMAND TIMEOUT
        ' OUTPUT           : -
        ' RETURNS          : >=0 AFFECTED ROWS ; <0 ERROR CODE (-2:UNKOWN ERROR)
        '---------------------------------------------------------------------------------------
        SQLLib.SqlError = 0
        SQLLib.SqlErrorDesc = ""
        Err.Clear()
        On Error GoTo ErrHandler
        Dim rs As Integer
        Dim adp As System.Data.Odbc.OdbcDataAdapter
        Dim cmdp As System.Data.Odbc.OdbcCommand
        Dim cnn As System.Data.Odbc.OdbcConnection
        Dim adps As System.Data.SqlClient.SqlDataAdapter
        Dim cmds As System.Data.SqlClient.SqlCommand
        Dim cnns As System.Data.SqlClient.SqlConnection

        If UseSecondCnn Then
            If Pub1.MyCn2.State <> ConnectionState.Open Then Pub1.MyCn2.Open() : JMPUB.CreateDoc.CreateTemporaries()
            cnn = Pub1.MyCn2
            adp = New System.Data.Odbc.OdbcDataAdapter
            If OwnTrans Is Nothing Then
                cmdp = New System.Data.Odbc.OdbcCommand(cmd, cnn)
            Else
                cmdp = New System.Data.Odbc.OdbcCommand(cmd, cnn, OwnTrans)
            End If
            ' The ODBC path always runs without a time limit, whatever pTimeOut holds.
            cmdp.CommandTimeout = 0
            rs = cmdp.ExecuteNonQuery()
            adp.Dispose()
            cmdp.Dispose()
        Else
            If Pub1.MyCn.State <> ConnectionState.Open Then Pub1.MyCn.Open() : JMPUB.CreateDoc.CreateTemporaries()
            cnns = Pub1.MyCn
            adps = New System.Data.SqlClient.SqlDataAdapter
            If OwnTrans Is Nothing Then
                cmds = New SqlClient.SqlCommand(cmd, cnns)
            Else
                cmds = New SqlClient.SqlCommand(cmd, cnns, OwnTrans)
            End If
            cmds.CommandTimeout = IIf(pTimeOut > 0, pTimeOut, 0)
            rs = cmds.ExecuteNonQuery()
            cmds.Dispose()
            adps.Dispose()
        End If
        SQLLib.SqlError = 0
        ExecuteX = rs
        Exit Function
ErrHandler:
        SQLLib.SqlError = -1
        SQLLib.SqlErrorDesc = Err.Description
        ' -2 stays the result unless the exception is a provider exception that supplies its own
        ' code.
        rs = -2
        If UseSecondCnn Then
            If Not (adp Is Nothing Or cmdp Is Nothing) Then adp.Dispose() : cmdp.Dispose()
            If TypeOf Err.GetException Is System.Data.Odbc.OdbcException Then rs = CType(Err.GetException, System.Data.Odbc.OdbcException).ErrorCode
        Else
            If Not (adps Is Nothing Or cmds Is Nothing) Then adps.Dispose() : cmds.Dispose()
            If TypeOf Err.GetException Is SqlClient.SqlException Then rs = -1 * CType(Err.GetException, SqlClient.SqlException).Number
        End If
        If MsgFlag = True Then
            Dim errRes As String
            errRes = Err.Description & IIf(Not cmdMsgFlag, "", vbCr & vbCr & " Command : " & cmd & vbCr & " Errore Code : " & CStr(Err.Number))
            MsgBox(errRes, , "Errore in ExecuteX ")
        End If
        If Not SQLLib.CheckAdoErr(Err, ErrLevel + 1) Then
            If Not SQLLib.CheckVBErr(ErrLevel + 1) Then SQLLib.PushErr("Unknown Error! ", ErrLevel + 1) : SQLLib.PushErr("", ErrLevel + 1)
        End If
        ExecuteX = rs
    End Function

    ''' <summary>
    ''' Only raises the flag. A running job stops at the next row check, and RunWorkerCompleted then
    ''' shows the stop state.
    ''' </summary>
    Private Sub CmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Cut = True
    End Sub

    ''' <summary>
    ''' Resume Next covers the dialog setup; error handling switches back to ErrHandler just before
    ''' SaveExcel. AsDisplayed with OpenXml writes an .xlsx file using the grid's displayed text.
    ''' </summary>
    Private Sub CmdExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExportExcel.Click

        Dim lINDEX As Integer = 1
        On Error GoTo ErrHandler

        Dim dlgSave As New SaveFileDialog
        Dim FileToOpen As String = ""
        On Error Resume Next
        dlgSave.Filter = "Excel files (*.xlsx)|*.xlsx"
        dlgSave.Title = "ذخیره فایل اکسل"
        dlgSave.DefaultExt = "xlsx"
        dlgSave.OverwritePrompt = True
        dlgSave.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        dlgSave.RestoreDirectory = True
        If dlgSave.ShowDialog() = DialogResult.OK Then
            FileToOpen = dlgSave.FileName
            On Error GoTo ErrHandler
            Me.flxDocControl.SaveExcel(FileToOpen, C1.Win.C1FlexGrid.FileFlags.AsDisplayed Or C1.Win.C1FlexGrid.FileFlags.OpenXml)
        End If
        dlgSave.Dispose()

        Exit Sub
ErrHandler:

        If Not SQLLib.CheckAdoErr(Err, lINDEX) Then
            If Not SQLLib.CheckVBErr(lINDEX) Then SQLLib.PushErr("CmdSave: Unknown Error! ", lINDEX)
        End If
        DevTools.QueryErrors()
        Me.Cursor = Cursors.Default

    End Sub
End Class
