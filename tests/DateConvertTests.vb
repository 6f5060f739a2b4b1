Imports JMPUB
Imports Xunit

Public Class DateConvertTests
    <Fact>
    Public Sub PersianDatesRoundTripAtALeapYearEnd()
        Assert.Equal(14031230, DateConvert.DtoN("1403/12/30"))
        Assert.Equal("1403/12/30", DateConvert.NtoD(14031230))
        Assert.Equal(-1, DateConvert.DtoN("1402/12/30"))
    End Sub
End Class
