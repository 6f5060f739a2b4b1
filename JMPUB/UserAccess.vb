' UserAccess: the user's rights on an operation (Z_UserAccess by user type, Z_UserSys for the user's type in a system).
Public Module UserAccess
    ' The rights of the logged-in user in the running system, loaded by DefUser.
    Private Rights As DataTable

    ' Loads the rights of the logged-in user's type in the running system (Reload again on every call when True).
    Public Sub DefUser(ByVal ConfigFile As String, ByVal UserID As String, Optional ByVal Reload As Boolean = True)
        If Rights IsNot Nothing And Not Reload Then Exit Sub
        Rights = SQLLib.SelectPrm("Select * From Z_UserAccess Where SysCode = @p0 And UserTypeCode = @p1", objConnect.SystemCode, objConnect.UserTypeCode)
    End Sub

    ' Rights of the user in the system on the operation; 0 for user or system means the logged-in one (so does a
    ' missing system: AccessRight(user, op)). A developer may do all.
    Public Function AccessRight(Optional ByVal UserCode As Integer = 0, Optional ByVal SysCode As Integer = 0, Optional ByVal OpCode As Integer = Integer.MinValue) As typAccess
        If OpCode = Integer.MinValue Then OpCode = SysCode : SysCode = 0
        Dim A As New typAccess With {.OpCode = OpCode}
        If UserCode = 0 Then UserCode = Val(MyUserCode)
        If SysCode = 0 Then SysCode = objConnect.SystemCode
        If objConnect.DeveloperFlag And UserCode = Val(MyUserCode) Then
            A.IsRead = True : A.IsWrite = True : A.IsMod = True : A.IsDel = True : A.IsReadAll = True : A.IsWriteAll = True
            Return A
        End If
        Dim Rows() As DataRow
        If Rights IsNot Nothing And UserCode = Val(MyUserCode) And SysCode = objConnect.SystemCode Then
            Rows = Rights.Select("OpCode = " & OpCode)
        Else
            Rows = SQLLib.SelectPrm("Select A.* From Z_UserAccess A Inner Join Z_UserSys U On A.SysCode = U.SysCode And A.UserTypeCode = U.UserTypeCode" &
                                    " Where U.UserCode = @p0 And A.SysCode = @p1 And A.OpCode = @p2", UserCode, SysCode, OpCode).Select()
        End If
        If Rows.Length = 0 Then Return A
        Dim R As DataRow = Rows(0)
        A.IsRead = Flag(R("IsRead")) : A.IsWrite = Flag(R("IsWrite")) : A.IsMod = Flag(R("IsMod")) : A.IsDel = Flag(R("IsDel"))
        A.IsReadAll = Flag(R("IsReadAll")) : A.IsWriteAll = Flag(R("IsWriteAll"))
        Return A
    End Function

    Private Function Flag(ByVal V As Object) As Boolean
        Return Not IsDBNull(V) AndAlso Val(If(TypeOf V Is Boolean, CInt(V) * -1, V).ToString) <> 0
    End Function
End Module

' Operation codes of rights that callers name (the accounting documents screen checks 4116 in the financial system).
Public Enum AccessDomains
    AccDocuments = 4116
End Enum
