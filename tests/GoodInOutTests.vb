Imports JMPUB
Imports InvAcc
Imports Xunit

' Warehouse receipts and deliveries (013 frmGoodInOut) as the ribbon opens them: saved, edited and deleted from the screen.
Public Class GoodInOutTests
    Private Shared Sub Screen(ByVal Button As String, ByVal Check As Action(Of frmGoodInOut))
        MainTests.FromRibbon("حسابداري انبار", Button, Sub(F) Check(CType(F, frmGoodInOut)))
    End Sub

    ' Types a cell as a user does: starts its editor, writes, ends the edit.
    Private Shared Sub Typed(ByVal G As frmGoodInOut, ByVal Row As Integer, ByVal Col As Integer, ByVal Value As String)
        IO.File.AppendAllText("/tmp/grdedit/dbg.txt", $"{G.vsfGoodList.Editor IsNot Nothing}{vbLf}")
        G.vsfGoodList.Select(Row, Col)
        IO.File.AppendAllText("/tmp/grdedit/dbg.txt", $"{G.vsfGoodList.Editor IsNot Nothing} {G.vsfGoodList.Row},{G.vsfGoodList.Col}{vbLf}")
        If G.vsfGoodList.Editor Is Nothing Then Assert.True(G.vsfGoodList.StartEditing(Row, Col))
        G.vsfGoodList.EditText = Value
        IO.File.AppendAllText("/tmp/grdedit/dbg.txt", $"{G.vsfGoodList.EditText}{vbLf}")
        Assert.True(G.vsfGoodList.FinishEditing())
        IO.File.AppendAllText("/tmp/grdedit/dbg.txt", $"typed rows={G.vsfGoodList.Rows} r={G.vsfGoodList.Row} c={G.vsfGoodList.Col} {String.Join("|", Enumerable.Range(0, G.vsfGoodList.Cols).Select(Function(C) G.vsfGoodList.TextMatrix(Row, C)))}{vbLf}")
    End Sub

    ' Runs an action answering the message boxes and the error list (Errdlg) it shows; returns their texts.
    Private Shared Function Shown(ByVal Act As Action) As List(Of String)
        Dim Errs As New List(Of String)
        Dim Boxes = Dialogs.Answering(Of Form)(Act, Sub(F)
                                                       For Each L As ListBox In F.Controls.Find("lstErrors", True)
                                                           Errs.AddRange(L.Items.Cast(Of Object).Select(Function(O) CStr(O)))
                                                       Next
                                                       F.Close()
                                                   End Sub)
        Return Boxes.Concat(Errs).ToList()
    End Function

    ' A new voucher of warehouse 1 with lines (good, quantity), saved; returns the messages shown.
    Private Shared Function SavedNew(ByVal G As frmGoodInOut, ByVal ParamArray Lines As String()) As List(Of String)
        Return Shown(Sub()
                                     G.cmdNew.PerformClick()
                                     Assert.Equal("1", G.txtInvCode.Text)
                                     For I = 0 To Lines.Length - 1 Step 2
                                         Typed(G, I \ 2 + 1, 5, Lines(I))
                                         Typed(G, I \ 2 + 1, 13, Lines(I + 1))
                                     Next
                                     G.cmdSave.PerformClick()
                                 End Sub)
    End Function

    Private Shared Function Stock(ByVal Good As String) As Double
        Return CDbl(TestDb.Scalar("Select IsNull(Sum(Stock), 0) From GoodStock Where FinancYear = N'1405' And InvCode = 1 And GoodCode = N'" & Good & "'"))
    End Function

    Private Shared Function Lines(ByVal RDType As Integer, ByVal RDNo As String) As String
        Return String.Join(" ", SQLLib.SelectX("Select GoodCode, Amount From GoodRecDlv Where RDType = " & RDType & " And FinancYear = N'1405' And InvCode = 1 And RDNo = " & Val(RDNo) & " Order By ItemRow").Rows.Cast(Of DataRow).Select(Function(R) R(0) & "x" & R(1)))
    End Function

    <Fact>
    Public Sub ReceiptOfTwoGoodsThenDeliveryMoveTheStockAndOverDeliveryIsRefused()
        Dim S1 = 0.0, S2 = 0.0
        Screen("رسيد انبار", Sub(G)
            S1 = Stock("1001") : S2 = Stock("1002")
            Dim Boxes = SavedNew(G, "1001", "5", "1002", "3")
            IO.File.AppendAllText("/tmp/grdedit/dbg.txt", String.Join(";", Boxes) & vbLf)
            Assert.Equal("1001x5 1002x3", Lines(1, G.mseRDNo.Text))
        End Sub)
        Assert.Equal({S1 + 5, S2 + 3}, {Stock("1001"), Stock("1002")})
        Screen("حواله انبار", Sub(G)
            SavedNew(G, "1001", "2")
            Assert.Equal("1001x2", Lines(2, G.mseRDNo.Text))
            Assert.NotEmpty(SavedNew(G, "1002", CStr(S2 + 4)))
        End Sub)
        Assert.Equal({S1 + 3, S2 + 3}, {Stock("1001"), Stock("1002")})
    End Sub
End Class
