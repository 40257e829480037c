Imports System.Xml.Serialization
Imports System.IO


''' <summary>
''' Edits the connection settings kept as an XML-serialized ConnectClass: five entries of name,
''' drive letter, path, user and password, plus login and admin passwords and a serial number. The
''' mode string passed to the constructor is kept in SetMode. During Load it decides which controls
''' are shown and which password the single txtAdmin box edits. Load fills the five drive combo
''' boxes with letters D to Z, marks each entry connected or not by whether its drive path exists,
''' and titles the window with the serial's expiry. Button1 builds a new ConnectClass from the
''' controls and from the fields Load kept, overwrites the file and closes the form; Button2 and
''' Button3 only close it.
''' </summary>
Public Class Setting
    Dim XmlPath As String   '設定ファイルパス
    ''' <summary>
    ''' Load handles "0" (status view only), "1" (login password change) and any other value (full
    ''' settings, admin password). Button1 tests only for "2" to choose which password it saves.
    ''' </summary>
    Dim SetMode As String   '実行モード
    ''' <summary>
    ''' Both passwords are kept from Load so that Button1 can write back the one the user did not
    ''' edit, unchanged.
    ''' </summary>
    Dim LoginPass As String '保存用パスワード
    Dim AdminPass As String '保存用パスワード
    ''' <summary>
    ''' Taken from the file on Load and written back unchanged on save. It is also used to look up
    ''' the expiry shown in the title.
    ''' </summary>
    Dim SerialNo As String

    ''' <summary>
    ''' XmlPath stays Nothing here, and File.Exists returns False for Nothing, so Load reports a
    ''' missing settings file and closes the form.
    ''' </summary>
    Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Sub New(ByVal SettingMode As String)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        Me.XmlPath = Environment.CurrentDirectory & CommonConst.XmlFileName '設定ファイルパスセット
        Me.SetMode = SettingMode
    End Sub

    ''' <summary>
    ''' Load does all reading up front. Any exception after the file check is shown in a message
    ''' box, and the controls after the failing step stay unfilled.
    ''' </summary>
    Private Sub Setting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '　設定ファイル読込み
        Dim strDrive As String
        Dim stmConnect As FileStream = Nothing
        Dim Counter As Integer
        Dim i As Integer
        Dim xmlConnect As XmlSerializer
        Try
            ' Logical drives come back in the form "C:\", the same form the loops below build, so
            ' Contains compares like with like.
            Dim strLogicalDrives As String() = Directory.GetLogicalDrives '接続中のドライブを取得する
            Dim arrLogicalDrives As New ArrayList


            arrLogicalDrives.Add("")

            '接続中のドライブを配列に追加する
            For Each strLogicalDrive As String In strLogicalDrives
                arrLogicalDrives.Add(strLogicalDrive)
            Next


            '設定ファイルの有無チェック
            If File.Exists(Me.XmlPath) = False Then
                ' Close is called from inside Load; Exit Sub stops the rest of the filling from
                ' running on a form that is already closing.
                MessageBox.Show("設定ファイルが存在しません。" & vbCrLf & "プログラムを終了して、やり直して下さい。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Close() 'Form.close()メソッドを呼ぶ
                Exit Sub
                '処理位置を終了に移動する
            End If

            xmlConnect = New XmlSerializer(GetType(ConnectClass))
            ' The stream is closed right after deserializing, so Button1 can later reopen the same
            ' file with FileMode.Create.
            stmConnect = New FileStream(Me.XmlPath, FileMode.Open)
            Dim cc As ConnectClass = CType(xmlConnect.Deserialize(stmConnect), ConnectClass)
            stmConnect.Close()

            ' ToString throws if a path element was absent and the property is Nothing. That
            ' exception lands in the Catch and leaves the later controls empty.
            txtPath1.Text = cc.Path1.ToString()
            txtPath2.Text = cc.Path2.ToString()
            txtPath3.Text = cc.Path3.ToString()
            txtPath4.Text = cc.Path4.ToString()
            txtPath5.Text = cc.Path5.ToString()


            ' Lists D: to Z: and skips a letter only when it is mounted and none of the five saved
            ' drives uses it. Counter is the index the next item will get. Example: with C:, D:
            ' and Z: mounted and Drive1 = "Z:\", D: is skipped, E: to Y: take indices 0 to 20, and
            ' Z: gets 21, which becomes SelectedIndex. A saved drive outside D to Z is never
            ' listed, so nothing is selected for it.
            Counter = 0
            For i = 4 To 26
                strDrive = number2alphabet(i) & ":\"
                If arrLogicalDrives.Contains(strDrive) = True Then

                    If cc.Drive1.ToString() = strDrive _
                        Or cc.Drive2.ToString() = strDrive _
                        Or cc.Drive3.ToString() = strDrive _
                        Or cc.Drive4.ToString() = strDrive _
                        Or cc.Drive5.ToString() = strDrive Then
                    Else
                        'Next Loop
                        Continue For
                    End If

                End If
                cmbDrive1.Items.Add(strDrive)
                If strDrive = cc.Drive1.ToString() Then
                    cmbDrive1.SelectedIndex = Counter
                End If
                Counter += 1
            Next

            ' Same filter as above, so all five combo boxes hold the same list and differ only in
            ' which saved drive they select.
            i = 0
            Counter = 0
            strDrive = ""
            For i = 4 To 26
                strDrive = number2alphabet(i) & ":\"
                If arrLogicalDrives.Contains(strDrive) = True Then

                    If cc.Drive1.ToString() = strDrive _
                        Or cc.Drive2.ToString() = strDrive _
                        Or cc.Drive3.ToString() = strDrive _
                        Or cc.Drive4.ToString() = strDrive _
                        Or cc.Drive5.ToString() = strDrive Then
                    Else
                        'Next Loop
                        Continue For
                    End If

                End If
                cmbDrive2.Items.Add(strDrive)
                If strDrive = cc.Drive2.ToString() Then
                    cmbDrive2.SelectedIndex = Counter
                End If
                Counter += 1
            Next

            i = 0
            Counter = 0
            strDrive = ""
            For i = 4 To 26
                strDrive = number2alphabet(i) & ":\"
                If arrLogicalDrives.Contains(strDrive) = True Then

                    If cc.Drive1.ToString() = strDrive _
                        Or cc.Drive2.ToString() = strDrive _
                        Or cc.Drive3.ToString() = strDrive _
                        Or cc.Drive4.ToString() = strDrive _
                        Or cc.Drive5.ToString() = strDrive Then
                    Else
                        'Next Loop
                        Continue For
                    End If

                End If
                cmbDrive3.Items.Add(strDrive)
                If strDrive = cc.Drive3.ToString() Then
                    cmbDrive3.SelectedIndex = Counter
                End If
                Counter += 1
            Next

            i = 0
            Counter = 0
            strDrive = ""
            For i = 4 To 26
                strDrive = number2alphabet(i) & ":\"
                If arrLogicalDrives.Contains(strDrive) = True Then

                    If cc.Drive1.ToString() = strDrive _
                        Or cc.Drive2.ToString() = strDrive _
                        Or cc.Drive3.ToString() = strDrive _
                        Or cc.Drive4.ToString() = strDrive _
                        Or cc.Drive5.ToString() = strDrive Then
                    Else
                        'Next Loop
                        Continue For
                    End If

                End If
                cmbDrive4.Items.Add(strDrive)
                If strDrive = cc.Drive4.ToString() Then
                    cmbDrive4.SelectedIndex = Counter
                End If
                Counter += 1
            Next

            i = 0
            Counter = 0
            strDrive = ""
            For i = 4 To 26
                strDrive = number2alphabet(i) & ":\"
                If arrLogicalDrives.Contains(strDrive) = True Then

                    If cc.Drive1.ToString() = strDrive _
                        Or cc.Drive2.ToString() = strDrive _
                        Or cc.Drive3.ToString() = strDrive _
                        Or cc.Drive4.ToString() = strDrive _
                        Or cc.Drive5.ToString() = strDrive Then
                    Else
                        'Next Loop
                        Continue For
                    End If

                End If
                cmbDrive5.Items.Add(strDrive)
                If strDrive = cc.Drive5.ToString() Then
                    cmbDrive5.SelectedIndex = Counter
                End If
                Counter += 1
            Next

            ' Keeping these in fields lets Button1 save them even when the related controls are
            ' hidden in the current mode.
            Me.AdminPass = cc.Admin
            Me.LoginPass = cc.Login
            Me.SerialNo = cc.Serial

            ' One text box serves both passwords. Mode "2" shows the admin password; every other
            ' mode shows the login password, and Button1 writes it back to the same field.
            If Me.SetMode = "2" Then
                txtAdmin.Text = cc.Admin

            Else
                txtAdmin.Text = cc.Login
            End If
            txtName1.Text = cc.Name1
            txtUser1.Text = cc.User1
            txtPass1.Text = cc.Pass1
            txtName2.Text = cc.Name2
            txtUser2.Text = cc.User2
            txtPass2.Text = cc.Pass2
            txtName3.Text = cc.Name3
            txtUser3.Text = cc.User3
            txtPass3.Text = cc.Pass3
            txtName4.Text = cc.Name4
            txtUser4.Text = cc.User4
            txtPass4.Text = cc.Pass4
            txtName5.Text = cc.Name5
            txtUser5.Text = cc.User5
            txtPass5.Text = cc.Pass5


            Dim strTitle As String = ""
            ' Set before the Select so that only the settings branch needs to relabel it to the
            ' admin password.
            lblAdmin.Text = "接続パスワード"
            Select Case Me.SetMode
                ' Status view: only names, drive letters and connection status stay visible, and
                ' the save and cancel buttons are removed. Button3 stays the only way to close the
                ' form.
                Case "0"
                    strTitle = "接続状況確認"
                    txtName1.ReadOnly = True
                    txtName2.ReadOnly = True
                    txtName3.ReadOnly = True
                    txtName4.ReadOnly = True
                    txtName5.ReadOnly = True
                    cmbDrive1.Enabled = False
                    cmbDrive2.Enabled = False
                    cmbDrive3.Enabled = False
                    cmbDrive4.Enabled = False
                    cmbDrive5.Enabled = False
                    lblPath1.Visible = False
                    lblPath2.Visible = False
                    lblPath3.Visible = False
                    lblPath4.Visible = False
                    lblPath5.Visible = False
                    lblUser1.Visible = False
                    lblUser2.Visible = False
                    lblUser3.Visible = False
                    lblUser4.Visible = False
                    lblUser5.Visible = False
                    lblPass1.Visible = False
                    lblPass2.Visible = False
                    lblPass3.Visible = False
                    lblPass4.Visible = False
                    lblPass5.Visible = False
                    txtPath1.Visible = False
                    txtPath2.Visible = False
                    txtPath3.Visible = False
                    txtPath4.Visible = False
                    txtPath5.Visible = False
                    txtUser1.Visible = False
                    txtUser2.Visible = False
                    txtUser3.Visible = False
                    txtUser4.Visible = False
                    txtUser5.Visible = False
                    txtPass1.Visible = False
                    txtPass2.Visible = False
                    txtPass3.Visible = False
                    txtPass4.Visible = False
                    txtPass5.Visible = False
                    lblAdmin.Visible = False
                    txtAdmin.Visible = False
                    Button1.Enabled = False
                    Button1.Visible = False
                    Button2.Enabled = False
                    Button2.Visible = False
                ' Password change: the five entry groups are hidden and the form is shrunk to one
                ' row. The password box and buttons move up into that row.
                Case "1"
                    strTitle = "パスワード変更"
                    Me.Size = New Size(473, 100)
                    GroupBox1.Enabled = False
                    GroupBox1.Visible = False
                    GroupBox2.Enabled = False
                    GroupBox2.Visible = False
                    GroupBox3.Enabled = False
                    GroupBox3.Visible = False
                    GroupBox4.Enabled = False
                    GroupBox4.Visible = False
                    GroupBox5.Enabled = False
                    GroupBox5.Visible = False
                    lblAdmin.Top = 29
                    txtAdmin.Top = 25
                    Button1.Top = 14
                    Button2.Top = 14
                    Button3.Enabled = False
                    Button3.Visible = False
                ' Any mode other than "0" and "1" lands here, including "2", which Button1 treats
                ' as the admin settings mode.
                Case Else
                    strTitle = "設定"
                    Button3.Enabled = False
                    Button3.Visible = False
                    lblAdmin.Text = "管理者パスワード"

            End Select
            ' An empty drive counts as not connected without touching the disk. Otherwise the
            ' status is whether Directory.Exists finds the drive's root.
            If cc.Drive1 = String.Empty Then
                lblStatus1.Text = "未接続"
            Else
                If Directory.Exists(cc.Drive1) Then
                    lblStatus1.Text = "接続中"
                Else
                    lblStatus1.Text = "未接続"

                End If
            End If
            If cc.Drive2 = String.Empty Then
                lblStatus2.Text = "未接続"
            Else
                If Directory.Exists(cc.Drive2) Then
                    lblStatus2.Text = "接続中"
                Else
                    lblStatus2.Text = "未接続"

                End If
            End If
            If cc.Drive3 = String.Empty Then
                lblStatus3.Text = "未接続"
            Else
                If Directory.Exists(cc.Drive3) Then
                    lblStatus3.Text = "接続中"
                Else
                    lblStatus3.Text = "未接続"

                End If
            End If
            If cc.Drive4 = String.Empty Then
                lblStatus4.Text = "未接続"
            Else
                If Directory.Exists(cc.Drive4) Then
                    lblStatus4.Text = "接続中"
                Else
                    lblStatus4.Text = "未接続"

                End If
            End If
            If cc.Drive5 = String.Empty Then
                lblStatus5.Text = "未接続"
            Else
                If Directory.Exists(cc.Drive5) Then
                    lblStatus5.Text = "接続中"
                Else
                    lblStatus5.Text = "未接続"

                End If
            End If

            ''有効期限確認
            Dim strSerialLimit = CommonFunc.SerialLimitGet(Me.SerialNo)
            ' An empty result from SerialLimitGet means the serial could not be checked, and the
            ' title says so.
            If strSerialLimit = String.Empty Then
                Me.Text = strTitle & "　　　シリアルナンバーが確認できません"
            Else
                ' Serials longer than 8 characters show the bare title with no expiry; shorter
                ' ones append the limit returned above.
                If Me.SerialNo.Length > 8 Then
                    '固定
                    Me.Text = strTitle
                Else
                    Me.Text = strTitle & "　　　有効期限（" & strSerialLimit & "）"
                End If
                
            End If

        Catch ex As Exception
            ' The stream is non-Nothing only if it was opened, so a failure during deserialization
            ' still releases the file.
            If stmConnect IsNot Nothing Then stmConnect.Close()
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Saves every entry from the controls, including ones hidden in the current mode. Those still
    ''' hold the values Load put there, so hidden fields are written back unchanged.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        '設定ファイル書込み
        Try

            ' Warns only in settings mode, before saving, since drive and path values are stored
            ' without any connection attempt.
            If Me.SetMode = "2" Then
                MsgBox("【注意】" & vbCrLf & _
                       "　設定時に接続確認は行っておりませんので、" & vbCrLf & _
                       "　接続時にエラーになる場合があります。")
            End If
            Dim objConnect As New ConnectClass()

            objConnect.Name1 = txtName1.Text
            objConnect.Drive1 = cmbDrive1.Text
            objConnect.Path1 = txtPath1.Text()
            objConnect.User1 = txtUser1.Text()
            objConnect.Pass1 = txtPass1.Text()
            objConnect.Name2 = txtName2.Text
            objConnect.Drive2 = cmbDrive2.Text
            objConnect.Path2 = txtPath2.Text()
            objConnect.User2 = txtUser2.Text()
            objConnect.Pass2 = txtPass2.Text()
            objConnect.Name3 = txtName3.Text
            objConnect.Drive3 = cmbDrive3.Text
            objConnect.Path3 = txtPath3.Text()
            objConnect.User3 = txtUser3.Text()
            objConnect.Pass3 = txtPass3.Text()
            objConnect.Name4 = txtName4.Text
            objConnect.Drive4 = cmbDrive4.Text
            objConnect.Path4 = txtPath4.Text()
            objConnect.User4 = txtUser4.Text()
            objConnect.Pass4 = txtPass4.Text()
            objConnect.Name5 = txtName5.Text
            objConnect.Drive5 = cmbDrive5.Text
            objConnect.Path5 = txtPath5.Text()
            objConnect.User5 = txtUser5.Text()
            objConnect.Pass5 = txtPass5.Text()

            ' Only the password matching the mode is taken from the text box; the other keeps the
            ' value read on Load.
            If Me.SetMode = "2" Then
                Me.AdminPass = txtAdmin.Text
            Else
                Me.LoginPass = txtAdmin.Text
            End If
            objConnect.Login = Me.LoginPass
            objConnect.Admin = Me.AdminPass
            objConnect.Serial = Me.SerialNo

            Dim xmlConnect As New XmlSerializer(GetType(ConnectClass))
            ' FileMode.Create replaces the whole file, so every field of ConnectClass must be
            ' filled above or it is lost.
            Dim stmConnect As New FileStream(Me.XmlPath, FileMode.Create)
            xmlConnect.Serialize(stmConnect, objConnect)
            stmConnect.Close()

            If Me.SetMode = "2" Then
                MsgBox("設定ファイルを更新しました！")
            Else
                MsgBox("パスワードを変更しました！")
            End If
            ' Reached only after a successful write. On an exception the message is shown and the
            ' form stays open with its edits.
            Me.Close() '処理終了

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Handles both buttons, so cancel in settings modes and close in status mode share this path
    ''' without saving.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click, Button3.Click
        '終了
        Me.Close() 'Form.close()メソッドを呼ぶ
    End Sub

    ''' <summary>
    ''' Turns a 1-based number into spreadsheet-style column letters. For 1 to 702 it yields A to
    ''' ZZ; Load calls it only with 4 to 26, giving D to Z.
    ''' </summary>
    Function number2alphabet(ByVal intNumberCol As Integer) As String
        'データ列番号からエクセル方式のアルファベット列番号への変換

        Dim strCol As String
        Dim alphabet, number As Integer

        strCol = ""
        ' "/" divides as floating point and Int floors it, giving the first letter's number, with
        ' 0 meaning none. Subtracting 1 first keeps multiples of 26 in the lower block. Example:
        ' 26 gives Int(25/26) = 0 and number 26, so "Z". 27 gives Int(26/26) = 1 and number 1, so
        ' "AA".
        alphabet = Int((intNumberCol - 1) / 26)
        number = intNumberCol - alphabet * 26
        If alphabet > 0 Then
            ' Adding 64 maps 1 to 26 onto the ASCII codes of "A" to "Z".
            strCol = Chr(alphabet + 64)
        End If
        If number > 0 Then
            strCol = strCol & Chr(number + 64)
        End If

        Return strCol

    End Function

End Class
