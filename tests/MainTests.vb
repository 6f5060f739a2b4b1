Imports InvAcc
Imports Xunit

' The MDI main window: its ribbon buttons open the screens as windows inside it.
Public Class MainTests
    ' Shows frmMain, clicks the button of a tab, and hands the screen it opened to Check.
    Friend Shared Sub FromRibbon(ByVal Tab As String, ByVal Button As String, ByVal Check As Action(Of Form))
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   Dim M As New frmMain
                   Try
                       Dialogs.Answering(Sub() M.Show())
                       Dim Btn = M.C1Ribbon1.Tabs.Cast(Of C1.Win.C1Ribbon.RibbonTab).Single(Function(T) T.Text = Tab).Groups(0).Items.
                                 Cast(Of C1.Win.C1Ribbon.RibbonItem).Single(Function(I) I.Text = Button)
                       Assert.Empty(Dialogs.Answering(Sub() Btn.PerformClick()))
                       Check(M.MdiChildren.Single)
                   Finally
                       M.Close()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub RibbonButtonOpensItsScreenAsMdiChild()
        FromRibbon("حسابداري انبار", "تبديل تاريخ", Sub(F)
                                                        Assert.IsType(Of frmDateConvertor)(F)
                                                        Assert.True(F.Visible)
                                                    End Sub)
    End Sub
End Class
