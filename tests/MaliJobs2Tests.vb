Imports JMPUB
Imports Xunit

' 012_Mali's further jobs from the "مالي" tab: the shareholders, the voucher transfer, the goods search by feature, the balance tree's books.
Public Class MaliJobs2Tests
    Public Sub New()
        Ui.Run(AddressOf TestDb.LoggedIn)
    End Sub

    Private Shared Sub Leave(ByVal C As Control)
        Members.Invoke(C, "OnLeave", EventArgs.Empty)
    End Sub

    ' A shareholder: a missing name is refused; the natural person 3961 is saved (its detail account and its shareholder row), shown again by its code,
    ' its phone edited, and its shareholder row deleted (the detail account stays).
    <Fact>
    Public Sub ShareholderIsSavedEditedAndDeleted()
        Dim Row = Function() As String
                      Dim R As String = Nothing
                      Ui.Run(Sub() R = String.Join(" ", SQLLib.SelectX("Select C.CompanyCode, A.DetailAccDesc, A.DetailClass, C.PType, C.Tel, C.IdNo, C.FatherName, C.BDate From CompanyPersonIdent C Join A_DetailAccIdent A On A.DetailAccCode = C.CompanyCode Where C.CompanyCode = 3961").Rows.Cast(Of DataRow).
                                                      SelectMany(Function(X) X.ItemArray.Select(Function(V) CStr(V)))))
                      Return R
                  End Function
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From CompanyPersonIdent Where CompanyCode = 3961 Delete From A_DetailAccIdent Where DetailAccCode = 3961"))
        Try
            MaliJobsTests.FromRibbon("سهامداران", Sub(F)
                Dim S = CType(F, Mali.frmCompanyPersonIdent)
                S.CompanyCode.Text = "3961" : Leave(S.CompanyCode)
                S.detailClass.SelectedValue = 3
                S.Tel.Text = "02188776655"
                Assert.Equal({"نام تفصيل را وارد كنيد"}, MaliJobsTests.Yes(Sub() S.cmdSave.PerformClick()))
                S.DetailAccDesc.Text = "رضا احمدي" : S.txtIdNo.Text = "1234" : S.txtFatherName.Text = "علي" : S.BDate.Text = "1360/05/10"
                Assert.Empty(MaliJobsTests.Yes(Sub() S.cmdSave.PerformClick()))
                Assert.Equal("3961 رضا احمدي 3 0 02188776655 1234 علي " & DateConvert.DtoN("1360/05/10"), Row())
                S.CompanyCode.Text = "3961" : Leave(S.CompanyCode)
                Assert.Equal({"رضا احمدي", "02188776655", "1234", "علي", "1360/05/10"}, {S.DetailAccDesc.Text, S.Tel.Text, S.txtIdNo.Text, S.txtFatherName.Text, S.BDate.Text})
                S.Tel.Text = "02144332211"
                Assert.Empty(MaliJobsTests.Yes(Sub() S.cmdSave.PerformClick()))
                Assert.Equal("3961 رضا احمدي 3 0 02144332211 1234 علي " & DateConvert.DtoN("1360/05/10"), Row())
                S.CompanyCode.Text = "3961" : Leave(S.CompanyCode)
                MaliJobsTests.Yes(Sub() S.cmdDel.PerformClick())
            End Sub)
            Assert.Equal("", Row())
            Ui.Run(Sub() Assert.Equal(1, CInt(TestDb.Scalar("Select Count(*) From A_DetailAccIdent Where DetailAccCode = 3961"))))
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Delete From CompanyPersonIdent Where CompanyCode = 3961 Delete From A_DetailAccIdent Where DetailAccCode = 3961"))
        End Try
    End Sub

    ' Two balanced vouchers of 1405/03/10-11 of our own numbers: sales on credit to detail 1001, then cash received.
    ' SQL: the transfer needs numbers apart from the destination's (1, 2); 012's voucher screen turns a typed number above the year's next into the next.
    Private Shared Sub Vouchers(ByVal Keep As Boolean)
        Ui.Run(Sub() SQLLib.ExecuteX("Exec A_spDeleteDoc N'1405', 9971 Exec A_spDeleteDoc N'1405', 9972 " & If(Not Keep, "",
                   "Insert Into A_AccDocuments (FinancYear, TempDocNo, AlDocNo, DocDesc, DocDate, strDocDate, SystemCode, UserCode) Values (N'1405', 9971, 9971, N'فروش نسيه', " & DateConvert.DtoN("1405/03/10") & ", N'1405/03/10', 20, 1) " &
                   "Insert Into A_AccDocuments (FinancYear, TempDocNo, AlDocNo, DocDesc, DocDate, strDocDate, SystemCode, UserCode) Values (N'1405', 9972, 9972, N'وصول', " & DateConvert.DtoN("1405/03/11") & ", N'1405/03/11', 20, 1) " &
                   "Insert Into A_AccDocItems (FinancYear, TempDocNo, AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice) Values (N'1405', 9971, 11301, 1001, N'فروش', 8000000, 0) " &
                   "Insert Into A_AccDocItems (FinancYear, TempDocNo, AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice) Values (N'1405', 9971, 61101, 1001, N'فروش', 0, 8000000) " &
                   "Insert Into A_AccDocItems (FinancYear, TempDocNo, AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice) Values (N'1405', 9972, 11101, 1001, N'وصول', 3000000, 0) " &
                   "Insert Into A_AccDocItems (FinancYear, TempDocNo, AstAccCode, DetailAccCode, ArticleDesc, DebtPrice, CredPrice) Values (N'1405', 9972, 11301, 1001, N'وصول', 0, 3000000)")))
    End Sub

    ' The detail balance of a subsidiary account (frmDetOverView), reached from the detail-class balance: class 1, its detail 1001, the subsidiary
    ' accounts of 1001, Enter in that list; 11301 typed lists its detail 1001, and its ledger lists the two vouchers.
    <Fact>
    Public Sub SubsidiaryDetailBalanceFromTheClassBalance()
        Vouchers(True)
        Try
            MaliJobsTests.FromRibbon("تراز طبقه تفصيل", Sub(F)
                Dim O = CType(F, Mali.frmDetClasOverView)
                O.SDocDate.Text = "1405/03/10" : O.EDocDate.Text = "1405/03/11"
                Assert.Empty(MaliJobsTests.Yes(Sub() Members.Invoke(O.EDocDate, "OnKeyDown", New KeyEventArgs(Keys.Return))))
                Dim Seen As New List(Of String)
                Dim Texts = Dialogs.Answering(Of Form)(Sub() O.Book.PerformClick(),
                    Sub(D)
                        If TypeOf D Is Mali.frmDetTarazView Then
                            D.BeginInvoke(Sub()
                                              CType(D, Mali.frmDetTarazView).ObservIntDetail.PerformClick()
                                              D.Close()
                                          End Sub)
                        ElseIf TypeOf D Is Mali.frmAstTarazView Then
                            D.BeginInvoke(Sub()
                                              Try ' (an error here is seen in the list, not left to hang the dialog)
                                                  Members.Invoke(CType(D, Mali.frmAstTarazView).dgBallance, "OnKeyDown", New KeyEventArgs(Keys.Return))
                                                  Dim V = Application.OpenForms.OfType(Of Mali.frmDetOverView).Single
                                                  V.SDocDate.Text = "1405/03/10" : V.EDocDate.Text = "1405/03/11" : V.AstAccCode.Text = "11301"
                                                  Members.Invoke(V.AstAccCode, "OnKeyDown", New KeyEventArgs(Keys.Return))
                                                  Seen.AddRange(Enumerable.Range(1, V.dgBallance.Rows - 1).Select(Function(R) V.dgBallance.TextMatrix(R, 0) & " " & V.dgBallance.TextMatrix(R, 1) & " " & V.dgBallance.TextMatrix(R, 2) & " " & V.dgBallance.TextMatrix(R, 3)))
                                                  Seen.Add(V.SumRemain.Text & V.RS.Text)
                                                  V.ObservIntDetail.PerformClick()
                                                  V.Close()
                                              Catch Ex As Exception
                                                  Seen.Add(Ex.Message)
                                              End Try
                                              D.Close()
                                          End Sub)
                        ElseIf TypeOf D Is Mali.frmObsrvIntDetail Then
                            Dim G = CType(D, Mali.frmObsrvIntDetail).DetailGrid
                            Seen.AddRange(Enumerable.Range(G.FixedRows, G.Rows - G.FixedRows).Select(Function(R) G.TextMatrix(R, 0) & " " & G.TextMatrix(R, 3) & " " & G.TextMatrix(R, 4)))
                            D.Close()
                        End If
                    End Sub)
                Assert.Empty(Texts)
                Assert.Equal({"1001 انبار مركزي 8000000 3000000", "5,000,000بد", "9971 8000000 0", "9972 0 3000000"}, Seen.ToArray())
            End Sub)
        Finally
            Vouchers(False)
        End Try
    End Sub

    ' Ticks the transfer list's rows of our two vouchers (9971, 9972) as a user does, with Space on their check cell.
    Private Shared Sub Tick(ByVal T As Mali.frmTransfereAcc)
        For Each R In Enumerable.Range(1, T.fglist.Rows - 1).Where(Function(I) T.fglist.TextMatrix(I, 9) = "9971" OrElse T.fglist.TextMatrix(I, 9) = "9972")
            T.fglist.Select(R, 1)
            Members.Invoke(T.fglist, "OnKeyDown", New KeyEventArgs(Keys.Space))
        Next
    End Sub

    ' The transfer list's result texts of our two vouchers.
    Private Shared Function Results(ByVal T As Mali.frmTransfereAcc) As String()
        Return Enumerable.Range(1, T.fglist.Rows - 1).Where(Function(I) T.fglist.TextMatrix(I, 9) = "9971" OrElse T.fglist.TextMatrix(I, 9) = "9972").Select(Function(I) T.fglist.TextMatrix(I, 7)).ToArray()
    End Function

    ' The voucher transfer: our two vouchers are sent with their lines to a second company database on this server (mistrans), after its last number,
    ' then under their own numbers; sent again under their numbers they are refused (the destination has them).
    <Fact>
    Public Sub VouchersAreSentToAnotherDatabase()
        Vouchers(True)
        Dim Sent = Function() As String
                       Dim R As String = Nothing
                       Ui.Run(Sub() R = String.Join(" ", SQLLib.SelectX("Select D.TempDocNo, D.DocDesc, Count(*) As N, Sum(I.DebtPrice) As S From [mistrans].dbo.A_AccDocuments D Join [mistrans].dbo.A_AccDocItems I On I.FinancYear = D.FinancYear And I.TempDocNo = D.TempDocNo " &
                                                                        "Where D.FinancYear = N'1405' Group By D.TempDocNo, D.DocDesc Order By D.TempDocNo").Rows.Cast(Of DataRow).Select(Function(X) X(0) & ":" & X(1) & ":" & X(2) & ":" & Val(CStr(X(3))))))
                       Return R
                   End Function
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From [mistrans].dbo.A_AccDocItems Delete From [mistrans].dbo.A_AccDocuments"))
        Try
            MaliJobsTests.FromRibbon("انتقال اسناد حسابداري", Sub(F)
                Dim T = CType(F, Mali.frmTransfereAcc)
                T.comServers.Text = "127.0.0.1," & Environment.GetEnvironmentVariable("SQLSTANDIN_PORT") : T.txtLogin.Text = "admin" : T.txtPassword.Text = "admin"
                Assert.Empty(MaliJobsTests.Yes(Sub() T.cmdConnect.PerformClick()))
                Assert.Contains("mistrans", T.comDestination.Items.Cast(Of Object).Select(Function(O) CStr(O)))
                T.optSend.Checked = True : T.comDestination.Text = "mistrans"
                Assert.Empty(MaliJobsTests.Yes(Sub() T.cmdRet.PerformClick()))
                ' As it opens: after the destination's last number (a fresh database: 1 and 2), each row saying so.
                Tick(T)
                Assert.True(T.cmdTransfere.Enabled)
                Assert.Empty(MaliJobsTests.Yes(Sub() T.cmdTransfere.PerformClick()))
                Assert.Equal({"با شماره 1 منتقل شد", "با شماره 2 منتقل شد"}, Results(T))
                Assert.Equal("1:فروش نسيه:2:8000000 2:وصول:2:3000000", Sent())
                ' Keeping their numbers.
                T.optMyNo.Checked = True
                Tick(T)
                Assert.Empty(MaliJobsTests.Yes(Sub() T.cmdTransfere.PerformClick()))
                Assert.Equal({"", ""}, Results(T))
                Assert.Equal("1:فروش نسيه:2:8000000 2:وصول:2:3000000 9971:فروش نسيه:2:8000000 9972:وصول:2:3000000", Sent())
                ' Again: the destination has those numbers.
                Tick(T)
                Assert.Empty(MaliJobsTests.Yes(Sub() T.cmdTransfere.PerformClick()))
                Assert.Equal({"سند با اين شماره در مقصد وجود دارد", "سند با اين شماره در مقصد وجود دارد"}, Results(T))
                Assert.Equal("1:فروش نسيه:2:8000000 2:وصول:2:3000000 9971:فروش نسيه:2:8000000 9972:وصول:2:3000000", Sent())
            End Sub)
        Finally
            Vouchers(False)
        End Try
    End Sub

    ' The sync of vouchers (FrmSyncDocs): the vouchers of 1405/03/10-11 are copied with their lines to the other database (mistrans) typed as the destination.
    <Fact>
    Public Sub VouchersAreSyncedToAnotherDatabase()
        Vouchers(True)
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From [mistrans].dbo.A_AccDocItems Delete From [mistrans].dbo.A_AccDocuments"))
        Try
            MaliJobsTests.FromRibbon("انتقال اسناد مالی و کلیه اطلاعات مرتبط", Sub(F)
                Dim S = CType(F, Mali.frmSyncDocs)
                Dim ThisServer = "127.0.0.1," & Environment.GetEnvironmentVariable("SQLSTANDIN_PORT")
                Assert.True(S.txtDdb.Enabled AndAlso S.txtDatabaseNameD.Enabled) ' (the destination is typed by a developer user such as admin; others take it from the settings)
                S.txtDatabaseNameS.Text = ThisServer : S.txtDatabaseNameD.Text = ThisServer : S.txtDdb.Text = "mistrans"
                S.TxtUserS.Text = "admin" : S.TxtPassS.Text = "admin" : S.TxtUserD.Text = "admin" : S.TxtPassD.Text = "admin"
                S.MskDateFrom.Text = "1405/03/10" : S.MskDateTo.Text = "1405/03/11"
                Dim Texts = MaliJobsTests.Yes(Sub()
                                                  S.CmdSync.PerformClick()
                                                  Dim Until = Now.AddSeconds(60)
                                                  While Not S.CmdSync.Enabled AndAlso Now < Until
                                                      Application.DoEvents() : Threading.Thread.Sleep(50)
                                                  End While
                                              End Sub)
                Assert.Empty(Texts)
                Assert.True(S.CmdSync.Enabled)
            End Sub)
            Dim R As String = Nothing
            Ui.Run(Sub() R = String.Join(" ", SQLLib.SelectX("Select D.TempDocNo, Count(*) As N From [mistrans].dbo.A_AccDocuments D Join [mistrans].dbo.A_AccDocItems I On I.FinancYear = D.FinancYear And I.TempDocNo = D.TempDocNo " &
                                                             "Where D.FinancYear = N'1405' And D.TempDocNo In (9971, 9972) Group By D.TempDocNo Order By D.TempDocNo").Rows.Cast(Of DataRow).Select(Function(X) X(0) & ":" & X(1))))
            Assert.Equal("9971:2 9972:2", R)
        Finally
            Vouchers(False)
        End Try
    End Sub

    ' Types a criteria cell of the feature search as a user does: starts its editor, writes, ends the edit.
    Private Shared Sub Typed(ByVal G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal Row As Integer, ByVal Col As Integer, ByVal Value As String)
        G.Select(Row, Col)
        If G.Editor Is Nothing Then Assert.True(G.StartEditing(Row, Col))
        G.EditText = Value
        G.FinishEditing()
    End Sub

    ' Goods searched by feature: the category 9981 shows its two features; red lists 998101 and 998103, red and large 998101 alone, and OK hands it back.
    <Fact>
    Public Sub GoodsSearchedByFeature()
        Dim Features As Integer
        Ui.Run(Sub() Features = CInt(TestDb.Scalar("Select Count(*) From GoodCatFeature")))
        ' SQL: the feature names (GoodCatFeature) and category 9981 with the first two: no screen writes the names, and "معرفي طبقه" keeps its feature
        ' columns hidden (nothing shows them) and saves no hidden column. Its three goods and their features are entered on "معرفي كالا".
        Ui.Run(Sub() SQLLib.ExecuteX("Insert Into GoodCatFeature (SpecDesc1, SpecDesc2) Select N'رنگ', N'اندازه' Where Not Exists (Select 1 From GoodCatFeature) " &
                   "Delete From GoodCompInfo Where GoodCode Like N'99810_' Delete From Good Where GoodCode Like N'99810_' Delete From GoodCategory Where CatCode = 9981 " &
                   "Insert Into GoodCategory (CatCode, CatName, SpecDesc1, SpecDesc2) Values (9981, N'پوشاك', 1, 1)"))
        For Each Gd In {({"998101", "پيراهن قرمز بزرگ", "قرمز", "بزرگ"}), ({"998102", "پيراهن آبي بزرگ", "آبي", "بزرگ"}), ({"998103", "پيراهن قرمز كوچك", "قرمز", "كوچك"})}
            MainTests.FromRibbon("حسابداري انبار", "معرفي كالا", Sub(F)
                Dim G = CType(F, InvAcc.frmGood)
                G.cmbCatCode.SelectedValue = 9981
                Members.Invoke(G.cmbCatCode, "OnLeave", EventArgs.Empty)
                Assert.Empty(Dialogs.Answering(Sub() G.Command1.PerformClick()))
                G.GoodCode.Text = Gd(0)
                Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(G.GoodCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
                G._dcmCountunit_1.Text = "عدد"
                G._dcmSpec_1.Text = Gd(2) : G._dcmSpec_2.Text = Gd(3)
                G.GoodName.Text = Gd(1)
                Assert.Contains("عمليات ثبت به درستي انجام شد", Dialogs.Answering(Sub() G.cmdSave.PerformClick()))
            End Sub)
        Next
        Try
            MaliJobsTests.FromRibbon("فرم جستجوي كالا بر حسب ويژگي", Sub(F)
                Dim S = CType(F, Mali.frmDetSpecSearch)
                S.cboGoodCat.SelectedValue = 9981
                Assert.Equal({False, False, True}, {S.fgCriteria.ColHidden(1), S.fgCriteria.ColHidden(2), S.fgCriteria.ColHidden(3)})
                Typed(S.fgCriteria, 1, 1, "قرمز")
                S.cmdSrch.PerformClick()
                Assert.Equal({"998101 پيراهن قرمز بزرگ قرمز بزرگ", "998103 پيراهن قرمز كوچك قرمز كوچك"}, Enumerable.Range(1, S.fgList.Rows - 1).Select(Function(R) S.fgList.TextMatrix(R, 1) & " " & S.fgList.TextMatrix(R, 2) & " " & S.fgList.TextMatrix(R, 4) & " " & S.fgList.TextMatrix(R, 5)).ToArray())
                Typed(S.fgCriteria, 1, 2, "بزرگ")
                S.cmdSrch.PerformClick()
                Assert.Equal({"998101"}, Enumerable.Range(1, S.fgList.Rows - 1).Select(Function(R) S.fgList.TextMatrix(R, 1)).ToArray())
                S.fgList.Row = 1
                S.cmdOK.PerformClick()
                Assert.Equal({"998101", "پيراهن قرمز بزرگ"}, {InvAcc.Dsc_Srch.fvpCode, InvAcc.Dsc_Srch.fvpDesc})
            End Sub)
        Finally
            Ui.Run(Sub() SQLLib.ExecuteX("Delete From GoodCompInfo Where GoodCode Like N'99810_' Delete From Good Where GoodCode Like N'99810_' Delete From GoodCategory Where CatCode = 9981" & If(Features = 0, " Delete From GoodCatFeature", "")))
        End Try
    End Sub

    ' The balance tree's books: right-click on the line of 11301 / 1001 of 1405/03/10-11, its subsidiary book lists the two vouchers' lines with their totals,
    ' its detail book the four lines of 1001; the voucher button opens the focused line's voucher.
    <Fact>
    Public Sub BalanceTreeListsTheBooks()
        Vouchers(True)
        Try
            MaliJobsTests.FromRibbon("تراز درختي", Sub(F)
                Dim D = CType(F, Mali.frmDocument)
                D.SDocDate.Text = "1405/03/10" : D.EDocDate.Text = "1405/03/11"
                Assert.Empty(MaliJobsTests.Yes(Sub() D._cmdAction_0.PerformClick()))
                D.flxBalance.Row = Enumerable.Range(1, D.flxBalance.Rows - 1).Single(Function(R) D.flxBalance.TextMatrix(R, 2) = "11301" AndAlso D.flxBalance.TextMatrix(R, 4) = "1001")
                Members.Invoke(D.flxBalance, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                Assert.True(D.AstBook_.Enabled AndAlso D.AccBook_.Enabled)
                Dim Book = Function() Enumerable.Range(1, D.flxBook.Rows - 1).Select(Function(R) String.Join(" ", Enumerable.Range(0, 7).Select(Function(C) D.flxBook.TextMatrix(R, C)))).ToArray()
                Assert.Empty(MaliJobsTests.Yes(Sub() D.AstBook_.PerformClick()))
                Assert.Equal({"1 1405/03/10 9971 8000000 0 فروش نسيه 1405", "2 1405/03/11 9972 0 3000000 وصول 1405"}, Book())
                Assert.Equal({"11301", "3000000", "8000000"}, {D.flxResult.TextMatrix(0, 1), CStr(Val(D.flxResult.TextMatrix(1, 1).Replace(",", ""))), CStr(Val(D.flxResult.TextMatrix(2, 1).Replace(",", "")))})
                Assert.Empty(MaliJobsTests.Yes(Sub() D.AccBook_.PerformClick()))
                Assert.Equal(4, Book().Length)
                D.flxBook.Row = 4
                MaliJobsTests.Yes(Sub() D._cmdAction_2.PerformClick())
                Dim V = Application.OpenForms.Cast(Of Form).Single(Function(X) X.GetType.Name = "frmDocumentRecodring")
                Try
                    Assert.Equal("9972", V.Controls.Find("TempDocNo", True).Single.Text)
                Finally
                    V.Close()
                End Try
            End Sub)
        Finally
            Vouchers(False)
        End Try
    End Sub
End Class
