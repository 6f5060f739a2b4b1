Imports JMPUB
Imports Xunit

' 012_Mali's jobs from the ribbon's "مالي" tab as a user takes them: the voucher typed by hand, the fiscal year, the legal books, the detail code, the drill-downs.
Public Class MaliJobsTests
    Public Sub New()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' The subsidiary accounts take the detail class "انبارها", ticked once on 014's list.
        If CInt(TestDb.Scalar("Select Count(*) From A_AstDetAllow Where ClassCode = 1 And AllowFlag = 1 And AstAccCode In (11101, 11301, 61101)")) < 3 Then RPJobsTests.Allowed("11101", "11301", "61101")
    End Sub

    ' Clicks the tab's button of that caption (the last of that name) and hands the screen it opened to Check.
    Friend Shared Sub FromRibbon(ByVal Button As String, ByVal Check As Action(Of Form))
        Ui.Run(Sub()
                   Dim M As New InvAcc.frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "مالي").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Last(Function(I) I.Text = Button)
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       Check(M.MdiChildren.Single)
                   Finally
                       M.Close()
                   End Try
               End Sub)
    End Sub

    ' Runs Act answering each message box with its first button (Yes / OK); returns their texts.
    Friend Shared Function Yes(ByVal Act As Action) As List(Of String)
        Dim Texts As New List(Of String)
        Ui.Run(Sub()
                   Dim Tm As New Timer With {.Interval = 300}
                   AddHandler Tm.Tick, Sub()
                                           For Each B As Form In Application.OpenForms.Cast(Of Form).ToList()
                                               If B.GetType.Name.Contains("MessageBox") Then
                                                   Texts.Add(CStr(B.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(B)))
                                                   B.Controls.OfType(Of Button).First.PerformClick()
                                               ElseIf B.Modal Then
                                                   ' The error list (Errdlg) and any other dialog: its texts, then closed.
                                                   For Each L As ListBox In B.Controls.Find("lstErrors", True)
                                                       Texts.AddRange(L.Items.Cast(Of Object).Select(Function(O) CStr(O)))
                                                   Next
                                                   B.Close()
                                               End If
                                           Next
                                       End Sub
                   Tm.Start()
                   Try
                       Act()
                   Finally
                       Tm.Dispose()
                   End Try
               End Sub)
        Return Texts
    End Function

    ' Presses a key in a box (its KeyDown, as the keyboard raises it).
    Private Shared Sub Key(ByVal C As Control, ByVal K As Keys)
        Members.Invoke(C, "OnKeyDown", New KeyEventArgs(K))
    End Sub

    ' Types a grid cell as a user does: starts its editor, writes, ends the edit.
    Private Shared Sub Typed(ByVal G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal Row As Integer, ByVal Col As Integer, ByVal Value As String)
        G.Select(Row, Col)
        If G.Editor Is Nothing Then Assert.True(G.StartEditing(Row, Col))
        G.EditText = Value
        G.FinishEditing()
    End Sub

    ' A new voucher on "صدور سند" of date DocDate and text Desc, ready for its lines.
    Friend Shared Sub Begun(ByVal D As Mali.frmAccDocuments, ByVal DocDate As String, ByVal Desc As String)
        D.TempDocNo.Text = "جديد"
        Assert.Empty(Dialogs.Answering(Sub() Key(D.TempDocNo, Keys.Return)))
        D.SemiDocDate.Text = DocDate : Members.Invoke(D.SemiDocDate, "OnLeave", EventArgs.Empty)
        D.DocDesc.Text = Desc
    End Sub

    ' A voucher typed on "صدور سند" of date DocDate and text Desc, its lines five cells by five (subsidiary account, detail, text, debit, credit; "" left
    ' untyped), saved and given the status of that index if Status is given; returns its number.
    Friend Shared Function Voucher(ByVal DocDate As String, ByVal Desc As String, ByVal Cells As String(), Optional ByVal Status As Integer = -1) As Integer
        Dim No = 0
        FromRibbon("صدور سند", Sub(F)
            Dim D = CType(F, Mali.frmAccDocuments)
            Begun(D, DocDate, Desc)
            Assert.Empty(Dialogs.Answering(Sub()
                                               For I = 0 To Cells.Length - 1
                                                   If Cells(I) <> "" Then Typed(D.fgList, I \ 5 + 1, {2, 1, 3, 4, 5}(I Mod 5), Cells(I))
                                               Next
                                           End Sub))
            Assert.Equal({".ثبت انجام شد"}, Yes(Sub() D.cmdSave.PerformClick()))
            If Status >= 0 Then Assert.Empty(Yes(Sub() D.cmbDocStatus.SelectedIndex = Status))
            No = CInt(D.TempDocNo.Text)
        End Sub)
        Return No
    End Function

    Private Shared Function Lines(ByVal No As Integer) As String()
        Return SQLLib.SelectX("Select AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & No & " Order By idRow").Rows.Cast(Of DataRow).
               Select(Function(R) CStr(R(0) & " " & R(1) & " " & R(2) & " " & Val(CStr(R(3))) & " " & Val(CStr(R(4))))).ToArray()
    End Function

    ' A voucher of three lines typed by hand is saved (the third line takes the balance), edited (an unbalanced edit is refused first) and deleted from the toolbar.
    <Fact>
    Public Sub VoucherTypedByHandIsSavedEditedAndDeleted()
        FromRibbon("صدور سند", Sub(F)
            Dim D = CType(F, Mali.frmAccDocuments)
            Dim No As Integer = 0
            Try
                Begun(D, "1405/11/25", "خريد نسيه و پرداخت")
                Assert.Empty(Dialogs.Answering(Sub()
                                                   Typed(D.fgList, 1, 2, "11301") : Typed(D.fgList, 1, 1, "1001") : Typed(D.fgList, 1, 3, "فروش به مشتري") : Typed(D.fgList, 1, 4, "7000000")
                                                   Typed(D.fgList, 2, 2, "11101") : Typed(D.fgList, 2, 1, "1001") : Typed(D.fgList, 2, 4, "3000000")
                                                   Typed(D.fgList, 3, 2, "61101") : Typed(D.fgList, 3, 1, "1001")
                                                   Assert.Equal("10000000", D.fgList.TextMatrix(3, 5))
                                                   Typed(D.fgList, 3, 5, D.fgList.TextMatrix(3, 5))
                                               End Sub))
                Assert.Equal("0", D.Remain.Text)
                Dim Saved = Yes(Sub() D.cmdSave.PerformClick())
                Assert.Equal({".ثبت انجام شد"}, Saved)
                No = CInt(D.TempDocNo.Text)
                Assert.Equal({"11301 1001 فروش به مشتري 7000000 0", "11101 1001 فروش به مشتري 3000000 0", "61101 1001 فروش به مشتري 0 10000000"}, Lines(No))
                Assert.Equal({"خريد نسيه و پرداخت", "20420"}, SQLLib.SelectX("Select DocDesc, DocDate From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & No).Rows(0).ItemArray.Select(Function(V) CStr(V)).ToArray())

                ' Edit: the cash line goes to 4,000,000; unbalanced it is refused, with the sales line at 11,000,000 it is saved.
                Typed(D.fgList, 2, 4, "4000000")
                Assert.Equal({"سند بالانس نيست"}, Yes(Sub() D.cmdSave.PerformClick()).Select(Function(S) S.Trim).ToArray())
                Typed(D.fgList, 3, 5, "11000000")
                Assert.Equal(Saved, Yes(Sub() D.cmdSave.PerformClick()))
                Assert.Equal({"11301 1001 فروش به مشتري 7000000 0", "11101 1001 فروش به مشتري 4000000 0", "61101 1001 فروش به مشتري 0 11000000"}, Lines(No))

                ' Delete from the toolbar, answering Yes.
                Dim Texts = Yes(Sub() D.Toolbar1.Items("Del").PerformClick())
                Assert.Equal("آيا مي  خواهيد حذف شود؟", Texts(0))
                Assert.Contains("حذف شد", Texts(1))
                Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & No)))
                Assert.Empty(Lines(No))
            Finally
                If No > 0 Then SQLLib.ExecuteX("Exec A_spDeleteDoc N'1405', " & No)
            End Try
        End Sub)
    End Sub
    ' A saved voucher of two lines, opened by its number and copied as new from the toolbar ("SaveAs"), is saved on the next number with the same lines.
    <Fact>
    Public Sub VoucherCopiedAsNewIsSavedOnTheNextNumber()
        Dim No = Voucher("1405/11/27", "رونوشت", {"11101", "1001", "واريز", "800", "", "61101", "1001", "واريز", "", "800"})
        Dim Copy = 0
        Try
            FromRibbon("صدور سند", Sub(F)
                Dim D = CType(F, Mali.frmAccDocuments)
                D.TempDocNo.Text = CStr(No)
                Assert.Empty(Yes(Sub() Key(D.TempDocNo, Keys.Return)))
                Assert.Empty(Yes(Sub() D.Toolbar1.Items("SaveAs").PerformClick()))
                Copy = CInt(D.TempDocNo.Text)
                Assert.Equal(No + 1, Copy)
                Assert.Equal({".ثبت انجام شد"}, Yes(Sub() D.cmdSave.PerformClick()))
                Assert.Equal({"11101 1001 واريز 800 0", "61101 1001 واريز 0 800"}, Lines(Copy))
                Assert.Equal("رونوشت", CStr(TestDb.Scalar("Select DocDesc From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & Copy)))
            End Sub)
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Exec A_spDeleteDoc N'1405', " & No & " Exec A_spDeleteDoc N'1405', " & No + 1))
        End Try
    End Sub
    ' A voucher begun on the next number, which another user's voucher takes before "ثبت", is saved on the number after it; the other voucher is kept.
    <Fact>
    Public Sub VoucherWhoseNumberIsTakenMeanwhileIsSavedOnTheNext()
        FromRibbon("صدور سند", Sub(F)
            Dim D = CType(F, Mali.frmAccDocuments)
            Dim No = CInt(TestDb.Scalar("Select IsNull(Max(TempDocNo), 0) + 1 From A_AccDocuments Where FinancYear = N'1405'"))
            Try
                D.TempDocNo.Text = CStr(No)
                Assert.Empty(Dialogs.Answering(Sub() Key(D.TempDocNo, Keys.Return)))
                D.SemiDocDate.Text = "1405/11/26" : Members.Invoke(D.SemiDocDate, "OnLeave", EventArgs.Empty)
                D.DocDesc.Text = "شماره گرفته شده"
                Assert.Empty(Dialogs.Answering(Sub()
                                                   Typed(D.fgList, 1, 2, "11101") : Typed(D.fgList, 1, 1, "1001") : Typed(D.fgList, 1, 3, "واريز") : Typed(D.fgList, 1, 4, "900")
                                                   Typed(D.fgList, 2, 2, "61101") : Typed(D.fgList, 2, 1, "1001") : Typed(D.fgList, 2, 5, "900")
                                               End Sub))
                SQLLib.ExecuteX("Insert Into A_AccDocuments (FinancYear, TempDocNo, DocDesc, DocDate, strDocDate, UserCode) Values (N'1405', " & No & ", N'ديگري', " & DateConvert.DtoN("1405/11/26") & ", N'1405/11/26', 1)")
                Assert.Equal({".ثبت انجام شد"}, Yes(Sub() D.cmdSave.PerformClick()))
                Assert.Equal(No + 1, CInt(D.TempDocNo.Text))
                Assert.Equal({"11101 1001 واريز 900 0", "61101 1001 واريز 0 900"}, Lines(No + 1))
                Assert.Equal({"ديگري", "شماره گرفته شده"}, SQLLib.SelectX("Select DocDesc From A_AccDocuments Where FinancYear = N'1405' And TempDocNo In (" & No & ", " & No + 1 & ") Order By TempDocNo").Rows.Cast(Of DataRow).Select(Function(R) CStr(R(0))).ToArray())
            Finally
                SQLLib.ExecuteX("Exec A_spDeleteDoc N'1405', " & No)
                SQLLib.ExecuteX("Exec A_spDeleteDoc N'1405', " & No + 1)
            End Try
        End Sub)
    End Sub
    ' A wrong date (1405/13/40) is refused on leaving the box and again on "ثبت", which puts the focus back in the box; the main window, activated again
    ' as the message box closes (the window manager's WM_ACTIVATE, which Xvfb without one does not send), shows it no more; corrected, the voucher is saved.
    <Fact>
    Public Sub WrongVoucherDateRefusedOnceThenCorrectedAndSaved()
        FromRibbon("صدور سند", Sub(F)
            Dim D = CType(F, Mali.frmAccDocuments)
            Dim No As Integer = 0
            Try
                Dim Bad = {"تاريخ نامعتبر است"}
                D.TempDocNo.Text = "جديد"
                Assert.Empty(Dialogs.Answering(Sub() Key(D.TempDocNo, Keys.Return)))
                D.SemiDocDate.Text = "1405/13/40"
                Assert.Equal(Bad, Dialogs.Answering(Sub() Members.Invoke(D.SemiDocDate, "OnLeave", EventArgs.Empty)))
                Assert.Equal(Bad, Dialogs.Answering(Sub() D.cmdSave.PerformClick()))
                Assert.Same(D.SemiDocDate, D.ActiveControl)
                Dim Again = Dialogs.Answering(Sub() Members.Invoke(F.MdiParent, "WndProc", System.Windows.Forms.Message.Create(F.MdiParent.Handle, &H6, New IntPtr(1), IntPtr.Zero)))
                D.SemiDocDate.Text = "1405/11/25"
                Assert.Empty(Again)
                Assert.Empty(Dialogs.Answering(Sub()
                                                   Members.Invoke(D.SemiDocDate, "OnLeave", EventArgs.Empty)
                                                   Typed(D.fgList, 1, 2, "11101") : Typed(D.fgList, 1, 1, "1001") : Typed(D.fgList, 1, 3, "تاريخ اصلاح شده") : Typed(D.fgList, 1, 4, "5000000")
                                                   Typed(D.fgList, 2, 2, "61101") : Typed(D.fgList, 2, 1, "1001") : Typed(D.fgList, 2, 5, "5000000")
                                               End Sub))
                Assert.Equal({".ثبت انجام شد"}, Yes(Sub() D.cmdSave.PerformClick()))
                No = CInt(D.TempDocNo.Text)
                Assert.Equal({"11101 1001 تاريخ اصلاح شده 5000000 0", "61101 1001 تاريخ اصلاح شده 0 5000000"}, Lines(No))
            Finally
                If No > 0 Then SQLLib.ExecuteX("Exec A_spDeleteDoc N'1405', " & No)
            End Try
        End Sub)
    End Sub
    ' The fiscal year 1406: an empty year is refused, an existing one (1405) shows its dates and can't be saved again, 1406 gets its dates and is saved;
    ' the closing screen then opens on 1405 and 1406 without saying 1406 is missing.
    <Fact>
    Public Sub FiscalYearDefinedThenTheClosingScreenOpens()
        Try
            FromRibbon("تعريف سال مالي", Sub(F)
                Dim Y = CType(F, Mali.frmAccFinYear)
                Y.dcmFinancYear.Text = "1405" : Members.Invoke(Y.dcmFinancYear, "OnLeave", EventArgs.Empty)
                Assert.Equal({"1405/01/01", "1405/12/29", False}, {Y.startDate.Text, Y.endDate.Text, CObj(Y.cmdSave.Enabled)})
                Y.dcmFinancYear.Text = "1406" : Members.Invoke(Y.dcmFinancYear, "OnLeave", EventArgs.Empty)
                Assert.Equal({"1406/01/01", "1406/12/29", True}, {Y.startDate.Text, Y.endDate.Text, CObj(Y.cmdSave.Enabled)})
                Y.dcmFinancYear.Text = ""
                Assert.Equal({"سال مالي را وارد كنيد"}, Yes(Sub() Y.cmdSave.PerformClick()))
                Y.dcmFinancYear.Text = "1406" : Members.Invoke(Y.dcmFinancYear, "OnLeave", EventArgs.Empty)
                Assert.Equal({"آيا مطمئن هستيد؟", ".ثبت انجام شد"}, Yes(Sub() Y.cmdSave.PerformClick()))
                Assert.Equal({"20455", "20819", "1406", "0"}, SQLLib.SelectX("Select StartDate, EndDate, FinancRow, StartDocNo From A_FinancYearInf Where FinancYear = N'1406'").Rows(0).ItemArray.Select(Function(V) CStr(V)).ToArray())
            End Sub)
            FromRibbon("سند اختتاميه و افتتاحيه", Sub(F)
                Dim C = CType(F, Mali.frmAccCloseDoc)
                Assert.Equal({"1405/12/29", "1406/01/01"}, {C.EDocDate.Text, C.SDocDate.Text})
            End Sub)
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Delete From A_FinancYearInf Where FinancYear = N'1406'"))
        End Try
    End Sub
    ' Posting to the legal books: a range holding an unconfirmed voucher is refused; the two confirmed vouchers, listed under the columns' captions, get the next permanent numbers
    ' and the next total number; taking the books back sets both to 0 again (an empty number is refused first).
    <Fact>
    Public Sub LegalBooksPostedAndTakenBack()
        ' Two confirmed vouchers and an unconfirmed one, typed on "صدور سند".
        Dim L = {("1405/01/05", 2), ("1405/01/06", 2), ("1405/01/07", -1)}.Select(Function(D) Voucher(D.Item1, "سند نقد", {"11101", "1001", "نقد", "1000000", "", "61101", "1001", "نقد", "", "1000000"}, D.Item2)).ToArray
        Dim Al As Integer, Tot As Integer
        Try
            FromRibbon("ثبت در دفاتر قانوني", Sub(F)
                Dim T = CType(F, Mali.frmTotalDoc)
                Al = CInt(TestDb.Scalar("Select IsNull(Max(AlDocNo), 0) From A_AccDocuments Where FinancYear = N'1405'"))
                Tot = CInt(TestDb.Scalar("Select IsNull(Max(TotalDocNo), 0) From A_AccDocuments Where FinancYear = N'1405'")) + 1
                Assert.Equal({"1405/01/05", Tot.ToString}, {T.StartDate.Text, T.totalno.Text})
                T.End_Date.Text = "1405/01/07"
                Assert.Equal({".برخي اسناد در اين محدوده تاييد نشده‌اند"}, Yes(Sub() T.cmdLoad.PerformClick()))
                T.End_Date.Text = "1405/01/06"
                Assert.Empty(Yes(Sub() T.cmdLoad.PerformClick()))
                Assert.Equal({"شماره دائم", "شماره موقت", "تاريخ", "شرح سند"}, Enumerable.Range(1, 4).Select(Function(C) T.fgList.TextMatrix(0, C)).ToArray())
                Assert.Equal({(Al + 1) & " " & L(0) & " 1405/01/05", (Al + 2) & " " & L(1) & " 1405/01/06"}, Enumerable.Range(1, T.fgList.Rows - 1).Select(Function(R) T.fgList.TextMatrix(R, 1) & " " & T.fgList.TextMatrix(R, 2) & " " & T.fgList.TextMatrix(R, 3)).ToArray())
                Assert.Empty(Yes(Sub() T.cmdsave.PerformClick()))
                ' The total voucher's items: each general account's debit and credit (lines typed by hand carry only their subsidiary account).
                T.cmdshowtot.PerformClick()
                Dim I = Application.OpenForms.OfType(Of Mali.frmTotDocItem).Single
                Try
                    Dim G = I.Controls.OfType(Of DataGridView).Single
                    Assert.Equal({Tot & " 111 2000000 0", Tot & " 611 0 2000000"}, CType(G.DataSource, DataTable).Rows.Cast(Of DataRow).Where(Function(R) CInt(R(0)) = Tot).
                                 Select(Function(R) CStr(R(0) & " " & R(1) & " " & Val(CStr(R(3))) & " " & Val(CStr(R(4))))).ToArray())
                Finally
                    I.Close()
                End Try
            End Sub)
            Assert.Equal({L(0) & " " & (Al + 1) & " " & Tot, L(1) & " " & (Al + 2) & " " & Tot, L(2) & " 0 0"}, Numbers(L))
            FromRibbon("برگشت دفاتر قانوني", Sub(F)
                Dim B = CType(F, Mali.frmTotalDocBack)
                Assert.Equal({Tot.ToString, Tot.ToString}, {B.FromNo.Text, B.ToNo.Text})
                B.ToNo.Text = ""
                Assert.Equal({" شماره انتها را وارد كنيد"}, Yes(Sub() B.cmdBack.PerformClick()))
                B.ToNo.Text = Tot.ToString
                Assert.Contains(".برگشت دفاتر با موفقيت انجام شد", Yes(Sub() B.cmdBack.PerformClick()))
            End Sub)
            Assert.Equal({L(0) & " 0 0", L(1) & " 0 0", L(2) & " 0 0"}, Numbers(L))
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX(String.Concat(L.Select(Function(N) "Exec A_spDeleteDoc N'1405', " & N & " "))))
        End Try
    End Sub

    Private Shared Function Numbers(ByVal L As Integer()) As String()
        Dim N As String() = Nothing
        Ui.Run(Sub() N = SQLLib.SelectX("Select TempDocNo, AlDocNo, TotalDocNo From A_AccDocuments Where FinancYear = N'1405' And TempDocNo In (" & String.Join(", ", L) & ") Order By TempDocNo").Rows.Cast(Of DataRow).
                         Select(Function(R) CStr(R(0) & " " & R(1) & " " & R(2))).ToArray())
        Return N
    End Function
    ' A user whose type may only read "برگشت دفاتر قانوني" (given on the rights screen) is refused its take-back, and the posted vouchers keep their numbers.
    <Fact>
    Public Sub LegalBooksStayPostedForAUserWhoMayOnlyRead()
        TwoVouchers()
        Dim Posted = Numbers(Nos)
        Dim Clean = "Delete From Z_UserAccess Where UserTypeCode = 95 Delete From Z_Usersys Where UserCode = 95 Delete From I_UserTypeInvAllow Where UserTypeCode = 95" &
                    " Delete From Z_UserType Where UserTypeCode = 95 Delete From Z_Users Where UserCode = 95"
        Try
            Ui.Run(Sub() SQLLib.ExecuteX(Clean & " Insert Into Z_Users (UserCode, UserName, UserID, Password) Values (95, N'كاربر دفاتر', N'test95', N'')" &
                                         " Insert Into Z_UserType (SysCode, UserTypeCode, UserTypeDesc) Values (3, 95, N'نوع دفاتر')" &
                                         " Insert Into Z_Usersys (SysCode, UserTypeCode, UserCode) Values (3, 95, 95)" &
                                         " Update I_UserTypeInvAllow Set AllowFlag = 1 Where SysCode = 3 And UserTypeCode = 95 And InvCode = 1"))
            BuyConfigJobs3Tests.Granted(95, "4118", "chkRead")
            Ui.Run(Sub() BuyConfigJobs3Tests.LoggedInAs("test95", ""))
            FromRibbon("برگشت دفاتر قانوني", Sub(F) Assert.Equal({"شما اجازه دسترسي به اين قسمت را نداريد."}, Yes(Sub() CType(F, Mali.frmTotalDocBack).cmdBack.PerformClick())))
            Assert.Equal(Posted, Numbers(Nos))
        Finally
            Ui.Run(Sub()
                       InvAcc.DevTools.CloseConnection()
                       TestDb.LoggedIn()
                       SQLLib.ExecuteX(Clean)
                   End Sub)
            NoVouchers()
        End Try
    End Sub
    ' Two balanced vouchers of 1405/02/10-11 typed on "صدور سند" (sales on credit to 1001, then cash received), confirmed and posted to the books; their numbers.
    Private Shared Nos As Integer() = {}
    Private Shared Sub TwoVouchers()
        Nos = {Voucher("1405/02/10", "فروش نسيه", {"11301", "1001", "فروش", "12000000", "", "61101", "1001", "فروش", "", "12000000"}, 2),
               Voucher("1405/02/11", "وصول", {"11101", "1001", "وصول", "5000000", "", "11301", "1001", "وصول", "", "5000000"}, 2)}
        FromRibbon("ثبت در دفاتر قانوني", Sub(F)
            Dim T = CType(F, Mali.frmTotalDoc)
            T.End_Date.Text = "1405/02/11"
            Assert.Empty(Yes(Sub() T.cmdLoad.PerformClick()))
            Assert.Empty(Yes(Sub() T.cmdsave.PerformClick()))
        End Sub)
    End Sub

    ' The permanent number (in the books) of voucher No.
    Private Shared Function Al(ByVal No As Integer) As Integer
        Return CInt(TestDb.Scalar("Select AlDocNo From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & No))
    End Function

    Private Shared Sub NoVouchers()
        Ui.Run(Sub() SQLLib.ExecuteX(String.Concat(Nos.Select(Function(N) "Exec A_spDeleteDoc N'1405', " & N & " "))))
    End Sub

    ' The journal of 1405/02/10-11 lists the four lines voucher by voucher with their sums (a start after the end is refused); the voucher button opens the focused line's voucher.
    <Fact>
    Public Sub JournalListsTheLinesAndOpensTheVoucher()
        TwoVouchers()
        Try
            FromRibbon("مشاهده دفتر روزنامه", Sub(F)
                Dim J = CType(F, Mali.frmObsrvIntDaily)
                J.FinancYear.Text = "1405" : J.SDocDate.Text = "/02/11" : J.EDocDate.Text = "/02/10"
                Assert.Equal({"تاريخ انتهانبايدازتاريخ ابتداكوچكترباشد"}, Yes(Sub() Key(J.EDocDate, Keys.Return)))
                J.SDocDate.Text = "/02/10" : J.EDocDate.Text = "/02/11"
                Assert.Empty(Yes(Sub() Key(J.EDocDate, Keys.Return)))
                Assert.Equal({Nos(0) & " 11301 12000000 0", Nos(0) & " 61101 0 12000000", Nos(1) & " 11101 5000000 0", Nos(1) & " 11301 0 5000000"},
                             J.adcIntDailySource.Cast(Of Object).Select(Function(R) CStr(R("DocNo") & " " & R("AccCode") & " " & Val(CStr(R("DebtPrice"))) & " " & Val(CStr(R("CredPrice"))))).ToArray())
                Assert.Equal({17000000.0, 17000000.0}, {Val(J.SumDebt.Text.Replace(",", "")), Val(J.SumCred.Text.Replace(",", ""))})
                J.adcIntDailySource.Position = 2
                Yes(Sub() J.cmdShowDoc.PerformClick())
                Dim V = Application.OpenForms.Cast(Of Form).Single(Function(X) X.GetType.Name = "frmDocumentRecodring")
                Try
                    Assert.Equal(CStr(Nos(1)), V.Controls.Find("TempDocNo", True).Single.Text)
                Finally
                    V.Close()
                End Try
            End Sub)
        Finally
            NoVouchers()
        End Try
    End Sub
    ' Detail approval: the unapproved accounts of class 1 list 7701, ticking it approves it (then it is listed as approved); the toolbar's code change
    ' renumbers it to 7702 with its voucher line; the ribbon's code change refuses a code that does not exist and brings it back to 7701.
    <Fact>
    Public Sub DetailApprovedAndItsCodeChanged()
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From A_DetailAccIdent Where DetailAccCode In (7701, 7702)"))
        ZenriRiaJobs5Tests.Account(1, 7701, "انبار فرعي")
        Dim DNo = Voucher("1405/02/20", "انتقال", {"11101", "7701", "انتقال", "100", "", "11101", "1001", "انتقال", "", "100"})
        Dim Codes = Function() As String
                        Dim R As String = Nothing
                        Ui.Run(Sub() R = CStr(TestDb.Scalar("Select Count(*) From A_DetailAccIdent Where DetailAccCode = 7701") & " " & TestDb.Scalar("Select Count(*) From A_DetailAccIdent Where DetailAccCode = 7702") & " " &
                                              TestDb.Scalar("Select Sum(DetailAccCode) From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & DNo)))
                        Return R
                    End Function
        Try
            FromRibbon("تاييد حساب تفصيل", Sub(F)
                Dim O = CType(F, Mali.frmOkDetail)
                O.DataCombo1.SelectedValue = 1 : O.OkFlag(1).Checked = True
                O.cmdok.PerformClick()
                Dim Row = Enumerable.Range(1, O.fgList.Rows - 1).Single(Function(R) O.fgList.TextMatrix(R, 1) = "7701")
                Assert.Equal("انبار فرعي", O.fgList.TextMatrix(Row, 2))
                O.fgList.Select(Row, 6)
                Assert.Empty(Yes(Sub() Key(O.fgList, Keys.Space)))
                Assert.True(CBool(TestDb.Scalar("Select OkFlag From A_DetailAccIdent Where DetailAccCode = 7701")))
                O.cmdok.PerformClick()
                Assert.DoesNotContain("7701", Enumerable.Range(1, O.fgList.Rows - 1).Select(Function(R) O.fgList.TextMatrix(R, 1)))
                O.OkFlag(0).Checked = True : O.cmdok.PerformClick()
                Row = Enumerable.Range(1, O.fgList.Rows - 1).Single(Function(R) O.fgList.TextMatrix(R, 1) = "7701")
                O.fgList.Select(Row, 1)
                O._Toolbar1_Button3.PerformClick()
                Dim C = Application.OpenForms.OfType(Of Mali.frmChangeDetailCodeForOK).Single
                Try
                    Assert.Equal("7701", C.currentDetailCode.Text)
                    C.newDetailCode.Text = "7702"
                    Assert.Equal({"جايگزيني انجام شد"}, Yes(Sub() C.replace_Renamed.PerformClick()))
                Finally
                    C.Close()
                End Try
            End Sub)
            Assert.Equal("0 1 8703", Codes())
            FromRibbon("تغيير كد تفصيل", Sub(F)
                Dim C = CType(F, Mali.frmChangeDetailCode)
                C.currentDetailCode.Text = "7701" : C.newDetailCode.Text = "7703"
                Assert.Equal({"كد فعلي وجود ندارد"}, Yes(Sub() C.replace_Renamed.PerformClick()))
                C.currentDetailCode.Text = "7702" : C.newDetailCode.Text = "7701"
                Assert.Equal({"جايگزيني انجام شد"}, Yes(Sub() C.replace_Renamed.PerformClick()))
            End Sub)
            Assert.Equal("1 0 8702", Codes())
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Exec A_spDeleteDoc N'1405', " & DNo & " Delete From A_DetailAccIdent Where DetailAccCode In (7701, 7702)"))
        End Try
    End Sub
    ' The rows of a grid, its cells of the given columns joined by spaces.
    Private Shared Function Rows(ByVal G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal ParamArray Cols As Integer()) As String()
        Return Enumerable.Range(G.FixedRows, G.Rows - G.FixedRows).Select(Function(R) String.Join(" ", Cols.Select(Function(C) G.TextMatrix(R, C)))).ToArray()
    End Function

    ' The detail-class balance of 1405/02/10-11 and its drill-down: class 1, its detail 1001, the subsidiary accounts of 1001, the detail ledger of 11301/1001.
    <Fact>
    Public Sub DetailClassBalanceDrillsDownToTheDetailLedger()
        TwoVouchers()
        Try
            FromRibbon("تراز طبقه تفصيل", Sub(F)
                Dim O = CType(F, Mali.frmDetClasOverView)
                O.SDocDate.Text = "1405/02/10" : O.EDocDate.Text = "1405/02/11"
                Assert.Empty(Yes(Sub() Key(O.EDocDate, Keys.Return)))
                Assert.Equal({"1 انبارها 17000000 17000000 0 0"}, Rows(O.dgBallance, 0, 1, 2, 3, 4, 5))
                Dim Seen As New List(Of String)
                ' Each dialog's button opens the next dialog modally: it is clicked after the answer returns, and the dialog closed when its child is.
                Dim Texts = Dialogs.Answering(Of Form)(Sub() O.Book.PerformClick(),
                    Sub(D)
                        If TypeOf D Is Mali.frmDetTarazView Then
                            Dim T = CType(D, Mali.frmDetTarazView)
                            Seen.AddRange(Rows(T.dgBallance, 0, 2, 3))
                            D.BeginInvoke(Sub()
                                              T.ObservIntDetail.PerformClick()
                                              D.Close()
                                          End Sub)
                        ElseIf TypeOf D Is Mali.frmAstTarazView Then
                            Dim A = CType(D, Mali.frmAstTarazView)
                            Seen.AddRange(Rows(A.dgBallance, 0, 2, 3))
                            A.adcAstSource.Position = Array.IndexOf(Rows(A.dgBallance, 0), "11301")
                            D.BeginInvoke(Sub()
                                              A.cmdIntAst.PerformClick()
                                              D.Close()
                                          End Sub)
                        ElseIf TypeOf D Is Mali.frmObsrvIntDetail Then
                            Seen.AddRange(Rows(CType(D, Mali.frmObsrvIntDetail).DetailGrid, 0, 3, 4))
                            D.Close()
                        End If
                    End Sub)
                Assert.Empty(Texts)
                Assert.Equal({"1001 17000000 17000000", "11101 5000000 0", "11301 12000000 5000000", "61101 0 12000000", Al(Nos(0)) & " 12000000 0", Al(Nos(1)) & " 0 5000000"}, Seen.ToArray())
            End Sub)
        Finally
            NoVouchers()
        End Try
    End Sub
    ' A voucher typed on "صدور سند" (its lines have no cost centre) is found by its text on the detail balance's article search, the central warehouse ticked as it opens.
    <Fact>
    Public Sub ArticleSearchFindsATypedVoucherLine()
        FromRibbon("صدور سند", Sub(F)
            Dim D = CType(F, Mali.frmAccDocuments)
            Dim No As Integer = 0
            Try
                Begun(D, "1405/04/12", "واريز")
                Assert.Empty(Dialogs.Answering(Sub()
                                                   Typed(D.fgList, 1, 2, "11101") : Typed(D.fgList, 1, 1, "1001") : Typed(D.fgList, 1, 3, "واريز به صندوق") : Typed(D.fgList, 1, 4, "500")
                                                   Typed(D.fgList, 2, 2, "61101") : Typed(D.fgList, 2, 1, "1001") : Typed(D.fgList, 2, 5, "500")
                                               End Sub))
                Assert.Equal({".ثبت انجام شد"}, Yes(Sub() D.cmdSave.PerformClick()))
                No = CInt(D.TempDocNo.Text)
                Dim O As New Mali.frmDetOverView With {.MdiParent = F.MdiParent}
                Dialogs.Answering(Sub() O.Show())
                O.SDocDate.Text = "1405/04/01" : O.EDocDate.Text = "1405/04/30" : O.AstAccCode.Text = "11101"
                Dim Found As String() = Nothing
                Assert.Empty(Dialogs.Answering(Of RP.frmSearchDocument)(Sub() O.Cmdsearch.PerformClick(),
                    Sub(S)
                        S.Article.Text = "واريز"
                        ' Searched after this tick returns, so a message box it shows is answered in turn.
                        S.BeginInvoke(Sub()
                                          Members.Invoke(S, "Value_KeyDown", S.Value, New KeyEventArgs(Keys.Enter))
                                          Found = Rows(S.AnalyseGrid, 0, 1, 2, 3, 4)
                                          S.Close()
                                      End Sub)
                    End Sub))
                Assert.Equal({No & " 1405/04/12 واريز به صندوق 500 0"}, Found)
            Finally
                If No > 0 Then SQLLib.ExecuteX("Exec A_spDeleteDoc N'1405', " & No)
            End Try
        End Sub)
    End Sub
    ' The standard line texts: two typed into the list's new row are saved (the list is rewritten), and the screen shows them when opened again.
    <Fact>
    Public Sub StandardLineTextsAreSaved()
        Dim Old As DataTable = Nothing
        Ui.Run(Sub() Old = SQLLib.SelectX("Select ArticleDesc From A_ArticleIdent"))
        Try
            FromRibbon("معرفي آرتيكل سند", Sub(F)
                Dim A = CType(F, Mali.frmDocArticle)
                For Each T In {"بابت خريد نقدي", "بابت فروش نسيه"}
                    If A.dgArticle.Rows > 1 Then A.dgArticle.Select(A.dgArticle.Rows - 1, 0)
                    Key(A.dgArticle, Keys.Down)
                    Typed(A.dgArticle, A.dgArticle.Rows - 1, 0, T)
                Next
                Assert.Empty(Yes(Sub() A.cmdOk.PerformClick()))
            End Sub)
            FromRibbon("معرفي آرتيكل سند", Sub(F)
                Dim A = CType(F, Mali.frmDocArticle)
                Assert.Equal({"بابت خريد نقدي", "بابت فروش نسيه"}, Rows(A.dgArticle, 0).Where(Function(T) T.StartsWith("بابت")).ToArray())
            End Sub)
            Dim N As Integer
            Ui.Run(Sub() N = CInt(TestDb.Scalar("Select Count(*) From A_ArticleIdent")))
            Assert.Equal(Old.Rows.Count + 2, N)
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Delete From A_ArticleIdent Where ArticleDesc Like N'بابت%'"))
        End Try
    End Sub
    ' The subsidiary mapping: an alternate account that does not exist is refused and cleared; 11301 with class 1 and detail 1001 mapped to 11101 is saved and shown again.
    <Fact>
    Public Sub SubsidiaryMappingIsSaved()
        Try
            FromRibbon("نگاشت معين", Sub(F)
                Dim A = CType(F, Mali.frmAstMap)
                Key(A.flxAst, Keys.Insert)
                Assert.Equal(2, A.flxAst.Rows)
                Assert.Empty(Yes(Sub()
                                     Typed(A.flxAst, 1, 1, "11301") : Typed(A.flxAst, 1, 2, "1") : Typed(A.flxAst, 1, 3, "1001")
                                 End Sub))
                Assert.Equal({"كد معين مورد نظر پيدا نشد"}, Yes(Sub() Typed(A.flxAst, 1, 4, "99999")))
                Assert.Equal("", A.flxAst.TextMatrix(1, 4))
                Typed(A.flxAst, 1, 4, "11101")
                Assert.Equal({"تغييرات ثبت شد."}, Yes(Sub() A._cmdAction_1.PerformClick()))
                Assert.Equal({"11301 1 1001 11101"}, Rows(A.flxAst, 1, 2, 3, 4))
            End Sub)
            Dim R As String = Nothing
            Ui.Run(Sub() R = String.Join(" ", SQLLib.SelectX("Select AstCode, DetailClass, Detailcode, Alternate From A_AstMap").Rows(0).ItemArray))
            Assert.Equal("11301 1 1001 11101", R)
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Delete From A_AstMap Where AstCode = 11301 And Alternate = 11101"))
        End Try
    End Sub
    ' The accumulated P&L voucher: without an account it is refused; the sales of 1405/02/10-11 (12,000,000 credit) go to 39901 on a voucher of op code 702,
    ' whose number the screen then shows.
    <Fact>
    Public Sub AccumulatedProfitAndLossVoucherCarriesTheBalance()
        TwoVouchers()
        InvAccCostingTests.AccountEntered(399, 39901, "سود و زيان انباشته", True)
        Dim No As Integer = 0
        Try
            FromRibbon("سند سود و زيان انباشته", Sub(F)
                Dim S = CType(F, Mali.frmSoodZianAnbashteDoc)
                S.AstAccCode.Text = ""
                Assert.Equal({"كد معين را وارد كنيد"}, Yes(Sub() S.cmdSave.PerformClick()))
                S.AstAccCode.Text = "61101" : Members.Invoke(S.AstAccCode, "OnLeave", EventArgs.Empty)
                S.AstAccAnbashteCode.Text = "39901" : Members.Invoke(S.AstAccAnbashteCode, "OnLeave", EventArgs.Empty)
                Assert.Equal("سود و زيان انباشته", S.AstAccAnbashteDesc.Text)
                S.EDocDate.Text = "1405/02/12" : S.MskFromDate.Text = "1405/02/10" : S.MskToDate.Text = "1405/02/11"
                Assert.Equal({"آيا مطمئن هستيد؟", "اتمام عمليات"}, Yes(Sub() S.cmdSave.PerformClick()))
                No = CInt(S.EDocNo.Text)
            End Sub)
            Dim R As String() = Nothing
            Ui.Run(Sub() R = SQLLib.SelectX("Select AstAccCode, DebtPrice, CredPrice From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & No & " Order By AstAccCode").Rows.Cast(Of DataRow).
                             Select(Function(X) CStr(X(0) & " " & Val(CStr(X(1))) & " " & Val(CStr(X(2))))).ToArray())
            Assert.Equal({"39901 0 12000000", "61101 12000000 0"}, R)
            Ui.Run(Sub() Assert.Equal(702, CInt(TestDb.Scalar("Select DocOpCode From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & No))))
        Finally
            NoVouchers()
            If No > 0 Then Ui.Run(Sub() SQLLib.ExecuteX("Exec A_spDeleteDoc N'1405', " & No))
        End Try
    End Sub
    ' The balance tree of 1405/02/10-11: each detail line's balance with its side, under the general and subsidiary totals.
    <Fact>
    Public Sub BalanceTreeShowsEachAccountsBalance()
        TwoVouchers()
        Try
            FromRibbon("تراز درختي", Sub(F)
                Dim D = CType(F, Mali.frmDocument)
                D.SDocDate.Text = "1405/02/10" : D.EDocDate.Text = "1405/02/11"
                Assert.Empty(Yes(Sub() D._cmdAction_0.PerformClick()))
                Dim All = Rows(D.flxBalance, 0, 2, 4, 6)
                Assert.Equal({"11101 1001 5000000بد", "11301 1001 7000000بد", "61101 1001 12000000بس"}, Rows(D.flxBalance, 2, 4, 6).Where(Function(R) R.Contains(" 1001 ")).ToArray())
                Assert.Contains(All, Function(R) R.Contains("تراز معين : 61101") AndAlso R.EndsWith("12000000بس"))
            End Sub)
        Finally
            NoVouchers()
        End Try
    End Sub
    ' The voucher transfer opens without an error: the network's servers list this one (its SQL Server Browser answer), and connecting to it lists its databases.
    <Fact>
    Public Sub VoucherTransferListsTheServersAndTheirDatabases()
        FromRibbon("انتقال اسناد حسابداري", Sub(F)
            Dim T = CType(F, Mali.frmTransfereAcc)
            Dim Me_ = "127.0.0.1," & Environment.GetEnvironmentVariable("SQLSTANDIN_PORT")
            Assert.Contains(Me_, T.comServers.Items.Cast(Of Object).Select(Function(O) CStr(O)))
            T.comServers.Text = Me_ : T.txtLogin.Text = "admin" : T.txtPassword.Text = "admin"
            Assert.Empty(Yes(Sub() T.cmdConnect.PerformClick()))
            Assert.Contains("misdb", T.comDestination.Items.Cast(Of Object).Select(Function(O) CStr(O)))
            Assert.Equal(Pub1.objConnect.DatabaseName, T.txtSource.Text)
        End Sub)
    End Sub
    ' The approval screen's description search opens on the focused account's description; with a text no account has, OK hands nothing back,
    ' a part of the description lists the account and OK hands its code back.
    <Fact>
    Public Sub DetailSearchedByDescriptionFromTheApproval()
        FromRibbon("تاييد حساب تفصيل", Sub(F)
            Dim O = CType(F, Mali.frmOkDetail)
            O.AllDetail.Checked = True : O.OkFlag(2).Checked = True
            O.cmdok.PerformClick()
            O.fgList.Select(Enumerable.Range(1, O.fgList.Rows - 1).Single(Function(R) O.fgList.TextMatrix(R, 1) = "1001"), 1)
            O._Toolbar1_Button2.PerformClick()
            Dim S = Application.OpenForms.OfType(Of Mali.frmDescSearchForOK).Single
            Try
                Application.DoEvents()
                Assert.Equal("انبار مركزي", S.Description.Text)
                S.Description.Text = "ناموجود"
                Assert.Empty(Yes(Sub() S.cmdOk.PerformClick()))
                Assert.True(S.Visible)
                Assert.Equal(0, CInt(InvAcc.Dsc_Srch.fvpCode))
                S.Description.Text = "مركزي"
                Assert.Contains(1001, S.AdcHelpSource.Cast(Of DataRowView).Select(Function(R) CInt(R("DetailAccCode"))))
                S.AdcHelpSource.Position = S.AdcHelpSource.Find("DetailAccCode", 1001)
                S.cmdOk.PerformClick()
                Assert.Equal({"1001", "انبار مركزي"}, {InvAcc.Dsc_Srch.fvpCode, InvAcc.Dsc_Srch.fvpDesc})
            Finally
                S.Close()
            End Try
        End Sub)
    End Sub
End Class
