Imports JMPUB
Imports Xunit

Public Class DateConvertTests
    ' Day numbers as the parts' SQL counts them: 1381/06/03 (2002/08/25) is day 11481.
    <Fact>
    Public Sub PersianDatesRoundTripAtALeapYearEnd()
        Assert.Equal(11481, DateConvert.DtoN("1381/06/03"))
        Assert.Equal(19724, DateConvert.DtoN("1403/12/30"))
        Assert.Equal("1403/12/30", DateConvert.NtoD(19724))
        Assert.Equal(19725, DateConvert.DtoN("1404/01/01"))
        Assert.Equal(-1, DateConvert.DtoN("1402/12/30"))
    End Sub
End Class
