' Shows the movements of one detail account under an assistant account for a financial year, date
' range and cost-center range, with debit and credit totals and the remaining balance at the
' selected row. outcall fills the filter fields from the caller, looks up the assistant account
' description and, if the user may read, runs DetailCode_Valid before showing the form modally.
' DetailCode_Valid checks the inputs, calls AF18_P1, binds the result to the grid through
' adcIntDetailSource and fills Remain with a running balance per row. CurrentItemChanged reads
' Remain at the binding position, so Remain and the grid rows must stay in the same order.
' SetState switches the controls between filter entry and browsing, keyed on Cstate.
Option Strict Off
Option Explicit On

Imports JMPUB
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid.Classic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmObsrvIntDetail
	Inherits DevExpress.XtraEditors.XtraForm
	'------------------------------------------------------------------------------
	Dim Cstate As Short
	'------------------------------------------------------------------------------
	Dim Remain(10) As Decimal
	'------------------------------------------------------------------------------
	Dim AstAccIdent As DataView
	''' <summary>
	''' Each lookup view is filled from the database once and then only re-filtered; Load clears
	''' both flags.
	''' </summary>
	Dim AstAccIdent_Open As Boolean
	Dim DetailAccIdent As DataView
	Dim DetailAccIdent_Open As Boolean
	'------------------------------------------------------------------------------
	Dim Rand As Short
    '------------------------------------------------------------------------------
    ''' <summary>
    ''' به این معنی که وقتی فرم در DialogBoX باز بشه
    ''' </summary>
    ''' <remarks></remarks>
    Public DocType As Short = -1

    ''' <summary>
    ''' Rights of the current user from UserAccess.AccessRight; both outcall and Load fetch it, and
    ''' only IsRead is tested.
    ''' </summary>
    Dim UserAcR As Pub1.typAccess
    ''' <summary>
    ''' Set by Load when the user lacks read rights; Activated then shows a message and closes the
    ''' form.
    ''' </summary>
    Dim ExitForm As Boolean
    ''' <summary>
    ''' The ByRef arguments are only read. Fields and DocType are set before DetailCode_Valid
    ''' because it reads them all to build the query. Load keeps a non-blank FinancYear and only
    ''' defaults the dates when SDocDate is blank, so these values survive when the form loads
    ''' during ShowDialog.
    ''' </summary>
    Sub outcall(ByRef pFinancYear As String, ByRef pSDocDate As String, ByRef pEDocDate As String, ByRef pAstAccCode As Integer, ByRef pDetailCode As String, ByRef pDocType As Short, _
    FromCost As String, ToCost As String)

        FinancYear.Text = pFinancYear
        SDocDate.Text = pSDocDate
        EDocDate.Text = pEDocDate
        AsstantCode.Text = CStr(pAstAccCode)
        txtFcost.Text = FromCost
        txtTcost.Text = ToCost
        System.Windows.Forms.Application.DoEvents()

        Dim TmpDataTable As DataTable
        Dim SqlStatement As String
        Dim Where_Clause As String
        ' SQLLib.UseX takes the table name and a where clause; with no match AsstantDesc keeps its
        ' current text.
        SqlStatement = "A_AstAccIdent "
        Where_Clause = " AstAccCode = " & pAstAccCode
        TmpDataTable = SQLLib.UseX(SqlStatement, Where_Clause)
        If TmpDataTable.Rows.Count > 0 Then
            AsstantDesc.Text = TmpDataTable.Rows(0)("AstAccDesc")
        End If

        DetailCode.Text = pDetailCode

        DocType = pDocType
        ' Without read rights the query is skipped but the form still opens; Load then sets
        ' ExitForm.
        UserAcR = UserAccess.AccessRight(CShort(Pub1.MyUserCode), 20, 6)
        If UserAcR.IsRead = True Then DetailCode_Valid()
        Me.ShowDialog()
    End Sub
    ''' <summary>
    ''' The transition key is old state * 10 + new state, e.g. going from 4 to 1 gives 41 (filters
    ''' enabled, grid off), 1 to 4 gives 14 (the reverse). Asking for the current state returns
    ''' without touching the controls. Any other key shows a message box, yet Cstate is still
    ''' updated.
    ''' </summary>
    Private Sub SetState(ByRef n_state As Short)

        Dim s As Short
        If Cstate = n_state Then Exit Sub
        s = Cstate * 10 + n_state
        Select Case s
            'WHEN NO DATA DISPLAY (EXPLORERDATA)
            Case 41
                FinancYear.Enabled = True
                SDocDate.Enabled = True
                EDocDate.Enabled = True
                DetailCode.Enabled = True
                AsstantCode.Enabled = True
                DetailGrid.Enabled = False
                cmdShowDoc.Enabled = False
                cmdNew.Enabled = False
            Case 14
                FinancYear.Enabled = False
                SDocDate.Enabled = False
                EDocDate.Enabled = False
                DetailCode.Enabled = False
                DetailGrid.Enabled = True
                AsstantCode.Enabled = False
                cmdShowDoc.Enabled = True
                cmdNew.Enabled = True
            Case Else
                MsgBox(" Error in SetState = " & Str(s))
        End Select
        Cstate = n_state
    End Sub
    ''' <summary>
    ''' Has no body, so the Enter handlers that call it do only their own work.
    ''' </summary>
    Private Sub HelpDisable()
    End Sub
    ''' <summary>
    ''' Checks run in order, and each failure exits before the query: both dates set and valid and
    ''' in order, then a non-blank assistant code accepted by Tools.IsNormal, then a detail code
    ''' that is numeric and present in A_DetailAccIdent. Date and assistant problems show a message;
    ''' detail-code problems clear the fields silently.
    ''' </summary>
    Private Sub DetailCode_Valid()

        Dim SDate As Integer
        Dim EDate As Integer
        Dim MySearch As String
        Dim adcIntDetail As DataTable
        Dim Recordcount As Long
        ' The unfilled date mask reads as this literal, so a blank date is caught here rather than
        ' by DtoN.
        If SDocDate.Text = "____/__/__" Then
            JMPUB.Message.Msg("تاريخ ابتداراواردكنيد", vbAbortRetryIgnore + vbYesNo)
            SDocDate.Focus()
            Exit Sub
        End If
        If EDocDate.Text = "____/__/__" Then
            JMPUB.Message.Msg("تاريخ انتهاراواردكنيد", vbAbortRetryIgnore + vbYesNo)
            EDocDate.Focus()
            Exit Sub
        End If
        SDate = DateConvert.DtoN(SDocDate.Text)
        EDate = DateConvert.DtoN(EDocDate.Text)
        ' A negative result from DtoN is treated as an invalid date.
        If SDate < 0 Then
            JMPUB.Message.Msg("تاريخ ابتداصحيح نيست", vbCritical)
            SDocDate.Focus()
            Exit Sub
        End If
        If EDate < 0 Then
            JMPUB.Message.Msg("تاريخ انتهاصحيح نيست", vbCritical)
            EDocDate.Focus()
            Exit Sub
        End If
        If SDate > EDate Then
            JMPUB.Message.Msg("تاريخ انتهانبايدازتاريخ ابتداكوچكترباشد", vbCritical)
            EDocDate.Focus()
            Exit Sub
        End If

        If Len(Trim(AsstantCode.Text)) = 0 Then
            JMPUB.Message.Msg("حساب معين را وارد كنيد", vbAbortRetryIgnore + vbYesNo)
            AsstantDesc.Text = ""
            AsstantCode.Focus()
            Exit Sub
        End If

        If Tools.IsNormal(AsstantCode.Text) = False Then
            JMPUB.Message.Msg("حساب معين بايد عدد بزرگتر از صفر باشد", vbAbortRetryIgnore + vbYesNo)
            AsstantCode.Text = ""
            AsstantDesc.Text = ""
            AsstantCode.Focus()
            Exit Sub
        End If
        ' A blank detail code ends here without a message, so the grid keeps whatever it showed
        ' before.
        If Len(Trim(DetailCode.Text)) = 0 Then
            DetailDesc.Text = ""
            Exit Sub
        End If

        If IsNumeric(DetailCode.Text) = False Then
            DetailCode.Text = ""
            DetailDesc.Text = ""
            Exit Sub
        End If
        ' The whole A_DetailAccIdent table is loaded once; later calls only change RowFilter.
        If DetailAccIdent_Open = False Then
            DetailAccIdent = New DataView(SQLLib.UseX("A_DetailAccIdent"))
            DetailAccIdent_Open = True
        End If
        ' The code passed IsNumeric above, so it is inserted into the filter as a number.
        DetailAccIdent.RowFilter = ("DetailAccCode = " & DetailCode.Text)
        If DetailAccIdent.Count = 0 Then
            DetailCode.Text = ""
            DetailDesc.Text = ""
            Exit Sub
        End If
        ' Padding happens only after the lookup succeeds, e.g. "42" becomes "000042"; CLng below
        ' turns it back to 42 for the query.
        DetailCode.Text = VB6.Format(DetailCode.Text, "000000")
        DetailDesc.Text = DetailAccIdent.Item(0).Row("DetailAccDesc")
        ' Argument order for AF18_P1: assistant code, detail code, financial year in quotes with
        ' apostrophes doubled, start and end as numbers, DocType, the start date as text, then
        ' from and to cost centers. Val turns a blank cost field into 0, and Str puts a leading
        ' space before non-negative numbers, which the SQL text tolerates.
        MySearch = "AF18_P1 " & CStr(CLng(AsstantCode.Text)) & " , "
        MySearch = MySearch & CStr(CLng(DetailCode.Text)) & " , '"
        MySearch = MySearch & Replace(FinancYear.Text, "'", "''") & "' , "
        MySearch = MySearch & Str(SDate) & " , " & Str(EDate) & " , "
        MySearch = MySearch & Str(DocType) & " , '" & DateConvert.NtoD(SDate) & "', "
        MySearch = MySearch & Str(Val(txtFcost.Text)) & " , "
        MySearch = MySearch & Str(Val(txtTcost.Text))
        adcIntDetail = SQLLib.SelectX(MySearch)
        Debug.Print(MySearch)
        ' With no rows the previous grid contents, totals and state are left as they were.
        If adcIntDetail.Rows.Count = 0 Then
            JMPUB.Message.Msg("گردشي براي اين حساب موجود نيست", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Recordcount = 0

        ' The totals are accumulated in the text boxes themselves; each assignment is reformatted
        ' by the TextChanged handlers and read back with CDbl on the next row.
        SumDebt.Text = CStr(0)
        SumCred.Text = CStr(0)

        For Each dataRow As DataRow In adcIntDetail.Rows
            SumDebt.Text = CStr(CDbl(SumDebt.Text) + Val(dataRow.Item("DebtPrice")))
            SumCred.Text = CStr(CDbl(SumCred.Text) + Val(dataRow.Item("CredPrice")))
            ' Remain starts with upper bound 10 and is enlarged with Preserve when the index
            ' reaches 10, 100, 1000, 4000, 6000 and 8000, before that index is written, so earlier
            ' balances are kept.
            If Recordcount = 10 Then
                ReDim Preserve Remain(100)
            ElseIf Recordcount = 100 Then
                ReDim Preserve Remain(1000)
            ElseIf Recordcount = 1000 Then
                ReDim Preserve Remain(4000)
            ElseIf Recordcount = 4000 Then
                ReDim Preserve Remain(6000)
            ElseIf Recordcount = 6000 Then
                ReDim Preserve Remain(8000)
            ElseIf Recordcount = 8000 Then
                ReDim Preserve Remain(100000)
            End If
            ' Example: a first row with debit 100 gives Remain(0) = -100; a second row with credit
            ' 30 gives Remain(1) = -70.
            Remain(Recordcount) = CDec(CDbl(SumCred.Text) - CDbl(SumDebt.Text))
            Recordcount = Recordcount + 1
        Next


        ' Binding through adcIntDetailSource makes its Position match the Remain index read in
        ' CurrentItemChanged.
        adcIntDetailSource.DataSource = adcIntDetail
        DetailGrid.DataSource = adcIntDetailSource

        ' Switches to browsing: filter fields locked, grid and buttons enabled.
        SetState(14)
        DetailGrid.Row = 0
        DetailGrid.Focus()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub adcIntDetail_Error( _
    ByVal ErrorNumber As Integer, _
    ByRef Description As String, _
    ByVal Scode As Integer, _
    ByVal Source As String, _
    ByVal HelpFile As String, _
    ByVal HelpContext As Integer, _
    ByRef fCancelDisplay As Boolean)
        Debug.Print("hello")
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub adcIntDetailSource_CurrentItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles adcIntDetailSource.CurrentItemChanged
        With adcIntDetailSource
            If .Count > 0 Then

                If Remain(.Position) < 0 Then
                    RemainCred.Text = CStr(0)
                    RemainDebt.Text = CStr(-Remain(.Position))
                Else
                    RemainCred.Text = CStr(Remain(.Position))
                    RemainDebt.Text = CStr(0)
                End If
            End If
        End With
    End Sub
    Private Sub cmdChap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChap.Click
        Dim frmR As frmReportGenerator
        Dim ParamVal As String

        frmR = New frmReportGenerator

        ParamVal = " @@AstCode1 = " & AsstantCode.Text & " and @@AstCode2 = " & AsstantCode.Text
        ParamVal = ParamVal & " and @@DetCode1 = " & DetailCode.Text & " and @@DetCode2 = " & DetailCode.Text
        ParamVal = ParamVal & " and @@Date1 = " & DateConvert.DtoN(SDocDate.Text) & " and @@Date2 = " & DateConvert.DtoN(EDocDate.Text)
        ParamVal = ParamVal & " and @@DocType = " & Pub1.SendReportGenerator_DocType
        ParamVal = ParamVal & " and @@FCostCenter =  " & txtFcost.Text & " and @@ToCostCenter =  " & txtTcost.Text

        frmR.outcall(520025, True, "گزارش دفتر تفصیل", Me, ParamVal, True, "", False)
        frmR.RunRep()

    End Sub

    ''' <summary>
    ''' Load cannot close the form itself while it is being shown, so the close is deferred to the
    ''' first activation.
    ''' </summary>
    Private Sub frmObsrvIntDetail_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If ExitForm Then
            JMPUB.Message.eMsg(17, MsgBoxStyle.OkOnly)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' With read rights, fills defaults: FinancYear falls back to the current financial year; if
    ''' the start date is blank, it becomes the year's start date and the end date becomes the first
    ''' four characters of that start date followed by the last six of Pub1.curDate.
    ''' </summary>
    Private Sub frmObsrvIntDetail_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Tools.CFP(Me)
        ExitForm = False
        UserAcR = UserAccess.AccessRight(CShort(Pub1.MyUserCode), 20, 6)
        If UserAcR.IsRead = False Then
            ExitForm = True
            Exit Sub
        End If
        Err.Clear()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If Rand <> 4321 Then
            FinancYear.Text = IIf(Trim(FinancYear.Text) <> "", Trim(FinancYear.Text), Trim(Pub1.objYear.Financyear))
            If Trim(SDocDate.Text) = "" Then
                SDocDate.Text = DateConvert.NtoD(Pub1.objYear.StartDate)
                EDocDate.Text = Microsoft.VisualBasic.Left(DateConvert.NtoD(Pub1.objYear.StartDate), 4) & Microsoft.VisualBasic.Right(Pub1.curDate, 6)
            End If

            AsstantCode.Enabled = True
            DetailCode.Enabled = True
            FinancYear.Enabled = True
            SDocDate.Enabled = True
            EDocDate.Enabled = True
        End If
        Rand = 0
        Cstate = 14
        AstAccIdent_Open = False
        DetailAccIdent_Open = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' DocType starts as -1 at its declaration; outcall may set it before this runs, and
        ' cmdShowDoc reads it later.
    End Sub

    ''' <summary>
    ''' Restores the main form's status bar text that the Enter handlers of the code fields replace
    ''' with F2 hints.
    ''' </summary>
    Private Sub frmObsrvIntDetail_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim frmtmp As frmMain

        frmtmp = System.Windows.Forms.Application.OpenForms("frmMain")
        frmtmp.SetsbMain(JMPUB.Pub1.Buyer_Company)

    End Sub

    Private Sub FinancYear_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.TextChanged
    End Sub

    Private Sub FinancYear_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.Enter
        HelpDisable()
        FinancYear.SelectAll()
    End Sub

    Private Sub FinancYear_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles FinancYear.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Tools.MoveHandle(KeyCode)
    End Sub


    Private Sub SDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SDocDate.Enter
        HelpDisable()
        SDocDate.SelectAll()
    End Sub
    Private Sub SDocDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SDocDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Tools.MoveHandle(KeyCode)
    End Sub
    Private Sub EDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDocDate.Enter
        HelpDisable()
        EDocDate.SelectAll()
    End Sub
    Private Sub EDocDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles EDocDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Tools.MoveHandle(KeyCode)
    End Sub


    ''' <summary>
    ''' Shows the F2 search hint in the main form's status bar; Leave puts the company text back.
    ''' </summary>
    Private Sub AsstantCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AsstantCode.Enter
        Dim ofrmMain As frmMain
        ofrmMain = System.Windows.Forms.Application.OpenForms("frmMain")
        ofrmMain.SetsbMain("F2: حسابهاي معين")
        AsstantCode.SelectAll()
    End Sub
    Private Sub AsstantCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles AsstantCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Tools.MoveHandle(KeyCode)
        ' F2 opens the assistant account search, which fills both the code and the description.
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            cmdhelp_Click()
        End If
    End Sub
    ''' <summary>
    ''' Validates the assistant code the same way DetailCode_Valid does, but clears the fields
    ''' silently. A known code is padded to four digits and its description shown; an unknown one is
    ''' cleared.
    ''' </summary>
    Private Sub asstantcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AsstantCode.Leave
        Dim ofrmMain As frmMain
        ofrmMain = System.Windows.Forms.Application.OpenForms("frmMain")
        ofrmMain.SetsbMain(Pub1.Buyer_Company)
        If Len(Trim(AsstantCode.Text)) = 0 Then
            AsstantDesc.Text = ""
            Exit Sub
        End If
        If Tools.IsNormal(AsstantCode.Text) = False Then
            AsstantCode.Text = ""
            AsstantDesc.Text = ""
            Exit Sub
        End If
        ' Same lazy load as for the detail table: A_AstAccIdent is read once and then only
        ' filtered.
        If AstAccIdent_Open = False Then
            AstAccIdent = New DataView(SQLLib.UseX("A_AstAccIdent"))
            AstAccIdent_Open = True
        End If

        AstAccIdent.RowFilter = ("AstAccCode = " & AsstantCode.Text)
        If AstAccIdent.Count = 0 Then
            AsstantCode.Text = ""
            AsstantDesc.Text = ""
            Exit Sub
        End If
        AsstantCode.Text = VB6.Format(AsstantCode.Text, "0000")
        AsstantDesc.Text = AstAccIdent.Item(0).Row("AstAccDesc")

    End Sub
    ''' <summary>
    ''' Outside Pub1.state 1, an Enter keystroke is queued for the focused control and the hint is
    ''' skipped.
    ''' </summary>
    Private Sub DetailCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode.Enter
        Dim ofrmMain As frmMain
        If Pub1.state <> 1 Then
            SendKeys.Send("{Enter}")
            Exit Sub
        End If
        ofrmMain = System.Windows.Forms.Application.OpenForms("frmMain")
        ofrmMain.SetsbMain("F2: حسابهاي تفصيل")
        DetailCode.SelectAll()
    End Sub
    ''' <summary>
    ''' Leaving the field always reruns DetailCode_Valid, so the query runs again on each leave.
    ''' </summary>
    Private Sub DetailCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailCode.Leave
        Dim ofrmMain As frmMain
        ofrmMain = System.Windows.Forms.Application.OpenForms("frmMain")
        ofrmMain.SetsbMain(Pub1.Buyer_Company)
        Call DetailCode_Valid()
    End Sub
    ''' <summary>
    ''' Uses DevTools.MoveHandleKey instead of Tools.MoveHandle; Enter runs the query at once, and
    ''' the later Leave runs it again.
    ''' </summary>
    Private Sub DetailCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        DevTools.MoveHandleKey(KeyCode)
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                DetailCode_Valid()
            Case System.Windows.Forms.Keys.F2
                cmdHelp1_Click()
        End Select
    End Sub


    Private Sub DetailGrid_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DetailGrid.Enter
        HelpDisable()
    End Sub

    ''' <summary>
    ''' Double-click and Enter on the grid both open the document of the current row.
    ''' </summary>
    Private Sub DetailGrid_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DetailGrid.MouseDoubleClick
        cmdShowDoc_Click(cmdShowDoc, New System.EventArgs())
    End Sub
    Private Sub DetailGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DetailGrid.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdShowDoc_Click(cmdShowDoc, New System.EventArgs())
        End If
    End Sub

    Private Sub cmdShowDoc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShowDoc.Enter
        HelpDisable()
    End Sub
    ''' <summary>
    ''' Reads DocNo from the current bound row and opens it with this form's DocType and financial
    ''' year, passing this form to the document form.
    ''' </summary>
    Private Sub cmdShowDoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShowDoc.Click
        System.Windows.Forms.Application.DoEvents()
        Dim frmTmp As New frmDocumentRecodring
        frmTmp.outcall(FinancYear.Text, CInt(adcIntDetailSource.Current("DocNo")), DocType, "", Me, 0)

    End Sub

    Private Sub cmdNew_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Enter
        HelpDisable()
    End Sub
    ''' <summary>
    ''' Any error jumps to L0 and skips the remaining clears; the totals are set to a single space
    ''' rather than emptied.
    ''' </summary>
    Private Sub clrForm()
        On Error GoTo L0
        DetailGrid.DataSource = Nothing
        DetailGrid.Refresh()

        SumDebt.Text = " "
        SumCred.Text = " "
        RemainDebt.Text = " "
        RemainCred.Text = " "
L0:
    End Sub
    ''' <summary>
    ''' Returns to filter entry after clearing the grid and totals, with focus on the assistant
    ''' code.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click

        Call clrForm()
        SetState(1)
        AsstantCode.Focus()
    End Sub
    Private Sub cmdExit_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Enter
        HelpDisable()
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the search for assistant accounts; the selection is written into AsstantCode and
    ''' AsstantDesc.
    ''' </summary>
    Private Sub cmdhelp_Click()
        Dsc_Srch.DscSrch(Pub1.enmSearchCode.AsstantCode, AsstantCode, AsstantDesc, Pub1.CallTypeEnum.FromClick)
        AsstantCode.Focus()
    End Sub
    ''' <summary>
    ''' Opens the search for detail accounts; the selection is written into DetailCode and
    ''' DetailDesc.
    ''' </summary>
    Private Sub cmdHelp1_Click()
        Dsc_Srch.DscSrch(Pub1.enmSearchCode.DetailCode, DetailCode, DetailDesc, Pub1.CallTypeEnum.FromClick)

        DetailCode.Focus()
    End Sub
    ''' <summary>
    ''' Every assignment to the totals and remaining boxes, including the running sums in
    ''' DetailCode_Valid, passes through Tools.LPriceFormat.
    ''' </summary>
    Private Sub SumCred_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SumCred.TextChanged
        SumCred.Text = Tools.LPriceFormat(SumCred.Text)
    End Sub
    Private Sub SumDebt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SumDebt.TextChanged
        SumDebt.Text = Tools.LPriceFormat(SumDebt.Text)
    End Sub
    Private Sub RemainCred_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RemainCred.TextChanged
        RemainCred.Text = Tools.LPriceFormat(RemainCred.Text)
    End Sub
    Private Sub RemainDebt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RemainDebt.TextChanged
        RemainDebt.Text = Tools.LPriceFormat(RemainDebt.Text)
    End Sub

End Class
