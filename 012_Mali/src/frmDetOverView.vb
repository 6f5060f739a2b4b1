' Shows one detail account's movements for a financial year and date range in a grid, with total
' debit, total credit and the remaining balance. A caller can use outcall, which fills the header
' fields, sets Rand to 4321 and loads the grid before the dialog opens; Load then keeps those
' fields, while a form opened without outcall gets defaults from the current year.
' AstAccCode_Valid is the one loading path, reached from outcall, Enter on the account box and
' cmdFieldRet. If Load finds no read access, it sets ExitForm, and Activated shows a message and
' closes the form.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Friend Class frmDetOverView
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Marker set to 4321 by outcall; Load reads it to choose between the given fields and
    ''' defaults, then resets it to 0.
    ''' </summary>
    Dim Rand As Short
    Dim UserAcR As JMPUB.Pub1.typAccess
    ''' <summary>
    ''' Set in Load when read access is missing; Activated then shows the message and closes the
    ''' form.
    ''' </summary>
    Dim ExitForm As Boolean
    Public Sub outcall(ByRef pFinancYear As String, ByRef pSDocDate As String, ByRef pEDocDate As String, ByRef pAstAccCode As Integer, ByRef pAccDesc As String)
        Rand = 4321
        FinancYear.Text = pFinancYear
        SDocDate.Text = pSDocDate
        EDocDate.Text = pEDocDate
        AstAccCode.Text = pAstAccCode
        AstAccDesc.Text = pAccDesc
        ' The grid is filled before ShowDialog only when the user has read access; Load checks it again.
        UserAcR = JMPUB.UserAccess.AccessRight(Pub1.MyUserCode, 20, JMPUB.Pub1.CHECKAccessLevel.AlloNew)
        If UserAcR.IsRead = True Then AstAccCode_Valid()
        ShowDialog()
    End Sub
    Private Sub AstAccCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AstAccCode.Enter
        AstAccCode.SelectAll()
    End Sub
    Private Sub AstAccCode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles AstAccCode.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 opens the account search, which writes the chosen account into AstAccCode.
            Call Dsc_Srch.DscSrch(Pub1.enmSearchCode.SearchAccInfo, AstAccCode, Nothing, Pub1.CallTypeEnum.SearchString, "", Nothing, 0, 0, DevTools.DataLoadType.Common)
        ElseIf KeyCode = System.Windows.Forms.Keys.Enter Then
            AstAccCode_Valid()
        End If
    End Sub

    Private Sub cmdChap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChap.Click
        Dim ReportGenerator As New frmReportGenerator

        ' Report 520008 gets dates converted by DtoN, and the same account code as both lower and
        ' upper bound, so it covers only this account.
        ReportGenerator.outcall(520008, True, "گزارش تراز تفصیل", Me, "@@FDate = " & JMPUB.DateConvert.DtoN(SDocDate.Text) & " And  @@TDate = " & JMPUB.DateConvert.DtoN(EDocDate.Text) & " And  @@FAstAcc = " & AstAccCode.Text & " And  @@TAstAcc = " & AstAccCode.Text & " and @@DocType = " & Pub1.SendReportGenerator_DocType, True, "", False)
        ReportGenerator.RunRep()

    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub dgBallance_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgBallance.Enter
        ' Puts a hint in the main form's status bar while the grid has focus; Leave and FormClosed
        ' put back the company name.
        CType(Application.OpenForms("frmMain"), frmMain).SetsbMain("Enter : دفتر تفصيل")
    End Sub
    Private Sub dgBallance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgBallance.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the grid acts as a click on ObservIntDetail, opening the drill-down for the
            ' current row.
            Me.ObservIntDetail_Click(Me.ObservIntDetail, New System.EventArgs())
        End If
    End Sub
    Private Sub dgBallance_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgBallance.Leave
        CType(Application.OpenForms("frmMain"), frmMain).SetsbMain(Pub1.Buyer_Company)
    End Sub
    Private Sub frmDetOverView_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If ExitForm = True Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.NoLoginLevel, MsgBoxStyle.OkOnly)
            Me.Close()
        End If
    End Sub
    Private Sub frmDetOverView_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    End Sub
    Private Sub frmDetOverView_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ExitForm = False

        UserAcR = JMPUB.UserAccess.AccessRight(Pub1.MyUserCode, 20, JMPUB.Pub1.CHECKAccessLevel.AlloNew)
        If UserAcR.IsRead = False Then
            ExitForm = True
            Exit Sub
        End If
        Call CFP(Me)
        ' Reached only when outcall was not used: the end date is the first four characters of the
        ' year's start date followed by the last six characters of curDate.
        If Rand <> 4321 Then
            FinancYear.Text = Trim(Pub1.objYear.Financyear)
            SDocDate.Text = JMPUB.DateConvert.NtoD(Pub1.objYear.StartDate)
            EDocDate.Text = Strings.Left(JMPUB.DateConvert.NtoD(Pub1.objYear.StartDate), 4) & Strings.Right(curDate, 6)
            AstAccCode.Enabled = True
            FinancYear.Enabled = True
            SDocDate.Enabled = True
            EDocDate.Enabled = True
        End If
        Rand = 0

    End Sub
    Private Sub frmDetOverView_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CType(Application.OpenForms("frmMain"), frmMain).SetsbMain(Pub1.Buyer_Company)
    End Sub
    Private Sub ObservIntDetail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ObservIntDetail.Click
        state = Pub1.StateTypeEnum.Detail
        ' A suspended binding source gives no reliable current row, so nothing opens.
        If Me.adcDetailSource.IsBindingSuspended = True Then
            Exit Sub
        End If
        If Me.adcDetailSource.Count > 0 Then
            Dim ObsrvIntDetail As New frmObsrvIntDetail
            ' Passes the current row's AccCode together with the fixed values -1, "0" and "99999".
            ObsrvIntDetail.outcall(FinancYear.Text, SDocDate.Text, EDocDate.Text, (AstAccCode.Text), Me.adcDetailSource.Current("AccCode"), -1, "0", "99999")
        End If

    End Sub
    Private Sub ObservIntDetail_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ObservIntDetail.Enter
        CType(Application.OpenForms("frmMain"), frmMain).SetsbMain(Pub1.Buyer_Company)
    End Sub
    Public Sub AstAccCode_Valid()
        Dim FQ As String
        Dim ADTB As DataTable
        ' The account text must pass IsNormal before it is put into the query text.
        If IsNormal(AstAccCode.Text) = False Then
            JMPUB.Message.eMsg(JMPUB.Message.enmMssg.NormalString, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Builds "AF25_P1 'year' , start , end , account"; quotes in the year are doubled, dates
        ' go through DtoN and the account through Val, so non-numeric text becomes 0.
        FQ = "AF25_P1 '"
        FQ = FQ & FinancYear.Text.Replace("'", "''") & "' , "
        FQ = FQ & Str(JMPUB.DateConvert.DtoN(SDocDate.Text)) & " , " & Str(JMPUB.DateConvert.DtoN(EDocDate.Text))
        FQ = FQ & " , " & Str(Val(AstAccCode.Text))

        ADTB = JMPUB.SQLLib.SelectX(FQ, Nothing, "", True, 0, 200, False, False, 3600)
        ' When there are no rows, the totals and the grid are cleared.
        If ADTB.Rows.Count = 0 Then
            Me.adcDetailSource.DataSource = ADTB
            SumDebtPrice.Text = 0
            SumCredPrice.Text = 0
            SumRemain.Text = 0
            RS.Text = "بد"
            JMPUB.Message.Msg("گردش براي اين حساب موجود نيست", MsgBoxStyle.OkOnly)
            AstAccCode.Focus()
            Exit Sub
        End If

        Dim ADR As DataRow
        SumDebtPrice.Text = 0
        SumCredPrice.Text = 0
        For Each ADR In ADTB.Rows

            ' Running totals are kept as formatted text and converted back on each addition; for
            ' debits 1000 and 2500 and a credit of 500, the totals are 3,500 and 500.
            SumDebtPrice.Text = FormatNumber(SumDebtPrice.Text + Val(ADR("DebtPrice")), 0)
            SumCredPrice.Text = FormatNumber(SumCredPrice.Text + Val(ADR("CredPrice")), 0)
        Next
        SumRemain.Text = FormatNumber(SumDebtPrice.Text - SumCredPrice.Text, 0)
        ' A negative balance is shown as its absolute value marked "بس"; debit 200 against credit
        ' 700 gives 500 "بس", while 3,500 against 500 gives 3,000 "بد".
        If SumRemain.Text < 0 Then
            SumRemain.Text = SumRemain.Text * -1
            RS.Text = "بس"
        Else
            RS.Text = "بد"
        End If


        ' The grid is bound only after the totals are set, and then takes focus for browsing.
        Me.adcDetailSource.DataSource = ADTB

        dgBallance.DataSource = adcDetailSource

        dgBallance.Focus()

    End Sub

    Private Sub cmdFieldRet_Click(sender As Object, e As EventArgs) Handles cmdFieldRet.Click
        ' Sends a synthetic Enter key to the account box handler, so the button reloads the grid
        ' exactly as pressing Enter does.
        AstAccCode_KeyDown(EDocDate, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.Enter))
    End Sub

    Private Sub Cmdsearch_Click(sender As Object, e As EventArgs) Handles Cmdsearch.Click
        Dim frmSearchDocument As New frmSearchDocument
        ' Opens the document search for this account only, using the same code as both bounds and
        ' the fixed range "000000" to "999999999".
        frmSearchDocument.outcall(SDocDate.Text, EDocDate.Text, AstAccCode.Text, AstAccCode.Text, "000000", "999999999")
    End Sub
End Class
