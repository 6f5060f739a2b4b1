' Drives the receipts-and-payments screens end to end through the real forms and checks what they
' write to the database. Shared helpers seed the detail accounts, sources and uses the tests rely
' on, open a screen from a fresh main window, fill a voucher row, and answer every dialog a click
' raises while collecting its text. Most tests call Seeded first and then work inside a FromRibbon
' callback, which hands over the one MDI child the ribbon button opened. After the callback
' returns, SQL queries check the saved vouchers, cheques and statuses. Tests share one database
' and so clear or reuse their own codes (94xx) before entering rows.
Imports JMPUB
Imports InvAcc
Imports Xunit

' 007_RP as its ribbon tab "دريافت و پرداخت" opens it: receipts and payments with their vouchers, cheque statuses, cheque books, banks, sources and uses.
Public Class RPJobsTests
    ' A customer, a supplier and a bank (detail accounts entered on "معرفي طبقات تفصیل"), a source of receipts and a use of payments on 11301
    ' (entered on "معرفي منابع" / "معرفي مصارف"; the account asks for a detail account); each entered only where missing (or another test's row stands).
    Friend Shared Sub Seeded()
        ' Logs in on the UI thread first, because every lookup and the account helper below need a
        ' signed-in session and an open database.
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Each tuple is (class, code, name) for the detail-account helper; the same codes 9401 and
        ' 9402 are reused below as the source and use IDs.
        For Each D In {(26, 9412, "بانك صادرات جاري"), (3, 9401, "مشتري نقدي"), (3, 9402, "تامين كننده چكي")}
            ' A row is reused only when both code and name match; a row with the same code but
            ' another name is treated as stale and replaced below.
            If CInt(TestDb.Scalar("Select Count(*) From A_DetailAccIdent Where DetailAccCode = " & D.Item2 & " And DetailAccDesc = N'" & D.Item3 & "'")) > 0 Then Continue For
            ' Clears every row holding the code before adding, so the helper never meets a
            ' duplicate code.
            SQLLib.ExecuteX("Delete From A_DetailAccIdent Where DetailAccCode = " & D.Item2)
            ZenriRiaJobs5Tests.Account(D.Item1, D.Item2, D.Item3)
        Next
        For Each S In {("معرفي منابع", 9401, "وصول مطالبات مشتري"), ("معرفي مصارف", 9402, "پرداخت به تامين كننده")}
            ' Unlike the detail accounts, any existing row with this RPID counts as seeded,
            ' whatever its description or account.
            If CInt(TestDb.Scalar("Select Count(*) From RecPayType Where RPID = " & S.Item2)) > 0 Then Continue For
            FromRibbon(S.Item1, 0, Sub(G)
                Dim F = CType(G, RP.frmSUse)
                ' The button is clicked only while its caption reads "اضافه", so the form is put
                ' into entry mode exactly once.
                If F.cmdIns.Text = "اضافه" Then F.cmdIns.PerformClick()
                F.RPID.Text = CStr(S.Item2)
                F.RPDsc.Text = S.Item3
                ' The account is set through the help search rather than typed, and an empty list
                ' means no message box or error list came up.
                Assert.Empty(Accounted(F, "حسابهاي دريافتني تجاري"))
                ' Saving must raise no dialog at all; any refusal text would fail the assertion
                ' and show what the screen said.
                Assert.Empty(Shown(Sub() F.cmdSave.PerformClick()))
            End Sub)
        Next
    End Sub

    ' Subsidiary account Code (Desc) under total account Total, added with a right-click on its node of "نمودار درختي حسابها"; Asked ticks the
    ' detail levels (1 to 3) it asks for.
    Friend Shared Sub Subsidiary(ByVal Total As Integer, ByVal Code As Integer, ByVal Desc As String, ByVal ParamArray Asked As Integer())
        MainTests.FromRibbon("فروش", "نمودار درختي حسابها", Sub(F)
            Dim T = CType(F, Sale.frmAccTree)
            ' Nodes are keyed "T" plus the total-account code, and the search covers all levels;
            ' indexing (0) throws when no node has that key.
            Dim N = T.TreeView1.Nodes.Find("T" & Total, True)(0)
            ' The node must be scrolled into view so that its Bounds give real on-screen
            ' coordinates for the simulated click.
            N.EnsureVisible()
            ' A right button press just inside the node's left edge and at its vertical middle,
            ' raised through the protected handler as a real click would be.
            Members.Invoke(T.TreeView1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, N.Bounds.X + 2, N.Bounds.Y + N.Bounds.Height \ 2, 0))
            ' Dialogs.Answering runs the menu item and hands each frmModAstAcc it opens to the
            ' lambda; the outer assertion expects no other box.
            Assert.Empty(Dialogs.Answering(Of Sale.frmModAstAcc)(Sub() T.mInsertAst.PerformClick(), Sub(D)
                                                                                                  D.txtAstAccCode.Text = CStr(Code) : D.txtAstAccDesc.Text = Desc
                                                                                                  ' Each box is set from Asked, so a level not listed
                                                                                                  ' is unticked even if the dialog opened with it
                                                                                                  ' ticked.
                                                                                                  D.chkDetailCode.Checked = Asked.Contains(1)
                                                                                                  D.chkDetailCode2.Checked = Asked.Contains(2)
                                                                                                  D.chkDetailCode3.Checked = Asked.Contains(3)
                                                                                                  D.cmdSave.PerformClick()
                                                                                                  ' If saving left the dialog open, it is closed here
                                                                                                  ' so the modal loop ends and the test goes on.
                                                                                                  If D.Visible Then D.Close()
                                                                                              End Sub))
        End Sub)
    End Sub

    ' The warehouses' class (1) ticked for the subsidiary accounts Accs on 014's "طبقات تفصيل مجاز حسابهاي معين" (as FreshDbJobs2Tests.WarehousesAllowed).
    Friend Shared Sub Allowed(ByVal ParamArray Accs As String())
        AssetJobsTests.Screen("پيكربندي", "طبقات تفصيل مجاز حسابهاي معين", Sub(F)
            ' The grid is found by control name through the asset-screen helper, since the form's
            ' type is not referenced here.
            Dim G = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "vsfGoodList")
            For Each Acc In Accs
                ' Single picks the one row whose column 1 holds the account and column 3 holds
                ' class 1; it throws on zero or several matches. Column 5 of that row is typed
                ' "True".
                BuyConfigJobsTests.Typed(G, Enumerable.Range(1, G.Rows - 1).Single(Function(X) G.get_TextMatrix(X, 1) = Acc AndAlso G.get_TextMatrix(X, 3) = "1"), 5, "True")
            Next
            ' The save must answer with exactly one box, its success text.
            Assert.Equal({"عمليات ثبت به درستي انجام شد."}, AssetJobsTests.Shown(Sub() AssetJobsTests.Click(F, "cmdSave")))
        End Sub)
    End Sub

    ' Runs an action answering its message boxes and the error list (Errdlg); returns their texts.
    Friend Shared Function Shown(ByVal Act As Action) As List(Of String)
        ' Error-list lines are collected apart from box texts and appended after them, so the
        ' result lists all boxes first and then all error lines, not in the order shown.
        Dim Errs As New List(Of String)
        ' Every form shown during Act is handed to the lambda, whatever its type;
        ' Dialogs.Answering itself returns the box texts.
        Dim Boxes = Dialogs.Answering(Of Form)(Act, Sub(F)
                                                       ' Only a form with a list named lstErrors adds
                                                       ' lines; a form without one is just closed.
                                                       For Each L As ListBox In F.Controls.Find("lstErrors", True)
                                                           Errs.AddRange(L.Items.Cast(Of Object).Select(Function(O) CStr(O)))
                                                       Next
                                                       ' Closing ends the form's modal loop so that Act can
                                                       ' return.
                                                       F.Close()
                                                   End Sub)
        Return Boxes.Concat(Errs).ToList()
    End Function

    ' The help search (frmDescSearch) that Open opens: Text typed, searched and its row taken; returns what the screens said.
    Private Shared Function Taken(ByVal Open As Action, ByVal Text As String) As List(Of String)
        ' The search runs on the typed text (Command1) and cmdOk takes the row then current, which
        ' is the first match when several rows fit.
        Return Dialogs.Answering(Of frmDescSearch)(Open,
            Sub(S)
                S.Description.Text = Text
                S.Command1.PerformClick()
                S.cmdOk.PerformClick()
            End Sub)
    End Function

    ' The account of a source or use on its screen (frmSUse) taken from the help search by the account's text Desc.
    Friend Shared Function Accounted(ByVal F As RP.frmSUse, ByVal Desc As String) As List(Of String)
        ' Returns the messages raised while the search ran, so callers assert it empty to show the
        ' account was taken silently.
        Return Taken(Sub() F.cmdHelp.PerformClick(), Desc)
    End Function

    ' F2 in the payer/payee box opens the detail search: the user types part of the name, searches and takes the row.
    Private Shared Function Searched(ByVal F As RP.frmRecPay_new, ByVal Name As String) As List(Of String)
        ' F2 is raised by calling the private KeyDown handler directly, since the key can't be
        ' sent to an unfocused box.
        Return Taken(Sub() Members.Invoke(F, "DetailCode1_KeyDown", F.DetailCode1, New KeyEventArgs(Keys.F2)), Name)
    End Function

    ' One row of the voucher: the source/use typed by its code (Tab leaves the box), the payer/payee by search, the amount, the credit days if given;
    ' the row button puts it in the grid.
    Friend Shared Sub Row(ByVal F As RP.frmRecPay_new, ByVal RPID As Integer, ByVal Payer As String, ByVal Price As Decimal, ByVal Desc As String, Optional ByVal Days As String = "")
        ' Setting Text alone raises no Validating, so the handler is invoked next with fresh
        ' arguments, as a focus change would.
        F.txtRPID.Text = RPID.ToString()
        Members.Invoke(F, "txtRPID_Validating", F.txtRPID, New System.ComponentModel.CancelEventArgs())
        ' The source/use combo must now point to the typed ID; a wrong or unknown code fails here
        ' before any detail is searched.
        Assert.Equal(RPID, CInt(F.RPDsc.Value))
        ' The detail box opens only when the source's account asks for a detail account, as the
        ' seeded 11301 does.
        Assert.True(F.DetailCode1.Visible And F.DetailCode1.Enabled)
        Assert.Empty(Searched(F, Payer))
        ' Leave completes the detail box (its name and code) just as leaving it by Tab would.
        Members.Invoke(F, "DetailCode1_Leave", F.DetailCode1, EventArgs.Empty)
        F.RowPrice.Value = Price
        F.RowDesc.Text = Desc
        ' An empty Days leaves CreditDays as the screen set it.
        If Days <> "" Then F.CreditDays.Text = Days
        ' The row button must raise nothing; a refusal such as a missing field surfaces as a
        ' non-empty list.
        Assert.Empty(Shown(Sub() F.cmdRowSave.PerformClick()))
    End Sub

    ' The voucher's lines as "account:detail:debit:credit", in order.
    Private Shared Function Voucher(ByVal F As RP.frmRecPay_new) As String
        ' Lines are found through the receipt's idAutoDoc for this window's device type and
        ' number, and sorted debit-first, then credit, each descending; a missing detail shows as
        ' 0. For a 500000 plus 250000 receipt this gives "11101:0:750000:0 11301:9401:0:500000
        ' 11301:9401:0:250000".
        Return String.Join(" ", SQLLib.SelectX("Select I.AstAccCode, IsNull(I.DetailAccCode, 0), I.DebtPrice, I.CredPrice From A_AccDocItems I Inner Join RecPay R On R.idAutoDoc = I.idAutoDoc " &
                                               "Where R.FinancYear = N'1405' And R.DevID = " & CInt(F.DeviceType.SelectedValue) & " And R.ReceiveNo = " & Val(F.ReceiveNo.Text) & " Order By I.DebtPrice Desc, I.CredPrice Desc").Rows.Cast(Of DataRow).
                           Select(Function(R) R(0) & ":" & R(1) & ":" & CDec(R(2)) & ":" & CDec(R(3))))
    End Function

    <Fact>
    Public Sub CashReceiptFromACustomerFoundBySearchWritesTheVoucherAndItsCashLine()
        Seeded()
        FromRibbon("دريافت نقدي", 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            ' The header amount must equal the sum of the rows: here 500000 + 250000 = 750000.
            F.ntxtPrice.Value = 750000
            F.Description.Text = "دريافت نقدي فروشگاه"
            F.Branch.SelectedIndex = 0
            Row(F, 9401, "مشتري نقدي", 500000, "قسط اول")
            Row(F, 9401, "مشتري نقدي", 250000, "قسط دوم")
            Assert.Equal({".ثبت انجام شد"}, Shown(Sub() F.cmdSave.PerformClick()))
            ' One debit line for the whole amount and one credit line per row, each on 11301 with
            ' the customer's detail 9401.
            Assert.Equal("11101:0:750000:0 11301:9401:0:500000 11301:9401:0:250000", Voucher(F))
            ' "Last" reloads the receipt just saved, so the header fields are read back from the
            ' database rather than left over from typing.
            Assert.Empty(Shown(Sub() F.cmdLast.PerformClick()))
            Assert.Equal("دريافت نقدي فروشگاه 750000", F.Description.Text & " " & CDec(F.ntxtPrice.Value))
            ' "جديد", an empty number and Enter: a second receipt typed and saved on the same window.
            Assert.Empty(Shown(Sub() F.cmdNew.PerformClick()))
            ' Enter on the emptied number starts a blank receipt in this same window; its save
            ' below writes a second voucher with one row of 300000.
            Assert.Empty(Shown(Sub() Members.Invoke(F, "ReceiveNo_KeyDown", F.ReceiveNo, New KeyEventArgs(Keys.Enter))))
            F.ntxtPrice.Value = 300000
            F.Branch.SelectedIndex = 0
            Row(F, 9401, "مشتري نقدي", 300000, "قسط سوم")
            Assert.Equal({".ثبت انجام شد"}, Shown(Sub() F.cmdSave.PerformClick()))
            Assert.Equal("11101:0:300000:0 11301:9401:0:300000", Voucher(F))
        End Sub)
    End Sub

    <Fact>
    Public Sub ChequePaymentToASupplierFoundBySearchWritesTheChequeItsStatusAndTheVoucher()
        Seeded()
        FromRibbon("پرداخت", 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            F.ntxtPrice.Value = 3000000
            F.Description.Text = "پرداخت چكي به تامين كننده"
            F.CheqNo.Text = "940201"
            F.StrCheqDate.Text = "1405/11/20"
            ' 9412 is the bank seeded as a detail account; Leave loads its name into DetailDesc2.
            F.DetailCode2.Text = "9412"
            Members.Invoke(F, "DetailCode2_Leave", F.DetailCode2, EventArgs.Empty)
            Assert.Equal("بانك صادرات جاري", F.DetailDesc2.Text)
            F.Branch.SelectedIndex = 0
            ' The payee is found by a partial name, so Taken's first match must be the seeded
            ' supplier 9402.
            Row(F, 9402, "تامين كننده", 3000000, "بابت خريد")
            F.SerialNo.Text = "12345"
            ' A 5-digit serial is refused with one message and nothing is saved; the 16-digit one
            ' below is accepted.
            Assert.Equal({"شماره چک صیادی به صورت صحیح وارد گردد"}, Shown(Sub() F.cmdSave.PerformClick()))
            F.SerialNo.Text = "1234567890123456"
            Assert.Equal({".ثبت انجام شد"}, Shown(Sub() F.cmdSave.PerformClick()))
            Assert.Equal("11301:9402:3000000:0 32101:9412:0:3000000", Voucher(F))
            ' Payment rows are looked up with DevID 1; the saved cheque carries its number,
            ' due-date text and a first status row with code 1.
            Assert.Equal("940201 1405/11/20 1", String.Join(" ", SQLLib.SelectX("Select R.CheqNo, R.strCheqDate, S.StatusCode From RecPay R Inner Join R_RPStatus S On S.idRP = R.idRP Where R.DevID = 1 And R.ReceiveNo = " & Val(F.ReceiveNo.Text)).Rows(0).ItemArray))
        End Sub)
    End Sub

    ' A received cheque of the customer on a bank with its account number, entered from the ribbon's receipt screen (on the day given, or today; due on Due); returns its receipt number.
    Friend Shared Function ChequeReceived(ByVal CheqNo As String, ByVal Price As Decimal, Optional ByVal Bank As String = "بانك ملت", Optional ByVal Account As String = "100200", Optional ByVal Day As String = "", Optional ByVal Due As String = "1405/12/10") As Integer
        ' Set inside the callback, since the number exists only after the save on the form.
        Dim No = 0
        FromRibbon("دريافت", 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            ' An empty Day keeps the date the screen opened with.
            If Day <> "" Then F.ReceiveDate.Text = Day
            F.ntxtPrice.Value = Price
            F.CheqNo.Text = CheqNo
            ' The bank is chosen by value from the combo's list, so the name must already be a
            ' listed bank.
            F.BankName.SelectedValue = Bank
            F.Account.Text = Account
            ' Pads the cheque number to 8 digits after an 8-digit prefix, giving the 16 digits the
            ' save accepts: "940301" becomes "9988776600940301".
            F.SerialNo.Text = "99887766" & CheqNo.PadLeft(8, "0"c)
            F.StrCheqDate.Text = Due
            F.Branch.SelectedIndex = 0
            Row(F, 9401, "مشتري نقدي", Price, "چك مشتري")
            Assert.Equal({".ثبت انجام شد"}, Shown(Sub() F.cmdSave.PerformClick()))
            No = CInt(F.ReceiveNo.Text)
        End Sub)
        Return No
    End Function

    <Fact>
    Public Sub ReceivedChequeCollectedThroughStatusChangeMovesItToTheBankWithItsVoucher()
        Seeded()
        ' Received cheques are stored with DevID 2, as the queries below show.
        Dim No = ChequeReceived("940301", 1200000)
        FromRibbon("تغيير وضعيت دريافتي", 0, Sub(G)
            Dim F = CType(G, RP.frmStatusChange)
            ' The screen opens set to move cheques from the first status to the collected one; the
            ' test keeps those defaults.
            Assert.Equal("در جريان وصول", F.FStatus.Text)
            Assert.Equal("وصول شده", F.TStatus.Text)
            ' Confirming before anything is loaded is refused with one message.
            Assert.Equal({".ليست خالي است"}, Shown(Sub() F.cmdOk.PerformClick()))
            F.txtCheqNo.Text = "940301"
            Assert.Empty(Shown(Sub() F.cmdLoad.PerformClick()))
            ' Two rows: the caption row and the one cheque matching the number.
            Assert.Equal(2, F.fgList1.Rows)
            ' The assertion only requires that the button raises no dialog before the move is
            ' confirmed.
            Assert.Empty(Shown(Sub() F.cnb1.PerformClick()))
            Assert.Equal({"اتمام عملیات"}, Shown(Sub() F.cmdOk.PerformClick()))
        End Sub)
        ' The move sets the receipt's last status to 2.
        Assert.Equal(2, CInt(TestDb.Scalar("Select lastStatus From RecPay Where DevID = 2 And ReceiveNo = " & No)))
        ' The collection writes its own voucher, tied through the status row with code 2: 11102
        ' debited and 11201 credited for 1200000.
        Assert.Equal("11102:1200000:0 11201:0:1200000", String.Join(" ", SQLLib.SelectX("Select I.AstAccCode, I.DebtPrice, I.CredPrice From A_AccDocItems I Inner Join R_RPStatus S On S.idAutoDoc = I.idAutoDoc Inner Join RecPay R On R.idRP = S.idRP " &
                                                                        "Where R.DevID = 2 And R.ReceiveNo = " & No & " And S.StatusCode = 2 Order By I.DebtPrice Desc").Rows.Cast(Of DataRow).Select(Function(R) R(0) & ":" & CDec(R(1)) & ":" & CDec(R(2)))))
        ' Its last status deleted from the receipt's status list ("حذف" on "دريافت"): the list shows both statuses under the columns' captions,
        ' and the deletion takes the collection's voucher with it and puts the cheque back in its first status.
        Dim Auto = TestDb.Scalar("Select S.idAutoDoc From R_RPStatus S Inner Join RecPay R On R.idRP = S.idRP Where R.DevID = 2 And R.ReceiveNo = " & No & " And S.StatusCode = 2")
        ' The status dates in the deletion list are compared with the receipt's own date text.
        Dim Day = CStr(TestDb.Scalar("Select StrReceiveDate From RecPay Where DevID = 2 And ReceiveNo = " & No))
        FromRibbon("دريافت", 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            F.ReceiveNo.Text = CStr(No)
            ' Enter on the number loads the saved receipt into the window; any box it raises is
            ' answered and not checked.
            Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(F, "ReceiveNo_KeyDown", F.ReceiveNo, New KeyEventArgs(Keys.Enter))))
            Dim Listed As New List(Of String), Said As New List(Of String)
            ' The delete button opens frmRecPayDel; its list is read first, then Command1 deletes
            ' and the confirmation text is gathered.
            Said.AddRange(AssetJobsTests.Shown(Sub() F.TlbDel.PerformClick(), Sub(D)
                                                                                 Dim L = CType(D, RP.frmRecPayDel).fgList
                                                                                 ' Row 0 is included, so the caption row is read
                                                                                 ' along with the two status rows.
                                                                                 Listed.AddRange(Enumerable.Range(0, L.Rows).Select(Function(R) L.get_TextMatrix(R, 1) & " " & L.get_TextMatrix(R, 2)))
                                                                                 Said.AddRange(AssetJobsTests.Shown(Sub() CType(D, RP.frmRecPayDel).Command1.PerformClick()))
                                                                                 ' The dialog may already have closed itself after
                                                                                 ' deleting, so it is closed only if still shown.
                                                                                 If Not D.IsDisposed AndAlso D.Visible Then D.Close()
                                                                             End Sub))
            Assert.Equal({"وضعيت تاريخ", "در جريان وصول " & Day, "وصول شده " & Day}, Listed)
            Assert.Equal({"آيا مطمئن هستيد؟"}, Said)
        End Sub)
        ' After deletion the last status is back to 1 and the collection voucher has no lines
        ' left.
        Assert.Equal("1 0", BuyConfigJobsTests.Rows("Select lastStatus, (Select Count(*) From A_AccDocItems Where idAutoDoc = " & Auto & ") From RecPay Where DevID = 2 And ReceiveNo = " & No))
    End Sub

    ' Types a cell of a classic grid as a user does: starts its editor, writes, ends the edit.
    Private Shared Sub Typed(ByVal G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal Row As Integer, ByVal Col As Integer, ByVal Value As String)
        ' Selecting first makes the cell current, so the editor opens on it.
        G.Select(Row, Col)
        ' An editor already open (as after an F2 lookup) is reused instead of started again.
        If G.Editor Is Nothing Then Assert.True(G.StartEditing(Row, Col))
        G.EditText = Value
        ' FinishEditing commits the text through the grid's validation; a false return means the
        ' edit was rejected.
        Assert.True(G.FinishEditing())
    End Sub

    <Fact>
    Public Sub ChequeBookOfABankIsSavedFromItsListAndACountOfZeroIsRefused()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Both statements run in one batch, clearing the bank's earlier cheque books and its
        ' detail account before it is added again.
        SQLLib.ExecuteX("Delete From ChequeSerials Where DetailCode2 = 9411 Delete From A_DetailAccIdent Where DetailAccCode = 9411")
        ZenriRiaJobs5Tests.Account(26, 9411, "بانك ملت شعبه مركزي")
        FromRibbon("تعريف دسته چك", 0, Sub(G)
            Dim F = CType(G, RP.frmCheqDefMain)
            ' New rows are added after the existing ones, so with N rows they are rows N and N+1.
            Dim N = F.fgList.Rows
            ' Edit mode must be on before the add button puts rows in the grid.
            F.cmdMod.PerformClick()
            F._Command1_3.PerformClick()
            F._Command1_3.PerformClick()
            Assert.Equal(N + 2, F.fgList.Rows)
            ' A whole book first, then one with a count of 0: the refusal writes neither, so the first is saved once.
            For Each C In {Tuple.Create(N, "25", "7700200"), Tuple.Create(N + 1, "0", "7700100")}
                ' Bank cells take "code●name", the format the column's list uses.
                Typed(F.fgList, C.Item1, 2, "9411●بانك ملت شعبه مركزي")
                Typed(F.fgList, C.Item1, 3, C.Item2)
                Typed(F.fgList, C.Item1, 4, "0")
                Typed(F.fgList, C.Item1, 5, C.Item3)
            Next
            ' With one count of 0 the whole save is refused, so neither book is written; the
            ' 25-cheque book is saved only once, in the save below.
            Assert.Equal({"تعداد چک دسته چک صحیح واردگردد"}, Shown(Sub() F._Command1_1.PerformClick()))
            Typed(F.fgList, N + 1, 3, "50")
            Assert.Empty(Shown(Sub() F._Command1_1.PerformClick()))
            ' Column 10 holds the bank code, which picks this bank's rows out of the list.
            Assert.Equal("بانك ملت شعبه مركزي 25 7700200 بانك ملت شعبه مركزي 50 7700100", String.Join(" ", Enumerable.Range(1, F.fgList.Rows - 1).Where(Function(R) F.fgList.TextMatrix(R, 10) = "9411").
                                                                              Select(Function(R) F.fgList.TextMatrix(R, 2) & " " & F.fgList.TextMatrix(R, 3) & " " & F.fgList.TextMatrix(R, 5))))
        End Sub)
        ' Ordered by first cheque number, so the 50-cheque book (7700100) comes before the
        ' 25-cheque one (7700200); both have CheqStatus True.
        Assert.Equal("7700100 50 True 7700200 25 True", String.Join(" ", SQLLib.SelectX("Select CheqNo, PCount, CheqStatus From ChequeSerials Where DetailCode2 = 9411 Order By CheqNo").Rows.Cast(Of DataRow).SelectMany(Function(R) R.ItemArray)))
    End Sub

    <Fact>
    Public Sub BankNameAddedToTheListIsSaved()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From RecBank Where BankName = N'بانك تجارت آزمون'")
        FromRibbon("معرفي بانكها", 0, Sub(G)
            Dim F = CType(G, RP.frmRecBank)
            Dim N = F.fgList.Rows
            F._Command1_3.PerformClick()
            ' The added row is the old row count, N, and its column 1 takes the name.
            Typed(F.fgList, N, 1, "بانك تجارت آزمون")
            Assert.Equal({".اطلاعات ثبت گرديد"}, Shown(Sub() F._Command1_1.PerformClick()))
            ' Saving keeps exactly the one added row, so the count stays N + 1.
            Assert.Equal(N + 1, F.fgList.Rows)
        End Sub)
        ' Count 1 shows the name was written once, not duplicated.
        Assert.Equal(1, CInt(TestDb.Scalar("Select Count(*) From RecBank Where BankName = N'بانك تجارت آزمون'")))
    End Sub

    <Fact>
    Public Sub SourceOfReceiptsIsSavedWithItsAccountAndAnEmptyDescriptionIsRefused()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From RecPayType Where RPID = 9421")
        FromRibbon("معرفي منابع", 0, Sub(G)
            Dim F = CType(G, RP.frmSUse)
            If F.cmdIns.Text = "اضافه" Then F.cmdIns.PerformClick()
            F.RPID.Text = "9421"
            ' The account box is closed: the account comes from its help search.
            Assert.Empty(Accounted(F, "فروش كالا"))
            ' The search fills the account code box with the account found by its description.
            Assert.Equal("61101", F.AstCode.Text)
            ' A source without a description is refused, even with a code and account set.
            Assert.Equal({".شرح را وارد كنيد"}, Shown(Sub() F.cmdSave.PerformClick()))
            F.RPDsc.Text = "فروش اقساطي"
            Assert.Empty(Shown(Sub() F.cmdSave.PerformClick()))
        End Sub)
        ' Sources entered here are stored with RPCode 1.
        Assert.Equal("1 فروش اقساطي 61101", String.Join(" ", SQLLib.SelectX("Select RPCode, RPDsc, AstCode From RecPayType Where RPID = 9421").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub GroupOfSourcesIsSavedUnderItsParentAndAnEmptyDescriptionIsRefused()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From R_RpGroup Where GrpCode = 9431")
        FromRibbon("معرفي گروه منابع مصارف", 0, Sub(G)
            Dim F = CType(G, RP.frmSUseGroup)
            If F.cmdIns.Text = "اضافه" Then F.cmdIns.PerformClick()
            F.txtGroupCode.Text = "9431"
            F.txtParentCode.Text = "1"
            ' Enter on the parent code loads the parent's name through the private handler.
            Members.Invoke(F, "txtParentCode_KeyDown", F.txtParentCode, New KeyEventArgs(Keys.Enter))
            Assert.Equal("منابع", F.txtParentDesc.Text)
            Assert.Equal({".شرح گروه را وارد كنيد"}, Shown(Sub() F.cmdSave.PerformClick()))
            F.txtRPGroupDsc.Text = "وصول مطالبات"
            Assert.Empty(Shown(Sub() F.cmdSave.PerformClick()))
        End Sub)
        ' Saved with RPCode 1 as a second-level group whose parent is 1.
        Assert.Equal("1 وصول مطالبات 2 1", String.Join(" ", SQLLib.SelectX("Select RPCode, grpDesc, grpLevel, grpParentCode From R_RpGroup Where GrpCode = 9431").Rows(0).ItemArray))
    End Sub

    ' Opens the N-th ribbon button of the tab with this caption (the two bank reconciliations share theirs), as MainTests.FromRibbon does.
    ' frmRecPay_new takes its MDI parent from Application.OpenForms("frmMain"): a main window another test left open goes first.
    Friend Shared Sub FromRibbon(ByVal Button As String, ByVal N As Integer, ByVal Check As Action(Of Form))
        ' Everything runs inside Ui.Run, so the forms live on its UI thread.
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' ToList takes a copy first, since disposing forms changes OpenForms while it
                   ' is being walked.
                   For Each Old As Form In Application.OpenForms.Cast(Of Form).Where(Function(X) X.Name = "frmMain").ToList()
                       Old.Dispose()
                   Next
                   Dim M As New frmMain
                   Try
                       ' Boxes raised while the main window loads are answered and not checked.
                       Dialogs.Answering(Sub() M.Show())
                       ' Items are matched by caption in the tab's first group, and ElementAt(N)
                       ' picks among same-captioned buttons; it throws when fewer than N + 1
                       ' match.
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "دريافت و پرداخت").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Where(Function(I) I.Text = Button).ElementAt(N)
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       ' Single requires exactly one MDI child, the screen the button opened.
                       Check(M.MdiChildren.Single)
                   Finally
                       ' Closing in Finally shuts the screen and main window even when Check
                       ' fails, so the next test starts with none open.
                       M.Close()
                   End Try
               End Sub)
    End Sub

    ' A cheque of the bank 9412 paid to the supplier from the ribbon's payment screen.
    Friend Shared Sub ChequePaid(ByVal CheqNo As String, ByVal Price As Decimal, ByVal CheqDate As String)
        FromRibbon("پرداخت", 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            F.ntxtPrice.Value = Price
            F.CheqNo.Text = CheqNo
            ' Ten fixed digits plus a 6-digit cheque number make the 16-digit serial: "940501"
            ' becomes "1234567890940501".
            F.SerialNo.Text = "1234567890" & CheqNo
            F.StrCheqDate.Text = CheqDate
            F.DetailCode2.Text = "9412"
            Members.Invoke(F, "DetailCode2_Leave", F.DetailCode2, EventArgs.Empty)
            F.Branch.SelectedIndex = 0
            ' The use 9402 asks for the supplier as detail, found by a partial name.
            Row(F, 9402, "تامين كننده", Price, "پيش پرداخت")
            Assert.Equal({".ثبت انجام شد"}, Shown(Sub() F.cmdSave.PerformClick()))
        End Sub)
    End Sub

    <Fact>
    Public Sub PaidChequeOfABankIsListedAndMarkedReconciled()
        Seeded()
        ChequePaid("940501", 4100000, "1405/10/05")
        FromRibbon("مغايرت بانكي", 0, Sub(G)
            Dim F = CType(G, RP.frmBankDif)
            ' Only the one bank's cheques are listed, up to the end date set on the next line.
            F.Bank.SelectedValue = 9412
            F.StrCheqDate2.Text = "1405/12/29"
            ' One option of the BankDif group is set before retrieval; the test only needs the
            ' paid cheque to appear in the list.
            F._BankDif_2.Checked = True
            Assert.Empty(Shown(Sub() F.cmdRet.PerformClick()))
            ' Single finds the one row whose column 1 holds the cheque number; column 3 holds its
            ' amount.
            Dim R = Enumerable.Range(1, F.fgList.Rows - 1).Single(Function(I) F.fgList.TextMatrix(I, 1) = "940501")
            Assert.Equal("4100000", F.fgList.TextMatrix(R, 3))
            ' Ticking column 5 and typing the date in column 4 is enough to write the row, as the
            ' queries after the screen closes show; no save button is pressed.
            Typed(F.fgList, R, 5, "1")
            Typed(F.fgList, R, 4, "1405/10/07")
        End Sub)
        Assert.True(CBool(TestDb.Scalar("Select BankDif From RecPay Where DevID = 1 And CheqNo = 940501")))
        ' The date is stored both as its text and as the number DateConvert.DtoN makes from that
        ' text.
        Assert.Equal("1405/10/07:" & DateConvert.DtoN("1405/10/07"), String.Join(":", SQLLib.SelectX("Select BankDifDateStr, BankDifDate From RecPay Where DevID = 1 And CheqNo = 940501").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub BankReconciliationListsTheBanksChequesWithARunningBalanceAndSavesTheTickedOnes()
        Seeded()
        ChequePaid("940601", 700000, "1405/11/01")
        ChequePaid("940602", 300000, "1405/11/02")
        ' The second "مغايرت بانكي" button opens the newer reconciliation screen.
        FromRibbon("مغايرت بانكي", 1, Sub(G)
            Dim F = CType(G, RP.frmBankDiffNew)
            F.Bank.SelectedValue = 9412
            F.StrCheqDate1.Text = "1405/11/01"
            F.StrCheqDate2.Text = "1405/11/30"
            ' The opening balance the running balance starts from.
            F.txtFirstMan.Text = "5000000"
            F._BankDif_2.Checked = True
            Assert.Empty(Shown(Sub() F.cmdRet.PerformClick()))
            Dim R = Enumerable.Range(0, F.EqGrid.RowCount).Single(Function(I) Convert.ToString(F.EqGrid.GetRowCellValue(I, "Number")) = "940602")
            ' After both payments the balance is 5000000 - 700000 - 300000 = 4000000 on the second
            ' cheque's row.
            Assert.Equal(5000000D - 700000 - 300000, CDec(F.EqGrid.GetRowCellValue(R, "Man")))
            ' The period's remain: its debits less its credits.
            Assert.Equal(Tools.PriceFormat(Enumerable.Range(0, F.EqGrid.RowCount).Sum(Function(I) CDec(F.EqGrid.GetRowCellValue(I, "Bedeh")) - CDec(F.EqGrid.GetRowCellValue(I, "Bestan")))), F.txtManSum.Text)
            F.EqGrid.SetRowCellValue(R, "BankDiff", True)
            F.EqGrid.SetRowCellValue(R, "BankDate", "1405/11/05")
            ' Saving asks for confirmation, then reports success.
            Assert.Equal({"آيا مطمئن هستيد؟", "اطلاعات ثبت شد"}, Shown(Sub() F.cmdSave.PerformClick()))
        End Sub)
        ' Only the ticked cheque is marked, with its date; the other keeps False and no date text.
        Assert.Equal("940601:False: 940602:True:1405/11/05", String.Join(" ", SQLLib.SelectX("Select CheqNo, BankDif, IsNull(BankDifDateStr, '') From RecPay Where DevID = 1 And CheqNo In (940601, 940602) Order By CheqNo").Rows.Cast(Of DataRow).
                                                                            Select(Function(R) String.Join(":", R.ItemArray))))
    End Sub

    ' Runs Act pressing the first button (Yes, or OK) of every message box it shows; returns their texts.
    Private Shared Function SayingYes(ByVal Act As Action) As List(Of String)
        Dim Texts As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread, so it keeps firing while Act sits in a
        ' message box's modal loop.
        Dim Tm As New Timer With {.Interval = 300}
        AddHandler Tm.Tick, Sub()
                                ' Boxes are found by their type name, and the list is copied since
                                ' clicking closes them.
                                For Each B As Form In Application.OpenForms.Cast(Of Form).Where(Function(F) F.GetType.Name.Contains("MessageBox")).ToList()
                                    ' The text is read from the box's private field by reflection,
                                    ' which throws if the type has no such field.
                                    Texts.Add(CStr(B.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(B)))
                                    ' The first button is taken to be Yes or OK; a box with
                                    ' another order would get a different answer.
                                    B.Controls.OfType(Of Button).First.PerformClick()
                                Next
                            End Sub
        ' Started before Act, so a box shown at once is answered within one interval.
        Tm.Start()
        Try
            Act()
        Finally
            ' Disposing stops the timer, so no tick fires after Act returns.
            Tm.Dispose()
        End Try
        Return Texts
    End Function

    <Fact>
    Public Sub VoucherEnteredByHandWithAStandardArticleIsSavedBalancedAndAnUnbalancedOneIsRefused()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' Two cash accounts asking for a second detail, the warehouses' class allowed for them, and the standard article, on their screens.
        Subsidiary(111, 11191, "تنخواه گردان آزمون", 2)
        Subsidiary(111, 11192, "صندوق شعبه آزمون", 2)
        Allowed("11191", "11192")
        MaliJobsTests.FromRibbon("معرفي آرتيكل سند", Sub(F)
            Dim A = AssetJobsTests.Box(Of C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)(F, "dgArticle")
            Members.Invoke(A, "OnKeyDown", New KeyEventArgs(Keys.Down)) ' Down on the list starts a new row
            ' The new row is the last one, where the article text is typed in column 0.
            BuyConfigJobsTests.Typed(A, A.Rows - 1, 0, "شارژ تنخواه گردان")
            Assert.Empty(Shown(Sub() AssetJobsTests.Click(F, "cmdOk")))
        End Sub)
        Dim No = 0
        FromMali(Sub(F)
            F.TempDocNo.Text = "جديد"
            ' "جديد" and Enter in the number box start a new voucher on the open window.
            Assert.Empty(Shown(Sub() Members.Invoke(F, "TempDocNo_KeyDown", F.TempDocNo, New KeyEventArgs(Keys.Enter))))
            F.DocDesc.Text = "انتقال وجه به تنخواه"
            ' F2 in the account cell opens the account tree; the user takes the subsidiary account with Enter.
            F.fgList.Select(1, 1)
            Assert.True(F.fgList.StartEditing(1, 1))
            ' F2 is raised on the cell's editor, whose key-up opens the tree.
            Assert.Empty(Dialogs.Answering(Of Sale.frmAccTreeview)(Sub() Members.Invoke(F.fgList.Editor, "OnKeyUp", New KeyEventArgs(Keys.F2)),
                Sub(T)
                    ' Subsidiary nodes are keyed "Ast" plus the code; Single throws unless exactly
                    ' one is found.
                    T.TreeView1.SelectedNode = T.TreeView1.Nodes.Find("Ast11191", True).Single
                    ' Enter on the tree puts the chosen account into the cell.
                    Members.Invoke(T, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                    T.Close()
                End Sub))
            ' Each tuple is (row, column, text): column 3 the detail 1001, column 6 the article,
            ' column 7 the debit and column 8 the credit.
            For Each C In {Tuple.Create(1, 3, "1001"), Tuple.Create(1, 7, "250000"),
                           Tuple.Create(2, 1, "11192"), Tuple.Create(2, 3, "1001"), Tuple.Create(2, 6, "از صندوق"), Tuple.Create(2, 8, "200000")}
                Assert.Empty(Shown(Sub() Typed(F.fgList, C.Item1, C.Item2, C.Item3)))
            Next
            ' The account's name appears in column 2 after the code was taken from the tree.
            Assert.Equal("تنخواه گردان آزمون", F.fgList.TextMatrix(1, 2))
            ' F2 in the article cell opens the standard articles; the user takes one.
            F.fgList.Select(1, 6)
            Assert.True(F.fgList.StartEditing(1, 6))
            ' Here F2 goes through the form's KeyUpEdit handler for the grid rather than through
            ' the editor.
            Assert.Empty(Dialogs.Answering(Of RP.frmArticleHelp)(Sub() Members.Invoke(F, "fgList_KeyUpEdit", F.fgList, New C1.Win.C1FlexGrid.KeyEditEventArgs(1, 6, Keys.F2)),
                Sub(H)
                    ' The article is picked by making its row current and then pressing OK.
                    H.dgArticle.Row = Enumerable.Range(1, H.dgArticle.Rows - 1).Single(Function(R) H.dgArticle.TextMatrix(R, 0) = "شارژ تنخواه گردان")
                    H.dgArticle.Col = 0
                    H.cmdOk.PerformClick()
                End Sub))
            Assert.Equal("شارژ تنخواه گردان", F.fgList.TextMatrix(1, 6))
            ' Debit 250000 against credit 200000 is refused as unbalanced.
            Assert.Equal({" سند بالانس نيست"}, Shown(Sub() F.cmdSave.PerformClick()))
            ' Raising the credit to 250000 balances the voucher, so the next save passes.
            Assert.Empty(Shown(Sub() Typed(F.fgList, 2, 8, "250000")))
            Assert.Equal({".ثبت انجام شد"}, Shown(Sub() F.cmdSave.PerformClick()))
            No = CInt(F.TempDocNo.Text)
        End Sub)
        ' Saved in year 1405 by its temporary number: the detail 1001 is stored as the second
        ' detail on both lines.
        Assert.Equal("11191:1001:250000:0 11192:1001:0:250000", String.Join(" ", SQLLib.SelectX("Select AstAccCode, DetailAccCode2, DebtPrice, CredPrice From A_AccDocItems Where FinancYear = N'1405' And TempDocNo = " & No & " Order By DebtPrice Desc").Rows.Cast(Of DataRow).
                                                                                 Select(Function(R) R(0) & ":" & R(1) & ":" & CDec(R(2)) & ":" & CDec(R(3)))))
        Assert.Equal("انتقال وجه به تنخواه", CStr(TestDb.Scalar("Select DocDesc From A_AccDocuments Where FinancYear = N'1405' And TempDocNo = " & No)))
    End Sub

    <Fact>
    Public Sub ArticleSearchFromTheSubsidiaryBalanceFindsTheReceiptsLineAndOpensItsVoucher()
        Seeded()
        Dim DocNo = 0
        FromRibbon("دريافت نقدي", 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            F.ntxtPrice.Value = 330000
            F.Branch.SelectedIndex = 0
            Row(F, 9401, "مشتري نقدي", 330000, "بابت قرارداد 9451")
            Assert.Equal({".ثبت انجام شد"}, Shown(Sub() F.cmdSave.PerformClick()))
            ' The receipt's voucher number, later expected at the start of the voucher the search
            ' opens.
            DocNo = CInt(F.TempDocNo.Text)
        End Sub)
        Dim Found As New List(Of String), Dates = ""
        Ui.Run(Sub()
                   Dim M As New frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       ' Opened through outcall for total account 113 over the year, and every
                       ' form it shows is answered by the lambda.
                       Dim Boxes = Dialogs.Answering(Of Form)(Sub() Call New Mali.frmAstOverView().outcall("1405", "1405/01/01", "1405/12/29", 113, "حسابهاي دريافتني"),
                           Sub(D)
                               If TypeOf D Is Mali.frmAstOverView Then
                                   ' Clicked after this tick returns, so the search dialog it opens is answered in turn.
                                   D.BeginInvoke(Sub()
                                                     CType(D, Mali.frmAstOverView).Cmdsearch.PerformClick()
                                                     D.Close()
                                                 End Sub)
                               ElseIf TypeOf D Is RP.frmSearchDocument Then
                                   Dim S = CType(D, RP.frmSearchDocument)
                                   ' The search's date boxes are read as it opens, to check they
                                   ' come from the balance.
                                   Dates = S.SDocDate.Text & " " & S.EDocDate.Text
                                   S.Article.Text = "قرارداد 9451"
                                   ' Enter in the value box runs the search; the found line's
                                   ' article lands in ArticleDesc.
                                   Members.Invoke(S, "Value_KeyDown", S.Value, New KeyEventArgs(Keys.Enter))
                                   Found.Add(S.ArticleDesc.Text)
                                   ' Deferred like the balance's button, so the voucher opened
                                   ' from the search is read after this handler returns.
                                   S.BeginInvoke(Sub()
                                                     Try
                                                         S.cmdShowDoc.PerformClick()
                                                         ' Exactly one voucher window must be open.
                                                         Dim V = Application.OpenForms.OfType(Of RP.frmDocumentRecodring).Single
                                                         ' Records the voucher number, then each line as
                                                         ' "account/article".
                                                         Found.Add(V.TempDocNo.Text & ":" & String.Join(",", Enumerable.Range(1, V.fgList.Rows - 1).Select(Function(R) V.fgList.TextMatrix(R, 1) & "/" & V.fgList.TextMatrix(R, 6))))
                                                         V.Close()
                                                     Catch Ex As Exception
                                                         ' An exception is recorded in Found rather than lost
                                                         ' in the dialog loop, so the count assertion shows
                                                         ' it.
                                                         Found.Add(Ex.ToString)
                                                     Finally
                                                         S.Close()
                                                     End Try
                                                 End Sub)
                               End If
                           End Sub)
                       ' Every form was handled by type, so no plain box text is expected.
                       Assert.Empty(Boxes)
                   Finally
                       M.Close()
                   End Try
               End Sub)
        ' The search keeps the balance's dates.
        Assert.Equal("/01/01 /12/29", Dates)
        Assert.Equal(2, Found.Count)
        Assert.Equal("بابت قرارداد 9451", Found(0))
        ' The voucher opens on the receipt's own number with its debit line first and the credit
        ' line on 11301 last.
        Assert.StartsWith(DocNo & ":11101/", Found(1))
        Assert.EndsWith(",11301/بابت قرارداد 9451", Found(1))
    End Sub

    <Fact>
    Public Sub OverdueInvoiceIsListedAndPutInATypeGroup()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' SQL: an invoice dated 1405/02/01 with 10 credit days; the screens that issue sale invoices (006's صدور فاکتور, 011's sales manager) date them today without credit days.
        SQLLib.ExecuteX("Delete From Fact Where TypeNo = 12 And FinancYear = N'1405' And FactNo = 9461 " &
                        "Insert Into Fact (TypeNo, FinancYear, FactNo, FactDate, StrDate, DetailCode1, InvCode, FactPrice, creditDays, PaidPrice) Values (12, N'1405', 9461, " & DateConvert.DtoN("1405/02/01") & ", N'1405/02/01', 1001, 1, 900000, 10, 0)")
        ' The group named by code 9461 and made available to invoices of this type.
        ZenriRiaJobs6Tests.TypeGroup(9461, "پيگيري حقوقي")
        ZenriRiaJobs6Tests.TypeGiven(4, 12, 9461)
        FromRibbon("تغییر وضعیت فاکتورها", 0, Sub(G)
            Dim F = CType(G, RP.frmFactsStatus)
            Assert.Empty(Shown(Sub() F.CmdRet.PerformClick()))
            ' The invoice is found by its number in column 1; column 9 holds its amount.
            Dim R = Enumerable.Range(1, F.FgList.Rows - 1).Single(Function(I) F.FgList.TextMatrix(I, 1) = "9461")
            Assert.Equal("900000", F.FgList.TextMatrix(R, 9))
            ' The group cell takes "code   name", the text the column's list shows.
            Typed(F.FgList, R, 14, "9461   پيگيري حقوقي")
            Assert.Equal({"تغييرات ثبت شد"}, Shown(Sub() F.CmdSave.PerformClick()))
        End Sub)
        ' Saving writes the group code onto the invoice row.
        Assert.Equal(9461, CInt(TestDb.Scalar("Select TGCode From Fact Where TypeNo = 12 And FinancYear = N'1405' And FactNo = 9461")))
    End Sub

    ' The cheque printer's list (its report button): the cheque just printed twice is found by its payee and one of the two marked bounced.
    ' The list is the printer's own file (data, beside the program), kept from run to run: the payee is one of this run.
    <Fact>
    Public Sub PrintedChequeIsListedByItsPayeeAndItsStateIsSet()
        ' The tick count makes the payee new on each run, so the list's earlier rows never match
        ' it.
        Dim States As New List(Of String), Payee = "شركت آزمون چاپ " & Environment.TickCount
        Seeded()
        ' The payee's detail account is rebuilt under code 9471 with this run's name.
        SQLLib.ExecuteX("Delete From A_DetailAccIdent Where DetailAccCode = 9471")
        ZenriRiaJobs5Tests.Account(3, 9471, Payee)
        FromRibbon("پرداخت", 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            F.StrCheqDate.Text = "1405/10/20"
            F.ntxtPrice.Value = 7700000
            F.CheqNo.Text = "940701"
            ' The payee is the use's detail account, taken from the search.
            F.txtRPID.Text = "9402"
            Members.Invoke(F, "txtRPID_Validating", F.txtRPID, New System.ComponentModel.CancelEventArgs())
            ' The search takes the payee by its full name, which only this run's account carries.
            Assert.Empty(Searched(F, Payee))
            Assert.Equal(Payee, F.DetailDesc1.Text)
            Dim Boxes = Dialogs.Answering(Of Form)(Sub() F.TlbChapCheq.PerformClick(),
                Sub(D)
                    If TypeOf D Is RP.FrmCheqPrint Then
                        Dim P = CType(D, RP.FrmCheqPrint)
                        ' printed twice: two cheques in the list
                        For Each I In {1, 2}
                            ' Each print opens a report window captioned "cheque.mrt", closed here
                            ' before the next print.
                            P.button1.PerformClick()
                            Application.OpenForms.Cast(Of Form).Single(Function(X) X.Text = "cheque.mrt").Close()
                        Next
                        ' The report list is opened after this handler returns, so its form
                        ' reaches the same answering lambda.
                        P.BeginInvoke(Sub()
                                          Members.Invoke(P.PIC_Report, "OnClick", EventArgs.Empty)
                                          P.Close()
                                      End Sub)
                    ElseIf TypeOf D Is RP.frmChequePrintRep Then
                      Try
                        ' The list's controls are private fields, reached by name.
                        Dim Grid = CType(Members.Field(D, "_DGV_Report"), DataGridView)
                        CType(Members.Field(D, "_TXT_VajhSearch"), TextBox).Text = Payee
                        ' Filtering by the payee leaves the two printed cheques; the first row's
                        ' amount is 7700000.
                        States.Add(Grid.RowCount & ":" & Convert.ToString(Grid.Rows(0).Cells("mablagh").Value))
                        Members.Invoke(Members.Field(D, "_PIC_SetState"), "OnClick", EventArgs.Empty)
                        ' The state combo's second entry, applied to the current row only.
                        CType(Members.Field(D, "_CMB_State"), ComboBox).SelectedIndex = 1
                        CType(Members.Field(D, "_BTN_SetState"), Button).PerformClick()
                        ' The first cheque now shows "برگشت خورد" and the second has no state.
                        States.Add(Convert.ToString(Grid.Rows(0).Cells("state").Value) & ":" & Convert.ToString(Grid.Rows(1).Cells("state").Value))
                      Catch Ex As Exception
                        ' Any exception becomes an entry in States, so the final assertion shows
                        ' it.
                        States.Add(Ex.ToString)
                      Finally
                        D.Close()
                      End Try
                    End If
                End Sub)
            Assert.Empty(Boxes)
            F.Close()
        End Sub)
        Assert.Equal({"2:7700000", "برگشت خورد:"}, States)
    End Sub

    ' The cheque printer's settings: a font size saved is what the settings show when opened again (the first size is put back after),
    ' and a filler saved fills the unused amount boxes at once.
    <Fact>
    Public Sub ChequeSettingsKeepTheFontSizeSaved()
        ' Opened counts the settings openings; First and FirstChar keep the first values so they
        ' can be put back on the second opening.
        Dim Seen As New List(Of Integer), Opened = 0, First = -1, Fillers As New List(Of String), FirstChar = ""
        FromRibbon("پرداخت", 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            F.StrCheqDate.Text = "1405/10/20"
            F.ntxtPrice.Value = 1000
            Dim Boxes = Dialogs.Answering(Of Form)(Sub() F.TlbChapCheq.PerformClick(),
                Sub(D)
                    If TypeOf D Is RP.FrmCheqPrint Then
                        Dim P = CType(D, RP.FrmCheqPrint)
                        P.BeginInvoke(Sub()
                                          ' Settings are opened twice in a row, and the filler
                                          ' label is read after each save.
                                          Members.Invoke(P.PIC_Settings, "OnClick", EventArgs.Empty)
                                          Fillers.Add(CType(Members.Field(P, "la15"), Label).Text)
                                          Members.Invoke(P.PIC_Settings, "OnClick", EventArgs.Empty)
                                          Fillers.Add(CType(Members.Field(P, "la15"), Label).Text)
                                          P.Close()
                                      End Sub)
                    ElseIf TypeOf D Is RP.frmCheqSetting Then
                        Dim Size = CType(Members.Field(D, "CMB_Size"), ComboBox), Filler = CType(Members.Field(D, "TXT_Char"), TextBox)
                        Opened += 1
                        Seen.Add(Size.SelectedIndex)
                        ' The first opening switches between sizes 1 and 2 (any other size becomes
                        ' 1), and the second puts the first size back.
                        If Opened = 1 Then First = Size.SelectedIndex : Size.SelectedIndex = If(First = 1, 2, 1) Else Size.SelectedIndex = First
                        ' The filler switches between "*" and "+" the same way, then is put back.
                        If Opened = 1 Then FirstChar = Filler.Text : Filler.Text = If(FirstChar = "*", "+", "*") Else Filler.Text = FirstChar
                        ' Saved after the handler returns so the save's message box reaches the
                        ' answering loop.
                        D.BeginInvoke(Sub() CType(Members.Field(D, "BTN_Save"), Button).PerformClick())
                    End If
                End Sub)
            ' Both saves report success, and the answering lambda handles no other box.
            Assert.Equal({"تغییرات با موفقیت انجام شد", "تغییرات با موفقیت انجام شد"}, Boxes)
            F.Close()
        End Sub)
        ' The second opening shows the size the first one saved.
        Assert.Equal({First, If(First = 1, 2, 1)}, Seen)
        ' The label shows each saved filler right after its save.
        Assert.Equal({If(FirstChar = "*", "+", "*"), FirstChar}, Fillers)
    End Sub

    ' The subsidiary ledger (frmAccObservView) as the trial balance's subsidiary tab opens it on its focused account: a receipt's line, its sums and the side of its balance.
    <Fact>
    Public Sub SubsidiaryLedgerFromTheTrialBalanceListsTheReceiptsLine()
        Seeded()
        ' The income account asks for the first detail level, so the customer can be the row's
        ' detail.
        Subsidiary(611, 61181, "درآمد خدمات آزمون", 1)
        FromRibbon("معرفي منابع", 0, Sub(G)
            Dim S = CType(G, RP.frmSUse)
            If S.cmdIns.Text = "اضافه" Then S.cmdIns.PerformClick()
            S.RPID.Text = "9481" : S.RPDsc.Text = "درآمد خدمات"
            Assert.Empty(Accounted(S, "درآمد خدمات آزمون"))
            Assert.Empty(Shown(Sub() S.cmdSave.PerformClick()))
        End Sub)
        FromRibbon("دريافت نقدي", 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            F.ntxtPrice.Value = 440000
            F.Branch.SelectedIndex = 0
            ' The receipt credits the new account 61181 for 440000.
            Row(F, 9481, "مشتري نقدي", 440000, "خدمات پشتيباني")
            Assert.Equal({".ثبت انجام شد"}, Shown(Sub() F.cmdSave.PerformClick()))
        End Sub)
        Dim Lines As New List(Of String)
        Ui.Run(Sub()
                   Dim M As New frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "مالي").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = "تراز حسابها")
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       Dim O = CType(M.MdiChildren.Single, Mali.frmAccOverView)
                       ' The balance covers today only, the day of the receipt.
                       O.SDocDate.Text = Pub1.curDate : O.EDocDate.Text = Pub1.curDate
                       ' Tab 1 is the subsidiary accounts' tab; changing it may raise boxes, which
                       ' are answered and not checked.
                       Dialogs.Answering(Sub() O.C1DockingTab2.SelectedIndex = 1)
                       Assert.Empty(Dialogs.Answering(Sub() O.cmdFieldRet.PerformClick()))
                       Dim V = CType(Members.Field(O, "_AstView"), DevExpress.XtraGrid.Views.Grid.GridView)
                       ' The account's row is focused, since the ledger button opens the focused
                       ' account.
                       V.FocusedRowHandle = Enumerable.Range(0, V.RowCount).Single(Function(R) Convert.ToString(V.GetRowCellValue(R, "AccCode")) = "61181")
                       Lines.AddRange(Dialogs.Answering(Of RP.frmAccObservView)(Sub() O.BtnAstBook.PerformClick(),
                           Sub(L)
                               Dim B = CType(Members.Field(L, "_AllTotalPageView"), DevExpress.XtraGrid.Views.Grid.GridView)
                               For R = 0 To B.RowCount - 1
                                   ' Each ledger line as "article:credit".
                                   Lines.Add(Convert.ToString(B.GetRowCellValue(R, "ArticleDesc")) & ":" & Convert.ToString(B.GetRowCellValue(R, "CredPrice")))
                               Next
                               ' The credit sum and the balance side; the credit total gives
                               ' "440,000 بس".
                               Lines.Add(L.SumCredPrice.Text & " " & L.txtrs.Text)
                               L.Close()
                           End Sub))
                       ' The cash account's ledger (receipts only) shows its balance on the debit side.
                       V.FocusedRowHandle = Enumerable.Range(0, V.RowCount).Single(Function(R) Convert.ToString(V.GetRowCellValue(R, "AccCode")) = "11101")
                       Lines.AddRange(Dialogs.Answering(Of RP.frmAccObservView)(Sub() O.BtnAstBook.PerformClick(),
                           Sub(L)
                               Lines.Add(L.txtrs.Text)
                               L.Close()
                           End Sub))
                   Finally
                       M.Close()
                   End Try
               End Sub)
        ' The receipt's article with 440000, the sum on the credit side, and the debit side for
        ' the cash account.
        Assert.Equal({"خدمات پشتيباني:440000", "440,000 بس", "بد"}, Lines)
    End Sub

    ' A received cheque deleted from its screen (toolbar "حذف", confirmed) leaves no voucher, rows or status behind.
    <Fact>
    Public Sub ReceivedChequeDeletedTakesItsVoucherWithIt()
        Seeded()
        FromRibbon("دريافت", 0, Sub(G)
            Dim F = CType(G, RP.frmRecPay_new)
            F.ntxtPrice.Value = 615000
            F.CheqNo.Text = "940801"
            F.Account.Text = "100200"
            F.SerialNo.Text = "9988776600940801"
            F.StrCheqDate.Text = "1405/12/10"
            F.Branch.SelectedIndex = 0
            Row(F, 9401, "مشتري نقدي", 615000, "چك اقساط")
            Assert.Equal({".ثبت انجام شد"}, Shown(Sub() F.cmdSave.PerformClick()))
            ' Id and voucher are read before deletion, so the counts afterwards check rows that
            ' existed.
            Dim Id = TestDb.Scalar("Select idRP From RecPay Where DevID = 2 And CheqNo = 940801")
            Dim Auto = TestDb.Scalar("Select idAutoDoc From RecPay Where idRP = " & Id)
            ' Two voucher lines: the debit and the customer's credit.
            Assert.Equal(2, CInt(TestDb.Scalar("Select Count(*) From A_AccDocItems Where idAutoDoc = " & Auto)))
            ' The confirmation and the success message are both answered by pressing the first
            ' button.
            Assert.Equal({"آيا مطمئن به حذف هستيد ؟", ".حذف انجام شد"}, SayingYes(Sub() F.TlbDel.PerformClick()))
            ' Counts in the receipt, its items, its statuses and its voucher lines must all be
            ' zero.
            Assert.Equal("0 0 0 0", String.Join(" ", SQLLib.SelectX("Select (Select Count(*) From RecPay Where idRP = " & Id & "), (Select Count(*) From RecPayItem Where idRP = " & Id & "), " &
                                                                    "(Select Count(*) From R_RPStatus Where idRP = " & Id & "), (Select Count(*) From A_AccDocItems Where idAutoDoc = " & Auto & ")").Rows(0).ItemArray))
        End Sub)
    End Sub

    ''' <summary>
    ''' Opens the voucher entry screen from the "مالي" tab in a fresh main window and hands it to
    ''' Check; unlike FromRibbon, main windows left open are not disposed first.
    ''' </summary>
    Friend Shared Sub FromMali(ByVal Check As Action(Of RP.frmDocumentRecodring))
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   Dim M As New frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       ' First takes the first button with this caption, where FromRibbon picks
                       ' among them by index.
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "مالي").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).First(Function(I) I.Text = "صدور سند")
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       ' The single MDI child is cast to the voucher screen, so any other screen
                       ' throws before Check runs.
                       Check(CType(M.MdiChildren.Single, RP.frmDocumentRecodring))
                   Finally
                       M.Close()
                   End Try
               End Sub)
    End Sub
End Class
