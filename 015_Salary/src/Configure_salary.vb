''' <summary>
''' Holds the payroll module's shared constants, configuration status codes, an access-denied
''' message helper and a month-name table.
''' </summary>
Module Configure_salary
    Public Const LocalDB_ As String = ""  'Local Database Name
    Public Const ThisSystem As Short = 8
    Public Const ThisSystemName As String = "سيستم حقوق و دستمزد "
    Public Const Empty_ As Short = 0, InValid_ As Short = 1, Valid_ As Short = 2
    Public DbCfgStatus As Byte

    Public Sub NotAllowAccessMsg()
        Call JMPUB.Message.Msg(3, "دسترسي غير مجاز")
    End Sub

    ''' <summary>
    ''' Index 0 is blank so a month number from 1 to 12 picks its name directly, e.g. Amonth(1) is
    ''' the first month.
    ''' </summary>
    Public Amonth() As String = {"", "فروردين", "ارديبهشت", "خرداد", "تير", "مرداد", "شهريور", "مهر", "آبان", "آذر", "دي", "بهمن", "اسفند"}
    Public InitCall As Boolean
End Module
