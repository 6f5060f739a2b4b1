' MainPage: the rights check of the C# parts.
Public Module MainPage
    Public Enum EnumForms
        Header = 1
    End Enum

    Public Enum EnumTabelatColumn
        DetailClass = 532
    End Enum

    Public Function GetPermision(ByVal UserCode As Integer, ByVal SysCode As Integer, ByVal OpCode As Integer) As typAccess
        Return UserAccess.AccessRight(UserCode, SysCode, OpCode)
    End Function
End Module
