Imports JMPUB
Imports InvAcc
Imports Xunit

' 007_RP, the rest of its ribbon tab "دريافت و پرداخت": references of cheques, account views, draft vouchers, the clearing disk, branch commission.
Public Class RPJobs2Tests
    Private Shared Sub FromRibbon(ByVal Button As String, ByVal Check As Action(Of Form))
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   For Each Old As Form In Application.OpenForms.Cast(Of Form).Where(Function(X) X.Name = "frmMain").ToList()
                       Old.Dispose()
                   Next
                   Dim M As New frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = "دريافت و پرداخت").Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = Button)
                       Dim Before = Application.OpenForms.Cast(Of Form).ToList()
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       Dim F = If(M.MdiChildren.SingleOrDefault(), Application.OpenForms.Cast(Of Form).Except(Before).Single())
                       Try
                           Check(F)
                       Finally
                           F.Close()
                       End Try
                   Finally
                       M.Close()
                   End Try
               End Sub)
    End Sub

    ' A cheque (device 2, as the screen reads it) of a customer for invoice 9701 of branch 1001, and a later cash receipt on that invoice:
    ' the references list the cheque under its invoice with the receipt as its equivalent and the rest as its remain; another branch lists nothing.
    <Fact>
    Public Sub ReferencesListAChequeWithItsInvoiceItsEquivalentReceiptAndItsRemain()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From RecPayItem Where BaseNo = 9701 Delete From RecPay Where ReceiveNo = 9701 Delete From Fact Where FactNo = 9701 Delete From A_DetailAccIdent Where DetailAccCode = 9701 " &
                        "Insert Into A_DetailAccIdent (DetailAccCode, DetailAccDesc, DetailClass) Values (9701, N'مشتري چك برگشتي', 3) " &
                        "Insert Into Fact (TypeNo, FinancYear, FactNo, DetailCode1, InvCode, FactPrice) Values (12, N'1405', 9701, 9701, 1, 900000) " &
                        "Insert Into RecPay (FinancYear, DevID, ReceiveNo, RPCode, ReceiveDate, StrReceiveDate, Price, CheqNo, strCheqDate, Branch, lastStatus) Values (N'1405', 2, 9701, 1, 20110, N'1405/01/21', 900000, 970101, N'1405/02/01', 1001, 1) " &
                        "Insert Into RecPayItem (idRP, FinancYear, ReceiveNo, DevID, RPCode, RPID, RowPrice, DetailCode1, BaseTypeNo, BaseYear, BaseNo) Select idRP, FinancYear, ReceiveNo, DevID, 1, 1, 900000, 9701, 12, N'1405', 9701 From RecPay Where DevID = 2 And ReceiveNo = 9701 " &
                        "Insert Into RecPay (FinancYear, DevID, ReceiveNo, RPCode, ReceiveDate, StrReceiveDate, Price, Branch) Values (N'1405', 3, 9701, 1, 20140, N'1405/02/20', 400000, 1001) " &
                        "Insert Into RecPayItem (idRP, FinancYear, ReceiveNo, DevID, RPCode, RPID, RowPrice, DetailCode1, BaseTypeNo, BaseYear, BaseNo) Select idRP, FinancYear, ReceiveNo, DevID, 1, 1, 400000, 9701, 12, N'1405', 9701 From RecPay Where DevID = 3 And ReceiveNo = 9701")
        FromRibbon("تعیین ارجاء با وسیله (جک واخواستی یا دایره حقوقی)", Sub(G)
            Dim F = CType(G, RP.frmDevRef)
            F.mskFromDate.Text = "1405/01/01"
            F.MskTodate.Text = "1405/12/29"
            Dim Branches = CType(Members.Field(F, "_ChkComboInv"), DevExpress.XtraEditors.CheckedComboBoxEdit)
            Branches.SetEditValue("1001")
            Assert.Empty(Dialogs.Answering(Sub() F.CmdRet.PerformClick()))
            Dim Rows = CType(F.Grid.DataSource, DataTable).Select("CheqNo = 970101")
            Assert.Equal("900000 1405/02/01 9701 400000 9701 500000 مشتري چك برگشتي-1405-9701", String.Join(" ", Rows.Select(Function(R) CDec(R("Price")) & " " & R("StrCheqDate") & " " & R("CheqNoR") & " " & CDec(R("VosolPrice")) & " " & R("BaseNo") & " " & CDec(R("RemPrice")) & " " & R("FactComp"))))
            F.Grid.DataSource = Nothing
            Branches.SetEditValue("9999")
            Assert.Equal({"اطلاعات موجود نیست !!"}, Dialogs.Answering(Sub() F.CmdRet.PerformClick()))
        End Sub)
    End Sub
End Class
