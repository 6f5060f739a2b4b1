Imports JMPUB
Imports Xunit

' 007_RP's clearing disk ("ساخت دیسک کلر" on "دريافت و پرداخت") for cheques received by hand on the ribbon's receipt screen.
Public Class RPJobs5Tests
    ' Four customer cheques received: on Melli and Saderat today, on Mellat today, on Melli in Farvardin. For the Tejarat duty bank, the depositor
    ' 9412 (his account and branch found), the banks Melli and Saderat and the days from 1405/02/01 to today list the first two; saving before a duty
    ' bank is chosen, and with no row ticked, is refused; both ticked with their branch codes are written to Cftb.dat, one fixed-width line each.
    <Fact>
    Public Sub ClearingDiskWritesTheChequesOfTheChosenBanksAndDays()
        RPJobsTests.Seeded()
        RPJobsTests.ChequeReceived("950101", 1500000, "بانك ملي", "1234567890123")
        RPJobsTests.ChequeReceived("950102", 2750000, "بانك صادرات", "4455")
        RPJobsTests.ChequeReceived("950103", 990000, "بانك ملت", "7788")
        RPJobsTests.ChequeReceived("950104", 500000, "بانك ملي", "9911", "1405/01/20")
        ' SQL: the bank's account and branch code (R_BankAccount), which no screen of the suite writes.
        Ui.Run(Sub() SQLLib.ExecuteX("Delete From R_BankAccount Where DetailAccCode = 9412 Insert Into R_BankAccount (DetailAccCode, AccountNo, BranchCode) Values (9412, N'654321', N'123456')"))
        Dim Dir = IO.Path.Combine(IO.Path.GetTempPath(), "RPJobs5-cleardisk")
        IO.Directory.CreateDirectory(Dir)
        Dim Path = IO.Path.Combine(Dir, "Cftb.dat")
        IO.File.Delete(Path)
        MainTests.FromRibbon("دريافت و پرداخت", "ساخت دیسک کلر",
            Sub(F)
                Dim Click = Sub(Name As String) CType(Members.Field(F, Name), DevExpress.XtraEditors.SimpleButton).PerformClick()
                Assert.Equal({"ابتدا باید بانک واگذارنده انتخاب شود"}, Dialogs.Answering(Sub() Click("btnSave")))
                Dim D = CType(Members.Field(F, "cmbDutyBank"), DevExpress.XtraEditors.ComboBoxEdit)
                D.SelectedIndex = Enumerable.Range(0, D.Properties.Items.Count).Single(Function(I) D.Properties.Items(I).ToString = "بانك تجارت")
                Dim C = CType(Members.Field(F, "txtDetailCode"), Control)
                C.Text = "9412"
                Members.Invoke(C, "OnLeave", EventArgs.Empty)
                CType(Members.Field(F, "chkBank"), DevExpress.XtraEditors.CheckedComboBoxEdit).SetEditValue("17, 19")
                CType(Members.Field(F, "txtFromDate"), AcountExplorer.IDMCalendar).TextDate = "1405/02/01"
                CType(Members.Field(F, "txtToDate"), AcountExplorer.IDMCalendar).TextDate = Pub1.curDate
                Assert.Empty(Dialogs.Answering(Sub() Click("btnLoad")))
                Dim G = CType(Members.Field(F, "gridViewCheq"), DevExpress.XtraGrid.Views.Grid.GridView)
                Assert.Equal({"950101 17", "950102 19"}, Enumerable.Range(0, G.RowCount).Select(Function(I) G.GetRowCellValue(I, "CheqNo") & " " & G.GetRowCellValue(I, "BankCode")))
                Assert.Equal({"ابتدا باید حداقل یکی از سطرها انتخاب شود"}, Dialogs.Answering(Sub() Click("btnSave")))
                For Each R In {({0, 2233}), ({1, 71})}
                    G.SetRowCellValue(R(0), "SelectedRow", True)
                    G.SetRowCellValue(R(0), "EconomicCode", R(1).ToString)
                Next
                Assert.Empty(Dialogs.Answering(Of Form)(Sub() Click("btnSave"), Sub(S) If RPJobs2Tests.All(S).OfType(Of ComboBox).Any(Function(X) X.Text = "Cftb") Then RPJobs2Tests.SavedAs(Path, S)))
            End Sub)
        Assert.Equal({"123456" & "0000654321" & "950101" & "17" & "00002233" & "18" & "0000001500000" & "051210" & "4567890123",
                      "123456" & "0000654321" & "950102" & "19" & "00000071" & "18" & "0000002750000" & "051210" & "0000004455"}, IO.File.ReadAllLines(Path))
    End Sub
End Class
