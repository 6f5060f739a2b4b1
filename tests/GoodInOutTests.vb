Imports JMPUB
Imports InvAcc
Imports Xunit

' Warehouse receipts and deliveries (013 frmGoodInOut) as the ribbon opens them: saved, edited and deleted from the screen.
Public Class GoodInOutTests
    Private Shared Sub Screen(ByVal Button As String, ByVal Check As Action(Of frmGoodInOut))
        MainTests.FromRibbon("حسابداري انبار", Button, Sub(F) Check(CType(F, frmGoodInOut)))
    End Sub

    ' Types a cell as a user does: starts its editor, writes, ends the edit.
    Friend Shared Sub Typed(ByVal G As frmGoodInOut, ByVal Row As Integer, ByVal Col As Integer, ByVal Value As String)
        G.vsfGoodList.Select(Row, Col)
        If G.vsfGoodList.Editor Is Nothing Then Assert.True(G.vsfGoodList.StartEditing(Row, Col))
        G.vsfGoodList.EditText = Value
        Assert.True(G.vsfGoodList.FinishEditing())
    End Sub

    ' Runs an action answering the message boxes and the error list (Errdlg) it shows; returns their texts.
    Friend Shared Function Shown(ByVal Act As Action) As List(Of String)
        Dim Errs As New List(Of String)
        Dim Boxes = Dialogs.Answering(Of Form)(Act, Sub(F)
                                                       For Each L As ListBox In F.Controls.Find("lstErrors", True)
                                                           Errs.AddRange(L.Items.Cast(Of Object).Select(Function(O) CStr(O)))
                                                       Next
                                                       F.Close()
                                                   End Sub)
        Return Boxes.Concat(Errs).ToList()
    End Function

    ' A new voucher of warehouse 1 (dated Day when given) with lines (good, quantity), saved; returns the messages shown.
    Private Shared Function SavedNew(ByVal G As frmGoodInOut, ByVal Day As String, ByVal ParamArray Lines As String()) As List(Of String)
        Shown(Sub() G.cmdNew.PerformClick())
        If Day <> "" Then G.mseStrDate.Text = Day
        Return Shown(Sub()
                         Assert.Equal("1", G.txtInvCode.Text)
                         For I = 0 To Lines.Length - 1 Step 2
                             Typed(G, I \ 2 + 1, 5, Lines(I))
                             Typed(G, I \ 2 + 1, 13, Lines(I + 1))
                         Next
                         G.cmdSave.PerformClick()
                     End Sub)
    End Function

    ' A new voucher on the ribbon's Button screen (رسيد انبار, حواله انبار) as SavedNew enters it, saved without a message; returns its number.
    Friend Shared Function Entered(ByVal Button As String, ByVal Day As String, ByVal ParamArray Lines As String()) As Integer
        Dim No = 0
        Screen(Button, Sub(G)
                           Assert.Empty(SavedNew(G, Day, Lines))
                           No = CInt(G.mseRDNo.Text)
                       End Sub)
        Return No
    End Function

    Private Shared Function Stock(ByVal Good As String) As Double
        Return CDbl(TestDb.Scalar("Select IsNull(Sum(Stock), 0) From GoodStock Where FinancYear = N'1405' And InvCode = 1 And GoodCode = N'" & Good & "'"))
    End Function

    Private Shared Function Lines(ByVal RDType As Integer, ByVal RDNo As String) As String
        Return String.Join(" ", SQLLib.SelectX("Select GoodCode, Amount From GoodRecDlv Where RDType = " & RDType & " And FinancYear = N'1405' And InvCode = 1 And RDNo = " & Val(RDNo) & " Order By ItemRow").Rows.Cast(Of DataRow).Select(Function(R) R(0) & "x" & R(1)))
    End Function

    ' Voucher RDNo of warehouse 1 (RDType 1 receipt, 2 delivery) with one line, posted to the stock as the save posts it; an earlier copy goes first.
    Private Shared Sub Seeded(ByVal RDType As Integer, ByVal RDNo As Integer, ByVal Good As String, ByVal Amount As Double, Optional ByVal BaseOf As Integer = 0)
        SQLLib.ExecuteX("I_spDeleteRecDlv N'1405', " & RDType & ", 1, " & RDNo)
        SQLLib.ExecuteX("Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate) Values (" & RDType & ", N'1405', 1, " & RDNo & ", " & RDType * 100 + 1 & ", 20100, N'1405/01/11')")
        Dim Id = TestDb.Scalar("Select idRD From GoodRecDlvH Where RDType = " & RDType & " And FinancYear = N'1405' And InvCode = 1 And RDNo = " & RDNo)
        SQLLib.ExecuteX("Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, ItemRow, GoodCode, Amount, idBaseRD) Select " & Id & ", " & RDType & ", N'1405', 1, " & RDNo & ", 1, N'" & Good & "', " & Amount & ", " &
                        If(BaseOf = 0, "NULL", "(Select Min(RD_UID) From GoodRecDlv Where RDType = 1 And FinancYear = N'1405' And RDNo = " & BaseOf & ")"))
        SQLLib.ExecuteX("I_spDRInsert " & Id)
    End Sub

    ' Loads a saved voucher by its number, as Enter in the number box does.
    Private Shared Sub Loaded(ByVal G As frmGoodInOut, ByVal RDNo As Integer)
        G.mseRDNo.Text = CStr(RDNo)
        Assert.Empty(Shown(Sub() Members.Invoke(G, "mseRDNo_KeyDown", G.mseRDNo, New KeyEventArgs(Keys.Enter))))
        Assert.NotEqual("", G.vsfGoodList.TextMatrix(1, 5))
    End Sub

    <Fact>
    Public Sub ReceiptOfTwoGoodsThenDeliveryMoveTheStockAndOverDeliveryIsRefused()
        Dim S1 = 0.0, S2 = 0.0
        Screen("رسيد انبار", Sub(G)
            S1 = Stock("1001") : S2 = Stock("1002")
            Assert.Empty(SavedNew(G, "", "1001", "5", "1002", "3"))
            Assert.Equal("1001x5 1002x3", Lines(1, G.mseRDNo.Text))
        End Sub)
        Assert.Equal({S1 + 5, S2 + 3}, {Stock("1001"), Stock("1002")})
        Screen("حواله انبار", Sub(G)
            Assert.Empty(SavedNew(G, "", "1001", "2"))
            Assert.Equal("1001x2", Lines(2, G.mseRDNo.Text))
            Assert.Contains("موجودي كالا براي اين تحويل كافي نيست", String.Join(" ", SavedNew(G, "", "1002", CStr(S2 + 4))))
        End Sub)
        Assert.Equal({S1 + 3, S2 + 3}, {Stock("1001"), Stock("1002")})
    End Sub

    ' On a receipt type that shows the second unit, 24 typed as the quantity of a good of 12 to its second unit saves the second quantity 2.
    <Fact>
    Public Sub QuantityTypedGivesTheSecondQuantityByTheUnitsRatio()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' SQL: 014's types screen and معرفي كالا enter the same flag and ratio
        SQLLib.ExecuteX("Update GoodRDType Set SecondUnitFlag = 1 Where RDType = 1 And RecDlvType = 101 Update Good Set SecondUnit = N'جعبه', UnitsRatio = 12 Where GoodCode = N'1002'")
        Try
            Dim No = Entered("رسيد انبار", "", "1002", "24")
            Assert.Equal(2.0, CDbl(TestDb.Scalar("Select SecondAmount From GoodRecDlv Where RDType = 1 And FinancYear = N'1405' And InvCode = 1 And RDNo = " & No)))
        Finally
            SQLLib.ExecuteX("Update GoodRDType Set SecondUnitFlag = 0 Where RDType = 1 And RecDlvType = 101 Update Good Set SecondUnit = Null, UnitsRatio = 1 Where GoodCode = N'1002'")
        End Try
    End Sub

    <Fact>
    Public Sub EditedReceiptRewritesItsLinesAndStockUnlessAnInvoiceWasIssuedOnIt()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From FactItem1 Where TypeNo = 1 And FinancYear = N'1405' And FactNo = 9201")
        Dim No = Entered("رسيد انبار", "", "1001", "4")
        Screen("رسيد انبار", Sub(G)
            Dim S = Stock("1001")
            Loaded(G, No)
            Assert.Empty(Shown(Sub() G.TlbModify.PerformClick()))
            Typed(G, 1, 13, "7")
            Assert.Empty(Shown(Sub() G.cmdSave.PerformClick()))
            Assert.Equal("1001x7", Lines(1, CStr(No)))
            Assert.Equal(S + 3, Stock("1001"))
            ' SQL: no screen issues an invoice on a plain receipt's line (FactItem1.RD_UID)
            SQLLib.ExecuteX("Insert Into FactItem1 (TypeNo, FinancYear, FactNo, FactRowId, GoodCode, Amount, RD_UID) Select 1, N'1405', 9201, 1, GoodCode, Amount, RD_UID From GoodRecDlv Where RDType = 1 And FinancYear = N'1405' And RDNo = " & No)
            Loaded(G, No)
            Assert.Contains("براساس اين رسيد فاكتور به شماره: 9201 صادرشده است بنابراين قابل اصلاح نيست", Shown(Sub() G.TlbModify.PerformClick()))
        End Sub)
    End Sub

    <Fact>
    Public Sub DeletedReceiptLeavesNoRowsAndGivesItsStockBackUnlessADeliveryIsBasedOnItOrItsPeriodIsClosed()
        Ui.Run(AddressOf TestDb.LoggedIn)
        Dim No = Entered("رسيد انبار", "1405/01/11", "1002", "6")
        Seeded(2, 9202, "1002", 1, No) ' SQL: the plain delivery type takes no base line on its screen
        Screen("رسيد انبار", Sub(G)
            Dim S = Stock("1002")
            Loaded(G, No)
            Assert.Contains("تحويل با شماره 9202 در انبار: انبار مركزي بر اساس اين رسيد ثبت شده است", Shown(Sub() G.TlbDel.PerformClick()))
            SQLLib.ExecuteX("I_spDeleteRecDlv N'1405', 2, 1, 9202")
            InvAccCostingTests.FromRibbon(Of frmInvClosing)("بستن عمليات انبار", Sub(C)
                                                                                 C.ToDate.Text = "1405/01/11"
                                                                                 InvAccCostingTests.SayingYes(Sub() C.cmdAction(1).PerformClick())
                                                                             End Sub)
            Try
                Loaded(G, No)
                Shown(Sub() G.TlbDel.PerformClick())
                Assert.Equal("1002x6", Lines(1, CStr(No)))
            Finally
                SQLLib.ExecuteX("Delete From INA_LastState Where InvCode = 1 Delete From C_InList Delete From C_QueueCreateDate")
            End Try
            Loaded(G, No)
            Shown(Sub() G.TlbDel.PerformClick())
            Assert.Equal("", Lines(1, CStr(No)))
            Assert.Equal(0, CInt(TestDb.Scalar("Select Count(*) From GoodRecDlvH Where RDType = 1 And FinancYear = N'1405' And RDNo = " & No)))
            Assert.Equal(S + 1 - 6, Stock("1002"))
        End Sub)
    End Sub
End Class
