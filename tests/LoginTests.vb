Imports JMPUB
Imports InvAcc
Imports Xunit

' The start's login: user and password into objConnect, then the code's own DevTools.MakeConnection (a closed connection before each try, as in the start's loop).
Public Class LoginTests
    Private Shared Function Login(ByVal User As String, ByVal Pass As String, ByRef Result As Short) As List(Of String)
        DevTools.CloseConnection()
        Pub1.SystemID = 3
        Pub1.objConnect.SetUserId = User
        Pub1.objConnect.SetPass = Pass
        Dim R As Short
        Dim Boxes = Dialogs.Answering(Sub() R = DevTools.MakeConnection())
        Result = R
        Return Boxes
    End Function

    <Fact>
    Public Sub WrongPasswordIsRefusedAndTheSeededAdminLogsIn()
        Dim R As Short
        Dim Boxes = Login("admin", "wrong", R)
        Assert.NotEqual(1S, R)
        Assert.Contains("کلمه عبور اشتباه است.", Boxes)

        Boxes = Login("admin", "admin", R)
        Assert.Equal(1S, R)
        Assert.Empty(Boxes)
        Assert.Equal(1, CInt(Pub1.MyUserCode))
        Assert.Equal(1, Pub1.ABranch.Rows.Count)
    End Sub
End Class
