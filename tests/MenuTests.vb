Imports System.IO

' 接続状況確認, パスワード変更, 設定, ライセンス入力, 最小化, 終了 and the logo
Public Class MenuTests
    <Fact>
    Public Sub StatusViewShowsEachDriveReadOnlyWithTheExpiryDate()
        Dim user = Session.WithTwoDrives()
        ' Removing the second share before connecting leaves one drive connected and one not, so
        ' the two status labels differ.
        Directory.Delete(user.Folder & "-shares/share2", True)
        ' The connection password answers the login prompt, and OK dismisses the error box for T:.
        user.Choose("接続", Session.Enter("user"), Session.OK)
        Dim title = "", status1 = "", status2 = ""

        ' The status view asks for the connection password and then opens the settings form; this
        ' answer reads the form and closes it with Button3.
        user.Choose("接続状況確認", Session.Enter("user"), Sub(setting)
                                                      title = setting.Text
                                                      status1 = Session.Field(setting, "lblStatus1").Text
                                                      status2 = Session.Field(setting, "lblStatus2").Text
                                                      ' In this view the name fields are read-only, and
                                                      ' the path field and Button1 are hidden, so nothing
                                                      ' can be edited or saved.
                                                      Assert.True(CType(Session.Field(setting, "txtName1"), TextBox).ReadOnly)
                                                      Assert.False(Session.Field(setting, "txtPath1").Visible)
                                                      Assert.False(Session.Field(setting, "Button1").Visible)
                                                      Session.Click(setting, "Button3")
                                                  End Sub)

        ' The title joins the view name, full-width spaces and the serial's expiry in parentheses,
        ' using the same date text that SerialLimitGet gives.
        Assert.Equal("接続状況確認　　　有効期限（" & CommonFunc.SerialLimitGet(user.Connection().Serial) & "）", title)
        Assert.Equal("接続中", status1)
        Assert.Equal("未接続", status2)
    End Sub

    <Fact>
    Public Sub StatusViewTitleDropsTheDateOfALicenceAndNamesAnUnreadableSerial()
        Dim user As New Session()
        ' An asterisk-suffixed serial counts as a registered licence, so the title shows no expiry
        ' part.
        user.Configure(Sub(c) c.Serial &= "*")
        Assert.Equal("接続状況確認", StatusViewTitle(user))

        ' A serial with no readable date makes the title say that the serial number cannot be
        ' confirmed, instead of showing a date.
        user.Configure(Sub(c) c.Serial = "unknown")
        Assert.Equal("接続状況確認　　　シリアルナンバーが確認できません", StatusViewTitle(user))
    End Sub

    ''' <summary>
    ''' Opens the status view, keeps its title and closes it with Button3, so the menu action
    ''' finishes without an unanswered dialog.
    ''' </summary>
    Private Shared Function StatusViewTitle(user As Session) As String
        Dim title = ""
        user.Choose("接続状況確認", Session.Enter("user"), Sub(setting)
                                                      title = setting.Text
                                                      Session.Click(setting, "Button3")
                                                  End Sub)
        Return title
    End Function

    <Fact>
    Public Sub PasswordChangeSavesOnlyTheConnectionPassword()
        Dim user = Session.WithTwoDrives()
        ' Snapshot of the saved settings, used to show that only the login field changes.
        Dim before = user.Connection()

        ' The password change reuses the settings form: txtAdmin holds the connection password,
        ' the drive group is hidden, and Button1 saves; OK dismisses the confirmation.
        user.Choose("パスワード変更", Session.Enter("user"), Sub(setting)
                                                       Assert.Equal("パスワード変更　　　有効期限（" & CommonFunc.SerialLimitGet(before.Serial) & "）", setting.Text)
                                                       Assert.Equal("user", Session.Field(setting, "txtAdmin").Text)
                                                       Assert.False(Session.Field(setting, "GroupBox1").Visible)
                                                       Session.Field(setting, "txtAdmin").Text = "changed"
                                                       Session.Click(setting, "Button1")
                                                   End Sub, Session.OK)

        Assert.Equal("パスワードを変更しました！", user.Messages.Single())
        Dim after = user.Connection()
        Assert.Equal("changed", after.Login)
        ' Admin, serial and both drive mappings are written back unchanged next to the new login.
        Assert.Equal({before.Admin, before.Serial, before.Drive1, before.Path1, before.Drive2, before.Path2},
                     {after.Admin, after.Serial, after.Drive1, after.Path1, after.Drive2, after.Path2})
        ' the old password is refused, the new one taken
        user.Choose("接続", Session.Enter("user"), Session.Enter("changed"))
        Assert.Equal("サーバー接続中", user.Status)
    End Sub

    <Fact>
    Public Sub SettingsAreSavedAndUsedAtOnce()
        Dim user As New Session()
        ' Both shares must exist before the form is filled, because saving makes the new settings
        ' available for connecting at once.
        Dim share1 = user.Share("share1"), share2 = user.Share("share2")

        user.Choose("設定", Session.Enter("password"), Sub(setting)
                                                     Dim drives = CType(Session.Field(setting, "cmbDrive2"), ComboBox)
                                                     ' The second drive list runs from D:\ to Z:\.
                                                     Assert.Equal("D:\", drives.Items(0))
                                                     Assert.Equal("Z:\", drives.Items(drives.Items.Count - 1))
                                                     Assert.Equal("password", Session.Field(setting, "txtAdmin").Text)
                                                     ' Only Path1 is set, so Drive1 keeps its default
                                                     ' S:\.
                                                     Session.Field(setting, "txtPath1").Text = share1
                                                     Session.Field(setting, "txtName2").Text = "Tドライブ"
                                                     drives.SelectedItem = "T:\"
                                                     Session.Field(setting, "txtPath2").Text = share2
                                                     Session.Field(setting, "txtAdmin").Text = "admin2"
                                                     Session.Click(setting, "Button1")
                                                 End Sub, Session.OK, Session.OK)

        Assert.Equal("設定ファイルを更新しました！", user.Messages.Last())
        Dim saved = user.Connection()
        ' The admin password becomes admin2 while the connection login stays at its default.
        Assert.Equal({"T:\", share2, "admin2", "user"}, {saved.Drive2, saved.Path2, saved.Admin, saved.Login})
        ' The new admin password works at the connection prompt without a restart, so the saved
        ' settings are read again when connecting.
        user.Choose("接続", Session.Enter("admin2"))
        Assert.Equal("サーバー接続中", user.Status)
    End Sub

    <Fact>
    Public Sub SettingsAreRefusedWhileConnected()
        Dim user = Session.WithTwoDrives()
        user.Choose("接続", Session.Enter("user"))

        ' While connected the settings item shows only a refusal box and asks for no password.
        user.Choose("設定", Session.OK)

        Assert.Equal("ネットワーク接続中は設定はできません。", user.Messages.Single())
    End Sub

    <Fact>
    Public Sub LicenceEntryEndsAfterThreeWrongCodesAndChangesNothing()
        Dim user As New Session()
        ' The settings file bytes before the attempt, compared afterwards to prove that nothing
        ' was written.
        Dim before = File.ReadAllBytes(Path.Combine(user.Folder, "Connection.xml"))

        ' A licence entry is asked three times and none of the entries is taken as a code, so the
        ' limit message ends the attempt.
        user.Choose("ライセンス入力", Session.Enter("user"), Session.Enter("password"), Session.Enter("License"), Session.OK)

        Assert.Equal("エラーが規定回数を超えました。", user.Messages.Single())
        Assert.Equal(before, File.ReadAllBytes(Path.Combine(user.Folder, "Connection.xml")))
        ' The item stays visible because no licence was registered.
        Assert.True(user.MenuItem("ライセンス入力").Available)
    End Sub

    <Fact>
    Public Sub MinimiseMinimisesTheWindow()
        Dim user As New Session()

        user.Choose("最小化")

        ' the window manager minimises the window a moment later
        Dim until = Date.Now.AddSeconds(5)
        Do While user.Window.WindowState <> FormWindowState.Minimized AndAlso Date.Now < until
            Application.DoEvents()
        Loop
        Assert.Equal(FormWindowState.Minimized, user.Window.WindowState)
    End Sub

    <Fact>
    Public Sub ExitAsksFirstOnlyWhileConnected()
        Dim idle As New Session()
        ' With no connection the exit item closes the window at once, without asking anything.
        idle.Choose("終了")
        Assert.True(idle.Window.IsDisposed)

        Dim user = Session.WithTwoDrives()
        user.Choose("接続", Session.Enter("user"))
        ' Cancel on the question keeps the window open, and OK then closes it; the same question
        ' appears both times.
        user.Choose("終了", Session.Press(DialogResult.Cancel))
        Assert.False(user.Window.IsDisposed)
        user.Choose("終了", Session.OK)
        Assert.True(user.Window.IsDisposed)
        Assert.Equal({"接続したまま、終了してよろしいですか？", "接続したまま、終了してよろしいですか？"}, user.Messages)
    End Sub

    <Fact>
    Public Sub DoubleClickSwapsTheLogos()
        Dim user As New Session()
        Dim logo = user.Window.Controls("pbxLogo"), logos = user.Window.Controls("pbxLogos")

        ' OnDoubleClick is protected, so it is raised by reflection; each double-click hides the
        ' clicked logo and shows the other one.
        Session.Raise(logo, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal({False, True}, {logo.Visible, logos.Visible})
        Session.Raise(logos, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal({True, False}, {logo.Visible, logos.Visible})
    End Sub
End Class
