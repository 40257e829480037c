Imports System.ComponentModel
Imports System.IO
Imports System.Xml.Serialization                ' XMLシリアライザー
Imports System.Runtime.InteropServices

''' <summary>
''' Form that maps up to five network shares to drive letters. Settings live in an XML file that is
''' read into the public Pb_ fields. ConnectCheck recomputes ConnectStatus after each action that
''' may change drives. The menu handlers consult that status before connecting, disconnecting,
''' editing settings or exiting.
''' </summary>
Public Class TELVOLIX

#Region "変数定義"
    ''' <summary>
    ''' Holds the last ConnectCheck result: 0 means no configured drive is reachable, 1 means some
    ''' are reachable and some are not, and 2 means all are reachable. It starts at 0 and changes
    ''' only when a ConnectCheck return value is assigned to it.
    ''' </summary>
    Private ConnectStatus As Integer = 0        ' ネットワーク接続状態

    ''' <summary>
    ''' Set once in the load handler and used for every later read and write of the settings file,
    ''' so it depends on the working directory at startup. No separator is inserted between the
    ''' directory and CommonConst.XmlFileName.
    ''' </summary>
    Private XmlFilePass As String               ' 設定ファイルフルパス

    ''' <summary>
    ''' Five slots of Name, Drive, Path, User and Pass, filled from the matching ConnectClass
    ''' fields. Connect, disconnect and ConnectCheck all skip a slot whose Drive is an empty string.
    ''' Drive is kept with a trailing backslash, as in "S:\".
    ''' </summary>
    Public Pb_Name1 As String                   ' ドライブ文字
    Public Pb_Drive1 As String                  ' ドライブ文字
    Public Pb_Path1 As String                   ' サーバーPATH
    Public Pb_User1 As String                   ' ユーザーID
    Public Pb_Pass1 As String                   ' パスワード

    Public Pb_Name2 As String                   ' ドライブ文字
    Public Pb_Drive2 As String                  ' ドライブ文字
    Public Pb_Path2 As String                   ' サーバーPATH
    Public Pb_User2 As String                   ' ユーザーID
    Public Pb_Pass2 As String                   ' パスワード

    Public Pb_Name3 As String                   ' ドライブ文字
    Public Pb_Drive3 As String                  ' ドライブ文字
    Public Pb_Path3 As String                   ' サーバーPATH
    Public Pb_User3 As String                   ' ユーザーID
    Public Pb_Pass3 As String                   ' パスワード

    Public Pb_Name4 As String                   ' ドライブ文字
    Public Pb_Drive4 As String                  ' ドライブ文字
    Public Pb_Path4 As String                   ' サーバーPATH
    Public Pb_User4 As String                   ' ユーザーID
    Public Pb_Pass4 As String                   ' パスワード

    Public Pb_Name5 As String                   ' ドライブ文字
    Public Pb_Drive5 As String                  ' ドライブ文字
    Public Pb_Path5 As String                   ' サーバーPATH
    Public Pb_User5 As String                   ' ユーザーID
    Public Pb_Pass5 As String                   ' パスワード

    Public Pb_Login As String                   ' ログイン時パスワード
    Public Pb_Admin As String                   ' 設定時パスワード

    ''' <summary>
    ''' Tested by length at load and passed to CommonFunc.SerialNoCheck before connecting. The
    ''' license menu extends it and writes it back to the file.
    ''' </summary>
    Public Pb_Serial As String                  ' ライセンス
#End Region

    ' クラスのメンバ変数を定義
    Public Class ConnectClass
        ''' <summary>
        ''' Shape of the settings file. XmlSerializer maps each public field to an element of the
        ''' same name, so renaming or removing a field changes what is written and what older files
        ''' load into.
        ''' </summary>
        Public Name1 As String
        Public Drive1 As String
        Public Path1 As String
        Public User1 As String
        Public Pass1 As String

        Public Name2 As String
        Public Drive2 As String
        Public Path2 As String
        Public User2 As String
        Public Pass2 As String

        Public Name3 As String
        Public Drive3 As String
        Public Path3 As String
        Public User3 As String
        Public Pass3 As String

        Public Name4 As String
        Public Drive4 As String
        Public Path4 As String
        Public User4 As String
        Public Pass4 As String

        Public Name5 As String
        Public Drive5 As String
        Public Path5 As String
        Public User5 As String
        Public Pass5 As String

        Public Login As String
        Public Admin As String
        Public Serial As String
    End Class

    Private Const RESOURCE_CONNECTED As Long = &H1          ' 接続中
    Private Const RESOURCETYPE_ANY As Long = &H0            ' 未定義
    Private Const RESOURCEDISPLAYTYPE_SHARE As Long = &H3   ' 共有
    ''' <summary>
    ''' Passed only by DisconnectDrive; ConnectDrive passes 0 as its flag instead.
    ''' </summary>
    Private Const CONNECT_UPDATE_PROFILE As Long = &H1      ' 接続プロファイルを更新

    Structure NETRESOURCE
        ''' <summary>
        ''' Fields are marshalled in declaration order to the native structure of the same name, so
        ''' their order and types have to stay as they are.
        ''' </summary>
        Public dwScope As Int32
        Public dwType As Int32
        Public dwDisplayType As Int32
        Public dwUsage As Int32
        Public LocalName As String
        Public RemoteName As String
        Public Comment As String
        Public Provider As String
    End Structure

    ' WNetAddConnection2 API宣言
    Declare Function WNetAddConnection2 Lib "mpr.dll" _
        Alias "WNetAddConnection2A" (ByRef netResource As NETRESOURCE, _
        <MarshalAs(UnmanagedType.LPStr)> ByVal password As String, _
        <MarshalAs(UnmanagedType.LPStr)> ByVal Username As String, _
        ByVal Flag As Integer) As Integer

    ' WNetCancelConnection2 API宣言
    Declare Function WNetCancelConnection2 Lib "mpr.dll" _
        Alias "WNetCancelConnection2A" _
        (ByVal lpName As String, _
        ByVal dwFlags As Integer, ByVal fForce As Integer) As Integer

#Region "フォーム系"
    ' ***** フォームロード
    Private Sub TELVOLIX_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '  設定ファイルのフルパス名
        XmlFilePass = System.Environment.CurrentDirectory & CommonConst.XmlFileName
        ' Any failure while creating, reading or applying the settings is reported and then closes
        ' the form. This includes a file that lacks an element.
        Try
            ' ファイル存在チェック
            If System.IO.File.Exists(XmlFilePass) = False Then
                ' 存在しない場合作成
                ' クラスをインスタンス化
                Dim cCon As New ConnectClass
                ' プロパティを設定
                cCon.Name1 = "Sドライブ"
                cCon.Drive1 = "S:\"
                cCon.Path1 = "\\192.168.1.11\sample_d"
                ' Each unused field is set to an empty string rather than left Nothing. The
                ' serializer writes an empty string as an empty element, which reads back as "". A
                ' Nothing field would be left out of the file and read back as Nothing, and the
                ' ToString calls below would then throw.
                cCon.User1 = ""
                cCon.Pass1 = ""
                cCon.Name2 = ""
                cCon.Drive2 = ""
                cCon.Path2 = ""
                cCon.User2 = ""
                cCon.Pass2 = ""
                cCon.Name3 = ""
                cCon.Drive3 = ""
                cCon.Path3 = ""
                cCon.User3 = ""
                cCon.Pass3 = ""
                cCon.Name4 = ""
                cCon.Drive4 = ""
                cCon.Path4 = ""
                cCon.User4 = ""
                cCon.Pass4 = ""
                cCon.Name5 = ""
                cCon.Drive5 = ""
                cCon.Path5 = ""
                cCon.User5 = ""
                cCon.Pass5 = ""
                ' Login and Admin are seeded from CommonConst, and Serial from
                ' CommonFunc.SerialNoGet; the license menu later extends this stored Serial.
                cCon.Login = CommonConst.user
                cCon.Admin = CommonConst.passwd
                cCon.Serial = CommonFunc.SerialNoGet

                ' XMLシリアライザーをインスタンス化
                Dim xmlseria As New XmlSerializer(GetType(ConnectClass))
                ' 書き込みファイルストリームをインスタンス化
                Dim fstxml1 As New FileStream(XmlFilePass, FileMode.Create)
                ' シリアライズ実行
                xmlseria.Serialize(fstxml1, cCon)
                ' ファイルストリームクローズ
                fstxml1.Close()
            End If

            '  XMLファイル読込み
            Dim serializer As New XmlSerializer(GetType(ConnectClass))    ' XMLシリアライザーをインスタンス化
            Dim cConnect As ConnectClass
            ' FileMode.Open throws if the file is gone. The Using block closes the stream even
            ' when deserialization fails.
            Using stream As New FileStream(XmlFilePass, FileMode.Open)    ' 読み込みファイルストリームをインスタンス化
                cConnect = DirectCast(serializer.Deserialize(stream), ConnectClass)   ' デシリアライズ実行とプロパティ取得
            End Using                                                     ' ストリームクローズ

            ' 変数に格納
            Pb_Name1 = cConnect.Name1.ToString          ' ドライブ
            ' ToString throws on a field that read back as Nothing, so a settings file missing any
            ' element ends in the catch below. The same run of assignments is repeated in the
            ' password and settings handlers and has to be kept in step with them.
            Pb_Drive1 = cConnect.Drive1.ToString        ' ドライブ
            Pb_Path1 = cConnect.Path1.ToString          ' PATH
            Pb_User1 = cConnect.User1.ToString          ' ユーザーID
            Pb_Pass1 = cConnect.Pass1.ToString          ' パスワード
            Pb_Name2 = cConnect.Name2.ToString          ' ドライブ
            Pb_Drive2 = cConnect.Drive2.ToString        ' ドライブ
            Pb_Path2 = cConnect.Path2.ToString          ' PATH
            Pb_User2 = cConnect.User2.ToString          ' ユーザーID
            Pb_Pass2 = cConnect.Pass2.ToString          ' パスワード
            Pb_Name3 = cConnect.Name3.ToString          ' ドライブ
            Pb_Drive3 = cConnect.Drive3.ToString        ' ドライブ
            Pb_Path3 = cConnect.Path3.ToString          ' PATH
            Pb_User3 = cConnect.User3.ToString          ' ユーザーID
            Pb_Pass3 = cConnect.Pass3.ToString          ' パスワード
            Pb_Name4 = cConnect.Name4.ToString          ' ドライブ
            Pb_Drive4 = cConnect.Drive4.ToString        ' ドライブ
            Pb_Path4 = cConnect.Path4.ToString          ' PATH
            Pb_User4 = cConnect.User4.ToString          ' ユーザーID
            Pb_Pass4 = cConnect.Pass4.ToString          ' パスワード
            Pb_Name5 = cConnect.Name5.ToString          ' ドライブ
            Pb_Drive5 = cConnect.Drive5.ToString        ' ドライブ
            Pb_Path5 = cConnect.Path5.ToString          ' PATH
            Pb_User5 = cConnect.User5.ToString          ' ユーザーID
            Pb_Pass5 = cConnect.Pass5.ToString          ' パスワード
            Pb_Login = cConnect.Login.ToString          ' ログイン
            Pb_Admin = cConnect.Admin.ToString          ' 管理者
            Pb_Serial = cConnect.Serial.ToString        ' シリアルNo


            ' ライセンスが登録済みなら、ライセンス入力メニューを隠す
            If Pb_Serial.Length = 9 Then
                ' The license menu is hidden only when the stored Serial has exactly nine
                ' characters. Each registration appends one character, so an eight-character value
                ' reaches nine after one registration.
                ToolStripMenuItem7.Visible = False
            End If

            ' 接続チェック
            ConnectStatus = ConnectCheck()

            ' 常に右下に表示させる
            Dim ky As Integer = System.Windows.Forms.Screen.GetWorkingArea(Me).Height
            Dim kx As Integer = System.Windows.Forms.Screen.GetWorkingArea(Me).Width
            Dim ey As Integer = Me.Size.Height
            Dim ex As Integer = Me.Size.Width
            ' The working area excludes the taskbar. For a working area of 1920 by 1040 that
            ' starts at 0,0 and a form of 300 by 200, the form is placed at (1620, 840), so its
            ' bottom right corner meets the working area's corner.
            Me.SetDesktopLocation(kx - ex, ky - ey)

            '  最初はロゴの文字
            pbxLogo.Visible = True
            ' The double click handler toggles between pbxLogo and pbxLogos so that exactly one of
            ' them is visible.
            pbxLogos.Visible = False

        Catch ex As Exception
            MessageBox.Show("プログラムエラー" & vbCrLf & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' メニュー起動禁止
            Me.Close()
        End Try
    End Sub
#End Region

#Region "トレイメニュー"
    ' ***** 接続
    Private Sub NetworkConnect_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem0.Click

        ' ライセンスコードの判定（超簡単）
        If CommonFunc.SerialNoCheck(Pb_Serial) = False Then
            ' The license is tested before the connection status and before the password dialog,
            ' so without a passing serial this menu never opens LoginCheck.
            MessageBox.Show("ライセンスを入力してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '  既に接続されていた場合
        If ConnectStatus = 2 Then
            ' Only the fully connected state blocks. With status 1 the user can connect again, and
            ' every configured slot is attempted once more.
            MessageBox.Show("既に接続されています。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Try
            '  パスワードが合っているかどうかのチェック
            Dim LoginCh As New LoginCheck
            ' TypeKbn is 0 here, 1 for settings and 9 for the license. After ShowDialog returns, a
            ' RetCd of 0 ends silently and a negative RetCd reports that the retry limit was
            ' exceeded. Any positive value lets the action proceed.
            LoginCh.TypeKbn = 0
            LoginCh.ShowDialog()

            If LoginCh.RetCd = 0 Then
                Exit Sub
            ElseIf LoginCh.RetCd < 0 Then
                MessageBox.Show("エラーが規定回数を超えました。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' ドライブ接続
            If Pb_Drive1 <> String.Empty Then
                ' The stored letter keeps its backslash for Directory.Exists, but the API is given
                ' the bare device name, so "S:\" becomes "S:". Slots are handled in order from 1
                ' to 5, and the first ConnectDrive that throws skips all later slots.
                ConnectDrive(Pb_Path1, Pb_Drive1.Replace("\", ""), Pb_User1, Pb_Pass1)
            End If

            If Pb_Drive2 <> String.Empty Then
                ConnectDrive(Pb_Path2, Pb_Drive2.Replace("\", ""), Pb_User2, Pb_Pass2)
            End If

            If Pb_Drive3 <> String.Empty Then
                ConnectDrive(Pb_Path3, Pb_Drive3.Replace("\", ""), Pb_User3, Pb_Pass3)
            End If

            If Pb_Drive4 <> String.Empty Then
                ConnectDrive(Pb_Path4, Pb_Drive4.Replace("\", ""), Pb_User4, Pb_Pass4)
            End If

            If Pb_Drive5 <> String.Empty Then
                ConnectDrive(Pb_Path5, Pb_Drive5.Replace("\", ""), Pb_User5, Pb_Pass5)
            End If

            ' 接続チェック
            ConnectStatus = ConnectCheck()
        Catch ex As Exception
            ' Re-checking matters here because slots handled before the failure may already be
            ' mapped, which leaves the status at 1 rather than 0.
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' 接続チェック
            ConnectStatus = ConnectCheck()
        End Try

    End Sub

    ' ***** 切断
    Private Sub NetworkDisconnect_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click

        '  既に解除されていた場合
        If ConnectStatus = 0 Then
            ' Only status 0 blocks, so a partial connection (status 1) can still be disconnected.
            MessageBox.Show("既に接続は解除されています。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Try
            ' ドライブ切断
            If Pb_Drive1 <> String.Empty Then
                ' As with connecting, the first DisconnectDrive that throws skips the remaining
                ' slots.
                DisconnectDrive(Pb_Drive1.Replace("\", ""))
            End If

            If Pb_Drive2 <> String.Empty Then
                DisconnectDrive(Pb_Drive2.Replace("\", ""))
            End If

            If Pb_Drive3 <> String.Empty Then
                DisconnectDrive(Pb_Drive3.Replace("\", ""))
            End If

            If Pb_Drive4 <> String.Empty Then
                DisconnectDrive(Pb_Drive4.Replace("\", ""))
            End If

            If Pb_Drive5 <> String.Empty Then
                DisconnectDrive(Pb_Drive5.Replace("\", ""))
            End If

            ' 接続チェック
            ConnectStatus = ConnectCheck()
        Catch ex As Exception
            ' This catch does not call ConnectCheck. ConnectStatus and the status display
            ' therefore keep their values from before the disconnect attempt.
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' ***** ネットワークドライブ接続状況
    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        '  パスワードが合っているかどうかのチェック
        Dim LoginCh As New LoginCheck
        LoginCh.TypeKbn = 0
        LoginCh.ShowDialog()

        ' A RetCd of 0 falls through with nothing to do. This handler has no Try, so an exception
        ' from the dialogs is not caught here.
        If LoginCh.RetCd = 0 Then
        ElseIf LoginCh.RetCd < 0 Then
            MessageBox.Show("エラーが規定回数を超えました。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' ネットワークドライブ接続状況の表示
            Dim RunKbn As String = "0"
            ' RunKbn is passed to the Setting form as a string: "0" here, "1" for the password
            ' change and "2" for the settings menu. Only ConnectCheck is rerun afterwards; this
            ' handler does not reread the settings file.
            Dim MyChildForm1 As New Setting(RunKbn)
            MyChildForm1.StartPosition = FormStartPosition.CenterScreen
            MyChildForm1.ShowDialog(Me)
            ' 接続チェック
            ConnectStatus = ConnectCheck()
        End If

    End Sub

    ' ***** パスワード変更
    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Try
            '  パスワードが合っているかどうかのチェック
            Dim LoginCh As New LoginCheck
            LoginCh.TypeKbn = 0
            LoginCh.ShowDialog()

            If LoginCh.RetCd = 0 Then
                Exit Sub
            ElseIf LoginCh.RetCd < 0 Then
                MessageBox.Show("エラーが規定回数を超えました。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' 設定ファイル変更
            Dim RunKbn As String = "1"
            ' When the dialog closes, the settings file is reread whether or not anything changed,
            ' so the Pb_ fields match the file.
            Dim MyChildForm1 As New Setting(RunKbn)
            MyChildForm1.StartPosition = FormStartPosition.CenterScreen
            MyChildForm1.ShowDialog(Me)

            ' XMLファイル読込み
            Dim serializer As New XmlSerializer(GetType(ConnectClass))    ' XMLシリアライザーをインスタンス化
            Dim cConnect As ConnectClass
            Using stream As New FileStream(XmlFilePass, FileMode.Open)    ' 読み込みファイルストリームをインスタンス化
                cConnect = DirectCast(serializer.Deserialize(stream), ConnectClass)   ' デシリアライズ実行とプロパティ取得
            End Using                                                     ' ストリームクローズ

            ' 変数に格納
            Pb_Name1 = cConnect.Name1.ToString          ' ドライブ
            Pb_Drive1 = cConnect.Drive1.ToString        ' ドライブ
            Pb_Path1 = cConnect.Path1.ToString          ' PATH
            Pb_User1 = cConnect.User1.ToString          ' ユーザーID
            Pb_Pass1 = cConnect.Pass1.ToString          ' パスワード
            Pb_Name2 = cConnect.Name2.ToString          ' ドライブ
            Pb_Drive2 = cConnect.Drive2.ToString        ' ドライブ
            Pb_Path2 = cConnect.Path2.ToString          ' PATH
            Pb_User2 = cConnect.User2.ToString          ' ユーザーID
            Pb_Pass2 = cConnect.Pass2.ToString          ' パスワード
            Pb_Name3 = cConnect.Name3.ToString          ' ドライブ
            Pb_Drive3 = cConnect.Drive3.ToString        ' ドライブ
            Pb_Path3 = cConnect.Path3.ToString          ' PATH
            Pb_User3 = cConnect.User3.ToString          ' ユーザーID
            Pb_Pass3 = cConnect.Pass3.ToString          ' パスワード
            Pb_Name4 = cConnect.Name4.ToString          ' ドライブ
            Pb_Drive4 = cConnect.Drive4.ToString        ' ドライブ
            Pb_Path4 = cConnect.Path4.ToString          ' PATH
            Pb_User4 = cConnect.User4.ToString          ' ユーザーID
            Pb_Pass4 = cConnect.Pass4.ToString          ' パスワード
            Pb_Name5 = cConnect.Name5.ToString          ' ドライブ
            Pb_Drive5 = cConnect.Drive5.ToString        ' ドライブ
            Pb_Path5 = cConnect.Path5.ToString          ' PATH
            Pb_User5 = cConnect.User5.ToString          ' ユーザーID
            Pb_Pass5 = cConnect.Pass5.ToString          ' パスワード
            Pb_Login = cConnect.Login.ToString          ' ログイン
            Pb_Admin = cConnect.Admin.ToString          ' 管理者
            Pb_Serial = cConnect.Serial.ToString        ' シリアルNo

            ' 接続チェック
            ConnectStatus = ConnectCheck()
        Catch ex As Exception
            ' Any failure shows this message, including a missing or incomplete settings file. The
            ' form stays open, and any Pb_ fields already assigned keep their new values.
            MessageBox.Show("プログラムを終了します。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' ***** 設定
    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click

        '  既に接続されていた場合
        If ConnectStatus > 0 Then
            ' Any status above 0 blocks, so even a partial connection must be disconnected before
            ' editing. Disconnect uses the current Pb_Drive values, so changing them while drives
            ' are mapped would leave mappings that the disconnect menu no longer targets.
            MessageBox.Show("ネットワーク接続中は設定はできません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Try
            '  パスワードが合っているかどうかのチェック
            Dim LoginCh As New LoginCheck
            ' The settings menu is the only caller that uses TypeKbn 1.
            LoginCh.TypeKbn = 1
            LoginCh.ShowDialog()

            If LoginCh.RetCd = 0 Then
                Exit Sub
            ElseIf LoginCh.RetCd < 0 Then
                MessageBox.Show("エラーが規定回数を超えました。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' 設定ファイル変更
            Dim RunKbn As String = "2"
            Dim MyChildForm1 As New Setting(RunKbn)
            MyChildForm1.StartPosition = FormStartPosition.CenterScreen
            MyChildForm1.ShowDialog(Me)

            ' XMLファイル読込み
            Dim serializer As New XmlSerializer(GetType(ConnectClass))    ' XMLシリアライザーをインスタンス化
            Dim cConnect As ConnectClass
            Using stream As New FileStream(XmlFilePass, FileMode.Open)    ' 読み込みファイルストリームをインスタンス化
                cConnect = DirectCast(serializer.Deserialize(stream), ConnectClass)   ' デシリアライズ実行とプロパティ取得
            End Using                                                     ' ストリームクローズ

            ' 変数に格納
            Pb_Name1 = cConnect.Name1.ToString          ' ドライブ
            Pb_Drive1 = cConnect.Drive1.ToString        ' ドライブ
            Pb_Path1 = cConnect.Path1.ToString          ' PATH
            Pb_User1 = cConnect.User1.ToString          ' ユーザーID
            Pb_Pass1 = cConnect.Pass1.ToString          ' パスワード
            Pb_Name2 = cConnect.Name2.ToString          ' ドライブ
            Pb_Drive2 = cConnect.Drive2.ToString        ' ドライブ
            Pb_Path2 = cConnect.Path2.ToString          ' PATH
            Pb_User2 = cConnect.User2.ToString          ' ユーザーID
            Pb_Pass2 = cConnect.Pass2.ToString          ' パスワード
            Pb_Name3 = cConnect.Name3.ToString          ' ドライブ
            Pb_Drive3 = cConnect.Drive3.ToString        ' ドライブ
            Pb_Path3 = cConnect.Path3.ToString          ' PATH
            Pb_User3 = cConnect.User3.ToString          ' ユーザーID
            Pb_Pass3 = cConnect.Pass3.ToString          ' パスワード
            Pb_Name4 = cConnect.Name4.ToString          ' ドライブ
            Pb_Drive4 = cConnect.Drive4.ToString        ' ドライブ
            Pb_Path4 = cConnect.Path4.ToString          ' PATH
            Pb_User4 = cConnect.User4.ToString          ' ユーザーID
            Pb_Pass4 = cConnect.Pass4.ToString          ' パスワード
            Pb_Name5 = cConnect.Name5.ToString          ' ドライブ
            Pb_Drive5 = cConnect.Drive5.ToString        ' ドライブ
            Pb_Path5 = cConnect.Path5.ToString          ' PATH
            Pb_User5 = cConnect.User5.ToString          ' ユーザーID
            Pb_Pass5 = cConnect.Pass5.ToString          ' パスワード
            Pb_Login = cConnect.Login.ToString          ' ログイン
            Pb_Admin = cConnect.Admin.ToString          ' 管理者
            Pb_Serial = cConnect.Serial.ToString        ' シリアルNo

            ' 接続チェック
            ConnectStatus = ConnectCheck()

            ' メニューを操作できるように
            ToolStripMenuItem0.Enabled = True
            ' Items 0 to 3 are enabled here and again after license registration; nothing in this
            ' class disables them.
            ToolStripMenuItem1.Enabled = True
            ToolStripMenuItem2.Enabled = True
            ToolStripMenuItem3.Enabled = True
        Catch ex As Exception
            MessageBox.Show("プログラムを終了します。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' ***** 最小化
    Private Sub FormMinimize_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ' ***** 終了
    Private Sub FormEnd_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem6.Click

        '  接続時
        If ConnectStatus <> 0 Then
            ' Me.Close does not call DisconnectDrive, so exiting with status 1 or 2 leaves the
            ' mappings in place. The user is asked first, and Cancel keeps the form open.
            Dim rtnC As DialogResult = MessageBox.Show("接続したまま、終了してよろしいですか？", "確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)  ' 終了処理
            If rtnC = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        Me.Close()
    End Sub

#End Region

    ' ***** ライセンス入力
    Private Sub ToolStripMenuItem7_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem7.Click

        Try

            '  パスワードが合っているかどうかのチェック
            Dim LoginCh As New LoginCheck
            ' TypeKbn 9 is used only for license entry.
            LoginCh.TypeKbn = 9
            LoginCh.ShowDialog()

            If LoginCh.RetCd = 0 Then
                Exit Sub
            ElseIf LoginCh.RetCd < 0 Then
                MessageBox.Show("エラーが規定回数を超えました。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If


            ' XMLシリアライザーをインスタンス化
            Dim serializer As New XmlSerializer(GetType(ConnectClass))

            ' 読み込みファイルストリームをインスタンス化
            Dim stream1 As New FileStream(XmlFilePass, FileMode.Open)

            ' デシリアライズ実行とプロパティ取得
            Dim cConnect As ConnectClass = DirectCast(serializer.Deserialize(stream1), ConnectClass)

            ' ストリームクローズ
            stream1.Close()

            ' Each successful registration adds one "*" to the stored serial, so registering twice
            ' adds two. The new value is written back with the same serializer, and
            ' FileMode.Create recreates the file.
            Pb_Serial = cConnect.Serial & "*"

            'ライセンスを設定
            cConnect.Serial = Pb_Serial

            ' 書き込みファイルストリームをインスタンス化
            Dim stream2 As New FileStream(XmlFilePass, FileMode.Create)

            ' シリアライズ実行
            serializer.Serialize(stream2, cConnect)

            ' ファイルストリームクローズ
            stream2.Close()

            MsgBox("ライセンスを登録しました！", , Nothing)

            ' メニューを操作できるように
            ToolStripMenuItem0.Enabled = True
            ToolStripMenuItem1.Enabled = True
            ToolStripMenuItem2.Enabled = True
            ToolStripMenuItem3.Enabled = True

            ' ライセンス番号入力用メニューを非表示
            ToolStripMenuItem7.Visible = False

        Catch ex As Exception
            ' Every failure in this handler is reported with this message, not only a missing
            ' file.
            MessageBox.Show("設定ファイルが存在しません。" & vbCrLf & _
                            "プログラムを終了して、やり直して下さい。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' ***** ロゴ切替
    Private Sub pbxLogo_DoubleClick(sender As System.Object, e As System.EventArgs) Handles pbxLogo.DoubleClick, pbxLogos.DoubleClick

        ' Both picture boxes share this handler. sender is late-bound, so name is resolved at run
        ' time, and any sender other than pbxLogo brings pbxLogo back.
        If sender.name = "pbxLogo" Then
            pbxLogo.Visible = False
            pbxLogos.Visible = True
        Else
            pbxLogo.Visible = True
            pbxLogos.Visible = False
        End If

    End Sub

#Region "ネットワーク接続処理"
    ' ***** 接続状態チェック
    '   0:未接続  1:一部未接続  2:接続中
    Public Function ConnectCheck() As Integer
        ' Each configured slot is tested with Directory.Exists on its stored letter, such as
        ' "S:\", and an empty Drive is ignored. Any exception during the tests ends in the catch.
        Dim ret As Integer
        Dim isConnected As Boolean
        Dim isNotConnected As Boolean
        Try
            isConnected = False
            isNotConnected = False
            ret = 0

            If Pb_Drive1 <> String.Empty Then
                If System.IO.Directory.Exists(Pb_Drive1) Then
                    isConnected = True
                Else
                    isNotConnected = True
                End If
            End If
            If Pb_Drive2 <> String.Empty Then
                If System.IO.Directory.Exists(Pb_Drive2) Then
                    isConnected = True
                Else
                    isNotConnected = True
                End If
            End If
            If Pb_Drive3 <> String.Empty Then
                If System.IO.Directory.Exists(Pb_Drive3) Then
                    isConnected = True
                Else
                    isNotConnected = True
                End If
            End If
            If Pb_Drive4 <> String.Empty Then
                If System.IO.Directory.Exists(Pb_Drive4) Then
                    isConnected = True
                Else
                    isNotConnected = True
                End If
            End If
            If Pb_Drive5 <> String.Empty Then
                If System.IO.Directory.Exists(Pb_Drive5) Then
                    isConnected = True
                Else
                    isNotConnected = True
                End If
            End If

            ' Example: slots 1 and 2 are configured, S:\ exists and T:\ does not, so both flags
            ' are set and the result is 1. If both exist, the result is 2. With no slot configured
            ' neither flag is set, and the result is 0, the same as when nothing is reachable.
            If isConnected Then
                If isNotConnected Then
                    ret = 1
                Else
                    ret = 2
                End If
            Else
                ret = 0
            End If

            ' 状態表示
            Select Case ret
                ' Every call also refreshes the icons and the label, so callers only need to store
                ' the return value.
                Case 1
                    pbxLogin.Visible = False
                    pbxLogoff.Visible = False
                    pbxCautions.Visible = True
                    lblStatus.Text = "一部未接続あり"
                    lblStatus.ForeColor = Color.Magenta
                Case 2
                    pbxLogin.Visible = True
                    pbxLogoff.Visible = False
                    pbxCautions.Visible = False
                    lblStatus.Text = "サーバー接続中"
                    lblStatus.ForeColor = Color.Blue
                Case Else
                    pbxLogin.Visible = False
                    pbxLogoff.Visible = True
                    pbxCautions.Visible = False
                    lblStatus.Text = "接続されていません"
                    lblStatus.ForeColor = Color.Red
            End Select
        Catch ex As Exception
            MessageBox.Show("プログラムエラー" & vbCrLf & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' ret is set to 0 before the checks, so an exception during the checks returns 0. An
        ' exception raised while updating the display returns the value already computed.
        Return ret
    End Function

    ' ***** ネットワークドライブ接続関数
    Public Function ConnectDrive(ByVal RemoteName As String, ByVal LocalName As String, _
                                 Optional ByVal username As String = Nothing, _
                                 Optional ByVal password As String = Nothing) As  _
                                 Integer
        Try
            ' The wait cursor and the disabled pbxCautions are restored in Finally, whether the
            ' call succeeds or throws.
            Cursor = Cursors.WaitCursor
            pbxCautions.Enabled = False

            Dim nwShare As New NETRESOURCE
            ' The structure is passed ByRef to the API. LocalName has to be the bare letter, such
            ' as "S:", and RemoteName is the slot's share path.
            nwShare.dwScope = 2
            nwShare.dwType = 1
            nwShare.dwDisplayType = RESOURCEDISPLAYTYPE_SHARE
            nwShare.RemoteName = RemoteName
            nwShare.LocalName = LocalName
            nwShare.dwUsage = 0
            nwShare.Comment = Nothing
            nwShare.Provider = Nothing
            ' 空欄は Nothing で渡し、現在の資格情報で接続
            If username = String.Empty Then username = Nothing
            If password = String.Empty Then password = Nothing
            ' The ANSI entry point is called with the password before the user name, matching the
            ' native parameter order. The flag 0 leaves CONNECT_UPDATE_PROFILE unset, and any
            ' nonzero return is an error code.
            Dim errCode As Integer = WNetAddConnection2(nwShare, password, username, 0)
            If errCode <> 0 Then
                ' Win32Exception turns the numeric code into the system's message text. The
                ' message carries both the code and that text, so callers can show it as it is.
                Dim errMessage As String = New System.ComponentModel.Win32Exception(errCode).Message
                Dim msg As String = LocalName & " が、ネットワークドライブ接続できませんでした。" & vbCrLf & vbCrLf _
                & "エラーメッセージ: " & vbCrLf & "(Error " & errCode & ") " & errMessage
                Throw New ApplicationException(msg)
            End If
            Return errCode
        Catch ex As ApplicationException
            ' Errors built above pass through unchanged, so the next catch does not wrap them a
            ' second time.
            Throw
        Catch ex As Exception
            Dim msg As String = LocalName & " が、ネットワークドライブ接続できませんでした。" & vbCrLf & vbCrLf _
                & "エラーメッセージ: " & vbCrLf & ex.Message
            ' Any other exception is wrapped with the same lead text and kept as the inner
            ' exception, so callers of this method see ApplicationException.
            Throw New ApplicationException(msg, ex)
        Finally
            Cursor = Cursors.Default
            pbxCautions.Enabled = True
        End Try
    End Function

    ' ***** ネットワークドライブ切断関数
    Public Function DisconnectDrive(ByVal targetName As String) As Integer

        Try
            ' True converts to a nonzero Integer, which asks the API to force the disconnect.
            ' CONNECT_UPDATE_PROFILE also removes the connection from the stored profile.
            Dim errCode As Integer = WNetCancelConnection2(targetName, CONNECT_UPDATE_PROFILE, True)
            ' A code of 2250 is not treated as a failure and is returned to the caller just like
            ' 0. Disconnecting a drive that returns it therefore does not stop the remaining
            ' slots.
            If errCode <> 0 And errCode <> 2250 Then            ' 0以外で2250でない
                Dim errMessage As String = New System.ComponentModel.Win32Exception(errCode).Message
                Dim msg As String = targetName & " が、ネットワークドライブ切断できませんでした。" & vbCrLf & vbCrLf _
                    & "エラーメッセージ: " & vbCrLf & "(Error " & errCode & ") " & errMessage
                Throw New ApplicationException(msg)
            End If
            Return errCode
        Catch ex As ApplicationException
            Throw
        Catch ex As Exception
            Dim msg As String = targetName & " が、ネットワークドライブ切断できませんでした。" & vbCrLf & vbCrLf _
                & "エラーメッセージ: " & vbCrLf & ex.Message
            Throw New ApplicationException(msg, ex)
        End Try
    End Function

#End Region

End Class
