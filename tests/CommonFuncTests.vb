''' <summary>
''' Tests the serial helpers in CommonFunc. A freshly issued serial passes SerialNoCheck and
''' SerialLimitGet gives its limit as yyyy/MM/dd text. An ended serial fails the check unless an
''' asterisk is appended, which marks a registered licence. Short or dateless serials fail the check
''' and give an empty limit. StartTests reuses LastDayOfNextMonth.
''' </summary>
Public Class CommonFuncTests
    ' yyyy/MM/dd, as SerialLimitGet gives it
    Public Shared Function LastDayOfNextMonth() As String
        Dim nextMonth = Date.Today.AddMonths(1)
        ' Takes the month after today and builds its last day from DaysInMonth, so any day in
        ' January gives the last day of February, the 28th or the 29th depending on the year.
        Return New Date(nextMonth.Year, nextMonth.Month, Date.DaysInMonth(nextMonth.Year, nextMonth.Month)).ToString("yyyy/MM/dd")
    End Function

    <Fact>
    Public Sub TrialSerialLastsToTheLastDayOfNextMonth()
        Dim serial = CommonFunc.SerialNoGet()

        Assert.True(CommonFunc.SerialNoCheck(serial))
        Assert.Equal(LastDayOfNextMonth(), CommonFunc.SerialLimitGet(serial))
    End Sub

    <Fact>
    Public Sub PastDateIsRefusedUnlessTheLicenceIsRegistered()
        Const Ended = "01200312" ' the trial serial that ended on 2020/01/31

        Assert.Equal("2020/01/31", CommonFunc.SerialLimitGet(Ended))
        Assert.False(CommonFunc.SerialNoCheck(Ended))
        ' The same expired serial with a trailing asterisk passes the check, so the expiry date is
        ' ignored once the licence is registered.
        Assert.True(CommonFunc.SerialNoCheck(Ended & "*"))
    End Sub

    <Fact>
    Public Sub ShortOrDatelessSerialIsRefusedWithNoLimit()
        ' Both serials yield an empty limit, so the empty string works as the sign that no date
        ' could be read.
        For Each serial In {"0120031", "99999999"}
            Assert.False(CommonFunc.SerialNoCheck(serial))
            Assert.Equal("", CommonFunc.SerialLimitGet(serial))
        Next
    End Sub
End Class
