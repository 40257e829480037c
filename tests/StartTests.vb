''' <summary>
''' Checks the first start in an empty working folder: it writes default drive, login and admin
''' values with a trial serial that runs to the end of next month, and shows the licence item until
''' a licence is registered.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub FirstStartWritesDefaultSettingsAndShowsNotConnected()
        Dim user As New Session()

        Dim c = user.Connection()
        Assert.Equal("S:\", c.Drive1)
        Assert.Equal("user", c.Login)
        Assert.Equal("password", c.Admin)
        Assert.Equal(CommonFuncTests.LastDayOfNextMonth(), CommonFunc.SerialLimitGet(c.Serial))
        Assert.Equal("接続されていません", user.Status)
        Assert.True(user.MenuItem("ライセンス入力").Available)
    End Sub

    <Fact>
    Public Sub RegisteredLicenceHidesLicenceEntry()
        Dim user As New Session()
        user.Configure(Sub(c) c.Serial &= "*")

        ' The saved serial is eight characters plus the appended asterisk.
        Assert.Equal(9, user.Connection().Serial.Length)
        Assert.False(user.MenuItem("ライセンス入力").Available)
    End Sub
End Class
