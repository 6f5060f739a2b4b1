' DateConvert: Persian (solar hijri) dates between the text form "yyyy/mm/dd" and the day number the database keeps
' (1350/01/01 is day 1, so 1381/06/03 = 2002/08/25 is day 11481, as the parts' SQL counts: datediff(day, '2002/08/25', d) + 11481).
Imports System.Globalization

Public Module DateConvert
    Private ReadOnly PC As New PersianCalendar
    Private ReadOnly DayOne As New Date(1971, 3, 21)

    ' Text date to its day number ("1381/06/03" -> 11481); -1 when it is no valid Persian date.
    Public Function DtoN(ByVal DateText As Object) As Integer
        Dim S As String = Digits(If(IsNothing(DateText) OrElse IsDBNull(DateText), "", DateText.ToString)).Trim
        Dim Y, M, D As Integer
        Dim P() As String = S.Split("/"c, "-"c)
        If P.Length = 3 Then
            If Not (Integer.TryParse(P(0), Y) And Integer.TryParse(P(1), M) And Integer.TryParse(P(2), D)) Then Return -1
        ElseIf S.Length = 8 AndAlso IsNumeric(S) Then
            Y = CInt(S.Substring(0, 4)) : M = CInt(S.Substring(4, 2)) : D = CInt(S.Substring(6, 2))
        Else
            Return -1
        End If
        If Y < 100 Then Y += 1300
        If Y < 1 Or Y > 9377 Or M < 1 Or M > 12 Or D < 1 Then Return -1
        If D > PC.GetDaysInMonth(Y, M) Then Return -1
        Return CInt((PC.ToDateTime(Y, M, D, 0, 0, 0, 0) - DayOne).TotalDays) + 1
    End Function

    ' Day number to text date (11481 -> "1381/06/03"); "" for an empty or zero value.
    Public Function NtoD(ByVal DateNo As Object) As String
        If IsNothing(DateNo) OrElse IsDBNull(DateNo) Then Return ""
        Dim N As Long = Val(Digits(DateNo.ToString))
        If N <= 0 Then Return ""
        Return MtoS(DayOne.AddDays(N - 1))
    End Function

    ' A Gregorian date as Persian text "yyyy/mm/dd".
    Public Function MtoS(ByVal Dt As Date) As String
        Return Format(PC.GetYear(Dt), "0000") & "/" & Format(PC.GetMonth(Dt), "00") & "/" & Format(PC.GetDayOfMonth(Dt), "00")
    End Function

    ' Today (client clock) as Persian text "yyyy/mm/dd".
    Public Function sdate() As String
        Return MtoS(Now)
    End Function

    ' Persian and Arabic-Indic digits to Latin ones.
    Friend Function Digits(ByVal S As String) As String
        Dim B As New System.Text.StringBuilder(S)
        For I As Integer = 0 To B.Length - 1
            Dim C As Integer = AscW(B(I))
            If C >= &H6F0 And C <= &H6F9 Then B(I) = ChrW(C - &H6F0 + 48)
            If C >= &H660 And C <= &H669 Then B(I) = ChrW(C - &H660 + 48)
        Next
        Return B.ToString
    End Function
End Module
