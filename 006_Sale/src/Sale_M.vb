''' <summary>
''' Const values are compiled into each place that uses them, so every caller must be rebuilt after
''' a change.
''' </summary>
Module Sale_M
    Public Const ThisSystem As Short = 1
    '1 means From Sale Application  
    Public Const ThisSystemName As String = "سيستم فروش"
    Public Const LocalDB_ As String = ""
End Module
