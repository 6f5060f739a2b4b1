' Shows, for one company group, financial year, month and sale type, the rows a stored procedure
' returns, lets the user correct prices in the grid, stores them as a draft and turns that draft
' into an accounting voucher or removes it again. loadGrid fills fgList and adds per-group
' subtotals, fgList_AfterEdit recomputes a row's derived amounts and tags it in the hidden clFlag
' column, and Save_Form writes tagged rows to I_AmaniToGhati in one transaction before reloading.
' CmdDocIns_Click calls Save_Form first and continues only if SaveDone is set. CmdDocDel_Click
' deletes the voucher and clears TempDocNo. While any row carries a TempDocNo, Save_Form and
' CmdDelAll_Click refuse to run, so a voucher must be deleted before its draft changes.
Imports VB = Microsoft.VisualBasic
Imports JMPUB
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data
Imports C1.Win.C1FlexGrid

Friend Class frmConvertDocAtoG
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Class Definitions"
    ''' <summary>
    ''' Access rights for this form's screen, read once on load; the write flag is checked before
    ''' every action that changes data.
    ''' </summary>
    Private UserAcR As Pub1.typAccess
#End Region
#Region "Const Definitions"
    ''' <summary>
    ''' Column indices of fgList. The grid is filled straight from the view procedure and every
    ''' method reads cells by these indices, so they must follow that result set's column order.
    ''' Save_Form also uses the bare numbers 2, 3, 5, 7, 8 and 9, which equal clFinancYear, clMonth,
    ''' clGoodCode, clPSaleAmount, clPSaleFee and clPSalePrice; renumbering must change both.
    ''' </summary>
    Const clrowid = 0
    Const clSaveState = 1
    Const clFinancYear = 2
    Const clMonth = 3
    Const clGName = 4
    Const clGoodCode = 5
    Const clGoodName = 6
    Const clPSaleAmount = 7
    Const clPSaleFee = 8
    Const clPSalePrice = 9
    Const clPSaleRedGoalPrice = 10
    Const clPSaleRedOtherPrice = 11
    Const clPSaleRedPrice = 12
    Const clPJayezeAmount = 13
    ''' <summary>
    ''' Holds a row's edit state ("EDIT", "ADD", "DELETE" or "NOEDIT"); Save_Form chooses insert,
    ''' update, delete or skip from it.
    ''' </summary>
    Const clPJayezeFee = 14
    Const clPJayezePrice = 15
    Const clPJayezeGoodKol = 16
    Const clRedAfter = 17
    Const clPSalePriceTax = 18
    Const clPPricePure = 19
    Const clPPriceGoal = 20
    Const clTempDocNo = 21
    Const clEslahiPrice = 22
    Const clEslahiFee = 23
    Const clEslahiDiffPrice = 24
    Const clEslahiTax = 25
    Const clEslahiPure = 26
    Const clGId = 27
    Const clId = 28
    Const clFlag = 29
#End Region
#Region "Var Definitions"
    ''' <summary>
    ''' Values a cell held before editing, recorded by fgList_BeforeEdit for the deduction and prize
    ''' columns.
    ''' </summary>
    Dim OldSaleFee As Decimal
    Dim OldJayezeAmount As Decimal
    Dim OldJayezeFee As Decimal
    Dim OldJayezePrice As Decimal
    Dim OldPSaleRedOtherPrice As Decimal
    Dim OldPSaleRedGoalPrice As Decimal
    Dim OldPSaleRedPrice As Decimal
    ''' <summary>
    ''' Set to False when Save_Form starts and to True only after its transaction commits;
    ''' CmdDocIns_Click reads it to decide whether to go on.
    ''' </summary>
    Dim SaveDone As Boolean
