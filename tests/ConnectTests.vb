Imports System.IO

Public Class ConnectTests
    <Fact>
    Public Sub ConnectMapsEachDriveAndDisconnectUnmapsThem()
        ' Configure restarts the window with drives S: and T: pointing at two local folders, each
        ' holding one file.
        Dim user = Session.WithTwoDrives()

        user.Choose("接続", Session.Enter("user"))
        Assert.Equal("サーバー接続中", user.Status)
        ' Each mapped drive appears as a folder named like S:\ inside the working folder, so the
        ' sorted relative paths show one file reached through each drive.
        Assert.Equal({"S:\/share1.txt", "T:\/share2.txt"}, Directory.GetFiles(user.Folder, "*.txt", SearchOption.AllDirectories).Select(Function(f) f.Substring(user.Folder.Length + 1)).OrderBy(Function(f) f))

        user.Choose("切断")
        Assert.Equal("接続されていません", user.Status)
        ' Disconnecting removes both drive folders, and Messages stays empty because connecting
        ' and disconnecting happen without any message box.
        Assert.False(Directory.Exists(Path.Combine(user.Folder, "S:\")))
        Assert.False(Directory.Exists(Path.Combine(user.Folder, "T:\")))
        Assert.Empty(user.Messages)
    End Sub

    <Fact>
    Public Sub MissingFolderIsNamedAndLeavesPartConnected()
        Dim user = Session.WithTwoDrives()
        ' Deleting only the second share's folder makes T: fail while S: still connects, which
        ' produces the partial status.
        Directory.Delete(user.Folder & "-shares/share2", True)

        ' The admin password is also accepted at the connection prompt, and OK dismisses the
        ' single error box that names the failed drive.
        user.Choose("接続", Session.Enter("password"), Session.OK)

        Assert.StartsWith("T: が、ネットワークドライブ接続できませんでした。", user.Messages.Single())
        Assert.Equal("一部未接続あり", user.Status)
    End Sub

    <Fact>
    Public Sub ConnectWhenConnectedAndDisconnectWhenNotAskNothing()
        Dim user = Session.WithTwoDrives()
        ' Disconnecting while idle and connecting a second time show only a message box and ask
        ' for no password; the first connect in between still asks for one.
        user.Choose("切断", Session.OK)
        user.Choose("接続", Session.Enter("user"))
        user.Choose("接続", Session.OK)

        Assert.Equal({"既に接続は解除されています。", "既に接続されています。"}, user.Messages)
    End Sub

    <Fact>
    Public Sub ExpiredTrialRefusesToConnect()
        Dim user As New Session()
        ' Saves an expired serial and restarts the window, so connecting stops at the licence
        ' message before any password prompt.
        user.Configure(Sub(c) c.Serial = "01200312") ' the trial serial that ended on 2020/01/31

        user.Choose("接続", Session.OK)

        Assert.Equal("ライセンスを入力してください。", user.Messages.Single())
    End Sub
End Class
