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
End Class
