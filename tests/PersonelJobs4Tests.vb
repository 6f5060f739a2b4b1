' Checks that New on the personnel file clears the code box after a save, so a second employee can
' be entered on the same screen. Both staff first get detail accounts at level 3, and the file
' shows the account's description once a code is entered.
Imports JMPUB
Imports Xunit
Imports Tests.SalaryJobsTests

' 015_Salary's personnel file from the ribbon's "حقوق و دستمزد" tab (staff codes 9961-9962).
Public Class PersonelJobs4Tests
    Public Sub New()
        Ui.Run(Sub() TestDb.LoggedIn())
    End Sub

    ' One staff file saved, then New empties the code box, so the code typed next is the second employee's alone, and he is saved too.
    <Fact>
    Public Sub NewAfterASaveTakesTheNextEmployeesCode()
        ZenriRiaJobs5Tests.Account(3, 9961, "علي رضايي")
        ZenriRiaJobs5Tests.Account(3, 9962, "مريم احمدي")
        Dim Code As String = Nothing, Desc As String = Nothing
        Dim Texts = OnScreen("حقوق و دستمزد", "مشخصات پرسنل", Sub(F)
                                                                   Enter(F, "Pcode", "9961")
                                                                   Box(F, "Fname").Text = "علي"
                                                                   Box(F, "Lname").Text = "رضايي"
                                                                   Click(F, "m_Save")
                                                                   ' The box is read right after New; the assertion
                                                                   ' below expects it to be empty.
                                                                   Click(F, "m_new")
                                                                   Code = Box(F, "Pcode").Text
                                                                   ' The read code is put in front of 9962. If New had
                                                                   ' left 9961 in the box, the text would be 99619962,
                                                                   ' and the second save would not be 9962's.
                                                                   Enter(F, "Pcode", Code & "9962")
                                                                   Desc = Box(F, "DetailDesc").Text
                                                                   Box(F, "Fname").Text = "مريم"
                                                                   Box(F, "Lname").Text = "احمدي"
                                                                   Click(F, "m_Save")
                                                               End Sub)
        Assert.Equal("", Code)
        Assert.Equal("مريم احمدي", Desc)
        ' One success message is expected for each of the two saves.
        Assert.Equal(2, Texts.FindAll(Function(T) T = "عمليات ثبت با موفقيت به اتمام رسيد.").Count)
        Assert.Equal({"9961 علي رضايي", "9962 مريم احمدي"}, Lines("Select Pcode, Fname, Lname From P_Personel Where Pcode In (9961, 9962) Order By Pcode"))
    End Sub
End Class
