Imports JMPUB
Imports Xunit

' 006_Sale screens (ribbon "فروش") as their users take them (fifth file); codes 985x are this file's own.
Public Class SaleJobs5Tests
    Private Shared Function Rows(ByVal Sql As String) As String()
        Dim T As DataTable = Nothing
        Ui.Run(Sub() T = SQLLib.SelectX(Sql))
        Return T.Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray)).ToArray
    End Function

    ' Runs an action answering Yes or OK to each message box it shows; returns the texts shown.
    Private Shared Function Accepting(ByVal Act As Action) As List(Of String)
        Dim Texts As New List(Of String)
        Ui.Run(Sub()
                   Dim Tm As New Timer With {.Interval = 300}
                   AddHandler Tm.Tick, Sub()
                                           For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
                                               If F.GetType.Name.Contains("MessageBox") Then
                                                   Dim Fld = F.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                   Texts.Add(If(Fld Is Nothing, F.Text, CStr(Fld.GetValue(F))))
                                                   Dim Ok = F.Controls.OfType(Of Button).FirstOrDefault(Function(B) B.Text.Replace("&", "") = "Yes" OrElse B.Text.Replace("&", "") = "OK")
                                                   If Ok Is Nothing Then F.Close() Else Ok.PerformClick()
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

    ' Unit pricing (frmUnitPricing): a saved price list shows among the lists (details button) by its group and date; picked
    ' there, it is loaded again with its fees, and deleting it (confirmed) removes its rows and its line of the lists.
    <Fact>
    Public Sub SavedPriceListIsFoundAmongTheListsAndDeleted()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From G_DetailGroupGoodFee Where groupId In (Select groupId From A_detailGroup Where groupCode = 9851) Delete From A_detailGroup Where groupCode = 9851" &
                                   " Insert Into A_detailGroup (groupCode, groupName) Values (9851, N'بنكداران')")
               End Sub)
        MainTests.FromRibbon("فروش", "فرم قيمت گذاري جديد",
                             Sub(F)
                                 Dim P = CType(F, Sale.frmUnitPricing), G = P.flxCredit, L = P.flxDetail
                                 P.mebDate.Focus()
                                 P.txtDetailClass.Text = "9851" : P.txtGoodGroup.Text = "1" : P.mebDate.Text = "1405/04/01"
                                 Assert.Empty(Dialogs.Answering(Sub() P._cmdAction_2.PerformClick()))
                                 Dim R = Enumerable.Range(1, G.Rows - 1).First(Function(I) G.get_TextMatrix(I, 3) = "1002")
                                 G.Select(R, 5) : Assert.True(G.StartEditing(R, 5)) : G.EditText = "3100" : Assert.True(G.FinishEditing())
                                 Assert.Equal({"عمليات انجام شد"}, Dialogs.Answering(Sub() P._cmdAction_1.PerformClick()))
                                 Dim Listed = Function() Enumerable.Range(1, L.Rows - 1).FirstOrDefault(Function(I) L.get_TextMatrix(I, 1) = "9851" AndAlso L.get_TextMatrix(I, 3) = "1405/04/01")
                                 Assert.True(L.Visible)
                                 Dim K = Listed()
                                 Assert.True(K > 0)
                                 P.cmdNew.PerformClick()
                                 L.Select(K, 1)
                                 Members.Invoke(L, "OnClick", EventArgs.Empty)
                                 Assert.True(P.cmdDel.Enabled)
                                 Assert.Equal({"1002 3100"}, Enumerable.Range(1, G.Rows - 1).Select(Function(I) G.get_TextMatrix(I, 3) & " " & G.get_TextMatrix(I, 5)).ToArray)
                                 Assert.Equal({"آيا رکوردهاي مورد نظر حذف شود", "حذف انجام شد"}, Accepting(Sub() P.cmdDel.PerformClick()))
                                 Assert.Equal(1, G.Rows)
                                 Assert.Equal(0, Listed())
                             End Sub)
        Assert.Empty(Rows("Select F.GoodCode From G_DetailGroupGoodFee F Join A_detailGroup D On D.groupId = F.groupId Where D.groupCode = 9851"))
    End Sub

    ' Account definition (frmAccDefinition): a detail account picked under its total is renamed through its dialog (the
    ' update button), then deleted once confirmed, and its emptied total after it; each leaves its grid and the chart.
    <Fact>
    Public Sub AccountDefinitionRenamesThenDeletesADetailAccountAndItsTotal()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   SQLLib.ExecuteX("Delete From A_AstAccIdent Where AstAccCode = 118501 Delete From A_TotalAccIdent Where TotalAccCode = 1185" &
                                   " Insert Into A_TotalAccIdent (TotalAccCode, TotalAccDesc, SubGrpCode, AccNature) Values (1185, N'پيش پرداخت ماليات', 11, 0)" &
                                   " Insert Into A_AstAccIdent (AstAccCode, AstAccDesc, TotalAccCode) Values (118501, N'ماليات تكليفي', 1185)")
               End Sub)
        MainTests.FromRibbon("فروش", "فرم معرفي حسابها",
                             Sub(F)
                                 Dim D = CType(F, Sale.frmAccDefinition)
                                 Members.Invoke(D, "frmAccDefinition_Activated", D, EventArgs.Empty)
                                 Dim TotalRow = Function() Enumerable.Range(1, D.fgAccTotal.Rows - 1).FirstOrDefault(Function(I) CStr(D.fgAccTotal.get_TextMatrix(I, 0)) = "1185")
                                 D.fgAccTotal.Select(TotalRow(), 0)
                                 Assert.Equal("118501", D.fgAccDetails.get_TextMatrix(1, 0))
                                 D.fgAccDetails.Select(1, 0)
                                 Assert.Empty(Dialogs.Answering(Of Sale.frmModAstAcc)(Sub() D._cmdUpdate_3.PerformClick(), Sub(A)
                                                                                                                        Assert.Equal("ماليات تكليفي", A.txtAstAccDesc.Text.Trim)
                                                                                                                        A.txtAstAccDesc.Text = "ماليات تكليفي فروش"
                                                                                                                        A.cmdSave.PerformClick()
                                                                                                                    End Sub))
                                 Assert.Equal({"ماليات تكليفي فروش"}, Rows("Select AstAccDesc From A_AstAccIdent Where AstAccCode = 118501"))
                                 D.fgAccDetails.Select(1, 0)
                                 Assert.Equal({"آيا مطمئن هستيد؟", "حذف شد"}, Accepting(Sub() D._cmdDel_3.PerformClick()))
                                 Assert.Equal(1, D.fgAccDetails.Rows)
                                 D.fgAccTotal.Select(TotalRow(), 0)
                                 Assert.Equal({"آيا مطمئن هستيد؟", "حذف شد"}, Accepting(Sub() D._cmdDel_2.PerformClick()))
                                 Assert.Equal(0, TotalRow())
                             End Sub)
        Assert.Empty(Rows("Select AstAccCode From A_AstAccIdent Where AstAccCode = 118501 Union All Select TotalAccCode From A_TotalAccIdent Where TotalAccCode = 1185"))
    End Sub
End Class