#End Region
#Region "Cmb Definitions"
    ''' <summary>
    ''' Passes the key code to PrgKeyPress in integer-only mode.
    ''' </summary>
    Private Sub DataCombo1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCompany.KeyPress
        Dim KeyAscii As Integer = AscW(e.KeyChar)
        PrgKeyPress(KeyAscii, mduRS.KeyMode.IntegerOnly)
    End Sub
#End Region
#Region "Btn Definitions ,Sh"
    Private Sub exitbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exitbutton.Click
        Me.Close()
    End Sub
#End Region
#Region "Form Definitions"
    Private Sub frmInvVerify_time_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Rights are read before anything else so the button handlers can rely on UserAcR.
        UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 11)
        CFP(Me)

        With fgList
            ' Ids, the flag and the goal and RedAfter columns stay in the grid for saving but are
            ' hidden; goal and RedAfter are shown in txtGoal and txtRedAfter instead.
            .ColHidden(clGId) = True
            .ColHidden(clFlag) = True
            .ColHidden(clId) = True
            .ColHidden(clPPriceGoal) = True
            .ColHidden(clRedAfter) = True
            .ColHidden(clId) = True
        End With
        txtFinancyear.Text = objYear.Financyear
        'Fill CMB company
        CmbCompany.DataSource = SelectX("SELECT GId, DetailAccDesc AS   GName" & _
              " FROM dbo.GoodGroup LEFT OUTER JOIN dbo.A_DetailAccIdent D ON DetailAccCode=Capacity WHERE PGId = 416", Nothing, "", True, 0, 200, False, False, 3600)

        ' The automatic-voucher option can be switched only when the connection's developer flag
        ' is set; otherwise it keeps its designer state.
        If objConnect.DeveloperFlag Then chkAutoDoc.Enabled = True _
        Else chkAutoDoc.Enabled = False
        ' Selects the first sale type so loadGrid always has a valid index to send.
        CmbTypeSale.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Key filter for the month box. PrgKeyPress may change or clear the code; a cleared code (0)
    ''' marks the key handled, so the character is dropped.
    ''' </summary>
    Private Sub Month_Renamed_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = AscW(eventArgs.KeyChar)
        PrgKeyPress(KeyAscii, mduRS.KeyMode.IntegerOnly)
        eventArgs.KeyChar = ChrW(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
#End Region
#Region "ok ,cencel Btn"
    ''' <summary>
    ''' Stores the draft with a confirmation message.
    ''' </summary>
    Private Sub okbutton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles okbutton.Click
        If Not UserAcR.IsWrite Then
            Msg("اجازه ثبت نداريد.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Save_Form(True)
    End Sub

#End Region
#Region "Load Grid "
    ''' <summary>
    ''' Reloads the grid from the view procedure, with buttons disabled, and rebuilds the subtotals.
    ''' The procedure gets the company GId, the year in quotes, the month as index plus one (first
    ''' item gives 1), the sale type index and the goal or 0 when txtGoal is empty. On failure it
    ''' reports the error and enables the buttons again.
    ''' </summary>
    Sub loadGrid()
        Dim ErrNum As Integer
        Dim FromMonth = FMonth.SelectedIndex + 1
        Dim ToMonth = FMonth.SelectedIndex + 1
        Dim bRet As Boolean
        DisOrEnaAll(True)
        fgList.Rows = 1
        ' Show fgList
        bRet = ReportFGOLE( _
            "I_spDRAmaniToGhatiViewFinal " & CmbCompany.SelectedValue & _
                  " , '" & txtFinancyear.Text & "' , " & FMonth.SelectedIndex + 1 & "," & CmbTypeSale.SelectedIndex.ToString & "," & NullCheck(txtGoal.Value, 0).ToString, fgList, "", True, False, False, 0, 1, Nothing, "")
        If Not bRet Then GoTo ShowFGOLE_Err
        ' Each call adds a subtotal on the group-name column at level 1. The code then treats row
        ' 1 as a total row and row 2 as the first detail row.
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPSaleAmount)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPSalePrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPSaleRedGoalPrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPSaleRedOtherPrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPSaleRedPrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPJayezeAmount)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPJayezePrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPPricePure)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPSalePriceTax)
        ' Goal and RedAfter are per-row settings rather than amounts, so they get no sum.
        fgList.Subtotal(AggregateEnum.None, 1, clGName, clPPriceGoal)
        fgList.Subtotal(AggregateEnum.None, 1, clGName, clRedAfter)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clEslahiPrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clEslahiTax)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clEslahiPure)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clEslahiDiffPrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPJayezeGoodKol)


        If fgList.Rows > 1 Then
            ' Goal and RedAfter come from the first detail row when nonzero and its save-state
            ' cell is not False. A new value in txtRedAfter fires txtRedAfter_ValueChanged, which
            ' flags every detail row EDIT, so the next save rewrites them all.
            If Not fgList.ValueMatrix(2, clPPriceGoal) = 0 Then If fgList(2, 1) <> False Then txtGoal.Value = fgList.ValueMatrix(2, clPPriceGoal)
            If Not fgList.ValueMatrix(2, clRedAfter) = 0 Then If fgList(2, 1) <> False Then txtRedAfter.Value = fgList.ValueMatrix(2, clRedAfter)
        End If
        DisOrEnaAll(False)
        Exit Sub
ShowFGOLE_Err:
        If Not CheckAdoErr(Err, ErrNum, False) Then
            If Not CheckVBErr(ErrNum) Then
                PushErr("CmdSave: Unknown Error! ", ErrNum)
            End If
        End If
        Me.Cursor = Cursors.Default
        QueryErrors(False)
        DisOrEnaAll(False)

    End Sub
#End Region
#Region " CmdRet_Click"
    Private Sub CmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRet.Click
        loadGrid()
    End Sub
