Imports JMPUB
Imports Xunit

' 005_Inv and 006_Sale screens as their users take them (third file); codes 919x are this file's own.
Public Class InvSaleJobs3Tests
    Private Shared Function C(ByVal F As Object, ByVal Name As String) As Object
        Return Members.Field(F, "_" & Name)
    End Function

    Private Shared Function Rows(ByVal Sql As String) As String()
        Dim T As DataTable = Nothing
        Ui.Run(Sub() T = SQLLib.SelectX(Sql))
        Return T.Rows.Cast(Of DataRow).Select(Function(R) String.Join(" ", R.ItemArray)).ToArray
    End Function

    ' The lines of the error list (Errdlg) a modal form shows, which is then closed.
    Private Shared Function Listed(ByVal F As Form) As String()
        Dim L = F.Controls.Find("lstErrors", True).Cast(Of ListBox).SelectMany(Function(B) B.Items.Cast(Of Object).Select(Function(O) CStr(O))).ToArray
        F.Close()
        Return L
    End Function

    ' Save-as of a receipt (frmGoodInOutSaveAs): the lines on screen are saved under the new number chosen in the dialog,
    ' beside the receipt they were loaded from.
    <Fact>
    Public Sub ReceiptSavedAsANewNumberKeepsItsLines()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   For Each No In {9191, 9192}
                       SQLLib.ExecuteX("I_spDeleteRecDlv N'1405', 1, 1, " & No)
                   Next
                   SQLLib.ExecuteX("Insert Into GoodRecDlvH (RDType, FinancYear, InvCode, RDNo, TypeNo, RDDate, StrDate) Values (1, N'1405', 1, 9191, 101, 20100, N'1405/01/11')")
                   SQLLib.ExecuteX("Insert Into GoodRecDlv (idRD, RDType, FinancYear, InvCode, RDNo, ItemRow, GoodCode, Amount) Select idRD, 1, N'1405', 1, 9191, 1, N'1002', 7 From GoodRecDlvH Where RDType = 1 And FinancYear = N'1405' And InvCode = 1 And RDNo = 9191")
                   SQLLib.ExecuteX("I_spDRInsert " & TestDb.Scalar("Select idRD From GoodRecDlvH Where RDType = 1 And FinancYear = N'1405' And InvCode = 1 And RDNo = 9191"))
               End Sub)
        Dim Saved As List(Of String) = Nothing
        MainTests.FromRibbon("حسابداري انبار", "رسيد انبار",
                             Sub(F)
                                 Dim G = CType(F, InvAcc.frmGoodInOut)
                                 G.mseRDNo.Text = "9191"
                                 Dialogs.Answering(Sub() Members.Invoke(G, "mseRDNo_KeyDown", G.mseRDNo, New KeyEventArgs(Keys.Enter)))
                                 Dim Errs As New List(Of String)
                                 Dim Boxes = Dialogs.Answering(Of Form)(Sub() G.TlbSaveAs.PerformClick(),
                                     Sub(D)
                                         If D.GetType.Name <> "frmGoodInOutSaveAs" Then Errs.AddRange(Listed(D)) : Exit Sub
                                         C(D, "cmbRDType").SelectedIndex = 0 : Members.Invoke(C(D, "cmbRDType"), "OnLeave", EventArgs.Empty)
                                         C(D, "dcmTypeNo").SelectedIndex = 0
                                         C(D, "txtRDNo").Text = "9192"
                                         C(D, "Command1").PerformClick()
                                     End Sub)
                                 Assert.Empty(Boxes.Concat(Errs))
                                 Saved = Dialogs.Answering(Of Form)(Sub() G.cmdSave.PerformClick(), Sub(E) Errs.AddRange(Listed(E)))
                                 Saved.AddRange(Errs)
                             End Sub)
        Assert.Empty(Saved)
        Assert.Equal({"1002 7"}, Rows("Select GoodCode, Amount From GoodRecDlv Where RDType = 1 And FinancYear = N'1405' And InvCode = 1 And RDNo = 9192"))
        Assert.Equal({"1002 7"}, Rows("Select GoodCode, Amount From GoodRecDlv Where RDType = 1 And FinancYear = N'1405' And InvCode = 1 And RDNo = 9191"))
        Ui.Run(Sub()
                   For Each No In {9191, 9192}
                       SQLLib.ExecuteX("I_spDeleteRecDlv N'1405', 1, 1, " & No)
                   Next
               End Sub)
    End Sub
End Class
