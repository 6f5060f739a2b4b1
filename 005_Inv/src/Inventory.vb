''' <summary>
''' Holds shared constants identifying this system, plus one mutable global Short.
''' </summary>
Module Inventory

   Public Const LocalDb_ As String = ""
   Public Const ThisSystem As Short = 5
   Public Const ThisSystemName As String = "سيستم انبار"
   Public glbMaxGoodCode As Short

End Module
