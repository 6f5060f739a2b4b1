Imports JMPUB
Imports Xunit
Imports Tests.SalaryJobsTests

' 015_Salary's personnel file from the ribbon's "حقوق و دستمزد" tab: its staff list on the left (staff codes 9961-9963).
Public Class PersonelJobs5Tests
    Public Sub New()
        Ui.Run(Sub() TestDb.LoggedIn())
    End Sub

    ' Two staff files saved on a fresh database: the list beside them reads both from P_Personel, and its navigator counts them, standing on the last saved;
    ' the list's highlighted row follows the navigator: the last saved, then the one before after "<".
    <Fact>
    Public Sub SavedStaffJoinTheList()
        ZenriRiaJobs5Tests.Account(3, 9961, "علي رضايي")
        ZenriRiaJobs5Tests.Account(3, 9962, "مريم احمدي")
        Dim Shown As String() = Nothing
        OnScreen("حقوق و دستمزد", "مشخصات پرسنل", Sub(F)
                                                       For Each P In {"9961 علي رضايي", "9962 مريم احمدي"}
                                                           Click(F, "m_new")
                                                           Enter(F, "Pcode", P.Split(" "c)(0))
                                                           Box(F, "Fname").Text = P.Split(" "c)(1)
                                                           Box(F, "Lname").Text = P.Split(" "c)(2)
                                                           Click(F, "m_Save")
                                                       Next
                                                       Dim GV As DevExpress.XtraGrid.Views.Grid.GridView = Box(F, "GV")
                                                       Shown = Enumerable.Range(0, GV.RowCount).Select(Function(R) GV.GetRowCellDisplayText(R, "Pcode") & " " & GV.GetRowCellDisplayText(R, "Fname") & " " & GV.GetRowCellDisplayText(R, "Lname")).
                                                               Append(Box(F, "BindingNavigatorPositionItem").Text & " " & Box(F, "BindingNavigatorCountItem").Text).ToArray
                                                       Dim T = CType(Box(F, "Grid"), Control).Controls.OfType(Of DataGridView).First
                                                       Shown = Shown.Append(T.CurrentRow.Cells(0).FormattedValue).ToArray
                                                       Box(F, "BindingNavigatorMovePreviousItem").PerformClick()
                                                       Shown = Shown.Append(T.CurrentRow.Cells(0).FormattedValue).ToArray
                                                   End Sub)
        Assert.Equal({"9961 علي رضايي", "9962 مريم احمدي", "2 of 2", "9962", "9961"}, Shown)
    End Sub

    ' A staff file saved, then on the screen opened again called up by its code and deleted: the list reads P_Personel again and no longer holds it, and its count follows.
    <Fact>
    Public Sub DeletedStaffLeaveTheList()
        ZenriRiaJobs5Tests.Account(3, 9963, "رضا كريمي")
        Dim Shown As String() = Nothing
        OnScreen("حقوق و دستمزد", "مشخصات پرسنل", Sub(F)
                                                       Enter(F, "Pcode", "9963")
                                                       Box(F, "Fname").Text = "رضا"
                                                       Box(F, "Lname").Text = "كريمي"
                                                       Click(F, "m_Save")
                                                   End Sub)
        OnScreen("حقوق و دستمزد", "مشخصات پرسنل", Sub(F)
                                                       Enter(F, "Pcode", "9963")
                                                       Click(F, "m_del")
                                                       Dim GV As DevExpress.XtraGrid.Views.Grid.GridView = Box(F, "GV")
                                                       Shown = Enumerable.Range(0, GV.RowCount).Select(Function(R) GV.GetRowCellDisplayText(R, "Pcode")).
                                                               Append(Box(F, "BindingNavigatorCountItem").Text).ToArray
                                                   End Sub, True)
        Assert.DoesNotContain("9963", Shown)
        Assert.Equal("of " & (Shown.Length - 1), Shown.Last)
        Assert.Empty(Lines("Select Pcode From P_Personel Where Pcode = 9963"))
    End Sub
End Class
