' Shows the ledger movement of one total account over a date range and a cost-centre range: the
' sums of debit and credit, and the balance up to the selected row. A caller can use outcall to
' fill in the criteria and run the query before the form is shown. A user can also type an account
' code and press Enter. Either way, AccCode_Valid checks the input, runs the AF15_P1 procedure,
' fills the grid and stores a running balance per row in Remain. S_Remain shows that balance
' whenever the grid position moves. SetState switches between criteria entry (state 1) and
' browsing the results (state 4).
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmObvTotAllDoc
    Inherits DevExpress.XtraEditors.XtraForm
    '---------------------------------------------------------------------------------------
    ' Date         : 14/03/85
    ' Module Name  : AllTotalPage
    ' Comment      : Obvious  all total Document Entry
    '------------------------------------------------------------------------------------------------------------
    Public DocStatus As Short
    '-------------------------------------------
    Dim SqlSt As String
    ''' <summary>
    ''' Current form state, 1 for criteria entry and 4 for browsing; SetState combines it with the
    ''' requested state to pick a transition.
    ''' </summary>
    Dim Cstate As Short
    '-----------------------------------------------------------------------
    Dim TotalAccIdent As DataView
    Dim TotalAccIdent_Open As Boolean
    '-----------------------------------------------------------------------
    Dim Remain(10) As Decimal
    ''' <summary>
    ''' Set to 4321 by outcall before ShowDialog, so Load keeps the values the caller passed in
    ''' instead of applying defaults.
    ''' </summary>
    Dim Rand As Short
    ''' <summary>
    ''' Access rights read in Load and checked again on every Activated event.
    ''' </summary>
    Dim UserAcR As JMPUB.Pub1.typAccess
    Dim ExitForm As Boolean
    ''' <summary>
    ''' Passed to AF15_P1 and to the document form; Load sets it to -1 when the form is opened
    ''' without outcall.
    ''' </summary>
    Public DocType As Short

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Copies the caller's criteria into the controls and runs AccCode_Valid before ShowDialog, so
    ''' the query runs before Load and the grid already holds data when the form appears.
    ''' </summary>
    Sub outcall(ByRef pFinancYear As String, ByRef pSDocDate As String, ByRef pEDocDate As String, ByRef pTotalAccCode As Integer, ByRef pAccDesc As String, ByRef pDocType As Short, ByVal FromCost As String, ByVal ToCost As String)
        ' Must come before ShowDialog, because ShowDialog raises Load, and Load tests this marker.
        Rand = 4321
        FinancYear.Text = pFinancYear
        SDocDate.Text = pSDocDate
        EDocDate.Text = pEDocDate
        AccCode.Text = pTotalAccCode
        AccDesc.Text = pAccDesc
        txtFcost.Text = FromCost
        txtTcost.Text = ToCost

        DocType = pDocType
        Call AccCode_Valid()
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Encodes a transition as current*10 + new. Going from 1 to 4 gives 14, which locks the
    ''' criteria fields and enables the grid and its buttons; going from 4 to 1 gives 41, which
    ''' reverses that. Asking for the current state returns at once, and any other pair shows an
    ''' error message.
    ''' </summary>
    Sub SetState(ByRef n_state As Short)
        '------------------------------------------------------
        'Cstate = Get Current State of Form
        'Nstate = Get New State of Form
        '------------------------------------------------------
        Dim Nstate As Short
        If Cstate = n_state Then
            Exit Sub
        End If
        Nstate = (Cstate * 10) + n_state
        Select Case Nstate
            Case 41
                '------------------------------------------------------------------------------------
                'FinancYear : Enabled
                'AccCode    : Enabled
                'DocDate    : Enabled
                'AllTotalPG : Disabled
                '------------------------------------------------------------------------------------
                FinancYear.Enabled = True
                SDocDate.Enabled = True
                EDocDate.Enabled = True
                AccCode.Enabled = True
                AllTotalPageGrid.Enabled = False
                cmdShowDoc.Enabled = False
                cmdNew.Enabled = False

            Case 14
                '-----------------------------------------------------------------------------------
                'FinancYear : Disabled
                'AccCode    : Disabled
                'DocDate    : Disabled
                'AllTotalPG : Enabled
                '-----------------------------------------------------------------------------------
                FinancYear.Enabled = False
                SDocDate.Enabled = False
                EDocDate.Enabled = False
                AccCode.Enabled = False
                AllTotalPageGrid.Enabled = True
                cmdShowDoc.Enabled = True
                cmdNew.Enabled = True
            Case Else
                MsgBox(" Error in SetState = " & Str(Nstate))
        End Select
        ' Runs even after the Case Else message, so the requested state is stored either way.
        Cstate = n_state
    End Sub

    ''' <summary>
    ''' Checks the input step by step. Each failed check beeps, shows a message and exits, leaving
    ''' the state and the previous grid contents unchanged. The account code must be non-blank, pass
    ''' IsNormal and exist in the total-account view. The dates must both be entered, both be valid
    ''' and run in order. Only then is the movement queried, summed and bound to the grid, and the
    ''' form moves to browsing state.
    ''' </summary>
    Sub AccCode_Valid()
        '-----------------------------------------------------------------
        Dim Sdate1 As Integer
        Dim Edate As Integer
        Dim i As Long
        Dim j As Short
        Dim cnt As Integer
        Dim sqlstr As String
        '-----------------------------------------------------------------------------------
        Dim RsA As DataTable

        Err.Clear()
        If Len(Trim(AccCode.Text)) = 0 Then
            Beep()
            JMPUB.Message.Msg("شماره حساب راواردكنيد")
            AccDesc.Text = ""
            Exit Sub
        End If
        If Not JMPUB.Tools.IsNormal(AccCode.Text) Then
            Beep()
            JMPUB.Message.Msg("شماره حساب بايدعددصحيح بزرگترازصفرباشد")
            AccCode.Text = ""
            AccDesc.Text = ""
            Exit Sub
        End If

        '-----------------------------------------------------------------
        'Total Account
        '
        If Not TotalAccIdent_Open Then
            TotalAccIdent = New DataView(JMPUB.SQLLib.UseX("A_TotalAccIdent"))
            TotalAccIdent_Open = True
        End If
        ' The code is put into the filter unquoted; the IsNormal check above keeps it numeric.
        TotalAccIdent.RowFilter = " TotalAccCode = " & AccCode.Text
        cnt = TotalAccIdent.Count
        If cnt = 0 Then
            Beep()
            JMPUB.Message.Msg("شماره حساب كل تعريف نشده است ")
            AccCode.Text = ""
            AccDesc.Text = ""
            Exit Sub
        End If
        ' Normalises the code to at least two digits, for example "5" becomes "05"; longer codes
        ' such as "123" keep all their digits.
        AccCode.Text = Format(Val(AccCode.Text), "00")
        AccDesc.Text = TotalAccIdent.Item(0).Item("TotalAccDesc")
        '------------------------------------------------------------------
        If SDocDate.Text = "____/__/__" Then
            Beep()
            JMPUB.Message.Msg("تاريخ ابتداراواردكنيد")
            SDocDate.Focus()
            Exit Sub
        End If
        If EDocDate.Text = "____/__/__" Then
            Beep()
            JMPUB.Message.Msg("تاريخ انتها را وارد كنيد")
            EDocDate.Focus()
            Exit Sub
        End If
        '--------------------------------------------------
        'Start Date
        '--------------------------------------------------
        Sdate1 = JMPUB.DateConvert.DtoN(SDocDate.Text)
        If Sdate1 < 0 Then
            Beep()
            JMPUB.Message.Msg("تاريخ ابتدامعتبرنيست")
            SDocDate.Focus()
            Exit Sub
        End If
        '---------------------------------------------
        'End Date
        '---------------------------------------------
        Edate = JMPUB.DateConvert.DtoN(EDocDate.Text)
        If Edate < 0 Then
            Beep()
            JMPUB.Message.Msg("تاريخ انتها معتبرنيست ")
            EDocDate.Focus()
            Exit Sub
        End If

        '-----------------------------------------------------
        If Sdate1 > Edate Then
            Beep()
            JMPUB.Message.Msg("تاريخ ابتدانبايدازتاريخ انتها بزرگترباشد")
            EDocDate.Focus()
            Exit Sub
        End If
        '-----------------------------------------------------------------
        sqlstr = "AF15_P1 " & AccCode.Text & " , '" & Replace(FinancYear.Text, "'", "''") & "' , "
        ' Only the financial year goes in quoted, with single quotes doubled; the dates, type and
        ' cost centres go in through Str as numbers (an empty cost centre as 0).
        sqlstr = sqlstr & Str(Sdate1) & " , " & Str(Edate) & " , "
        sqlstr = sqlstr & Str(DocType) & " , "
        sqlstr = sqlstr & Str(Val(txtFcost.Text)) & " , "
        sqlstr = sqlstr & Str(Val(txtTcost.Text))
        ' When no rows come back, the sums and the grid keep their previous contents.
        RsA = JMPUB.SQLLib.SelectX(sqlstr)
        If RsA.Rows.Count = 0 Then
            Beep()
            JMPUB.Message.Msg("گردش براي اين حساب موجود نيست")
            Exit Sub
        End If
        ' The sums are kept in the text boxes themselves. Each assignment passes through
        ' LPriceFormat in the TextChanged handlers before the next row reads the value back with
        ' CDbl.
        i = 0
        SumDebt.Text = 0
        SumCred.Text = 0
        For Each r As DataRow In RsA.Rows
            SumDebt.Text = Trim(Str(CDbl(SumDebt.Text) + Val(r("DebtPrice").ToString)))
            SumCred.Text = Trim(Str(CDbl(SumCred.Text) + Val(r("CredPrice").ToString)))
            ' The array is enlarged with Preserve when i reaches each bound exactly, so indexes up
            ' to 100000 always have a slot.
            If i = 10 Then
                ReDim Preserve Remain(100)
            ElseIf i = 100 Then
                ReDim Preserve Remain(1000)
            ElseIf i = 1000 Then
                ReDim Preserve Remain(4000)
            ElseIf i = 4000 Then
                ReDim Preserve Remain(6000)
            ElseIf i = 6000 Then
                ReDim Preserve Remain(8000)
            ElseIf i = 8000 Then
                ReDim Preserve Remain(100000)
            End If
            ' Holds the cumulative balance through row i. For rows (debit 100, credit 0) and then
            ' (debit 0, credit 30), Remain(0) is -100 and Remain(1) is -70.
            Remain(i) = CDbl(SumCred.Text) - CDbl(SumDebt.Text)
            i = i + 1
        Next
        ' Binding the source raises CurrentItemChanged, which calls S_Remain for the first row.
        adcTotalPageSource.DataSource = RsA
        AllTotalPageGrid.DataSource = adcTotalPageSource
        ' From state 1 this is transition 14, which locks the criteria and enables the grid.
        j = 4
        SetState(j)
        AllTotalPageGrid.Focus()
    End Sub
    ''' <summary>
    ''' Restores the main status bar text that AccCode_Enter replaced with the F2 hint.
    ''' </summary>
    Private Sub AccCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AccCode.Leave
        Dim tForm1 As frmMain = Application.OpenForms("frmMain")
        tForm1.SetsbMain(JMPUB.Pub1.Buyer_Company)
    End Sub

    Private Sub adcTotalPageSource_CurrentItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles adcTotalPageSource.CurrentItemChanged
        S_Remain()
    End Sub

    ''' <summary>
    ''' Splits the balance at the current position into one non-zero side. A negative value is shown
    ''' as a positive debit, so Remain -70 gives RemainDebt 70 and RemainCred 0. With an empty
    ''' source, nothing changes.
    ''' </summary>
    Private Sub S_Remain()
        With Me.adcTotalPageSource
            If .Count > 0 Then
                If Remain(.Position) < 0 Then
                    RemainCred.Text = 0
                    RemainDebt.Text = -Remain(.Position)
                Else
                    RemainCred.Text = Remain(.Position)
                    RemainDebt.Text = 0
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Refreshes the remaining-balance boxes when focus reaches the grid, since the position may
    ''' not have changed.
    ''' </summary>
    Private Sub AllTotalPageGrid_Enter(sender As Object, e As System.EventArgs) Handles AllTotalPageGrid.Enter
        cmdHelp.Visible = False
        S_Remain()
    End Sub

    ''' <summary>
    ''' Builds the parameter string for report 520014. The account code is used as both the lower
    ''' and the upper bound, and the dates are passed in numeric form. The document number range is
    ''' fixed at 0 to 999999, and the cost centres are taken from the text boxes. The document type
    ''' comes from SendReportGenerator_DocType, not from DocType.
    ''' </summary>
    Private Sub cmdChap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChap.Click
        Dim myPar As String
        Dim myRepOBJ As frmReportGenerator
        myRepOBJ = New frmReportGenerator
        myPar = " @@FinancYear = " & FinancYear.Text
        myPar = myPar & " and @@TotCode1 = " & AccCode.Text & " and @@TotCode2 = " & AccCode.Text
        myPar = myPar & " and @@Date1 = " & JMPUB.DateConvert.DtoN(SDocDate.Text) & " and @@Date2 = " & JMPUB.DateConvert.DtoN(EDocDate.Text)
        myPar = myPar & " and @@DocType = " & JMPUB.Pub1.SendReportGenerator_DocType
        myPar = myPar & " and @@num1 = " & 0 & " and @@num2 = " & 999999
        myPar = myPar & " and @@FCostCenter =  " & txtFcost.Text & " and @@ToCostCenter =  " & txtTcost.Text

        myRepOBJ.outcall(520014, True, "گزارش دفتر کل", Me, myPar, True, "", False)
        myRepOBJ.RunRep()
    End Sub

    Private Sub cmdExit_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Enter
        cmdHelp.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the account lookup, which writes the chosen code and description into AccCode and
    ''' AccDesc.
    ''' </summary>
    Private Sub cmdhelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        Dsc_Srch.DscSrch(JMPUB.Pub1.enmSearchCode.enmACCreditFile, AccCode, AccDesc, JMPUB.Pub1.CallTypeEnum.cteShortCode, "", 0, 0, 0, DevTools.DataLoadType.Common)
        AccCode.Focus()
    End Sub

    Private Sub cmdNew_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Enter
        cmdHelp.Visible = False
    End Sub

    Private Sub cmdShowDoc_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShowDoc.Enter
        cmdHelp.Visible = False
    End Sub

    ''' <summary>
    ''' Load returns early without setting anything up when the user has no read right; this handler
    ''' then shows the permission message and closes the form.
    ''' </summary>
    Private Sub frmObvTotAllDoc_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Dim vbxVarMssg As JMPUB.Message.enmMssg
        If Not UserAcR.IsRead Then
            vbxVarMssg = JMPUB.Message.enmMssg.NoPermission
            JMPUB.Message.eMsg(vbxVarMssg)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reads access right 6 for the current user and system before anything else; the remaining
    ''' setup is skipped when reading is not allowed.
    ''' </summary>
    Private Sub frmObvTotAllDoc_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        JMPUB.Tools.CFP(Me)
        '--------------------------------------------------
        UserAcR = JMPUB.UserAccess.AccessRight(CShort(JMPUB.Pub1.MyUserCode), JMPUB.Pub1.SysCode, 6)
        '-------------------------------------------------------------------
        If Not UserAcR.IsRead Then Return
        '------------------------------------------------
        If Rand <> 4321 Then
            FinancYear.Text = IIf(Trim(FinancYear.Text) <> "", Trim(FinancYear.Text), Trim(JMPUB.Pub1.objYear.Financyear))
            SDocDate.Text = JMPUB.DateConvert.NtoD(JMPUB.Pub1.objYear.StartDate)
            EDocDate.Text = VB.Left(JMPUB.DateConvert.NtoD(JMPUB.Pub1.objYear.StartDate), 4) & VB.Right(JMPUB.Pub1.curDate, 6)
            AccCode.Enabled = True
            FinancYear.Enabled = True
            SDocDate.Enabled = True
            EDocDate.Enabled = True
            ' -1 marks a direct opening. The cost-centre range 0 to 99999999 spans every centre.
            DocType = -1
            txtFcost.Text = "0" : txtTcost.Text = "99999999"
        End If

        ' Clears the marker and starts in entry state 1. This runs after outcall's validation, so
        ' a later SetState(4) still sees 1 and makes transition 14.
        Rand = 0
        Cstate = 1
        TotalAccIdent_Open = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FinancYear_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.TextChanged

    End Sub

    Private Sub FinancYear_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FinancYear.Enter
        cmdHelp.Visible = False
        FinancYear.SelectAll()
    End Sub

    ''' <summary>
    ''' Forwards the key to MoveHandle, which handles moving between fields; the date boxes below do
    ''' the same.
    ''' </summary>
    Private Sub FinancYear_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles FinancYear.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub
    ''' <summary>
    ''' Restores the main status bar when the form closes.
    ''' </summary>
    Private Sub frmObvTotAllDoc_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim tForm1 As frmMain = Application.OpenForms("frmMain")
        tForm1.SetsbMain(JMPUB.Pub1.Buyer_Company)
    End Sub
    Private Sub SDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SDocDate.Enter
        cmdHelp.Visible = False
        '-----------------------------------------------------
        SDocDate.SelectAll()
    End Sub

    Private Sub SDocDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SDocDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub

    Private Sub EDocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDocDate.Enter
        cmdHelp.Visible = False
        '-----------------------------------------------------
        EDocDate.SelectAll()
    End Sub

    Private Sub EDocDate_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles EDocDate.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        JMPUB.Tools.MoveHandle(KeyCode)
    End Sub

    ''' <summary>
    ''' Puts the F2 hint on the main status bar. The help button is made visible here, and the Enter
    ''' handlers of the other controls hide it again.
    ''' </summary>
    Private Sub AccCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AccCode.Enter
        '-----------------------------------------------------
        Dim tForm1 As frmMain = Application.OpenForms("frmMain")
        tForm1.SetsbMain("F2: حسابهاي كل")
        cmdHelp.Visible = True
        AccCode.SelectAll()
    End Sub

    ''' <summary>
    ''' Key 13 (Enter) runs the full validation and query under a wait cursor; key 113 (F2) opens
    ''' the account lookup.
    ''' </summary>
    Private Sub AccCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles AccCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call DevTools.MoveHandleKey((KeyCode))
        Select Case KeyCode
            Case 13
                Me.Cursor = Cursors.WaitCursor
                Call AccCode_Valid()
                Me.Cursor = Cursors.Default
            Case 113
                cmdhelp_Click(cmdHelp, New System.EventArgs())
        End Select
    End Sub

    ''' <summary>
    ''' A double-click opens the document of the current row, the same as Enter or the show button.
    ''' </summary>
    Private Sub AllTotalPageGrid_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AllTotalPageGrid.MouseDoubleClick
        Me.cmdShowDoc_Click(Me.cmdShowDoc, New System.EventArgs())
    End Sub

    Private Sub AllTotalPageGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AllTotalPageGrid.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmdShowDoc_Click(Me.cmdShowDoc, New System.EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' Rows whose DocNo is 0 are ignored. The document form opens only when the connection's system
    ''' code is 20.
    ''' </summary>
    Private Sub cmdShowDoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShowDoc.Click
        '---------------------------------------------------------
        With Me.adcTotalPageSource
            If .Current("DocNo") = 0 Then Exit Sub
            If JMPUB.Pub1.objConnect.SystemCode = 20 Then
                Dim frmDocumentRecodring As New frmDocumentRecodring()
                frmDocumentRecodring.outcall(FinancYear.Text, adcTotalPageSource.Current("DocNo"), DocType, "", Me, 0)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Clears the grid and the four amount boxes, whose TextChanged handlers then format the blank
    ''' values. Remain is left as is and is overwritten by the next query.
    ''' </summary>
    Private Sub clrForm()
        AllTotalPageGrid.DataSource = Nothing
        AllTotalPageGrid.Refresh()
        SumDebt.Text = " "
        SumCred.Text = " "
        RemainDebt.Text = " "
        RemainCred.Text = " "
        DocStatus = 0
    End Sub

    ''' <summary>
    ''' From browsing state this is transition 41, which unlocks the criteria for a new query.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        clrForm()
        SetState(1)
        AccCode.Focus()
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Every change to these four boxes is reformatted by LPriceFormat, including each step of the
    ''' running sums in AccCode_Valid.
    ''' </summary>
    Private Sub SumDebt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SumDebt.TextChanged
        SumDebt.Text = JMPUB.Tools.LPriceFormat(SumDebt.Text)
    End Sub

    Private Sub SumCred_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SumCred.TextChanged
        SumCred.Text = JMPUB.Tools.LPriceFormat(SumCred.Text)
    End Sub

    Private Sub RemainDebt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RemainDebt.TextChanged
        RemainDebt.Text = JMPUB.Tools.LPriceFormat(RemainDebt.Text)
    End Sub

    Private Sub RemainCred_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RemainCred.TextChanged
        RemainCred.Text = JMPUB.Tools.LPriceFormat(RemainCred.Text)
    End Sub

    ''' <summary>
    ''' Simulates pressing Enter in AccCode, so the same validation and query run as from the
    ''' keyboard; the sender argument is not read by that handler.
    ''' </summary>
    Private Sub cmdFieldRet_Click(sender As System.Object, e As System.EventArgs) Handles cmdFieldRet.Click
        AccCode_KeyDown(EDocDate, New KeyEventArgs(Keys.Enter))
    End Sub
End Class
