' Assigns permanent document numbers and one shared batch number to approved temporary accounting
' documents within a date range. Each time the form is activated, it reads the financial year's
' start date, the highest permanent number already used and the next batch number. The load button
' lists every unnumbered document between that start date and the entered end date, and puts a
' proposed permanent number for each one in fgList. Saving writes the grid's numbers back to
' A_AccDocuments row by row, so the grid is the only link between loading and saving. Read access
' is checked on load and write access on save.
Imports JMPUB
Imports JMPUB.Message
Imports JMPUB.SQLLib
Imports JMPUB.Pub1
Imports JMPUB.DateConvert
Imports JMPUB.Tools
Imports DevExpress.XtraEditors
Friend Class frmTotalDoc
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' These match the fgList column indexes that End_Date_Valid and save use as literals; row 0 is
    ''' the header, so data rows start at 1.
    ''' </summary>
    Const clAllDocNo As Short = 1
    Const clTempDocNo As Short = 2
    Const clstrDocDate As Short = 3
    Const clDocDesc As Short = 4
    Const clFinancYear As Short = 5
    Const clTotDocNo As Short = 6
    Private FistFLoad As Boolean
    Private SqlSt As String
    Private Cstate As Short
    ''' <summary>
    ''' Dates are held as integers from DtoN, so the range check and the SQL condition compare them
    ''' as numbers.
    ''' </summary>
    Public StartDateVal As Integer
    Public EndDateVal As Integer
    Private InvExitDocDate As Integer
    Private StrInvExitDocDate As String
    ''' <summary>
    ''' This is the highest AlDocNo already saved for the year, or 0, and the numbering in
    ''' End_Date_Valid continues from it.
    ''' </summary>
    Private MaxAlDocNo As Integer
    Private GRQ2_Open As Boolean
    Private FQr As DataTable
    ''' <summary>
    ''' Set when the user lacks read access or no temporary document exists; the Activated handler
    ''' closes the form when it is true.
    ''' </summary>
    Private ExitForm As Boolean
    Private UserAcR As typAccess


    ''' <summary>
    ''' A transition is encoded as the old state times ten plus the new state. Moving from 2 to 4
    ''' gives 24, which enables show and save. An unlisted pair shows a message, but the new state
    ''' is still stored.
    ''' </summary>
    Public Sub SetState(ByRef n_state As Short)
        Dim nstate As Short
        If Cstate = n_state Then Exit Sub
        nstate = Cstate * 10 + n_state
        Select Case nstate
            Case 12
                End_Date.Enabled = True
            Case 21
                End_Date.Enabled = False
            Case 24
                End_Date.Enabled = False
                cmdshowdoc.Enabled = True
                cmdsave.Enabled = True
            Case 41
                cmdsave.Enabled = False
                cmdshowdoc.Enabled = False
            Case 42
                End_Date.Enabled = MyBase.Enabled
                cmdsave.Enabled = False
            Case 45
                cmdsave.Enabled = False
            Case 51
            Case 52
                End_Date.Enabled = True
            Case Else
                MsgBox(" Error in SetState = " & Str(nstate))
        End Select
        Cstate = n_state
    End Sub
    Public Sub End_Date_Valid()

        EndDateVal = DtoN(End_Date.Text)
        Dim i As Integer
        Dim CurDocNo As Integer
        Dim MaxDocNo As Integer
        Dim SysCode As String
        Dim UserCode As String
        Dim OpCode As String
        Dim MTmpDocNo As String
        ' This test runs after EndDateVal has already been computed from the same text.
        If Len(Trim(End_Date.Text)) = 0 Then
            JMPUB.Message.Msg("تاريخ انتها را وارد كنيد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If EndDateVal < 0 Then
            JMPUB.Message.Msg("تاريخ انتهامعتبر نيست ", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If StartDateVal > EndDateVal Then
            JMPUB.Message.Msg("تاريخ انتهانبايدازتاريخ ابتداكوچكترباشد", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Only documents in the range that have no permanent number yet (AlDocNo = 0) are listed.
        ' The chosen ordering keeps rows that may share a number next to each other.
        cond = " DocDate Between  " & CStr(StartDateVal) & " And " & CStr(EndDateVal) & " AND AlDocNo = 0 "
        If Option1(0).Checked Then
            cond = cond & " ORDER BY DocDate , TempDocNo"
        Else
            cond = cond & " ORDER BY DocDate , systemCode , case AutoFlag when 1 then DocOpCode  ELSE TempDocNo END ,UserCode "
        End If
        Dim Qr As DataTable = SQLLib.UseX("A_AccDocuments", cond, Nothing, "", 0, 200, False, 3600)
        ' The second copy of the same query is filtered for documents whose docStatus is not 2.
        ' The whole range is refused if any such document exists.
        Dim View1 As New DataView(SQLLib.UseX("A_AccDocuments", cond, Nothing, "", 0, 200, False, 3600))

        If Qr.Rows.Count = 0 Then
            JMPUB.Message.Msg("سند موقتي دراين محدوده وجود ندارد", MsgBoxStyle.OkOnly)
            End_Date.Focus()
            Exit Sub
        End If

        View1.Sort = "docStatus"
        View1.RowFilter = "docStatus <> 2"
        If View1.Count > 0 Then
            JMPUB.Message.Msg(".برخي اسناد در اين محدوده تاييد نشده‌اند", MsgBoxStyle.OkOnly)
            End_Date.Focus()
            Exit Sub
        End If
        CurDocNo = 0
        MaxDocNo = MaxAlDocNo

        fgList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDNone
        fgList.Rows = 1
        ' With Option1(0), every document takes the next number. Otherwise a row reuses the
        ' previous number only when AutoFlag is not 0 and its date, system, user and DocOpCode
        ' equal the previous row's. For example, with MaxAlDocNo 40, two such matching automatic
        ' documents both get 41 and a following manual one gets 42. The remembered values start
        ' empty, so the first row takes a new number.
        For Each DR As DataRow In Qr.Rows
            If Option1(0).Checked = True Then
                MaxDocNo = MaxDocNo + 1
            ElseIf DR("AutoFlag") = 0 Or Not Trim(CStr(DR("DocDate"))) = MTmpDocNo Or Not Trim(CStr(DR("SystemCode"))) = SysCode Or Not Trim(CStr(DR("UserCode"))) = UserCode Or Not OpCode = Trim(NullCheck(DR("DocOpCode"), "")) Then
                MaxDocNo = MaxDocNo + 1
            End If
            ' These remember this row's keys for the next row's comparison; MTmpDocNo holds the
            ' date.
            MTmpDocNo = Trim(CStr(DR("DocDate")))
            SysCode = Trim(CStr(DR("SystemCode")))
            UserCode = Trim(CStr(DR("UserCode")))
            OpCode = Trim(NullCheck(DR("DocOpCode"), ""))
            CurDocNo = CurDocNo + 1
            fgList.Rows = fgList.Rows + 1
            ' Columns 5 and 6 are hidden on load. Column 1 is the number save writes, and columns
            ' 5 and 2 identify the row in its WHERE clause.
            fgList.TextMatrix(fgList.Rows - 1, 5) = CStr(DR("FinancYear"))
            fgList.TextMatrix(fgList.Rows - 1, 2) = CStr(DR("TempDocNo"))

            fgList.TextMatrix(fgList.Rows - 1, 4) = CStr(DR("DocDesc"))
            fgList.TextMatrix(fgList.Rows - 1, 1) = CStr(MaxDocNo)
            fgList.TextMatrix(fgList.Rows - 1, 6) = CStr(Rec_Pay.TotalDoc)
            fgList.TextMatrix(fgList.Rows - 1, 3) = CStr(DR("strDocDate"))
        Next DR
        fgList.Redraw = C1.Win.C1FlexGrid.Classic.RedrawSettings.flexRDDirect
        fgList.Focus()
    End Sub

    ''' <summary>
    ''' Saves every grid row with the single batch number shown in totalno. It stops at the first
    ''' non-numeric batch number or failed update.
    ''' </summary>
    Private Sub save()
        Dim ErrNo As Integer
        Dim i As Integer
        Dim sqlstring As String
        Dim Ind As Integer
        If Not IsNumeric(totalno.Text) Then GoTo ErrHandler
        With fgList
            For i = 1 To fgList.Rows - 1
                ' Each document is identified by financial year and temporary number, and receives
                ' its proposed AlDocNo and the common TOTALDOCNO.
                sqlstring = "UPDATE A_ACCDOCUMENTS SET ALDOCNO = " & .TextMatrix(i, 1) & " , TOTALDOCNO = " & CStr(CLng(totalno.Text)) & " WHERE FinancYear = " & .TextMatrix(i, 5) & " AND TempDocNo = " & .TextMatrix(i, 2)
                Ind = SQLLib.ExecuteX(sqlstring, False, 200, False, False, ErrNo + 1, Nothing)

                ' A negative result from ExecuteX ends the loop and jumps to the error handler.
                If Ind < 0 Then GoTo ErrHandler
            Next i
        End With
        Exit Sub
ErrHandler:
        PushErr("CmdSAve: Can't Complete The Operations!", ErrNo)
        DevTools.QueryErrors(False)
        ' Save is re-enabled here so the user can retry after the error is reported.
        cmdsave.Enabled = True

        fgList.Rows = fgList.Rows + 1
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub cmdLoad_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdLoad.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        End_Date_Valid()
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub cmdSave_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdsave.Click

        ' Row 0 is the header, so fewer than two rows means nothing has been loaded.
        If fgList.Rows < 2 Then Exit Sub
        If Not UserAcR.IsWrite Then
            JMPUB.Message.eMsg(enmMssg.AccessDenied, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Save stays disabled after a successful run; only the error path in save turns it back
        ' on.
        cmdsave.Enabled = False
        cmdsave.Enabled = False
        save()
    End Sub
    Private Sub cmdshowtot_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdshowtot.Click
        If fgList.Rows < 2 Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim fr As New frmTotDocItem

        fr.Show()
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Command1_Click()

    End Sub
    Private Sub frmTotalDoc_Load(eventSender As Object, eventArgs As System.EventArgs) Handles MyBase.Load
        CFP(Me)
        ExitForm = False
        UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, AccessDomains.AccDocuments)
        If Not UserAcR.IsRead Then
            ExitForm = True
        Else
            ' The financial year and total-document columns are hidden but still hold values save
            ' needs.
            fgList.ColHidden(5) = True
            fgList.ColHidden(6) = True
        End If
    End Sub
    Private Sub frmTotalDoc_Activated(eventSender As Object, eventArgs As System.EventArgs) Handles MyBase.Activated
        ' This runs on every activation, including when the user returns from child forms, so
        ' totalno and MaxAlDocNo are reread from the database each time.
        FQr = SQLLib.SelectX("A_MaxAlDocNo " & objYear.Financyear, Nothing, "", True, 0, 200, False, False, 3600)
        If FQr.Rows.Count = 0 Then
            MsgBox("سند موقت وجود ندارد")
            ExitForm = True
            Me.Close()
            Exit Sub
        End If
        StartDate.Text = NtoD(CInt(FQr.Rows(0).Item("docdate")))
        FinancYear.Text = CStr(FQr.Rows(0).Item("financyear"))
        Dim Cnt As DataTable = SQLLib.SelectX("SELECT   AD.FinancYear , MAX(  ALDOCNO  )  AS AlDocNo, MAX( TotalDocNo ) AS TotalDocNo  FROM A_AccDocuments AS AD  WHERE  FinancYear = " & FinancYear.Text & "  AND ALDocNo >  0 GROUP BY FinancYear ", Nothing, "", True, 0, 200, False, False, 3600)
        If Cnt.Rows.Count > 0 Then
            ' The next batch number is the year's highest TotalDocNo plus one, or 1 when none
            ' exists. For example, a highest value of 7 gives 8.
            totalno.Text = CStr(If(IsDBNull(Cnt.Rows(0).Item("TotalDocNo")), 1, Cnt.Rows(0).Item("TotalDocNo") + 1))
            MaxAlDocNo = CInt(IIf(IsDBNull(Cnt.Rows(0).Item("AlDocNo")), 0, Cnt.Rows(0).Item("AlDocNo")))
        Else
            totalno.Text = CStr(1)
            MaxAlDocNo = 0
        End If

        StartDateVal = DtoN(StartDate.Text)
        FistFLoad = True
        Me.Cursor = Cursors.Default
        ' Closing happens here, after the queries, so a missing read right found in Load takes
        ' effect once the form is shown.
        If ExitForm Then
            Me.Close()
        End If
    End Sub
    Private Sub End_Date_Enter(eventSender As Object, eventArgs As System.EventArgs) Handles End_Date.Enter
        End_Date.SelectAll()
    End Sub

    Private Sub SSCommand3_Click()
        Me.Close()
    End Sub
    Private Sub TotalDocGrid_DblClick()
        cmdShowDoc_Click(Me.cmdshowdoc, New System.EventArgs())
    End Sub

    Private Sub TotalDocGrid_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)

        ' Key code 13 is Enter, which opens the selected document the same way a double-click
        ' does.
        If KeyCode = 13 Then
            cmdShowDoc_Click(Me.cmdshowdoc, New System.EventArgs())
        End If

    End Sub
    Private Sub cmdShowDoc_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdshowdoc.Click
        If fgList.Rows < 2 Then Exit Sub
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim fr As New frmDocumentRecodring

        ' Opens the current row's document using the financial year and the temporary number from
        ' column 2.
        fr.outcall(FinancYear.Text, CShort(fgList.TextMatrix(fgList.Row, 2)), -1, "", Me, 0)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cmdExit_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdexit.Click
        Me.Close()
    End Sub
End Class
