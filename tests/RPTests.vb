Imports Xunit

' 007_RP: the cheque-series drop-down joins its VB6 button array (_Command1_0.._4) to Command1_Click by index.
Public Class RPTests
    <Fact>
    Public Sub ButtonArrayReachesCommand1ClickWithTheButtonsIndex()
        Ui.Run(Sub()
                   TestDb.LoggedIn()
                   Dim F As New RP.frmCheqDef
                   Dialogs.Answering(Sub() F.Show())
                   Dialogs.Answering(Sub() F._Command1_1.PerformClick())
                   Assert.False(F.IsDisposed)
                   Dialogs.Answering(Sub() F._Command1_0.PerformClick())
                   Assert.True(F.IsDisposed)
               End Sub)
    End Sub
End Class
