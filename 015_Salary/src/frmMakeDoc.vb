' Builds an accounting document for one calculated month of a payroll item: Fish, advance, gift,
' award, buy-cost or leave balance (RVac). A caller picks the item through outcall, which stores
' the call type, caption, message text and operation code before showing the form. Load then reads
' the access rights and fills the month list, and it pre-fills the four account boxes from
' P_Constant or from the last month stored for that item. Saving runs in a fixed order. It checks
' rights, the date, the month's closed state, that the month was calculated and whether a document
' already exists, then writes the boxes back to the tables. After that it opens one transaction
' shared by Make_Doc, the deletion of any earlier temporary document and Ins_Doc, and the user's
' answer decides commit or rollback.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility
Imports JMPUB

''' <summary>
''' Load and save both branch on Me_Call_Type, which only outcall sets, so the form has to be opened
''' through outcall to get a type that matches a Doc_Type case.
''' </summary>
Friend Class frmMakeDoc
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' These numeric values matter beyond this form, because save passes Me_Call_Type as the last
    ''' argument of P_spDeleteDoc.
    ''' </summary>
    Public Enum Doc_Type
        Fish_Type = 1
        Advance_Type = 2
        Gift_Type = 3
        Award_Type = 4
        BuyCost_Type = 5
        RVac_Type = 6
    End Enum
    ''' <summary>
    ''' Qstr_ names the table holding the calculated month and Ustr_ the source read back for
    ''' document numbers. Both are chosen in m_Save_Click and reused by Ins_Doc, so save must run
    ''' before Ins_Doc.
    ''' </summary>
    Private Qstr_, Ustr_ As String
    ''' <summary>
    ''' Operation code set by outcall (601 to 606 by type) and sent as the first argument of
    ''' P_Doc_Insert.
    ''' </summary>
    Private myopCode_ As Short
    ''' <summary>
    ''' Put in front of the "month not calculated" message in save.
    ''' </summary>
    Private typeStr_ As String
    ''' <summary>
    ''' Filled in Load from the access lookup; its IsWrite flag gates saving.
    ''' </summary>
    Private UserAcR As Pub1.typAccess
    Private RSCD1, RSDef10, RSDef12 As DataTable
    Private rsDoc, Qr, Wr As DataTable
    Private res_ As Short
    ''' <summary>
    ''' Reset to empty at every save and filled only when a temporary document already exists for
    ''' the month. Being non-empty is what makes save delete that earlier document.
    ''' </summary>
    Private FinancYear_ As String
    ''' <summary>
    ''' Reset to -1 at every save, replaced by the existing temporary document number if one is
    ''' found, and then passed to P_Doc_Insert.
    ''' </summary>
    Private TempDocNo_ As Integer
    ''' <summary>
    ''' Document number read back after the insert and shown in the confirmation prompt.
    ''' </summary>
    Private TD As Integer
    Private Me_Call_Type As Doc_Type
    Private Sub DocDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DocDate.Enter
        DocDate.SelectAll()
    End Sub
    ''' <summary>
    ''' Str of Val keeps a leading space for non-negative numbers and yields " 0" for non-numeric
    ''' text, so "123" becomes " 123". The value is pasted straight into the SQL strings.
    ''' </summary>
    Private Function YearNumber() As String
        Return Str(Val(Yeeaar.Text))
    End Function
    Private Sub frmMakeDoc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim pCredAst, pDebtAst, nCredDtl, nDebtDtl As String
        Dim RsMonth, RsConst As DataTable
        ' The latest calculated month's rows (the bonus, severance or leave accounts last stored), kept apart from Pub1.rsConfig (Z_Config).
        Dim RsLast As DataView


        System.Windows.Forms.Application.DoEvents()

        Tools.CntFrm(Me)

        ' Gets the user's rights for the module matching the call type; gift, buy-cost and
        ' leave-balance all use the same access code.
        Select Case Me_Call_Type

            Case Doc_Type.Fish_Type
                Me.UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 882)
            Case Doc_Type.Advance_Type
                Me.UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 816)
            Case Doc_Type.Gift_Type
                Me.UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 832)
            Case Doc_Type.Award_Type

            Case Doc_Type.BuyCost_Type
                Me.UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 832)
            Case Doc_Type.RVac_Type
                Me.UserAcR = UserAccess.AccessRight(CShort(MyUserCode), objConnect.SystemCode, 832)
        End Select

        ' The names are added in calendar order, so SelectedIndex + 1 is the month number used in
        ' every query below.
        Moonth.Items.Add("فروردين")
        Moonth.Items.Add("ارديبهشت")
        Moonth.Items.Add("خرداد")
        Moonth.Items.Add("تير")
        Moonth.Items.Add("مرداد")
        Moonth.Items.Add("شهريور")
        Moonth.Items.Add("مهر")
        Moonth.Items.Add("آبان")
        Moonth.Items.Add("آذر")
        Moonth.Items.Add("دي")
        Moonth.Items.Add("بهمن")
        Moonth.Items.Add("اسفند")

        ' DocDate gets the current date here, but setting Moonth.SelectedIndex just below fires
        ' Moonth_end, which replaces it with that month's last day.
        Yeeaar.Text = Pub1.CurYear
        DocDate.Text = DateConvert.sdate()

        'Constant 
        RsConst = SQLLib.UseX("P_Constant")
        If RsConst.Rows.Count > 0 Then
            ' LastMonth is 1-based, so month 7 becomes index 6. Without a constant row, characters
            ' 6 and 7 of curDate are used instead, so "xxxx/07/xx" also gives index 6.
            Moonth.SelectedIndex = (RsConst.Rows(0)("LastMonth") - 1)
        Else
            Moonth.SelectedIndex = CInt(Val(Mid(Pub1.curDate, 6, 2)) - 1)
        End If
        ' Keeps the index within the 12 items; out-of-range values fall back to the first month.
        If Moonth.SelectedIndex < 0 Or Moonth.SelectedIndex > 11 Then Moonth.SelectedIndex = 0


        'accunting  Constant
        RsConst = SQLLib.UseX("P_Constant")
        If RsConst.Rows.Count = 0 Then
            MsgBox("Error : P_Constant is empty !")
            Me.Close()
        Else
            ' Starting values for all four boxes; types that find nothing below leave them at 0.
            pDebtAst = 0 : pCredAst = 0 : nDebtDtl = 0 : nCredDtl = 0

            Select Case Me_Call_Type

                Case Doc_Type.Fish_Type
                    System.Windows.Forms.Application.DoEvents()
                    ' Fish uses no account boxes, so Frame1 is hidden. The buttons and the form
                    ' are moved up by its height, converting through twips, so no gap is left.
                    Frame1.Visible = False
                    m_save.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(m_save.Top) - VB6.PixelsToTwipsY(Frame1.Height))
                    m_exit.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(m_exit.Top) - VB6.PixelsToTwipsY(Frame1.Height))
                    Command1.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Command1.Top) - VB6.PixelsToTwipsY(Frame1.Height))
                    Command2.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Command2.Top) - VB6.PixelsToTwipsY(Frame1.Height))
                    Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - VB6.PixelsToTwipsY(Frame1.Height))
                Case Doc_Type.Advance_Type
                    ' Advance takes its defaults from P_Constant, with nulls turned into 0. The
                    ' debit detail is fixed text and locked, so only the other three boxes stay
                    ' editable.
                    pDebtAst = IIf(IsDBNull(RsConst.Rows(0)("AstAdvance")) = True, 0, (RsConst.Rows(0)("AstAdvance")))
                    pCredAst = IIf(IsDBNull(RsConst.Rows(0)("AstCredAdvance")) = True, 0, (RsConst.Rows(0)("AstCredAdvance")))
                    nDebtDtl = "كاركنان"
                    DetailDebt.ReadOnly = True
                    nCredDtl = IIf(IsDBNull(RsConst.Rows(0)("DetailCredAdvance")) = True, 0, (RsConst.Rows(0)("DetailCredAdvance")))

                Case Doc_Type.Gift_Type
                    ' isnull(Max, 0) returns 0 when the year has no gift rows, so the defaults
                    ' stay 0. Otherwise the first row of the highest stored month supplies the
                    ' four accounts.
                    RsMonth = SQLLib.SelectX(" select isnull(Max(Moonth),0) As Moonth From P_Pgift where Yeeaar= " & YearNumber(), , , , 1)

                    If RsMonth.Rows(0)("Moonth") > 0 Then
                        RsLast = New DataView(SQLLib.UseX("P_Pgift ", " Yeeaar =  " & YearNumber() & " And Moonth = " & RsMonth.Rows(0)("Moonth")))
                        If RsLast.Count > 0 Then
                            pCredAst = Tools.NullCheck(RsLast(0)("CredAst"), 0)
                            pDebtAst = Tools.NullCheck(RsLast(0)("DebtAst"), 0)
                            nCredDtl = Tools.NullCheck(RsLast(0)("CredDetail"), 0)
                            nDebtDtl = Tools.NullCheck(RsLast(0)("CostCode"), 0)
                        End If
                    End If

                Case Doc_Type.BuyCost_Type
                    RsMonth = SQLLib.SelectX(" select isnull(Max(Moonth),0) As Moonth From P_BuyCost where Yeeaar= " & YearNumber(), , , , 1)

                    If RsMonth.Rows(0)("Moonth") > 0 Then
                        RsLast = New DataView(SQLLib.UseX("P_BuyCost ", " Yeeaar =  " & YearNumber() & " And Moonth = " & RsMonth.Rows(0)("Moonth")))
                        If RsLast.Count > 0 Then
                            pCredAst = Tools.NullCheck(RsLast(0)("CredAst"), 0)
                            ' Buy-cost and leave-balance carry no debit account, which matches
                            ' save writing back only the credit side for these types.
                            pDebtAst = 0
                            nCredDtl = Tools.NullCheck(RsLast(0)("CredDetail"), 0)
                            nDebtDtl = Tools.NullCheck(RsLast(0)("CostCode"), 0)
                        End If
                    End If
                Case Doc_Type.RVac_Type
                    RsMonth = SQLLib.SelectX(" select isnull(Max(Moonth),0) As Moonth From P_BuyRVac where Yeeaar= " & YearNumber(), , , , 1)

                    If RsMonth.Rows(0)("Moonth") > 0 Then
                        RsLast = New DataView(SQLLib.UseX("P_BuyRVac ", " Yeeaar =  " & YearNumber() & " And Moonth = " & RsMonth.Rows(0)("Moonth")))
                        If RsLast.Count > 0 Then
                            pCredAst = Tools.NullCheck(RsLast(0)("CredAst"), 0)
                            pDebtAst = 0
                            nCredDtl = Tools.NullCheck(RsLast(0)("CredDetail"), 0)
                            nDebtDtl = Tools.NullCheck(RsLast(0)("CostCode"), 0)
                        End If
                    End If

                Case Doc_Type.Award_Type

            End Select

            ' Assigning the values to the boxes turns them into text; the Fish type shows 0 in the
            ' hidden frame.
            AstCred.Text = pCredAst
            AstDebt.Text = pDebtAst
            DetailCred.Text = nCredDtl
            DetailDebt.Text = nDebtDtl

        End If

    End Sub
    Private Sub m_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_exit.Click
        Me.Close()
    End Sub
    Private Sub m_Save_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles m_save.Click
        Dim donum As Short = 1
        Dim Sql_Str2, Msg As String
        Dim RsSearch As DataTable
        Dim D1 As Integer
        Dim UF As Short
        Dim myObj As frmDocProblem
        Dim mymssg As JMPUB.Message.enmMssg
        Dim mybuttons As MsgBoxStyle
        Dim FuncTrans As SqlTransaction

        If Not UserAcR.IsWrite Then
            mymssg = JMPUB.Message.enmMssg.PermisionError
            mybuttons = MsgBoxStyle.OkOnly
            JMPUB.Message.eMsg(mymssg, mybuttons)
            Exit Sub
        End If

        ' DtoN returns 0 or less for a date it cannot read, so the user is sent back to the date
        ' box.
        If DateConvert.DtoN(DocDate.Text) <= 0 Then
            MsgBox("تاريخ  اشتباه است.", MsgBoxStyle.Exclamation)
            DocDate.Focus()
            DocDate.SelectAll()
            Exit Sub
        End If


        'Accounting control
        Sql_Str2 = "P_CheckState " & YearNumber() _
                & " , " & Str(Moonth.SelectedIndex + 1) _
                & " , 5 "
        RsSearch = SQLLib.SelectX(Sql_Str2, , , , 0)
        If RsSearch.Rows(0)("res") = 1 Then
            MsgBox("اصلاحات اين ماه بسته شده است. امكان صدور سند جديد وجود ندارد")
            Exit Sub
        End If


        ' Clears state left from an earlier save on the same form, so a stale temporary document
        ' is never deleted by mistake.
        FinancYear_ = ""
        TempDocNo_ = -1

        Select Case Me_Call_Type

            Case Doc_Type.Fish_Type
                Qstr_ = "P_fish"
            Case Doc_Type.Advance_Type
                Qstr_ = "P_Advance"
            Case Doc_Type.Award_Type
                Qstr_ = "Q_Award"
            Case Doc_Type.Gift_Type
                Qstr_ = "P_PGift"
            Case Doc_Type.BuyCost_Type
                Qstr_ = "P_BuyCost"
            Case Doc_Type.RVac_Type
                Qstr_ = "P_BuyRVac"
        End Select

        ' The chosen month must already have calculated rows in Qstr_; if not, saving stops with
        ' the type's message.
        Dim rscheck As DataTable = SQLLib.UseX(Qstr_, " Yeeaar = " & YearNumber() & " and  moonth  = " & Str(Moonth.SelectedIndex + 1))
        If rscheck.Rows.Count = 0 Then
            JMPUB.Message.Msg(typeStr_ & "اين ماه محاسبه نشده است", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Select Case Me_Call_Type

            Case Doc_Type.Fish_Type
                Ustr_ = "PF41_V2"
            Case Doc_Type.Advance_Type
                Ustr_ = "PF54_V1"
            Case Doc_Type.Award_Type
                Ustr_ = "Q_Award"
            Case Doc_Type.Gift_Type
                Ustr_ = "P_GiftDoc"
            Case Doc_Type.BuyCost_Type
                Ustr_ = "P_BuyDoc"
            Case Doc_Type.RVac_Type
                Ustr_ = "P_BuyRVacDoc"
        End Select

        ' If a document row exists, a non-zero alDocNo means a permanent document, which blocks
        ' saving. Otherwise the document is temporary; answering Yes (6) keeps its FinancYear and
        ' TempDocNo so it can be replaced.
        Dim rs1 As DataTable = SQLLib.UseX(Ustr_, " Yeeaar = " & YearNumber() & " and  moonth  = " & Str(Moonth.SelectedIndex + 1))
        If rs1.Rows.Count > 0 Then
            If rs1.Rows(0)("alDocNo") <> 0 Then
                Msg = "براي اين ماه سند حسابداري ثبت دائم شده است.تا حذف آن امكان ثبت مجدد وجود ندارد ."
                mybuttons = MsgBoxStyle.Exclamation
                UF = CShort(JMPUB.Message.Msg(Msg, mybuttons))
                Exit Sub
            Else
                Msg = "براي اين ماه سند حسابداري موقت ثبت  شده است.آيا ادامه ميدهيد ؟"
                mybuttons = MsgBoxStyle.YesNo Or MsgBoxStyle.Question
                UF = CShort(JMPUB.Message.Msg(Msg, mybuttons))
                If UF <> 6 Then Exit Sub
                FinancYear_ = rs1.Rows(0)("FinancYear")
                TempDocNo_ = rs1.Rows(0)("TempDocNo")
            End If
        End If


        Dim Sql_Str As String

        ' Writes the possibly edited account boxes back to the tables before the create procedures
        ' run. These statements execute before BeginTransaction below.
        Select Case Me_Call_Type

            Case Doc_Type.Fish_Type

            Case Doc_Type.Advance_Type
                ' For advance, the P_Constant defaults are updated for next time, and the month's
                ' P_Advance rows get the credit accounts.
                Sql_Str = " Update P_Constant Set" _
                    & " AstAdvance =  " & Str(Val(Me.AstDebt.Text)) _
                    & " , AstCredAdvance = " & Str(Val(Me.AstCred.Text)) _
                    & " , DetailCredAdvance = " & Str(Val(Me.DetailCred.Text))
                System.Diagnostics.Debug.Print(Sql_Str)
                D1 = SQLLib.ExecuteX(Sql_Str, , , , , 16)
                If (D1 < 0) Then
                    Msg = "Error in update P_constant "
                    SQLLib.PushErr(Msg)
                    DevTools.QueryErrors(False)
                End If

                Sql_Str = " Update P_Advance Set AstAccCred = " & Str(Val(AstCred.Text)) _
                        & " , DetailAccCred = " & Str(Val(DetailCred.Text)) _
                        & " Where Yeeaar = " & YearNumber() _
                        & " And Moonth = " & Moonth.SelectedIndex + 1
                System.Diagnostics.Debug.Print(Sql_Str)

                D1 = SQLLib.ExecuteX(Sql_Str, , , , , 16, FuncTrans)

                If (D1 < 0) Then
                    Msg = "Error in update P_Advance "
                    SQLLib.PushErr(Msg)
                    DevTools.QueryErrors(False)
                End If

            Case Doc_Type.Award_Type

            Case Doc_Type.Gift_Type

                ' Gift is the only type whose debit asset is also written back, matching Load,
                ' which read DebtAst only for gifts.
                Sql_Str = " Update P_PGift Set" _
                        & " CredAst = " & Str(Val(AstCred.Text)) _
                        & " , CredDetail = " & Str(Val(DetailCred.Text)) _
                        & " , DebtAst = " & Str(Val(AstDebt.Text)) _
                        & " Where Yeeaar = " & YearNumber() _
                        & " And Moonth = " & Moonth.SelectedIndex + 1
                System.Diagnostics.Debug.Print(Sql_Str)
                D1 = SQLLib.ExecuteX(Sql_Str, , , , , 16)

                If (D1 < 0) Then
                    Msg = "Error in update P_PGift "
                    SQLLib.PushErr(Msg)
                    DevTools.QueryErrors(False)
                End If

            Case Doc_Type.BuyCost_Type

                Sql_Str = " Update P_BuyCost Set" _
                        & " CredAst = " & Str(Val(AstCred.Text)) _
                        & " , CredDetail = " & Str(Val(DetailCred.Text)) _
                        & " Where Yeeaar = " & YearNumber() _
                        & " And Moonth = " & Moonth.SelectedIndex + 1
                System.Diagnostics.Debug.Print(Sql_Str)
                D1 = SQLLib.ExecuteX(Sql_Str, , , , , 16)

                If (D1 < 0) Then
                    Msg = "Error in update P_PGift "
                    SQLLib.PushErr(Msg)
                    DevTools.QueryErrors(False)
                End If

            Case Doc_Type.RVac_Type

                Sql_Str = " Update P_BuyRVac Set" _
                        & " CredAst = " & Str(Val(AstCred.Text)) _
                        & " , CredDetail = " & Str(Val(DetailCred.Text)) _
                        & " Where Yeeaar = " & YearNumber() _
                        & " And Moonth = " & Moonth.SelectedIndex + 1
                System.Diagnostics.Debug.Print(Sql_Str)
                D1 = SQLLib.ExecuteX(Sql_Str, , , , , 16)

                If (D1 < 0) Then
                    Msg = "Error in update P_BuyRVac "
                    SQLLib.PushErr(Msg)
                    DevTools.QueryErrors(False)
                End If
        End Select


        ' Disables saving while the document is built; every failure path below turns it back on.
        m_save.Enabled = False
        m_exit.Focus()
        ' A single transaction on MyCn is shared by Make_Doc, the deletion and Ins_Doc, so one
        ' rollback undoes all of them together.
        FuncTrans = MyCn.BeginTransaction


        If Me.Make_Doc(FuncTrans) Then
            ' The earlier temporary document is deleted only after the new items are built, and
            ' inside the same transaction, so a later failure restores it.
            If FinancYear_ <> "" Then
                Sql_Str = " P_spDeleteDoc " & Me.FinancYear_ _
                        & " , " & Me.TempDocNo_ _
                        & " , NULL , " & Me.Me_Call_Type
                System.Diagnostics.Debug.Print(Sql_Str)
                D1 = SQLLib.ExecuteX(Sql_Str, , , , , 16, FuncTrans)
                If (D1 < 0) Then
                    MsgBox("اشكال در حذف سند ", MsgBoxStyle.Exclamation)
                    GoTo ErrorP
                End If
            End If

            ' The level passed here is 2 (donum + 1); Ins_Doc hands it to PushErr when the insert
            ' fails.
            If Me.Ins_Doc(CShort(donum + 1), FuncTrans) = True Then

                ' Nothing is kept until the user confirms with Yes (6): Yes commits, and any other
                ' answer rolls back and re-enables saving.
                Msg = "سند شماره " & Str(Me.TD) & "توليد شد.آيا ثبت شود ؟"
                mybuttons = MsgBoxStyle.YesNo
                UF = CShort(JMPUB.Message.Msg(Msg, mybuttons))
                If UF <> 6 Then
                    FuncTrans.Rollback()
                    m_save.Enabled = True
                    Msg = "عدم ثبت سند حسابداري "
                    mybuttons = MsgBoxStyle.OkOnly
                    JMPUB.Message.Msg(Msg, mybuttons)
                Else
                    FuncTrans.Commit()
                    Msg = "سند حسابداري ثبت شد"
                    mybuttons = MsgBoxStyle.OkOnly
                    JMPUB.Message.Msg(Msg, mybuttons)
                End If
            Else
                GoTo ErrorP
            End If
        Else
            ' A committed or rolled-back SqlTransaction has its Connection cleared. The check
            ' therefore avoids a second rollback, for example after Make_Doc's own error handling.
            ' frmDocProblem is then opened for the same year and month.
            If Not FuncTrans Is Nothing AndAlso Not FuncTrans.Connection Is Nothing Then FuncTrans.Rollback()
            m_save.Enabled = True
            Msg = "عدم ثبت سند حسابداري "
            mybuttons = MsgBoxStyle.OkOnly
            JMPUB.Message.Msg(Msg, mybuttons)
            myObj = New frmDocProblem
            myObj.outcall(CShort(Yeeaar.Text), CShort(Moonth.SelectedIndex + 1))
            Exit Sub
        End If


        Exit Sub

' Shared failure exit for the deletion and insert paths: it rolls back if still possible, logs the
' error at level donum and opens frmDocProblem.
ErrorP:
        If Not FuncTrans Is Nothing AndAlso Not FuncTrans.Connection Is Nothing Then FuncTrans.Rollback()
        m_save.Enabled = True
        Msg = "عدم ثبت سند حسابداري "
        SQLLib.PushErr(Msg, donum)
        myObj = New frmDocProblem
        myObj.outcall(CShort(Yeeaar.Text), CShort(Moonth.SelectedIndex + 1))
        DevTools.QueryErrors(False)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Clears the temporary item table, runs the type's create procedure with year and month, then
    ''' reads the totals from P_DMakeDoc5. It returns True only when debit and credit are equal; for
    ''' example, debt 1000 against credit 900 shows the DmC value with the unbalanced message and
    ''' returns False.
    ''' </summary>
    Public Function Make_Doc(ByVal OwnTrans As IDbTransaction) As Boolean
        Dim retval As Boolean
        Dim rs As DataTable
        Dim TSqlSt, ProName As String
        retval = False

        Err.Clear()

        'Delete p_DdocItemp
        TSqlSt = " Delete from P_DDocItemp "
        SQLLib.ExecuteX(TSqlSt, , , , , , OwnTrans)
        If (SQLLib.SqlError < 0) Then Err.Raise(SQLLib.SqlError, , " Sql Error ")

        Select Case Me_Call_Type

            Case Doc_Type.Fish_Type
                ProName = " P_Doc_Fish_Create "
            Case Doc_Type.Advance_Type
                ProName = " P_Doc_Advance_Create "
            Case Doc_Type.Award_Type
                ProName = "P_Doc_Award_Create"
            Case Doc_Type.Gift_Type
                ProName = " P_Doc_Gift_Create "
            Case Doc_Type.BuyCost_Type
                ProName = " P_Doc_BuyCost_Create "
            Case Doc_Type.RVac_Type
                ProName = " P_Doc_RVac_Create "
        End Select
        TSqlSt = ProName & " " _
                & YearNumber() & " , " _
                & Str(Moonth.SelectedIndex + 1)
        ' SqlError is overwritten with this call's result, so the check below sees only the create
        ' procedure's outcome.
        SQLLib.SqlError = SQLLib.ExecuteX(TSqlSt, , , , , , OwnTrans)
        If (SQLLib.SqlError < 0) Then
            retval = False
            m_save.Enabled = True
            DevTools.QueryErrors(False)
            Exit Function
        End If

        rs = SQLLib.UseX("P_DMakeDoc5", "", OwnTrans)
        If (SQLLib.SqlError < 0) Then Err.Raise(SQLLib.SqlError, , " Sql Error ")
        If rs.Rows(0)("SumOfDebt") <> rs.Rows(0)("SumOfCred") Then
            TSqlSt = Str(rs.Rows(0)("DmC")) & " سند بالانس نيست  "
            PP_Public.MsgPer(6, TSqlSt)
        Else
            retval = True
        End If
        Make_Doc = retval
    End Function
    ''' <summary>
    ''' First clears DocYear and DocNo on the month's rows, then calls P_Doc_Insert with the
    ''' operation code, year, month, two Default arguments, the numeric date, TempDocNo_ (-1 when
    ''' none) and the user code. On success it reads the new DocNo from Ustr_ into TD.
    ''' </summary>
    Public Function Ins_Doc(ByRef ErrLevel As Short, ByVal Owntrans As IDbTransaction) As Boolean
        Dim retval As Boolean
        Dim rs As DataTable
        Dim TSqlSt, WhereCondition As String

        retval = False

        WhereCondition = " Yeeaar = " & YearNumber() & " And Moonth = " & Str(Moonth.SelectedIndex + 1)

        '99/01/16 Accounting
        TSqlSt = " Update " & Qstr_ & " set DocYear = Null , DocNo = Null Where " & WhereCondition
        SQLLib.ExecuteX(TSqlSt, , , , , , Owntrans)
        If (SQLLib.SqlError < 0) Then
            DevTools.QueryErrors(False)
        End If

        TSqlSt = " P_Doc_Insert " _
                & Str(myopCode_) & " , " _
                & YearNumber() & " , " _
                & Str(Moonth.SelectedIndex + 1) & " , " _
                & "Default" & "," _
                & "Default" & ", " _
                & Str(DateConvert.DtoN(DocDate.Text)) & " ," _
                & CStr(TempDocNo_) & " ," _
                & MyUserCode
        If (SQLLib.ExecuteX(TSqlSt, True, 200, False, , 1, Owntrans) = -1) Then
            SQLLib.PushErr(SQLLib.SqlErrorDesc, ErrLevel)
        Else
            ' Returns True only if the read-back finds a row; an empty result returns False
            ' without rolling back.
            rs = SQLLib.UseX(Ustr_, " Yeeaar = " & YearNumber() & " and  moonth  = " & Str(Moonth.SelectedIndex + 1), Owntrans)
            If rs.Rows.Count <> 0 Then
                TD = rs.Rows(0)("DocNo")

                retval = True
            End If
            Ins_Doc = retval
            Exit Function
        End If

        ' On insert failure this function rolls back itself, so the caller's ErrorP relies on its
        ' Connection check not to roll back again.
        If (Not Owntrans Is Nothing) Then Owntrans.Rollback()
        Cursor = System.Windows.Forms.Cursors.Default
        DevTools.QueryErrors(False)
        m_save.Enabled = True

        Ins_Doc = retval
    End Function
    ''' <summary>
    ''' Entry point for callers. The type must be stored before Show because Load reads it, and each
    ''' call appends another suffix to the caption.
    ''' </summary>
    Public Sub outcall(ByRef DocCall_Type As Doc_Type)

        Me_Call_Type = DocCall_Type

        Select Case DocCall_Type

            Case Doc_Type.Fish_Type
                Me.Text = Me.Text & "  - حقوق"
                typeStr_ = "  حقوق "
                myopCode_ = CShort(601)

            Case Doc_Type.Advance_Type
                Me.Text = Me.Text & " -  مساعده"
                typeStr_ = " مساعده "
                myopCode_ = CShort(602)
            Case Doc_Type.Gift_Type
                Me.Text = Me.Text & " - عيدي"
                typeStr_ = " عيدي "
                myopCode_ = CShort(604)
            Case Doc_Type.Award_Type
                Me.Text = Me.Text & "پاداش - "
                typeStr_ = " پاداش "
                myopCode_ = CShort(603)
            Case Doc_Type.BuyCost_Type
                Me.Text = Me.Text & " - بازخریدسنوات"
                typeStr_ = " بازخریدسنوات "
                myopCode_ = CShort(605)
            Case Doc_Type.RVac_Type
                Me.Text = Me.Text & " - سند مانده مرخصی"
                typeStr_ = " مانده مرخصی "
                myopCode_ = CShort(606)

        End Select

        Me.Show()

    End Sub
    ''' <summary>
    ''' Sets DocDate to the month's last day: months 1 to 6 get 31, 7 to 11 get 30 and 12 gets 29.
    ''' For example, index 7 is month 8, which gives year/08/30.
    ''' </summary>
    Public Sub Moonth_end()
        Dim d As String
        If Moonth.SelectedIndex + 1 < 7 Then
            d = "31"
        Else
            If Moonth.SelectedIndex + 1 < 12 Then
                d = "30"
            Else
                d = "29"
            End If
        End If
        DocDate.Text = Trim(Str(CType(Pub1.CurYear, Double)) & "/" & VB6.Format(Str(Moonth.SelectedIndex + 1), "00") & "/") & d
    End Sub
    ''' <summary>
    ''' The text-change, selection-change and key-up handlers all call Moonth_end, so the date
    ''' follows every way the month can change.
    ''' </summary>
    Private Sub Moonth_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Moonth.TextChanged
        Call Moonth_end()
    End Sub
    Private Sub Moonth_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Moonth.SelectedIndexChanged
        Call Moonth_end()
    End Sub
    Private Sub Moonth_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Moonth.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Call Moonth_end()
    End Sub

    ''' <summary>
    ''' F2 opens the accounting-code search; only a non-zero code replaces the box text, so
    ''' cancelling keeps the old value.
    ''' </summary>
    Private Sub AstCred_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles AstCred.KeyDown
        If e.KeyCode <> Keys.F2 Then Exit Sub
        Dsc_Srch.DscSrch(Pub1.enmSearchCode.AccountingCodes, AstCred)
        If Dsc_Srch.fvpCode <> 0 Then AstCred.Text = Dsc_Srch.fvpCode
    End Sub
    Private Sub AstDebt_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles AstDebt.KeyDown
        If e.KeyCode <> Keys.F2 Then Exit Sub
        Dsc_Srch.DscSrch(Pub1.enmSearchCode.AccountingCodes, AstDebt)
        If Dsc_Srch.fvpCode <> 0 Then AstDebt.Text = Dsc_Srch.fvpCode
    End Sub
    ''' <summary>
    ''' Enter (13) does nothing here, F2 (113) opens the cost search with system code 20, and any
    ''' other key goes to MoveHandleKey.
    ''' </summary>
    Private Sub DetailCred_KeyDown(sender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailCred.KeyDown
        Dim KeyCode As Short = EventArgs.KeyCode
        Dim shift As Short = EventArgs.KeyData \ &H10000
        If KeyCode = 13 Then
            Exit Sub
        ElseIf KeyCode = 113 Then
            Dsc_Srch.DscSrch(Pub1.enmSearchCode.Costs, DetailCred, DetailCred, , , CType(20, Pub1.enmSystemCode))
        Else
            DevTools.MoveHandleKey(KeyCode)
        End If
    End Sub
    ''' <summary>
    ''' Same handling for the debit detail box, which is read-only for the advance type.
    ''' </summary>
    Private Sub DetailDebt_KeyDown(sender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles DetailDebt.KeyDown
        Dim KeyCode As Short = EventArgs.KeyCode
        Dim shift As Short = EventArgs.KeyData \ &H10000
        If KeyCode = 13 Then
            Exit Sub
        ElseIf KeyCode = 113 Then
            Dsc_Srch.DscSrch(Pub1.enmSearchCode.Costs, DetailDebt, DetailDebt, , , CType(20, Pub1.enmSystemCode))
        Else
            DevTools.MoveHandleKey(KeyCode)
        End If
    End Sub
End Class
