''' <summary>
''' Const values are compiled into each place that uses them, so every caller must be rebuilt after
''' a change.
''' </summary>
Module Sale_M
    Public Const ThisSystem As Short = 1
    '1 means From Sale Application  
    Public Const ThisSystemName As String = "سيستم فروش"
    Public Const LocalDB_ As String = ""

    ' The digits of a value, e.g. "12 عدد" gives "12" (the FDO file wants the count as a number).
    Public Function numOnly(ByVal v As Object) As String
        Return New String(CStr(IIf(IsDBNull(v), "", v)).Where(Function(c) Char.IsDigit(c)).ToArray)
    End Function
End Module
