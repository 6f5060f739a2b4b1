' Gives user 2 one user type in system 3 and one Z_UserAccess row for operation 10, inserting all
' four rows only when user 2 is absent so reruns add nothing. It then checks that AccessRight and
' MenuAccess report that row's read and write flags, and refuse an operation without a row and a
' system the user is not in.
Imports JMPUB
Imports Xunit

' The user rights that the forms read through UserAccess.AccessRight and Tools.MenuAccess (Z_UserSys -> Z_UserAccess).
Public Class RightsTests
    <Fact>
    Public Sub RightsComeFromTheUsersTypeAndMissingOnesAreRefused()
        TestDb.UseTestDb()
        SQLLib.ExecuteX("If Not Exists (Select * From Z_Users Where UserCode = 2) Begin " &
                        "Insert Into Z_Users (UserCode, UserName, UserID, Password) Values (2, N'انباردار', N'clerk', N'') " &
                        "Insert Into Z_UserType (SysCode, UserTypeCode, UserTypeDesc) Values (3, 2, N'انباردار') " &
                        "Insert Into Z_Usersys (SysCode, UserTypeCode, UserCode) Values (3, 2, 2) " &
                        "Insert Into Z_UserAccess (OpCode, SysCode, UserTypeCode, IsRead, IsWrite) Values (10, 3, 2, 1, 0) End")
        Dim A = UserAccess.AccessRight(2, 3, 10)
        Assert.True(A.IsRead)
        Assert.False(A.IsWrite)
        ' Operation 11 has no Z_UserAccess row for this user type, and it comes back unreadable
        ' rather than failing.
        Assert.False(UserAccess.AccessRight(2, 3, 11).IsRead)
        Assert.True(Tools.MenuAccess(2, 3, 10))
        Assert.False(Tools.MenuAccess(2, 5, 10))
    End Sub
End Class
