''' <summary>
''' Asks for a license code or a password, checks it against values read from an XML settings file
''' in the current directory or against constants, and reports the outcome through RetCd. The caller
''' sets TypeKbn before showing the form. Load reads the stored login and admin values and picks
''' captions for mode 9 or password mode. The OK handler then compares the trimmed input according
''' to the mode. RetCd becomes 1 on a match, 0 on cancel, and -1 once failed attempts reach
''' CommonConst.ErrorMax.
''' </summary>
Public Class LoginCheck
    ''' <summary>
    ''' Counts failed attempts for this form instance. Only the constructor resets it, so the count
    ''' persists across repeated OK clicks.
    ''' </summary>
    Private ErrorCnt As Integer = 0
    Private AdminPass As String = String.Empty
    Private LoginPass As String = String.Empty
    Private XmlFilePass As String = String.Empty
    Private InputMode As String = String.Empty
    Private Const LabelMsg00 As String = "ライセンスコードを入力してください。"
    Private Const LabelMsg01 As String = "当処理にはパスワード入力が必要です。"
    Private Const LabelTxt00 As String = "ﾗｲｾﾝｽｺｰﾄﾞ"
    Private Const LabelTxt01 As String = "パスワード"
    Private Const ErrorMsg01 As String = "を入力してください。"
    Private Const ErrorMsg02 As String = "に誤りがあります。"
    Public Property TypeKbn As Integer
    Public Property RetCd As Integer

    Public Sub New()

        InitializeComponent()

        ErrorCnt = 0

    End Sub

    Private Sub PasswordCheck_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        FormClear()
        ' Cleared first so that a missing settings file leaves both stored values empty.
        LoginPass = String.Empty
        AdminPass = String.Empty

        XmlFilePass = System.Environment.CurrentDirectory & CommonConst.XmlFileName
        If System.IO.File.Exists(XmlFilePass) = True Then
            Dim Serializer As System.Xml.Serialization.XmlSerializer
            Dim FileStream As System.IO.FileStream
            Dim setting As TELVOLIX.ConnectClass
            Serializer = New System.Xml.Serialization.XmlSerializer(GetType(TELVOLIX.ConnectClass))
            ' The stream is closed in Finally, so the file is released even when deserialization
            ' throws.
            FileStream = New System.IO.FileStream(XmlFilePass, System.IO.FileMode.Open)
            Try
                setting = CType(Serializer.Deserialize(FileStream), TELVOLIX.ConnectClass)
            Finally
                FileStream.Close()
            End Try
            LoginPass = setting.Login.ToString
            AdminPass = setting.Admin.ToString
        End If

        If TypeKbn = 9 Then
            Me.Text = "ﾗｲｾﾝｽｺｰﾄﾞ入力"
            lblMsg.Text = LabelMsg00
            lblPasswd.Text = LabelTxt00
            Me.BackColor = Color.SeaGreen
        Else
            Me.Text = "パスワード入力"
            lblMsg.Text = LabelMsg01
            lblPasswd.Text = LabelTxt01
            Me.BackColor = Color.MidnightBlue
        End If
        ' Keeps the caption chosen above so that error messages name the field being asked for.
        InputMode = lblPasswd.Text

        Me.ActiveControl = txtPasswd

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Try
            Dim InputPass As String = String.Empty
            Dim TermKey As Boolean = False


            InputPass = Trim(txtPasswd.Text)

            ' An empty entry shows a prompt and returns without counting as a failed attempt.
            If InputPass = String.Empty Then
                lblErr.Text = InputMode & ErrorMsg01
                Exit Sub
            End If

            ' With no admin value from the file, the constant CommonConst.passwd is used instead.
            If AdminPass = String.Empty Then
                AdminPass = CommonConst.passwd
            End If
            TermKey = False

            ' TypeKbn is an Integer matched against string labels, which Visual Basic converts for
            ' comparison. Mode 9 accepts only the license key, mode 1 accepts the admin value or
            ' the license key, and mode 0 accepts the login or admin value. In mode 0 with no
            ' settings file, LoginPass stays empty, so only the admin value can match the
            ' non-empty input.
            Select Case TypeKbn
                Case "9"
                    If CommonConst.LicenseKey = InputPass Then
                        TermKey = True
                    End If
                Case "1"
                    If AdminPass = InputPass Then
                        TermKey = True
                    End If
                    If CommonConst.LicenseKey = InputPass Then
                        TermKey = True
                    End If
                Case "0"
                    If LoginPass = InputPass Then
                        TermKey = True
                    End If
                    If AdminPass = InputPass Then
                        TermKey = True
                    End If
                ' An unknown mode leaves TermKey false, so after the message it also counts as a
                ' failed attempt.
                Case Else
                    MessageBox.Show("プログラムエラー" & vbCrLf & "種別区分に誤りがあります。区分：" & TypeKbn, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select


            If TermKey = False Then
                lblErr.Text = InputMode & ErrorMsg02
                txtPasswd.Focus()
                txtPasswd.SelectAll()
                ErrorCnt = ErrorCnt + 1
                ' Example: if ErrorMax is 3, the third wrong entry sets RetCd to -1 and closes the
                ' form. Earlier wrong entries keep it open with the text selected for retyping.
                If ErrorCnt >= CommonConst.ErrorMax Then
                    RetCd = -1
                    Me.Close()
                End If
                Exit Sub
            End If

            RetCd = 1
            Me.Close()

        Catch ex As Exception
            MessageBox.Show("プログラムエラー" & vbCrLf & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
        End Try


    End Sub

    Private Sub btnCansel_Click(sender As Object, e As EventArgs) Handles btnCansel.Click

        RetCd = 0
        Me.Close()

    End Sub

    Private Sub txtPasswd_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPasswd.KeyDown

        ' Enter in the password box only moves focus to OK; the check runs when OK is clicked.
        If e.KeyCode = Keys.Enter Then
            Dim ctl As Control = Me.ActiveControl
            If ctl Is Nothing Then
                Exit Sub
            End If
            If ctl.Name = "txtPasswd" Then
                btnOK.Focus()
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Resets the labels and input to the password-mode state; Load then overrides the captions for
    ''' mode 9.
    ''' </summary>
    Public Sub FormClear()

        lblMsg.Text = LabelMsg01
        lblErr.Text = String.Empty
        txtPasswd.Text = String.Empty
        Me.StartPosition = FormStartPosition.CenterScreen

    End Sub

End Class
