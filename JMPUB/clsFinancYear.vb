' clsFinancYear: the fiscal year in use (A_FinancYearInf row): year, start and end dates as day numbers (DateConvert.DtoN).
Public Class clsFinancYear
    Public Property Financyear As String = ""
    Public Property StartDate As Integer
    Public Property EndDate As Integer

    ' Loads the given year; "" loads the year holding today's date, else the latest year.
    Public Function FinancYearLoad(ByVal Year As String) As Boolean
        Dim Rs As DataTable
        If Trim(Year) <> "" Then
            Rs = SQLLib.SelectPrm("Select * From A_FinancYearInf Where FinancYear = @p0", Trim(Year))
        Else
            Dim Today As Integer = DateConvert.DtoN(DateConvert.sdate())
            Rs = SQLLib.SelectPrm("Select * From A_FinancYearInf Where StartDate <= @p0 And EndDate >= @p0 Order By FinancRow Desc", Today)
            If Rs.Rows.Count = 0 Then Rs = SQLLib.SelectPrm("Select * From A_FinancYearInf Order By FinancRow Desc")
        End If
        If Rs.Rows.Count = 0 Then Return False
        Financyear = Trim(Rs.Rows(0)("FinancYear").ToString)
        StartDate = Val(Rs.Rows(0)("StartDate").ToString)
        EndDate = Val(Rs.Rows(0)("EndDate").ToString)
        Return True
    End Function

    ' 0 when the date text is a valid date (inside the year when InYear), -1 with a message when invalid, -2 with a message when outside the year.
    ' InYear False leaves the year to the caller (FrmGoodInOut checks it with its own message).
    Public Function DateCorrect(ByVal DateText As String, Optional ByVal InYear As Boolean = True) As Integer
        Dim N As Integer = DateConvert.DtoN(DateText)
        If N < 0 Then
            Message.Msg("تاريخ نامعتبر است", MsgBoxStyle.OkOnly)
            Return -1
        End If
        If InYear And (N < StartDate Or N > EndDate) Then
            Message.Msg("تاريخ خارج از سال مالي " & Financyear & " است", MsgBoxStyle.OkOnly)
            Return -2
        End If
        Return 0
    End Function
End Class
