Imports System.IO

Public Class StartTests
    <Fact>
    Public Sub FirstStartWritesDefaultSettingsAndShowsNotConnected()
        Dim user As New User()

        Dim c = user.Connection()
        Assert.Equal("S:\", c.Drive1)
        Assert.Equal("user", c.Login)
        Assert.Equal("password", c.Admin)
        Dim nextMonth = Date.Today.AddMonths(1)
        Dim lastDay = New Date(nextMonth.Year, nextMonth.Month, Date.DaysInMonth(nextMonth.Year, nextMonth.Month))
        Assert.Equal(lastDay.ToString("yyyy/MM/dd"), CommonFunc.SerialLimitGet(c.Serial))
        Assert.Equal("接続されていません", user.Status)
        Assert.True(LicenceItem(user).Available)
    End Sub

    <Fact>
    Public Sub RegisteredLicenceHidesLicenceEntry()
        Dim user As New User()
        user.Configure(Sub(c) c.Serial &= "*")

        Assert.Equal(9, user.Connection().Serial.Length)
        Assert.False(LicenceItem(user).Available)
    End Sub

    Private Shared Function LicenceItem(user As User) As ToolStripItem
        Return user.Window.ContextMenuStrip.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "ライセンス入力")
    End Function
End Class