#End Region
#Region "CmdDocIns_Click"
    ''' <summary>
    ''' Saves pending edits, then runs the insert procedure in a transaction to create the voucher
    ''' for the group, year and month of the first detail row. At least one detail row is needed,
    ''' and it must already be stored as a draft (clId not blank).
    ''' </summary>
    Private Sub CmdDocIns_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdDocIns.Click
        Dim State As Integer
        Dim I As Integer = 1
        Dim cc As String
        Dim Trans As SqlTransaction

        If Not UserAcR.IsWrite Then
            Msg("اجازه ثبت نداريد.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If CmbCompany.SelectedIndex = -1 Then
            MsgBox("شرکت را انتخاب كنيد", MsgBoxStyle.OkOnly, "خطا")
            Exit Sub
        End If

        If FMonth.Text = "" Then
            Msg(".ماه را وارد كنيد", MsgBoxStyle.OkOnly)
            FMonth.Focus()
            Exit Sub
        End If
        If fgList.Rows <= 2 Then
            Msg(".لیست خالی است ابتدا بازیابی کنید سپس پس از انتخاب سطرهای موردنظر ثبت موقت فرماییددر انتها سند مالی ثبت گردد ", MsgBoxStyle.OkOnly)
            CmdRet.Focus()
            Exit Sub
        End If
        If fgList.TextMatrix(2, clId).Trim = "" Then
            MsgBox("اطلاعات فوق هنوز ثبت موقت نشده ", vbInformation)
            Exit Sub
        End If
        ' Pending edits are written first so the procedure works from the stored draft. If that
        ' save was refused or rolled back, no voucher is created.
        Call Save_Form(False)
        If Not SaveDone Then Exit Sub


        ' Arguments: GId, year and month from row 2, system code, user code, and 0 when chkAutoDoc
        ' is checked, otherwise 1. With GId 7, year 1402, month 3, system 11 and user 5 (box
        ' unchecked) the text ends in "7,1402,3,11,5,1".
        cc = "I_spDRAmaniToGhatiInsertnew  " + SqlNum(fgList(2, clGId)) + "," + SqlNum(fgList(2, 2)) + "," + SqlNum(fgList(2, 3)) + "," + objConnect.SystemCode.ToString + "," + MyUserCode.ToString + "," + IIf(chkAutoDoc.Checked = True, 0, 1).ToString
        DisOrEnaAll(True)
        Trans = MyCn.BeginTransaction

        ' A negative State means the procedure failed; the transaction is then rolled back and the
        ' errors are shown.
        State = ExecuteX(cc, False, 0, False, True, I, Trans)

        If State < 0 Then
            GoTo CmdDocIns_Err
        Else
            Trans.Commit()
            MsgBox(" عمليات انجام شد ")
            ' Reloads so the new TempDocNo appears; from then on Save_Form and CmdDelAll_Click
            ' refuse until the voucher is deleted.
            loadGrid()
            DisOrEnaAll(False)
            Exit Sub
        End If

CmdDocIns_Err:
        If Not Trans Is Nothing Then Trans.Rollback()

        Me.Cursor = Cursors.Default
        QueryErrors(False)
        DisOrEnaAll(False)
    End Sub
#End Region
#Region " DisOrEnable_All"
    ''' <summary>
    ''' True disables every action button and shows the wait cursor; False restores them. Every path
    ''' that disables must end with a False call, error paths included, or the form stays locked.
    ''' </summary>
    Sub DisOrEnaAll(ByVal Dis As Boolean)
        If Dis = True Then
            okbutton.Enabled = False
            CmdDelAll.Enabled = False
            CmdDocIns.Enabled = False
            CmdDocDel.Enabled = False
            okbutton.Enabled = False
            exitbutton.Enabled = False
            CmdRet.Enabled = False
            Me.Cursor = Cursors.WaitCursor
        Else
            okbutton.Enabled = True
            CmdDelAll.Enabled = True
            CmdDocIns.Enabled = True
            CmdDocDel.Enabled = True
            okbutton.Enabled = True
            exitbutton.Enabled = True
            CmdRet.Enabled = True
            Me.Cursor = Cursors.Default
        End If

    End Sub
#End Region
#Region "fgList_AfterEdit"
    ''' <summary>
    ''' Recomputes the edited row's dependent amounts with the good's VAT rate and refreshes the
    ''' subtotals. A row with a GId is tagged EDIT before the lookup, so it is saved even if the
    ''' rate is missing and nothing is recomputed.
    ''' </summary>
    Private Sub fgList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.AfterEdit
        Dim cc As String
        Dim ccc As Double
        Dim dt As DataTable

        If fgList.TextMatrix(e.Row, clGId).Trim <> "" Then
            fgList.TextMatrix(e.Row, clFlag) = "EDIT"
        End If
        ' Year and GoodCode are the only filters; quotes in the code are doubled so the literal
        ' stays closed.
        cc = "SELECT Standard,MaliatPer,AvarezPer " & _
             " FROM dbo.A_MaliatArzeshAfzode AM CROSS JOIN Good G  WHERE FinancYear ='" & txtFinancyear.Text & "' AND GoodCode = '" & Replace(fgList(e.Row, clGoodCode) & "", "'", "''") & "' "

        dt = SelectX(cc, Nothing, "", True, 0, 200, False, False, 3600)

        ' With no rate row, or MaliatPer zero or null, no amounts are recomputed.
        If dt.Rows.Count = 0 OrElse NullCheck(dt.Rows(0)("MaliatPer"), 0) = 0 Then
            MsgBox("جدول ضرایب مالیات ارزش افزوده برای این سال موجود نیست لطفا با مدیر سیستم تماس بگیرید")
            Exit Sub
        End If
        ' Only goods with Standard = 1 are taxed. Rate = (MaliatPer + AvarezPer) / 100, e.g. 9 and
        ' 1 give 0.1; otherwise 0.
        If NullCheck(dt.Rows(0)("Standard"), 0) = 1 Then
            ccc = (NullCheck(dt.Rows(0)("MaliatPer"), 0) + NullCheck(dt.Rows(0)("AvarezPer"), 0)) / 100
        Else
            ccc = 0
        End If
        Select Case e.Col
            Case clPSaleFee
                ' Example with rate 0.1: amount 10 and fee 1500 give price 15000. Deductions 200 +
                ' 300 + 0 and prize 500 give PJayezeGoodKol 1000. Tax = round((15000 − 1000) ×
                ' 0.1) = 1400 and pure = 15000 − 1000 + 1400 = 15400.
                fgList(e.Row, clPSalePrice) = Math.Round(fgList(e.Row, clPSaleFee) * fgList(e.Row, clPSaleAmount), 0)

                fgList(e.Row, clPJayezeGoodKol) = fgList(e.Row, clPSaleRedOtherPrice) + fgList(e.Row, clPSaleRedGoalPrice) + fgList(e.Row, clPSaleRedPrice) + fgList(e.Row, clPJayezePrice)
                fgList(e.Row, clPSalePriceTax) = Math.Round((fgList(e.Row, clPSalePrice) - fgList(e.Row, clPJayezeGoodKol)) * ccc, 0)
                fgList(e.Row, clPPricePure) = fgList(e.Row, clPSalePrice) - fgList(e.Row, clPJayezeGoodKol) + fgList(e.Row, clPSalePriceTax)
                fgList(e.Row, clEslahiTax) = Math.Round((fgList(e.Row, clEslahiPrice) * ccc), 0)
                fgList(e.Row, clEslahiPure) = fgList(e.Row, clEslahiPrice) + fgList(e.Row, clEslahiTax)

            Case clPSalePrice
                ' The fee is derived back from the price, rounded to 3 decimals; with amount 0 it
                ' is set to 0 so no division takes place.
                fgList(e.Row, clPSaleFee) = IIf(fgList(e.Row, clPSaleAmount) = 0, 0, Math.Round(fgList(e.Row, clPSalePrice) / fgList(e.Row, clPSaleAmount), 3))
                fgList(e.Row, clPJayezeGoodKol) = fgList(e.Row, clPSaleRedOtherPrice) + fgList(e.Row, clPSaleRedGoalPrice) + fgList(e.Row, clPSaleRedPrice) + fgList(e.Row, clPJayezePrice)
                fgList(e.Row, clPSalePriceTax) = Math.Round((fgList(e.Row, clPSalePrice) - fgList(e.Row, clPJayezeGoodKol)) * ccc, 0)
                fgList(e.Row, clPPricePure) = fgList(e.Row, clPSalePrice) - fgList(e.Row, clPJayezeGoodKol) + fgList(e.Row, clPSalePriceTax)
                fgList(e.Row, clEslahiTax) = Math.Round((fgList(e.Row, clEslahiPrice) * ccc), 0)
                fgList(e.Row, clEslahiPure) = fgList(e.Row, clEslahiPrice) + fgList(e.Row, clEslahiTax)
            ' A changed deduction or prize alters PJayezeGoodKol, so tax and net are redone. In
            ' this case and the correction cases below, the correction tax and net are reduced by
            ' PJayezeGoodKol, which the two cases above do not do.
            Case clPSaleRedGoalPrice, clPSaleRedOtherPrice, clPSaleRedPrice, clPJayezeFee, clPJayezePrice
                fgList(e.Row, clPJayezeGoodKol) = fgList(e.Row, clPSaleRedOtherPrice) + fgList(e.Row, clPSaleRedGoalPrice) + fgList(e.Row, clPSaleRedPrice) + fgList(e.Row, clPJayezePrice)
                fgList(e.Row, clPSalePriceTax) = Math.Round((fgList(e.Row, clPSalePrice) - fgList(e.Row, clPJayezeGoodKol)) * ccc, 0)
                fgList(e.Row, clPPricePure) = fgList(e.Row, clPSalePrice) - fgList(e.Row, clPJayezeGoodKol) + fgList(e.Row, clPSalePriceTax)
                fgList(e.Row, clEslahiTax) = Math.Round((fgList(e.Row, clEslahiPrice) - fgList(e.Row, clPJayezeGoodKol)) * ccc, 0)
                fgList(e.Row, clEslahiPure) = fgList(e.Row, clEslahiPrice) - fgList(e.Row, clPJayezeGoodKol) + fgList(e.Row, clEslahiTax)
            Case clEslahiFee
                fgList(e.Row, clEslahiTax) = Math.Round((fgList(e.Row, clEslahiPrice) - fgList(e.Row, clPJayezeGoodKol)) * ccc, 0)
                fgList(e.Row, clEslahiPure) = fgList(e.Row, clEslahiPrice) - fgList(e.Row, clPJayezeGoodKol) + fgList(e.Row, clEslahiTax)
            Case clEslahiPrice ' اصلاح مبلغ
                fgList(e.Row, clEslahiTax) = Math.Round((fgList(e.Row, clEslahiPrice) - fgList(e.Row, clPJayezeGoodKol)) * ccc, 0)
                fgList(e.Row, clEslahiPure) = fgList(e.Row, clEslahiPrice) - fgList(e.Row, clPJayezeGoodKol) + fgList(e.Row, clEslahiTax)
        End Select
        ' Subtotals are rebuilt because the row's amounts changed, which also refreshes
        ' txtEslahiPriceSum through fgList_AfterSubtotal.
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPSaleAmount)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPSalePrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPSaleRedGoalPrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPSaleRedOtherPrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPSaleRedPrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPJayezeAmount)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPJayezePrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPPricePure)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPSalePriceTax)
        fgList.Subtotal(AggregateEnum.None, 1, clGName, clPPriceGoal)
        fgList.Subtotal(AggregateEnum.None, 1, clGName, clRedAfter)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clEslahiPrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clEslahiTax)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clEslahiPure)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clEslahiDiffPrice)
        fgList.Subtotal(AggregateEnum.Sum, 1, clGName, clPJayezeGoodKol)
    End Sub
