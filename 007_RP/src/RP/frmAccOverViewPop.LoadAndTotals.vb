' Runs a drop-down account overview form. Loading checks the read right, sets the financial-year
' date range, and takes the lowest and highest detail codes from the inventory rows the user may
' see. The button handlers pass the form's stored filter ranges either to a drill-down form for
' the focused total-grid row or to the report generator as a parameter string. When the read right
' is missing, Load only sets ExitForm, and the Activated handler then shows a message and closes
' the form.
Imports JMPUB.Pub1
Imports System.RuntimeTypeHandle
Imports JMPUB
Namespace RP
Partial Class frmAccOverViewPop
    Inherits C1.Win.C1Input.DropDownForm

    Public WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Public WithEvents BtnCSTChapF As System.Windows.Forms.Button
    Public WithEvents SumCredRemainCost As System.Windows.Forms.TextBox
    Public WithEvents BtnCostChap As System.Windows.Forms.Button
    Public WithEvents BtnCostBook As System.Windows.Forms.Button
    Public WithEvents txtrsdcost As System.Windows.Forms.TextBox
    Public WithEvents SumDebtPriceCost As System.Windows.Forms.TextBox
    Public WithEvents SumCredPriceCost As System.Windows.Forms.TextBox
    Public WithEvents SumDebtRemainCost As System.Windows.Forms.TextBox
    Private WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager

    ''' <summary>
    ''' With no rows this does nothing; otherwise the focused row's account code is passed as both
    ''' the lower and upper bound, so the drill-down covers that single account.
    ''' </summary>
    Private Sub BtnTotalBook_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnTotalBook.Click
        If TotalView.RowCount <= 0 Then Exit Sub
        Dim frmAstView As New frmAccObservView
        frmAstView.outcall(Me, 1, _FinancYear, _SDocDate, _EDocDate, TotalView.GetFocusedRowCellValue("AccCode"), TotalView.GetFocusedRowCellValue("AccCode"), _FromAsstant, _ToAsstant, _FromDetail, _ToDetail,
                            _FromCost, _ToCost, _SystemID, _Opcode, TotalView.GetFocusedRowCellValue("AccDesc"), _docType, "", "", 1, 1, 1)

    End Sub

    ''' <summary>
    ''' The early exit depends on AstView, but the account code and description passed still come
    ''' from TotalView's focused row.
    ''' </summary>
    Private Sub cmdAstOverView_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If AstView.RowCount = 0 Then
            Exit Sub
        End If

        Dim frmAstView As New frmAccObservView
        frmAstView.outcall(Me, 1, _FinancYear, _SDocDate, _EDocDate, TotalView.GetFocusedRowCellValue("AccCode"), TotalView.GetFocusedRowCellValue("AccCode"), _FromAsstant, _ToAsstant, _FromDetail, _ToDetail,
                           _FromCost, _ToCost, _SystemID, _Opcode, TotalView.GetFocusedRowCellValue("AccDesc"), _docType, "", "", 1, 1, 1)

    End Sub

    Private Sub BtnTotalChap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnTotalChap.Click
        Dim frmRepgnr As New frmReportGenerator

        Dim RepOper = ""

        ' Builds "@@Name = value" pairs joined by " and "; dates are sent in numeric form via
        ' DtoN, and the start date is sent both as @@FirstDate and @@FDate.
        RepOper = " @@FirstDate = " & DtoN(_SDocDate)
        RepOper = RepOper & " and @@FDate = " & DtoN(_SDocDate) & " and @@TDate = " & DtoN(_EDocDate) & " and @@DocType = " & _docType


        RepOper = RepOper & " and @@FTotAcCcode =  " & _FromTotal & " and @@TTotAccCode =  " & _ToTotal
        RepOper = RepOper & " and @@FAstAcc =  " & _FromAsstant & " and @@TAstAcc =  " & _ToAsstant
        RepOper = RepOper & " and @@FCostCenter =  " & _FromCost & " and @@ToCostCenter =  " & _ToCost
        RepOper = RepOper & " and @@FDetailCode =  " & _FromDetail & " and @@ToDetailCode =  " & _ToDetail
        RepOper = RepOper & " and @@FDetailCode =  " & _FromDetail & " and @@ToDetailCode =  " & _ToDetail
        ' The number range is fixed at 0 to 999999 rather than taken from the form.
        RepOper = RepOper & " and @@Num1 = 0 and @@num2 =  999999"
        ' Report 520004 is set up with the parameter string first, and only then does RunRep run
        ' it.
        frmRepgnr.outcall(520004, True, "گزارش تراز کل", Me, RepOper, True, "", False)
        frmRepgnr.RunRep()
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows a status-bar hint in the main form while the grid has focus.
    ''' </summary>
    Private Sub TotalGrid_Enter1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As frmMain = CType(Application.OpenForms("frmMain"), frmMain)
        frm.SetsbMain("Enter : تراز معين")
    End Sub

    Private Sub FinancYear_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    ''' <summary>
    ''' ExitForm is set in Load when the user lacks read access, so the close happens here after
    ''' loading finishes.
    ''' </summary>
    Private Sub frmAccOverView_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If ExitForm = True Then
            eMsg(17)
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub frmAccOverView_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim DataTable As DataTable
        Dim view As DataView

        SendReportGenerator_DocType = -1
        CFP(Me)

        state = 1
        ExitForm = False
        'Security Formula 
        UserAcR = AccessRight(MyUserCode, 20)
        If UserAcR.IsRead = False Then
            ExitForm = True
            Exit Sub
        End If

        ' Non-developers get only inventories allowed for their user type and system with
        ' AllowFlag 1; developers get every Inventory row.
        If objConnect.DeveloperFlag = False Then
            DataTable = SelectX(" select distinct InvCode,InvName,[Address],InvType,DetailCode,invClass from I_LimitInvUserType L where L.UserTypeCode = " & objConnect.UserTypeCode & " AND  L.SysCode  = " & objConnect.SystemCode & " AND L.AllowFlag = 1  ")
        Else
            DataTable = SelectX("select  InvCode,InvName,[Address],InvType,DetailCode,invClass from Inventory")

        End If

        view = New DataView
        view = DataTable.DefaultView
        _FinancYear = Trim(objYear.Financyear)
        _SDocDate = NtoD(objYear.StartDate)
        ' Both dates are compared in numeric form; the end date is today unless today lies past
        ' the year's end, in which case it is the year's end date.
        _EDocDate = IIf(DtoN(curDate) <= objYear.EndDate, curDate, NtoD(objYear.EndDate))
        ' With no inventory rows the method returns here, leaving the inventory detail range unset.
        If view.Count = 0 Then
            Exit Sub
        End If

        ' Sorting ascending and then descending and reading row 0 each time yields the minimum and
        ' maximum Detailcode for the detail range.
        view.Sort = "Detailcode ASC"
        TmpFcost = view(0).Item("Detailcode")
        view.Sort = "Detailcode DESC"
        TmpTcost = view(0).Item("Detailcode")
        view.Dispose()

    End Sub

    ''' <summary>
    ''' Puts the main form's status bar back to the buyer company text once this form closes.
    ''' </summary>
    Private Sub frmAccOverView_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim frm As frmMain = CType(Application.OpenForms("frmMain"), frmMain)
        frm.SetsbMain(JMPUB.Pub1.Buyer_Company)
    End Sub

End Class
End Namespace
