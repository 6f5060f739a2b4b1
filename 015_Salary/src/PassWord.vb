''' <summary>
''' Holds shared password strings and f1, which turns a password into another string one character
''' at a time.
''' </summary>
Module PassWord
    '******************************
    'Name:	f1		'call from db and form:INV , moaf , Special
    '******************************
    Public InPassWord As String
    Public MyPassWord As String
    Public ManagerPassWord As String
    Public MaliPassWord As String
    Public RecPayPassWord As String
    Public SaleBuyPassWord As String
    Public InventoryPassWord As String

    Public Function f1(ByRef MyPassWord As String) As String

        Dim i As Short, L As Short, S1 As String, a As Double, b As Double
        S1 = ""
        If MyPassWord = "" Then f1 = S1 : Exit Function
        L = Len(MyPassWord)
        a = AscW(Left(MyPassWord, 1))
        b = Int(a / 10) * IIf(a Mod 10, a Mod 10, Int(a / 10))
        ' Each character code has the running value b subtracted as an absolute difference and
        ' gains its position times the length. Codes above 255 are reflected back below it, spaces
        ' are trimmed away, and b is rebuilt from the first and last digits of the result.
        For i = 1 To L
            a = AscW(Mid$(MyPassWord, i, 1))
            a = Math.Abs(a - b)
            a = a + i * L
            If a > 255 Then a = 255 + (255 - a)
            S1 = Trim$(S1 + Trim(ChrW(a)))
            b = Val(Trim$(Left$(Str(a), 1)) + Trim$(Right$(Str(a), 1)))
        Next i
        f1 = S1
    End Function

End Module
