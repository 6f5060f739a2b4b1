Imports JMPUB
Imports InvAcc
Imports Xunit

' 013_InvAcc goods' pictures and receipts priced as they are saved, as frmMain's ribbon opens them.
Public Class InvAccJobs4Tests
    ' Answers the open-file dialog that Act shows with File, as a user types its name and clicks Open.
    Private Shared Function Opening(ByVal Act As Action, ByVal Dlg As FileDialog, ByVal File As String) As List(Of String)
        Return Dialogs.Answering(Of Form)(Act, Sub(D)
                                                   CType(SalaryJobsTests.Own(Dlg, "fileNameComboBox"), Control).Text = File
                                                   CType(SalaryJobsTests.Own(Dlg, "openSaveButton"), Button).PerformClick()
                                               End Sub)
    End Function

    ' Shows the goods of the category continuously and picks the good Code in their list.
    Private Shared Sub Picked(ByVal G As frmGood, ByVal Code As String)
        If Not G.chkBound.Checked Then Members.Invoke(G.chkBound, "OnClick", EventArgs.Empty)
        G.VGood.FocusedRowHandle = G.VGood.LocateByValue("GoodCode", Code)
        Assert.Equal(Code, G.GoodCode.Text)
    End Sub

    ' A good's picture: loaded from a file for the good picked in the goods list, kept, and shown again when the screen is opened anew
    ' and the good picked; a good without a picture (and with the empty prices and flags of a good not saved by this screen) shows none.
    <Fact>
    Public Sub GoodPictureLoadedFromAFileIsShownAgainWhenTheGoodIsPicked()
        Dim Pic = IO.Path.Combine(IO.Path.GetTempPath(), "InvAccJobs4-good.JPG")
        Using B As New Bitmap(60, 30)
            B.Save(Pic, Imaging.ImageFormat.Jpeg)
        End Using
        Ui.Run(AddressOf TestDb.LoggedIn)
        For Each T In {"GoodPicture", "GoodCompInfo", "Good"}
            SQLLib.ExecuteX("Delete From " & T & " Where GoodCode = N'9411'")
        Next
        MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
            Dim G = CType(F, frmGood)
            Dialogs.Answering(Sub() G.Command1.PerformClick())
            G.GoodCode.Text = "9411"
            Dialogs.Answering(Sub() Members.Invoke(G.GoodCode, "OnKeyDown", New KeyEventArgs(Keys.Enter)))
            G.GoodName.Text = "شير 1"
            G._dcmCountunit_1.Text = "عدد"
            Assert.Contains("عمليات ثبت به درستي انجام شد", Dialogs.Answering(Sub() G.cmdSave.PerformClick()))
            Picked(G, "9411")
            G.SSTab1.SelectedTab = G.TabFee
            Assert.Null(G.GoodImage.Image)
            Assert.Empty(Opening(Sub() G.CmdAddPic.PerformClick(), G.CommonDialog1Open, Pic))
            Assert.Equal("60x30", G.GoodImage.Image.Width & "x" & G.GoodImage.Image.Height)
        End Sub)
        MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
            Dim G = CType(F, frmGood)
            Picked(G, "1001")
            Assert.Null(G.GoodImage.Image)
            Assert.Equal(CheckState.Unchecked, G.chkMaliat.CheckState)
            Picked(G, "9411")
            Assert.Equal("60x30", G.GoodImage.Image.Width & "x" & G.GoodImage.Image.Height)
        End Sub)
        Assert.Equal(1, CInt(TestDb.Scalar("Select Count(*) From GoodPicture Where GoodCode = N'9411'")))
    End Sub

    ' A new voucher of warehouse 1 of the type TypeNo, picked in the type list as a user does, with lines (good, quantity), saved; returns the
    ' messages and the lines of the error list (Errdlg, activated as the window manager would) with its details, which is then closed.
    Private Shared Function SavedOfType(ByVal G As frmGoodInOut, ByVal TypeNo As Integer, ByVal ParamArray Lines As String()) As List(Of String)
        Dialogs.Answering(Sub() G.cmdNew.PerformClick())
        Dim Errs As New List(Of String)
        Return Dialogs.Answering(Of Errdlg)(Sub()
                                     G.dcmTypeNo.SelectedIndex = Enumerable.Range(0, G.dcmTypeNo.Items.Count).Single(Function(I) CInt(CType(G.dcmTypeNo.Items(I), DataRowView)("RecDlvType")) = TypeNo)
                                     Members.Invoke(G.dcmTypeNo, "OnSelectionChangeCommitted", EventArgs.Empty)
                                     Assert.Equal(CStr(TypeNo), G.txtTypeNo.Text)
                                     For I = 0 To Lines.Length - 1 Step 2
                                         For Each C In {5, 13}
                                             G.vsfGoodList.Select(I \ 2 + 1, C)
                                             If G.vsfGoodList.Editor Is Nothing Then Assert.True(G.vsfGoodList.StartEditing(I \ 2 + 1, C))
                                             G.vsfGoodList.EditText = Lines(I + If(C = 5, 0, 1))
                                             Assert.True(G.vsfGoodList.FinishEditing())
                                         Next
                                     Next
                                     G.cmdSave.PerformClick()
                                 End Sub, Sub(D)
                                              Members.Invoke(D, "OnActivated", EventArgs.Empty)
                                              Do While D.Details.Enabled
                                                  D.Details.PerformClick()
                                              Loop
                                              Errs.AddRange(D.lstErrors.Items.Cast(Of Object).Select(Function(O) CStr(O)))
                                              D.Close()
                                          End Sub).Concat(Errs).ToList()
    End Function

    Private Shared Function Priced(ByVal RDType As Integer, ByVal RDNo As String) As String
        Return String.Join(" ", SQLLib.SelectX("Select GoodCode, Amount, Fee, Price, MatPrice, WagePrice, OverPrice From GoodRecDlv Where RDType = " & RDType & " And FinancYear = N'1405' And InvCode = 1 And RDNo = " & Val(RDNo) & " Order By ItemRow").
                           Rows.Cast(Of DataRow).Select(Function(R) String.Join("/", R.ItemArray.Select(Function(V) If(IsDBNull(V), "-", CStr(V))))))
    End Function

    ' Types that estimate their fees as they are saved (I_spFillGRDFee): a receipt (priced by its voucher) takes the good's average fee,
    ' a delivery the good's standard rate in force with its material, wage and overhead shares; a good with neither stays unpriced.
    <Fact>
    Public Sub ReceiptAndDeliveryOfEstimatingTypesArePricedAtTheAverageFeeAndTheStandardRate()
        Ui.Run(AddressOf TestDb.LoggedIn)
        ' SQL: no screen writes a type's momEstimationFlag (014's type screen leaves it) or a good's average fee (its box on معرفي كالا is disabled)
        SQLLib.ExecuteX("Delete From GoodRDType Where RecDlvType In (197, 297)")
        SQLLib.ExecuteX("Insert Into GoodRDType (RDType, RecDlvType, RecDlvTypeDsc, RDClassCode, momEstimationFlag) Values (1, 197, N'رسيد برآوردي', 1, 1)")
        SQLLib.ExecuteX("Insert Into GoodRDType (RDType, RecDlvType, RecDlvTypeDsc, RDClassCode, momEstimationFlag) Values (2, 297, N'حواله برآوردي', 2, 1)")
        SQLLib.ExecuteX("Update Good Set AvgFee = 2500 Where GoodCode = N'1002'")
        SQLLib.ExecuteX("Update Good Set AvgFee = Null Where GoodCode = N'1001'")
        SQLLib.ExecuteX("Delete From INA_StandardFee Where FinancYear = N'1405' And GoodCode In (N'1001', N'1002')")
        SQLLib.ExecuteX("Insert Into INA_StandardFee (FinancYear, GoodCode, MatShare, WageShare, OverShare, StdMatShare, StdWageShare, StdOverShare) Values (N'1405', N'1001', 100, 30, 20, 100, 30, 20)")
        MainTests.FromRibbon("حسابداري انبار", "رسيد انبار", Sub(F)
            Dim G = CType(F, frmGoodInOut)
            Assert.Empty(SavedOfType(G, 197, "1002", "4", "1001", "2"))
            Assert.Equal("1002/4/2500/10000/-/-/- 1001/2/-/-/-/-/-", Priced(1, G.mseRDNo.Text))
        End Sub)
        MainTests.FromRibbon("حسابداري انبار", "حواله انبار", Sub(F)
            Dim G = CType(F, frmGoodInOut)
            Assert.Empty(SavedOfType(G, 297, "1001", "2", "1002", "1"))
            Assert.Equal("1001/2/150/300/200/60/40 1002/1/-/-/-/-/-", Priced(2, G.mseRDNo.Text))
        End Sub)
    End Sub

    ' A receipt of a type that issues its voucher as it is saved (momentFlag, GRD_CreateAutoDoc): priced at the average fee, it gets
    ' the warehouse voucher, stock 4 x 2500 debited against the category's counter account, and the screen shows its number; a good
    ' without a fee is refused with the pricing run's message and the receipt is not kept.
    <Fact>
    Public Sub ReceiptOfAMomentTypeGetsItsVoucherAsItIsSaved()
        Ui.Run(AddressOf TestDb.LoggedIn)
        SQLLib.ExecuteX("Delete From GoodRDType Where RecDlvType = 198")
        ' SQL: no screen writes a type's momEstimationFlag and momentFlag, or a good's average fee (its box on معرفي كالا is disabled)
        SQLLib.ExecuteX("Insert Into GoodRDType (RDType, RecDlvType, RecDlvTypeDsc, RDClassCode, momEstimationFlag, momentFlag) Values (1, 198, N'رسيد با سند آني', 1, 1, 1)")
        InvAccCostingTests.Accounted(1, "11101", "11301")
        SQLLib.ExecuteX("Update Good Set AvgFee = 2500 Where GoodCode = N'1002'")
        SQLLib.ExecuteX("Update Good Set AvgFee = Null Where GoodCode = N'1001'")
        MainTests.FromRibbon("حسابداري انبار", "رسيد انبار", Sub(F)
            Dim G = CType(F, frmGoodInOut)
            Assert.Equal("", String.Join("|", SavedOfType(G, 198, "1002", "4")))
            Dim Doc = SQLLib.SelectX("Select idEstDoc, AutoDocNo From GoodRecDlvH Where RDType = 1 And FinancYear = N'1405' And InvCode = 1 And RDNo = " & Val(G.mseRDNo.Text)).Rows(0)
            Assert.Equal(CStr(Doc("AutoDocNo")), G.tempDocNo.Text)
            Assert.Equal("11101:10000/0 11301:0/10000", String.Join(" ", SQLLib.SelectX("Select AstAccCode, DebtPrice, CredPrice From A_AccDocItems Where idAutoDoc = " & CInt(Doc("idEstDoc")) & " Order By idRow").
                         Rows.Cast(Of DataRow).Select(Function(R) R(0) & ":" & CDec(R(1)) & "/" & CDec(R(2)))))
            Assert.Contains(SavedOfType(G, 198, "1001", "2"), Function(M) M.Contains("رسيد/تحويل قيمت گذاري نشده است"))
            Assert.Equal(1, CInt(TestDb.Scalar("Select Count(*) From GoodRecDlvH Where RDType = 1 And TypeNo = 198")))
        End Sub)
    End Sub
End Class