#End Region
#Region "Function SaveForm()"
    ''' <summary>
    ''' Writes every tagged row to I_AmaniToGhati in one transaction, then reloads the grid, which
    ''' also resets all flags. Cnf only controls the confirmation message. A failed statement or a
    ''' runtime error rolls back all rows, so the table is either fully updated or left unchanged.
    ''' </summary>
    Private Sub Save_Form(ByVal Cnf As Boolean)
        Dim ErrNum As Short
        On Error GoTo ErrHandler
        Dim cc As String
        Dim i As Integer
        Dim Trans As SqlTransaction
        Dim State As Integer
        Dim TempDocNo As String = ""
        SaveDone = False
        ' Any TempDocNo in the grid means a voucher exists. Saving then would leave the voucher
        ' out of step with the draft, so the save is refused and SaveDone stays False.
        For i = 1 To fgList.Rows - 1
            If fgList.TextMatrix(i, clTempDocNo).Trim <> "" Then


                TempDocNo = fgList(i, clTempDocNo)
                Exit For
            End If

        Next
        If TempDocNo.Trim <> "" Then
            MsgBox(" سند مالی به شماره " & TempDocNo & " .در سیستم موجود است برای جلوگیری از مغایرت اطلاعات و سند مالی ابتدا سندحسابداری حذف و سپس ذخیره بفرمایید ", MsgBoxStyle.Critical)
            Exit Sub
        End If

        DisOrEnaAll(True)
        Trans = MyCn.BeginTransaction()
        For i = 1 To fgList.Rows - 1
            ' Flag rules: NOEDIT and rows marked DELETE that were never stored are skipped. DELETE
            ' with an Id removes the row, EDIT with an Id updates it, and EDIT or ADD without an
            ' Id inserts it. Rows with no flag, such as subtotal rows, match no branch.
            If fgList.TextMatrix(i, clFlag) = "NOEDIT" Then GoTo NextDet
            If fgList.TextMatrix(i, clFlag) = "DELETE" And fgList.TextMatrix(i, clId) = "" Then GoTo NextDet
            If fgList.TextMatrix(i, clFlag) = "DELETE" And fgList.TextMatrix(i, clId) <> "" Then
                cc = "DELETE From I_AmaniToGhati Where Id =" & SqlNum(fgList.TextMatrix(i, clId))
                State = ExecuteX(cc, False, 200, False, True, 0, Trans)
                If State < 0 Then
                    GoTo TransRoolBack
                End If

            ElseIf fgList.TextMatrix(i, clFlag) = "EDIT" And fgList.TextMatrix(i, clId) <> "" Then

                ' RedAfter is taken from txtRedAfter, not the grid, so every updated row gets the
                ' box's current value. TempDocNo is written as NULL when blank.
                cc = "UPDATE dbo.I_AmaniToGhati SET  FinancYear='" & Replace(fgList.TextMatrix(i, 2), "'", "''") & "', Month =" & SqlNum(fgList.TextMatrix(i, 3)) & ", GID =" & SqlNum(fgList.TextMatrix(i, clGId)) & ", GoodCode ='" & Replace(fgList.TextMatrix(i, 5), "'", "''") & "', PSaleAmount =" & SqlNum(fgList.TextMatrix(i, 7)) & ", PSaleFee =" &
                SqlNum(fgList.TextMatrix(i, 8)) & ", PSalePrice =" & SqlNum(fgList.TextMatrix(i, 9)) & ", PSaleRedOtherPrice =" & SqlNum(fgList.TextMatrix(i, clPSaleRedOtherPrice)) & ", PSaleRedGoalPrice =" & SqlNum(fgList.TextMatrix(i, clPSaleRedGoalPrice)) & ", PSaleRedPrice =" &
                SqlNum(fgList.TextMatrix(i, clPSaleRedPrice)) & ", PJayezeAmount =" & SqlNum(fgList.TextMatrix(i, clPJayezeAmount)) & ", PJayezeFee =" & SqlNum(fgList.TextMatrix(i, clPJayezeFee)) & ", PJayezePrice =" & SqlNum(fgList.TextMatrix(i, clPJayezePrice)) & ", PSalePriceTax =" & SqlNum(fgList.TextMatrix(i, clPSalePriceTax)) & ", PPricePure =" & SqlNum(fgList.TextMatrix(i, clPPricePure)) & ", PPriceGoal =" & SqlNum(fgList.TextMatrix(i, clPPriceGoal)) & ", EslahiPrice =" & SqlNum(fgList.TextMatrix(i, clEslahiPrice)) & ", EslahiTax =" & SqlNum(fgList.TextMatrix(i, clEslahiTax)) & ", RedAfter =" & txtRedAfter.Value.ToString & ", TempDocNo =" & (If(fgList.TextMatrix(i, clTempDocNo).Trim = "", " NULL ", SqlNum(fgList.TextMatrix(i, clTempDocNo)))) & " WHERE Id = " & SqlNum(fgList.TextMatrix(i, clId))
                State = ExecuteX(cc, False, 200, False, True, 0, Trans)
                If State < 0 Then
                    GoTo TransRoolBack
                End If

            ElseIf (fgList.TextMatrix(i, clFlag) = "EDIT" Or fgList.TextMatrix(i, clFlag) = "ADD") And fgList.TextMatrix(i, clId) = "" Then


                ' New rows take PPriceGoal from txtGoal and RedAfter from txtRedAfter, and
                ' TempDocNo starts as NULL. The correction amounts go through Val, so non-numeric
                ' text becomes 0.
                cc = "INSERT dbo.I_AmaniToGhati " & "( FinancYear ,Month ,GID ,GoodCode ,PSaleAmount ,PSaleFee ,PSalePrice,PSaleRedOtherPrice,PSaleRedGoalPrice ,PSaleRedPrice ,PJayezeAmount ,PJayezeFee ,PJayezePrice ,PSalePriceTax, PPricePure,PPriceGoal,RedAfter,TempDocNo,EslahiPrice, EslahiTax) VALUES ( '" & Replace(fgList(i, 2) & "", "'", "''") & "' ," & SqlNum(fgList(i, 3)) & " ," & SqlNum(fgList(i, clGId)) & ",'" & Replace(fgList(i, 5) & "", "'", "''") & "' ," & SqlNum(fgList(i, 7)) & "," & SqlNum(fgList(i, 8)) & "," & SqlNum(fgList(i, 9)) & "," & SqlNum(fgList(i, clPSaleRedOtherPrice)) & "," & SqlNum(fgList(i, clPSaleRedGoalPrice)) & "," & SqlNum(fgList(i, clPSaleRedPrice)) & "," & SqlNum(fgList(i, clPJayezeAmount)) & "," & SqlNum(fgList(i, clPJayezeFee)) & "," & SqlNum(fgList(i, clPJayezePrice)) & "," & SqlNum(fgList(i, clPSalePriceTax)) & "," & SqlNum(fgList(i, clPPricePure)) & "," & txtGoal.Value.ToString & "," & txtRedAfter.Value.ToString() & ", NULL," & Val(fgList(i, clEslahiPrice)) & "," & Val(fgList(i, clEslahiTax)) & ")"
                State = ExecuteX(cc, False, 200, False, True, 0, Trans)
                If State < 0 Then
                    GoTo TransRoolBack
                End If
            End If

NextDet:
        Next
        Trans.Commit()
        SaveDone = True
        DisOrEnaAll(False)
        If Cnf = True Then
            MsgBox(".ثبت موقت انجام شد", MsgBoxStyle.MsgBoxRight)
        End If
        loadGrid()
        Exit Sub
' Runtime errors are reported here and then fall through to the rollback below.
ErrHandler:
        If Not CheckAdoErr(Err, ErrNum, False) Then
            If Not CheckVBErr(ErrNum) Then
                PushErr("CmdSave: Unknown Error! ", ErrNum)
            End If
        End If
TransRoolBack:
        If Not Trans Is Nothing Then Trans.Rollback()
        Me.Cursor = Cursors.Default
        PushErr("CmdSave: Can't Complete The Operations!", ErrNum)
        QueryErrors(False)
        DisOrEnaAll(False)
    End Sub

    ''' <summary>
    ''' Formats a value as an invariant-culture number for SQL text, e.g. 1234.5 gives "1234.5"
    ''' whatever the local separator. Non-string numerics are converted directly. Strings are parsed
    ''' with NumberStyles.Float, which allows no thousands separator, so "1,234", an empty or a
    ''' non-numeric string makes Decimal.Parse throw.
    ''' </summary>
    Private Function SqlNum(ByVal v As Object) As String
        If v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso IsNumeric(v) Then
            Return Convert.ToDecimal(v).ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        Return Decimal.Parse(CStr(v).Trim, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
#End Region
#Region " KeyDown"

    Private Sub fgList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgList.KeyDown
    End Sub
#End Region

#Region "CmdDelAll_Click"
    ''' <summary>
    ''' Marks every stored detail row DELETE, hides it and saves, so all of the month's draft rows
    ''' are removed in one transaction. Refused while a voucher exists, because Save_Form would
    ''' refuse anyway.
    ''' </summary>
    Private Sub CmdDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelAll.Click
        If Not UserAcR.IsWrite Then
            Msg("اجازه ثبت نداريد.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim TempDocNo As String = ""
        Dim OrderNo As Integer = 0
        If fgList.Rows <= 2 Then
            MsgBox("اقلام خالی است ", vbInformation)
            Exit Sub
        End If
        If fgList.TextMatrix(2, clId).Trim = "" Then
            MsgBox("اطلاعات فوق هنوز ثبت موقت نشده ", vbInformation)
            Exit Sub
        End If
        Dim Docref As String = ""
        For i As Integer = 1 To fgList.Rows - 1
            If fgList.TextMatrix(i, clTempDocNo).Trim <> "" Then
                Docref = fgList(i, clTempDocNo)
                Exit For
            End If

        Next

        If Docref.Trim <> "" Then
            MsgBox(" سند مالی به شماره " & Docref & " .در سیستم موجود است برای جلوگیری از مغایرت اطلاعات و سند مالی ابتدا سندحسابداری حذف و سپس ذخیره بفرمایید ", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("ایا حذف اطلاعات انجام شود انجام شود ؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' Rows without an Id are not in the table and are left alone.
        For i As Integer = 2 To fgList.Rows - 1
            If fgList.TextMatrix(i, clId).Trim = "" Then Continue For
            fgList.RowHidden(i) = True
            fgList.TextMatrix(i, clFlag) = "DELETE"
        Next

        Save_Form(False)
    End Sub
#End Region
#Region "CmdDocDel_Click"
    ''' <summary>
    ''' Deletes the voucher whose number is the first non-blank TempDocNo. In the same transaction
    ''' it clears TempDocNo on every row with the same GID, year and month, so if the update fails
    ''' the deleted voucher is rolled back too. The confirmation is asked before the checks.
    ''' </summary>
    Private Sub CmdDocDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdDocDel.Click
        If Not UserAcR.IsWrite Then
            Msg("اجازه ثبت نداريد.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim TempDocNo As String = ""
        Dim OrderNo As Integer = 0
        If MsgBox("ایا حذف سند انجام شود ؟", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        For i As Integer = 2 To fgList.Rows - 1
            If fgList.TextMatrix(i, clTempDocNo).Trim <> "" Then
                TempDocNo = fgList(i, clTempDocNo)
                Exit For
            End If
        Next


        Dim State As Integer
        Dim cc As String
        Dim Trans As SqlTransaction

        If TempDocNo.Trim = "" Then
            MsgBox("سند حسابداری موجود نیست", vbInformation)
            Exit Sub
        End If
        If fgList.TextMatrix(2, clGId).Trim = "" Or fgList.Rows <= 2 Then
            MsgBox("اقلام خالی است", vbInformation)
            Exit Sub
        End If
        Dim DocNo As String = SqlNum(TempDocNo)
        ' Group, year and month are read from the first detail row; each is formatted with SqlNum.
        Dim UpdWhere As String = " WHERE GID =" & SqlNum(fgList.TextMatrix(2, clGId)) & " AND FinancYear = " & SqlNum(fgList.TextMatrix(2, 2)) & " AND [Month] = " & SqlNum(fgList.TextMatrix(2, 3))
        DisOrEnaAll(True)
        Trans = MyCn.BeginTransaction

        cc = " dbo.A_spDeleteDoc " & txtFinancyear.Text & ", " & DocNo & ", NULL"
        State = ExecuteX(cc, False, 200, False, True, 0, Trans)

        If State < 0 Then
            GoTo CmdDocDel_Err

        End If
        State = 0

        cc = "  UPDATE dbo.I_AmaniToGhati SET TempDocNo = NULL" & UpdWhere
        State = ExecuteX(cc, False, 200, False, True, 0, Trans)
        If State < 0 Then
            GoTo CmdDocDel_Err
        Else

            Trans.Commit()
            MsgBox(".حذف سند انجام شد", MsgBoxStyle.MsgBoxRight)
            loadGrid()
            DisOrEnaAll(False)
            Exit Sub
        End If
CmdDocDel_Err:
        If Not Trans Is Nothing Then
            Trans.Rollback()
        End If

        Me.Cursor = Cursors.Default
        QueryErrors(False)
        DisOrEnaAll(False)

    End Sub
#End Region
#Region "fgList_BeforeEdit"
    ''' <summary>
    ''' Records the pre-edit value of the deduction and prize cells in the Old* fields.
    ''' </summary>
    Private Sub fgList_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgList.BeforeEdit
        If e.Col = clPJayezeFee Then
            OldJayezeFee = fgList(e.Row, clPJayezeFee)
        End If
        If e.Col = clPJayezePrice Then
            OldJayezePrice = fgList(e.Row, clPJayezePrice)
        End If
        If e.Col = clPSaleRedOtherPrice Then
            OldPSaleRedOtherPrice = fgList(e.Row, clPSaleRedOtherPrice)
        End If
        If e.Col = clPSaleRedGoalPrice Then
            OldPSaleRedGoalPrice = fgList(e.Row, clPSaleRedGoalPrice)
        End If
        If e.Col = clPSaleRedPrice Then
            OldPSaleRedPrice = fgList(e.Row, clPSaleRedPrice)
        End If

    End Sub
#End Region

    Private Sub CmdExport_Click(sender As System.Object, e As System.EventArgs) Handles CmdExport.Click
        Dim ExportFileDialog As New SaveFileDialog

        Dim FileName As String = ""
        ExportFileDialog.Filter = "Excel files (*.xls)|*.xls"
        ExportFileDialog.Title = "ذخیره فایل اکسل"
        ExportFileDialog.DefaultExt = "xls"
        ExportFileDialog.OverwritePrompt = True
        ExportFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ExportFileDialog.RestoreDirectory = True
        If ExportFileDialog.ShowDialog() = DialogResult.OK Then
            FileName = ExportFileDialog.FileName
            ' IncludeFixedCells writes the header row too, so the sheet has column titles.
            fgList.SaveExcel(FileName, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells)
        End If
        ExportFileDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Prints the grid with a header of company name, share type, group, month and year and a
    ''' footer with the current date. Redraw and ExtendLastCol are switched off for printing and
    ''' restored afterwards.
    ''' </summary>
    Private Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        Dim DocName As String = "ارجاع سربرگ"
        Dim OldRedraw As C1.Win.C1FlexGrid.Classic.RedrawSettings
        With fgList
            OldRedraw = .Redraw
            .ExtendLastCol = False
            .Redraw = 0
            Dim RptHeader As String = Pub1.rsConfig(0).Item("CompanyName") + " - " + Pub1.rsConfig(0).Item("companyShareType") + vbNewLine _
            + " گزارش تبدیل امانی به قطعی شرکت " + CmbCompany.Text + " ماه " + FMonth.Text + " سال " + txtFinancyear.Text
            Dim RptFooter As String
            RptFooter = "تاریخ گزارش  : " & Pub1.curDate
            .PrintGrid(DocName, CType(-1, C1.Win.C1FlexGrid.PrintGridFlags), RptHeader, RptFooter)
            .ExtendLastCol = True
            .Redraw = OldRedraw
        End With
    End Sub

    Private Sub txtRedAfter_ValueChanged(sender As Object, e As EventArgs) Handles txtRedAfter.ValueChanged
        ' RedAfter is written into every saved row from this box. Any change therefore flags
        ' all detail rows EDIT so that Save_Form rewrites them (not while the designer sets the
        ' box, before the grid has its columns).
        If fgList.Rows > 1 And fgList.Cols > clFlag Then
            For r As Integer = 1 To fgList.Rows - 1
                If Not fgList.IsSubtotal(r) Then
                    fgList.TextMatrix(r, clFlag) = "EDIT"
                End If
            Next
        End If
    End Sub


    Private Sub fgList_AfterSubtotal(sender As Object, e As C1.Win.C1FlexGrid.SubtotalEventArgs) Handles fgList.AfterSubtotal
        ' Only a non-negative total of the correction column is shown. A negative total leaves
        ' the box's previous value.
        If e.AggregateValue >= 0 Then
            Select Case e.TotalOn
                Case clEslahiPrice
                    txtEslahiPriceSum.Text = e.AggregateValue
                Case Else

            End Select
        End If

    End Sub
End Class
