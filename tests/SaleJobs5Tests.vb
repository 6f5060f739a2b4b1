' Drives several sales-side setup screens from the ribbon as a user would: unit pricing, account
' definition, branch customers, personnel sets, sets, and group prices of goods. Each test first
' deletes the rows under its own codes, creates what it needs through fixture helpers, and then
' works the screen inside MainTests.FromRibbon. Grid cells are edited through the C1 grid's
' editing calls or BuyConfigJobsTests.Typed. Protected event handlers such as OnClick, OnLeave and
' OnKeyDown are raised through Members.Invoke, because setting Text or Select alone does not fire
' them. Each test ends with a database query, run after the screen closes, that confirms what was
' saved or deleted.
Imports JMPUB
Imports Xunit

' 006_Sale screens (ribbon "فروش") as their users take them (fifth file); codes 985x are this file's own.
Public Class SaleJobs5Tests
    ' Unit pricing (frmUnitPricing): a saved price list shows among the lists (details button) by its group and date; picked
    ' there, it is loaded again with its fees, and deleting it (confirmed) removes its rows and its line of the lists.
    <Fact>
    Public Sub SavedPriceListIsFoundAmongTheListsAndDeleted()
        ' The fee rows go before their group, because their subquery finds the group's groupId
        ' through A_detailGroup.
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From G_DetailGroupGoodFee Where groupId In (Select groupId From A_detailGroup Where groupCode = 9851) Delete From A_detailGroup Where groupCode = 9851")
               End Sub)
        InvSaleJobsTests.DetailGroup("9851", "بنكداران")
        MainTests.FromRibbon("فروش", "فرم قيمت گذاري جديد",
                             Sub(F)
                                 ' G holds the goods and fees of the list being edited; L lists
                                 ' the saved price lists.
                                 Dim P = CType(F, Sale.frmUnitPricing), G = P.flxCredit, L = P.flxDetail
                                 P.mebDate.Focus()
                                 P.txtDetailClass.Text = "9851" : P.txtGoodGroup.Text = "1" : P.mebDate.Text = "1405/04/01"
                                 ' The load button must raise no dialog.
                                 Assert.Empty(Dialogs.Answering(Sub() P._cmdAction_2.PerformClick()))
                                 ' First fails if good 1002 is not among the loaded rows; column 3
                                 ' holds the good code.
                                 Dim R = Enumerable.Range(1, G.Rows - 1).First(Function(I) G.get_TextMatrix(I, 3) = "1002")
                                 ' StartEditing returns True only if editing begins; FinishEditing
                                 ' commits the typed fee into the cell.
                                 G.Select(R, 5) : Assert.True(G.StartEditing(R, 5)) : G.EditText = "3100" : Assert.True(G.FinishEditing())
                                 Assert.Equal({"عمليات انجام شد"}, Dialogs.Answering(Sub() P._cmdAction_1.PerformClick()))
                                 ' Grid rows start at 1, so a result of 0 from FirstOrDefault
                                 ' means the list is not shown.
                                 Dim Listed = Function() Enumerable.Range(1, L.Rows - 1).FirstOrDefault(Function(I) L.get_TextMatrix(I, 1) = "9851" AndAlso L.get_TextMatrix(I, 3) = "1405/04/01")
                                 Assert.True(L.Visible)
                                 Dim K = Listed()
                                 Assert.True(K > 0)
                                 ' cmdNew clears the screen, so the rows reloaded below can only
                                 ' come from the picked list.
                                 P.cmdNew.PerformClick()
                                 L.Select(K, 1)
                                 ' Selecting a row does not fire the grid's click handler, so
                                 ' OnClick is raised directly.
                                 Members.Invoke(L, "OnClick", EventArgs.Empty)
                                 Assert.True(P.cmdDel.Enabled)
                                 ' Only the good given a fee comes back, with the fee that was
                                 ' typed.
                                 Assert.Equal({"1002 3100"}, Enumerable.Range(1, G.Rows - 1).Select(Function(I) G.get_TextMatrix(I, 3) & " " & G.get_TextMatrix(I, 5)).ToArray)
                                 Assert.Equal({"آيا رکوردهاي مورد نظر حذف شود", "حذف انجام شد"}, AssetJobsTests.Shown(Sub() P.cmdDel.PerformClick()))
                                 ' A row count of 1 leaves only the header row.
                                 Assert.Equal(1, G.Rows)
                                 Assert.Equal(0, Listed())
                             End Sub)
        ' The database check confirms no fee of group 9851 survives.
        Assert.Empty(InvSaleJobs4Tests.Rows("Select F.GoodCode From G_DetailGroupGoodFee F Join A_detailGroup D On D.groupId = F.groupId Where D.groupCode = 9851"))
    End Sub

    ' Account definition (frmAccDefinition): a detail account picked under its total is renamed through its dialog (the
    ' update button) and through the add dialog its code is typed into, then deleted once confirmed, and its emptied total
    ' after it; each leaves its grid and the chart.
    <Fact>
    Public Sub AccountDefinitionRenamesThenDeletesADetailAccountAndItsTotal()
        ' The detail account is deleted before its total, since it names that total.
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From A_AstAccIdent Where AstAccCode = 118501 Delete From A_TotalAccIdent Where TotalAccCode = 1185")
               End Sub)
        MainTests.FromRibbon("فروش", "فرم معرفي حسابها",
                             Sub(F)
                                 Dim D = CType(F, Sale.frmAccDefinition)
                                 ' The Activated handler is run directly rather than waiting for
                                 ' the form to be activated.
                                 Members.Invoke(D, "frmAccDefinition_Activated", D, EventArgs.Empty)
                                 ' the total (under the first subgroup, 11) and its detail account added first, on the screen's own dialogs
                                 Assert.Empty(Dialogs.Answering(Of Sale.frmModTotalAcc)(Sub() D._cmdAdd_2.PerformClick(), Sub(T)
                                                                                                                       T.txtTotalAccCode.Text = "1185" : T.txtTotalAccDesc.Text = "پيش پرداخت ماليات"
                                                                                                                       T.cmdSave.PerformClick()
                                                                                                                   End Sub))
                                 ' TotalRow returns 0 when 1185 is no longer listed, which is what
                                 ' the later deletion check relies on.
                                 Dim TotalRow = Function() Enumerable.Range(1, D.fgAccTotal.Rows - 1).FirstOrDefault(Function(I) D.fgAccTotal.get_TextMatrix(I, 0) = "1185")
                                 ' The total is selected so that the detail account added next
                                 ' goes under it.
                                 D.fgAccTotal.Select(TotalRow(), 0)
                                 Assert.Empty(Dialogs.Answering(Of Sale.frmModAstAcc)(Sub() D._cmdAdd_3.PerformClick(), Sub(A)
                                                                                                                     A.txtAstAccCode.Text = "118501" : A.txtAstAccDesc.Text = "ماليات تكليفي"
                                                                                                                     A.cmdSave.PerformClick()
                                                                                                                 End Sub))
                                 ' The new total has only this detail account, so it sits in row
                                 ' 1.
                                 Assert.Equal("118501", D.fgAccDetails.get_TextMatrix(1, 0))
                                 D.fgAccDetails.Select(1, 0)
                                 Assert.Empty(Dialogs.Answering(Of Sale.frmModAstAcc)(Sub() D._cmdUpdate_3.PerformClick(), Sub(A)
                                                                                                                        Assert.Equal("ماليات تكليفي", A.txtAstAccDesc.Text.Trim)
                                                                                                                        A.txtAstAccDesc.Text = "ماليات تكليفي فروش"
                                                                                                                        A.cmdSave.PerformClick()
                                                                                                                    End Sub))
                                 Assert.Equal({"ماليات تكليفي فروش"}, InvSaleJobs4Tests.Rows("Select AstAccDesc From A_AstAccIdent Where AstAccCode = 118501"))
                                 ' its code typed on the add dialog loads it, and saving updates it
                                 Assert.Empty(Dialogs.Answering(Of Sale.frmModAstAcc)(Sub() D._cmdAdd_3.PerformClick(), Sub(A)
                                                                                                                     ' OnValidating on the code box makes the add dialog
                                                                                                                     ' find the existing account, so saving updates it
                                                                                                                     ' instead of adding one.
                                                                                                                     A.txtAstAccCode.Text = "118501" : Members.Invoke(A.txtAstAccCode, "OnValidating", New System.ComponentModel.CancelEventArgs)
                                                                                                                     A.txtAstAccDesc.Text = "ماليات تكليفي خريد"
                                                                                                                     A.cmdSave.PerformClick()
                                                                                                                     ' Closing the dialog when it is still visible lets
                                                                                                                     ' the blocking add click return.
                                                                                                                     If A.Visible Then A.Close()
                                                                                                                 End Sub))
                                 Assert.Equal({"ماليات تكليفي خريد"}, InvSaleJobs4Tests.Rows("Select AstAccDesc From A_AstAccIdent Where AstAccCode = 118501"))
                                 D.fgAccDetails.Select(1, 0)
                                 ' Deletion shows a confirmation and then a done message, both
                                 ' collected by AssetJobsTests.Shown.
                                 Assert.Equal({"آيا مطمئن هستيد؟", "حذف شد"}, AssetJobsTests.Shown(Sub() D._cmdDel_3.PerformClick()))
                                 Assert.Equal(1, D.fgAccDetails.Rows)
                                 D.fgAccTotal.Select(TotalRow(), 0)
                                 ' The total can be deleted only now that its detail account is
                                 ' gone.
                                 Assert.Equal({"آيا مطمئن هستيد؟", "حذف شد"}, AssetJobsTests.Shown(Sub() D._cmdDel_2.PerformClick()))
                                 Assert.Equal(0, TotalRow())
                             End Sub)
        ' The Union All query must return nothing, so both codes are gone from the database.
        Assert.Empty(InvSaleJobs4Tests.Rows("Select AstAccCode From A_AstAccIdent Where AstAccCode = 118501 Union All Select TotalAccCode From A_TotalAccIdent Where TotalAccCode = 1185"))
    End Sub

    ' Branch customers (frmCompanyLimit): a customer's code typed and left shows his details (his credit date, which this
    ' screen's save leaves empty, too); delete (confirmed) removes his
    ' details and his detail account and clears the form.
    <Fact>
    Public Sub BranchCustomerIsShownByItsCodeThenDeleted()
        ' A class with code 9852 is prepared so the customer can be filed under it.
        FreshDbJobsTests.Classed(9852, "مشتريان شعب غرب", 2)
        ' Any earlier customer 9852 and its detail account are removed so the save below creates
        ' them anew.
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From CompanyPersonIdent Where CompanyCode = 9852 Delete From A_DetailAccIdent Where DetailAccCode = 9852"))
        MainTests.FromRibbon("فروش", "اطلاعات تكميلي مشتریان شعب",
                             Sub(F)
                                 Dim L = CType(F, Sale.frmCompanyLimit)
                                 L.detailClass.SelectedValue = 9852
                                 L.CompanyCode.Text = "9852" : L.DetailAccDesc.Text = "داروخانه آزمون"
                                 L.Manager.Text = "احمدي" : L.Tel.Text = "02166660000"
                                 ' Messages containing the checked text are tolerated; any other
                                 ' message fails the test.
                                 Assert.Empty(Dialogs.Answering(Sub() L.cmdSave.PerformClick()).Where(Function(M) Not M.Contains("ثبت")))
                             End Sub)
        ' A second opening proves the details were stored and are not just left on the first
        ' screen.
        MainTests.FromRibbon("فروش", "اطلاعات تكميلي مشتریان شعب",
                             Sub(F)
                                 Dim L = CType(F, Sale.frmCompanyLimit)
                                 L.CompanyCode.Text = "9852"
                                 ' Leaving the code box runs the lookup that fills the form.
                                 Assert.Empty(Dialogs.Answering(Sub() Members.Invoke(L.CompanyCode, "OnLeave", EventArgs.Empty)))
                                 Assert.Equal("داروخانه آزمون احمدي", L.DetailAccDesc.Text & " " & L.Manager.Text)
                                 ' Only the confirmation is expected, with no completion message.
                                 Assert.Equal({"آيا مطمئن به حذف هستيد ؟"}, AssetJobsTests.Shown(Sub() L.cmdDel.PerformClick()))
                                 ' Concatenating the three boxes yields an empty string only when
                                 ' all of them were cleared.
                                 Assert.Equal("", L.CompanyCode.Text & L.DetailAccDesc.Text & L.Manager.Text)
                             End Sub)
        ' The customer row and the detail account must both be gone.
        Assert.Empty(InvSaleJobs4Tests.Rows("Select CompanyCode From CompanyPersonIdent Where CompanyCode = 9852 Union All Select DetailAccCode From A_DetailAccIdent Where DetailAccCode = 9852"))
    End Sub

    ' Personnel of sets (frmPersonelSets): a member picked in the chosen set's list and deleted leaves the set (his record stays);
    ' one replaced in his row by another person leaves it too.
    <Fact>
    Public Sub MemberPickedInASetLeavesIt()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Memberships are deleted before the set they refer to.
                   SQLLib.ExecuteX("Delete From CompanyPersonels Where PersonID In (9853, 9854, 9855) Delete From S_CompanySets Where SetID = 985")
               End Sub)
        InvSaleJobsTests.CompanySets("985 مجموعه مركز")
        InvSaleJobsTests.CompanyPersons(Nothing, "9853 رحيمي خريدار", "9854 نادري انباردار", "9855 اميني فروشنده")
        ' InSet reads the codes in column 1 from row 1 onward and drops blank rows, such as the
        ' empty entry row.
        Dim InSet = Function(G As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic) Enumerable.Range(1, G.Rows - 1).Select(Function(I) G.TextMatrix(I, 1)).Where(Function(X) X <> "").ToArray
        ' both join the set, typed by code into its list
        MainTests.FromRibbon("فروش", "تخصيص پرسنل به مجموعه ها",
                             Sub(F)
                                 Dim P = CType(F, Sale.frmPersonelSets), G = P.vsfSetsPersonels
                                 P.dbcSets.SelectedValue = 985
                                 P.cmdRetrieve.PerformClick()
                                 ' Each code is typed into the last row, the grid's empty entry
                                 ' row.
                                 For Each Code In {"9853", "9854"}
                                     Assert.Empty(Dialogs.Answering(Sub() BuyConfigJobsTests.Typed(G, G.Rows - 1, 1, Code)))
                                 Next
                             End Sub)
        ' Reopening the screen shows that both memberships were saved.
        MainTests.FromRibbon("فروش", "تخصيص پرسنل به مجموعه ها",
                             Sub(F)
                                 Dim P = CType(F, Sale.frmPersonelSets), G = P.vsfSetsPersonels
                                 P.dbcSets.SelectedValue = 985
                                 P.cmdRetrieve.PerformClick()
                                 Assert.Equal({"9853", "9854"}, InSet(G))
                                 ' Adding 1 turns the index in InSet into a grid row, since InSet
                                 ' starts at row 1.
                                 G.Select(Array.IndexOf(InSet(G), "9853") + 1, 1)
                                 Assert.Empty(Dialogs.Answering(Sub() P.cmdDel.PerformClick()))
                                 Assert.Equal({"9854"}, InSet(G))
                                 ' Typing 9855 over row 1 replaces 9854 in that row; the selection
                                 ' then moves off the edited cell before the reload.
                                 BuyConfigJobsTests.Typed(G, 1, 1, "9855")
                                 G.Select(2, 1)
                                 P.cmdRetrieve.PerformClick()
                                 Assert.Equal({"9855"}, InSet(G))
                             End Sub)
        ' A NULL SetID joins as an empty string, so "9853 " and "9854 " show that these records
        ' remain without a set.
        Assert.Equal({"9853 ", "9854 ", "9855 985"}, InvSaleJobs4Tests.Rows("Select PersonID, SetID From CompanyPersonels Where PersonID In (9853, 9854, 9855) Order By PersonID"))
    End Sub

    ' Sets (frmSetIntroduction): the set picked in the grid is deleted and leaves the list.
    <Fact>
    Public Sub SetPickedInTheGridIsDeleted()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Sets 986 and 987 are deleted so the fixture below creates them fresh.
                   SQLLib.ExecuteX("Delete From S_CompanySets Where SetID In (986, 987)")
               End Sub)
        InvSaleJobsTests.CompanySets("986 مجموعه شرق", "987 مجموعه غرب")
        MainTests.FromRibbon("فروش", "معرفي مجموعه ها",
                             Sub(F)
                                 Dim P = CType(F, Sale.frmSetIntroduction), G = P.vsfCompanySets
                                 Dim Listed = Function() Enumerable.Range(1, G.Rows - 1).Select(Function(I) G.TextMatrix(I, 1)).ToList
                                 ' Adding 1 converts the list index into a grid row, since row 0
                                 ' is the header.
                                 G.Select(Listed().IndexOf("986") + 1, 1)
                                 Assert.Empty(Dialogs.Answering(Sub() P.cmdDel.PerformClick()))
                                 Assert.DoesNotContain("986", Listed())
                                 Assert.Contains("987", Listed())
                             End Sub)
        Assert.Equal({"987"}, InvSaleJobs4Tests.Rows("Select SetID From S_CompanySets Where SetID In (986, 987)"))
    End Sub

    ' A group's price of a good (frmdetailgroupGoodFee): the pair found by its codes is deleted once confirmed; the group's
    ' other prices stay.
    <Fact>
    Public Sub GroupPriceOfAGoodIsFoundThenDeleted()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   ' Fees are deleted before their group, as in the unit-pricing test.
                   SQLLib.ExecuteX("Delete From G_DetailGroupGoodFee Where groupId In (Select groupId From A_detailGroup Where groupCode = 9856) Delete From A_detailGroup Where groupCode = 9856")
               End Sub)
        InvSaleJobsTests.DetailGroup("9856", "داروخانه ها")
        MainTests.FromRibbon("فروش", "معرفي قيمت محصول براي گروه مشتريان",
                             Sub(F)
                                 Dim P = CType(F, Sale.frmdetailgroupGoodFee)
                                 ' the group's two prices, each pair typed by its codes and saved
                                 For Each G In {"1001 3300", "1002 4400"}
                                     ' The insert button is pressed only while its caption shows
                                     ' that text, so a second press does not toggle it back.
                                     If P.cmdIns.Text = "اضافه" Then P.cmdIns.PerformClick()
                                     ' Enter is raised on the group code so that the code is
                                     ' looked up.
                                     P.Groupcode.Text = "9856" : Members.Invoke(P.Groupcode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                     P.GoodCode.Text = G.Split(" "c)(0) : Members.Invoke(P.GoodCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                     ' The fee text is set directly; the key press only raises the
                                     ' box's handler.
                                     P.Fee.Text = G.Split(" "c)(1) : Members.Invoke(P.Fee, "OnKeyPress", New KeyPressEventArgs("0"c))
                                     Assert.Empty(Dialogs.Answering(Sub() P.cmdSave.PerformClick()))
                                 Next
                                 P.cmdIns.PerformClick()
                                 P.Groupcode.Text = "9856" : Members.Invoke(P.Groupcode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                 P.GoodCode.Text = "1002" : Members.Invoke(P.GoodCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                 ' The stored fee of 4400 appearing for the typed pair shows the
                                 ' pair was found.
                                 Assert.Equal("4400", P.Fee.Text)
                                 Assert.Equal({"آيا مطمئن به حذف هستيد ؟", ".حذف انجام شد"}, AssetJobsTests.Shown(Sub() P.cmdDel.PerformClick()))
                             End Sub)
        ' Only the other price of group 9856 is left in the database.
        Assert.Equal({"1001 3300"}, InvSaleJobs4Tests.Rows("Select F.GoodCode, F.Fee From G_DetailGroupGoodFee F Join A_detailGroup D On D.groupId = F.groupId Where D.groupCode = 9856"))
    End Sub
End Class
