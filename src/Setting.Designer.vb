<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Setting
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Setting))
        Me.cmbDrive2 = New System.Windows.Forms.ComboBox()
        Me.cmbDrive1 = New System.Windows.Forms.ComboBox()
        Me.txtAdmin = New System.Windows.Forms.TextBox()
        Me.txtPass2 = New System.Windows.Forms.TextBox()
        Me.txtName2 = New System.Windows.Forms.TextBox()
        Me.txtName1 = New System.Windows.Forms.TextBox()
        Me.txtUser2 = New System.Windows.Forms.TextBox()
        Me.txtPass1 = New System.Windows.Forms.TextBox()
        Me.txtUser1 = New System.Windows.Forms.TextBox()
        Me.txtPath2 = New System.Windows.Forms.TextBox()
        Me.txtPath1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPath1 = New System.Windows.Forms.Label()
        Me.lblUser1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblStatus1 = New System.Windows.Forms.Label()
        Me.lblPass1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblStatus2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblPass2 = New System.Windows.Forms.Label()
        Me.lblUser2 = New System.Windows.Forms.Label()
        Me.lblPath2 = New System.Windows.Forms.Label()
        Me.lblAdmin = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblStatus3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblPass3 = New System.Windows.Forms.Label()
        Me.txtName3 = New System.Windows.Forms.TextBox()
        Me.lblUser3 = New System.Windows.Forms.Label()
        Me.cmbDrive3 = New System.Windows.Forms.ComboBox()
        Me.lblPath3 = New System.Windows.Forms.Label()
        Me.txtPass3 = New System.Windows.Forms.TextBox()
        Me.txtPath3 = New System.Windows.Forms.TextBox()
        Me.txtUser3 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblStatus4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblPass4 = New System.Windows.Forms.Label()
        Me.txtName4 = New System.Windows.Forms.TextBox()
        Me.lblUser4 = New System.Windows.Forms.Label()
        Me.cmbDrive4 = New System.Windows.Forms.ComboBox()
        Me.lblPath4 = New System.Windows.Forms.Label()
        Me.txtPass4 = New System.Windows.Forms.TextBox()
        Me.txtPath4 = New System.Windows.Forms.TextBox()
        Me.txtUser4 = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblStatus5 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblPass5 = New System.Windows.Forms.Label()
        Me.txtName5 = New System.Windows.Forms.TextBox()
        Me.lblUser5 = New System.Windows.Forms.Label()
        Me.cmbDrive5 = New System.Windows.Forms.ComboBox()
        Me.lblPath5 = New System.Windows.Forms.Label()
        Me.txtPass5 = New System.Windows.Forms.TextBox()
        Me.txtPath5 = New System.Windows.Forms.TextBox()
        Me.txtUser5 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbDrive2
        '
        Me.cmbDrive2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbDrive2.FormattingEnabled = True
        Me.cmbDrive2.Location = New System.Drawing.Point(65, 38)
        Me.cmbDrive2.Name = "cmbDrive2"
        Me.cmbDrive2.Size = New System.Drawing.Size(40, 20)
        Me.cmbDrive2.TabIndex = 15
        '
        'cmbDrive1
        '
        Me.cmbDrive1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbDrive1.FormattingEnabled = True
        Me.cmbDrive1.Location = New System.Drawing.Point(65, 38)
        Me.cmbDrive1.Name = "cmbDrive1"
        Me.cmbDrive1.Size = New System.Drawing.Size(40, 20)
        Me.cmbDrive1.TabIndex = 16
        '
        'txtAdmin
        '
        Me.txtAdmin.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAdmin.Location = New System.Drawing.Point(121, 624)
        Me.txtAdmin.MaxLength = 20
        Me.txtAdmin.Name = "txtAdmin"
        Me.txtAdmin.Size = New System.Drawing.Size(150, 19)
        Me.txtAdmin.TabIndex = 11
        '
        'txtPass2
        '
        Me.txtPass2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPass2.Location = New System.Drawing.Point(300, 86)
        Me.txtPass2.MaxLength = 20
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.Size = New System.Drawing.Size(100, 19)
        Me.txtPass2.TabIndex = 10
        '
        'txtName2
        '
        Me.txtName2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtName2.Location = New System.Drawing.Point(65, 14)
        Me.txtName2.MaxLength = 5
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(100, 19)
        Me.txtName2.TabIndex = 12
        '
        'txtName1
        '
        Me.txtName1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtName1.Location = New System.Drawing.Point(65, 14)
        Me.txtName1.MaxLength = 5
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(100, 19)
        Me.txtName1.TabIndex = 14
        '
        'txtUser2
        '
        Me.txtUser2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUser2.Location = New System.Drawing.Point(65, 86)
        Me.txtUser2.MaxLength = 50
        Me.txtUser2.Name = "txtUser2"
        Me.txtUser2.Size = New System.Drawing.Size(150, 19)
        Me.txtUser2.TabIndex = 13
        '
        'txtPass1
        '
        Me.txtPass1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPass1.Location = New System.Drawing.Point(300, 86)
        Me.txtPass1.MaxLength = 20
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.Size = New System.Drawing.Size(100, 19)
        Me.txtPass1.TabIndex = 6
        '
        'txtUser1
        '
        Me.txtUser1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUser1.Location = New System.Drawing.Point(65, 86)
        Me.txtUser1.MaxLength = 50
        Me.txtUser1.Name = "txtUser1"
        Me.txtUser1.Size = New System.Drawing.Size(150, 19)
        Me.txtUser1.TabIndex = 5
        '
        'txtPath2
        '
        Me.txtPath2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPath2.Location = New System.Drawing.Point(65, 62)
        Me.txtPath2.Name = "txtPath2"
        Me.txtPath2.Size = New System.Drawing.Size(350, 19)
        Me.txtPath2.TabIndex = 9
        '
        'txtPath1
        '
        Me.txtPath1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPath1.Location = New System.Drawing.Point(65, 62)
        Me.txtPath1.Name = "txtPath1"
        Me.txtPath1.Size = New System.Drawing.Size(350, 19)
        Me.txtPath1.TabIndex = 8
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(288, 613)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 40)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "戻　　る"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(369, 613)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 40)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "設　　定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "接続名"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "接続名"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 12)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "ドライブ"
        '
        'lblPath1
        '
        Me.lblPath1.AutoSize = True
        Me.lblPath1.Location = New System.Drawing.Point(10, 65)
        Me.lblPath1.Name = "lblPath1"
        Me.lblPath1.Size = New System.Drawing.Size(48, 12)
        Me.lblPath1.TabIndex = 17
        Me.lblPath1.Text = "接続パス"
        '
        'lblUser1
        '
        Me.lblUser1.AutoSize = True
        Me.lblUser1.Location = New System.Drawing.Point(10, 89)
        Me.lblUser1.Name = "lblUser1"
        Me.lblUser1.Size = New System.Drawing.Size(45, 12)
        Me.lblUser1.TabIndex = 17
        Me.lblUser1.Text = "ユーザー"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblStatus1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblPass1)
        Me.GroupBox1.Controls.Add(Me.lblUser1)
        Me.GroupBox1.Controls.Add(Me.lblPath1)
        Me.GroupBox1.Controls.Add(Me.txtName1)
        Me.GroupBox1.Controls.Add(Me.cmbDrive1)
        Me.GroupBox1.Controls.Add(Me.txtPass1)
        Me.GroupBox1.Controls.Add(Me.txtPath1)
        Me.GroupBox1.Controls.Add(Me.txtUser1)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(435, 115)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "接続先１"
        '
        'lblStatus1
        '
        Me.lblStatus1.AutoSize = True
        Me.lblStatus1.Location = New System.Drawing.Point(190, 17)
        Me.lblStatus1.Name = "lblStatus1"
        Me.lblStatus1.Size = New System.Drawing.Size(41, 12)
        Me.lblStatus1.TabIndex = 18
        Me.lblStatus1.Text = "未接続"
        '
        'lblPass1
        '
        Me.lblPass1.AutoSize = True
        Me.lblPass1.Location = New System.Drawing.Point(240, 89)
        Me.lblPass1.Name = "lblPass1"
        Me.lblPass1.Size = New System.Drawing.Size(52, 12)
        Me.lblPass1.TabIndex = 17
        Me.lblPass1.Text = "パスワード"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblStatus2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.lblPass2)
        Me.GroupBox2.Controls.Add(Me.txtName2)
        Me.GroupBox2.Controls.Add(Me.lblUser2)
        Me.GroupBox2.Controls.Add(Me.cmbDrive2)
        Me.GroupBox2.Controls.Add(Me.lblPath2)
        Me.GroupBox2.Controls.Add(Me.txtPass2)
        Me.GroupBox2.Controls.Add(Me.txtPath2)
        Me.GroupBox2.Controls.Add(Me.txtUser2)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 130)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(435, 115)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "接続先２"
        '
        'lblStatus2
        '
        Me.lblStatus2.AutoSize = True
        Me.lblStatus2.Location = New System.Drawing.Point(190, 17)
        Me.lblStatus2.Name = "lblStatus2"
        Me.lblStatus2.Size = New System.Drawing.Size(41, 12)
        Me.lblStatus2.TabIndex = 18
        Me.lblStatus2.Text = "未接続"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 12)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "ドライブ"
        '
        'lblPass2
        '
        Me.lblPass2.AutoSize = True
        Me.lblPass2.Location = New System.Drawing.Point(240, 89)
        Me.lblPass2.Name = "lblPass2"
        Me.lblPass2.Size = New System.Drawing.Size(52, 12)
        Me.lblPass2.TabIndex = 17
        Me.lblPass2.Text = "パスワード"
        '
        'lblUser2
        '
        Me.lblUser2.AutoSize = True
        Me.lblUser2.Location = New System.Drawing.Point(10, 89)
        Me.lblUser2.Name = "lblUser2"
        Me.lblUser2.Size = New System.Drawing.Size(45, 12)
        Me.lblUser2.TabIndex = 17
        Me.lblUser2.Text = "ユーザー"
        '
        'lblPath2
        '
        Me.lblPath2.AutoSize = True
        Me.lblPath2.Location = New System.Drawing.Point(10, 65)
        Me.lblPath2.Name = "lblPath2"
        Me.lblPath2.Size = New System.Drawing.Size(48, 12)
        Me.lblPath2.TabIndex = 17
        Me.lblPath2.Text = "接続パス"
        '
        'lblAdmin
        '
        Me.lblAdmin.AutoSize = True
        Me.lblAdmin.Location = New System.Drawing.Point(20, 628)
        Me.lblAdmin.Name = "lblAdmin"
        Me.lblAdmin.Size = New System.Drawing.Size(76, 12)
        Me.lblAdmin.TabIndex = 17
        Me.lblAdmin.Text = "接続パスワード"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblStatus3)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.lblPass3)
        Me.GroupBox3.Controls.Add(Me.txtName3)
        Me.GroupBox3.Controls.Add(Me.lblUser3)
        Me.GroupBox3.Controls.Add(Me.cmbDrive3)
        Me.GroupBox3.Controls.Add(Me.lblPath3)
        Me.GroupBox3.Controls.Add(Me.txtPass3)
        Me.GroupBox3.Controls.Add(Me.txtPath3)
        Me.GroupBox3.Controls.Add(Me.txtUser3)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 250)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(435, 115)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "接続先３"
        '
        'lblStatus3
        '
        Me.lblStatus3.AutoSize = True
        Me.lblStatus3.Location = New System.Drawing.Point(190, 17)
        Me.lblStatus3.Name = "lblStatus3"
        Me.lblStatus3.Size = New System.Drawing.Size(41, 12)
        Me.lblStatus3.TabIndex = 18
        Me.lblStatus3.Text = "未接続"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 12)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "接続名"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 12)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "ドライブ"
        '
        'lblPass3
        '
        Me.lblPass3.AutoSize = True
        Me.lblPass3.Location = New System.Drawing.Point(240, 89)
        Me.lblPass3.Name = "lblPass3"
        Me.lblPass3.Size = New System.Drawing.Size(52, 12)
        Me.lblPass3.TabIndex = 17
        Me.lblPass3.Text = "パスワード"
        '
        'txtName3
        '
        Me.txtName3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtName3.Location = New System.Drawing.Point(65, 14)
        Me.txtName3.MaxLength = 5
        Me.txtName3.Name = "txtName3"
        Me.txtName3.Size = New System.Drawing.Size(100, 19)
        Me.txtName3.TabIndex = 12
        '
        'lblUser3
        '
        Me.lblUser3.AutoSize = True
        Me.lblUser3.Location = New System.Drawing.Point(10, 89)
        Me.lblUser3.Name = "lblUser3"
        Me.lblUser3.Size = New System.Drawing.Size(45, 12)
        Me.lblUser3.TabIndex = 17
        Me.lblUser3.Text = "ユーザー"
        '
        'cmbDrive3
        '
        Me.cmbDrive3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbDrive3.FormattingEnabled = True
        Me.cmbDrive3.Location = New System.Drawing.Point(65, 38)
        Me.cmbDrive3.Name = "cmbDrive3"
        Me.cmbDrive3.Size = New System.Drawing.Size(40, 20)
        Me.cmbDrive3.TabIndex = 15
        '
        'lblPath3
        '
        Me.lblPath3.AutoSize = True
        Me.lblPath3.Location = New System.Drawing.Point(10, 65)
        Me.lblPath3.Name = "lblPath3"
        Me.lblPath3.Size = New System.Drawing.Size(48, 12)
        Me.lblPath3.TabIndex = 17
        Me.lblPath3.Text = "接続パス"
        '
        'txtPass3
        '
        Me.txtPass3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPass3.Location = New System.Drawing.Point(300, 86)
        Me.txtPass3.MaxLength = 20
        Me.txtPass3.Name = "txtPass3"
        Me.txtPass3.Size = New System.Drawing.Size(100, 19)
        Me.txtPass3.TabIndex = 10
        '
        'txtPath3
        '
        Me.txtPath3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPath3.Location = New System.Drawing.Point(65, 62)
        Me.txtPath3.Name = "txtPath3"
        Me.txtPath3.Size = New System.Drawing.Size(350, 19)
        Me.txtPath3.TabIndex = 9
        '
        'txtUser3
        '
        Me.txtUser3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUser3.Location = New System.Drawing.Point(65, 86)
        Me.txtUser3.MaxLength = 20
        Me.txtUser3.Name = "txtUser3"
        Me.txtUser3.Size = New System.Drawing.Size(150, 19)
        Me.txtUser3.TabIndex = 13
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblStatus4)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.lblPass4)
        Me.GroupBox4.Controls.Add(Me.txtName4)
        Me.GroupBox4.Controls.Add(Me.lblUser4)
        Me.GroupBox4.Controls.Add(Me.cmbDrive4)
        Me.GroupBox4.Controls.Add(Me.lblPath4)
        Me.GroupBox4.Controls.Add(Me.txtPass4)
        Me.GroupBox4.Controls.Add(Me.txtPath4)
        Me.GroupBox4.Controls.Add(Me.txtUser4)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 370)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(435, 115)
        Me.GroupBox4.TabIndex = 20
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "接続先４"
        '
        'lblStatus4
        '
        Me.lblStatus4.AutoSize = True
        Me.lblStatus4.Location = New System.Drawing.Point(190, 17)
        Me.lblStatus4.Name = "lblStatus4"
        Me.lblStatus4.Size = New System.Drawing.Size(41, 12)
        Me.lblStatus4.TabIndex = 18
        Me.lblStatus4.Text = "未接続"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 12)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "接続名"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 41)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 12)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "ドライブ"
        '
        'lblPass4
        '
        Me.lblPass4.AutoSize = True
        Me.lblPass4.Location = New System.Drawing.Point(240, 89)
        Me.lblPass4.Name = "lblPass4"
        Me.lblPass4.Size = New System.Drawing.Size(52, 12)
        Me.lblPass4.TabIndex = 17
        Me.lblPass4.Text = "パスワード"
        '
        'txtName4
        '
        Me.txtName4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtName4.Location = New System.Drawing.Point(65, 14)
        Me.txtName4.MaxLength = 5
        Me.txtName4.Name = "txtName4"
        Me.txtName4.Size = New System.Drawing.Size(100, 19)
        Me.txtName4.TabIndex = 12
        '
        'lblUser4
        '
        Me.lblUser4.AutoSize = True
        Me.lblUser4.Location = New System.Drawing.Point(10, 89)
        Me.lblUser4.Name = "lblUser4"
        Me.lblUser4.Size = New System.Drawing.Size(45, 12)
        Me.lblUser4.TabIndex = 17
        Me.lblUser4.Text = "ユーザー"
        '
        'cmbDrive4
        '
        Me.cmbDrive4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbDrive4.FormattingEnabled = True
        Me.cmbDrive4.Location = New System.Drawing.Point(65, 38)
        Me.cmbDrive4.Name = "cmbDrive4"
        Me.cmbDrive4.Size = New System.Drawing.Size(40, 20)
        Me.cmbDrive4.TabIndex = 15
        '
        'lblPath4
        '
        Me.lblPath4.AutoSize = True
        Me.lblPath4.Location = New System.Drawing.Point(10, 65)
        Me.lblPath4.Name = "lblPath4"
        Me.lblPath4.Size = New System.Drawing.Size(48, 12)
        Me.lblPath4.TabIndex = 17
        Me.lblPath4.Text = "接続パス"
        '
        'txtPass4
        '
        Me.txtPass4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPass4.Location = New System.Drawing.Point(300, 86)
        Me.txtPass4.MaxLength = 20
        Me.txtPass4.Name = "txtPass4"
        Me.txtPass4.Size = New System.Drawing.Size(100, 19)
        Me.txtPass4.TabIndex = 10
        '
        'txtPath4
        '
        Me.txtPath4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPath4.Location = New System.Drawing.Point(65, 62)
        Me.txtPath4.Name = "txtPath4"
        Me.txtPath4.Size = New System.Drawing.Size(350, 19)
        Me.txtPath4.TabIndex = 9
        '
        'txtUser4
        '
        Me.txtUser4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUser4.Location = New System.Drawing.Point(65, 86)
        Me.txtUser4.MaxLength = 50
        Me.txtUser4.Name = "txtUser4"
        Me.txtUser4.Size = New System.Drawing.Size(150, 19)
        Me.txtUser4.TabIndex = 13
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblStatus5)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.lblPass5)
        Me.GroupBox5.Controls.Add(Me.txtName5)
        Me.GroupBox5.Controls.Add(Me.lblUser5)
        Me.GroupBox5.Controls.Add(Me.cmbDrive5)
        Me.GroupBox5.Controls.Add(Me.lblPath5)
        Me.GroupBox5.Controls.Add(Me.txtPass5)
        Me.GroupBox5.Controls.Add(Me.txtPath5)
        Me.GroupBox5.Controls.Add(Me.txtUser5)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 490)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(435, 115)
        Me.GroupBox5.TabIndex = 20
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "接続先５"
        '
        'lblStatus5
        '
        Me.lblStatus5.AutoSize = True
        Me.lblStatus5.Location = New System.Drawing.Point(188, 17)
        Me.lblStatus5.Name = "lblStatus5"
        Me.lblStatus5.Size = New System.Drawing.Size(41, 12)
        Me.lblStatus5.TabIndex = 18
        Me.lblStatus5.Text = "未接続"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 12)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "接続名"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 41)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 12)
        Me.Label22.TabIndex = 17
        Me.Label22.Text = "ドライブ"
        '
        'lblPass5
        '
        Me.lblPass5.AutoSize = True
        Me.lblPass5.Location = New System.Drawing.Point(240, 89)
        Me.lblPass5.Name = "lblPass5"
        Me.lblPass5.Size = New System.Drawing.Size(52, 12)
        Me.lblPass5.TabIndex = 17
        Me.lblPass5.Text = "パスワード"
        '
        'txtName5
        '
        Me.txtName5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtName5.Location = New System.Drawing.Point(65, 14)
        Me.txtName5.MaxLength = 5
        Me.txtName5.Name = "txtName5"
        Me.txtName5.Size = New System.Drawing.Size(100, 19)
        Me.txtName5.TabIndex = 12
        '
        'lblUser5
        '
        Me.lblUser5.AutoSize = True
        Me.lblUser5.Location = New System.Drawing.Point(10, 89)
        Me.lblUser5.Name = "lblUser5"
        Me.lblUser5.Size = New System.Drawing.Size(45, 12)
        Me.lblUser5.TabIndex = 17
        Me.lblUser5.Text = "ユーザー"
        '
        'cmbDrive5
        '
        Me.cmbDrive5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbDrive5.FormattingEnabled = True
        Me.cmbDrive5.Location = New System.Drawing.Point(65, 38)
        Me.cmbDrive5.Name = "cmbDrive5"
        Me.cmbDrive5.Size = New System.Drawing.Size(40, 20)
        Me.cmbDrive5.TabIndex = 15
        '
        'lblPath5
        '
        Me.lblPath5.AutoSize = True
        Me.lblPath5.Location = New System.Drawing.Point(10, 65)
        Me.lblPath5.Name = "lblPath5"
        Me.lblPath5.Size = New System.Drawing.Size(48, 12)
        Me.lblPath5.TabIndex = 17
        Me.lblPath5.Text = "接続パス"
        '
        'txtPass5
        '
        Me.txtPass5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPass5.Location = New System.Drawing.Point(300, 86)
        Me.txtPass5.MaxLength = 20
        Me.txtPass5.Name = "txtPass5"
        Me.txtPass5.Size = New System.Drawing.Size(100, 19)
        Me.txtPass5.TabIndex = 10
        '
        'txtPath5
        '
        Me.txtPath5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPath5.Location = New System.Drawing.Point(65, 62)
        Me.txtPath5.Name = "txtPath5"
        Me.txtPath5.Size = New System.Drawing.Size(350, 19)
        Me.txtPath5.TabIndex = 9
        '
        'txtUser5
        '
        Me.txtUser5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUser5.Location = New System.Drawing.Point(65, 86)
        Me.txtUser5.MaxLength = 20
        Me.txtUser5.Name = "txtUser5"
        Me.txtUser5.Size = New System.Drawing.Size(150, 19)
        Me.txtUser5.TabIndex = 13
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(328, 613)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 40)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "確　　認"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 662)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblAdmin)
        Me.Controls.Add(Me.txtAdmin)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Setting"
        Me.Text = "設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbDrive2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDrive1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtAdmin As System.Windows.Forms.TextBox
    Friend WithEvents txtPass2 As System.Windows.Forms.TextBox
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtUser2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPass1 As System.Windows.Forms.TextBox
    Friend WithEvents txtUser1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPath2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPath1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPath1 As System.Windows.Forms.Label
    Friend WithEvents lblUser1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPass1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblPass2 As System.Windows.Forms.Label
    Friend WithEvents lblUser2 As System.Windows.Forms.Label
    Friend WithEvents lblPath2 As System.Windows.Forms.Label
    Friend WithEvents lblAdmin As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblPass3 As System.Windows.Forms.Label
    Friend WithEvents txtName3 As System.Windows.Forms.TextBox
    Friend WithEvents lblUser3 As System.Windows.Forms.Label
    Friend WithEvents cmbDrive3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblPath3 As System.Windows.Forms.Label
    Friend WithEvents txtPass3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPath3 As System.Windows.Forms.TextBox
    Friend WithEvents txtUser3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblPass4 As System.Windows.Forms.Label
    Friend WithEvents txtName4 As System.Windows.Forms.TextBox
    Friend WithEvents lblUser4 As System.Windows.Forms.Label
    Friend WithEvents cmbDrive4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblPath4 As System.Windows.Forms.Label
    Friend WithEvents txtPass4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPath4 As System.Windows.Forms.TextBox
    Friend WithEvents txtUser4 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblPass5 As System.Windows.Forms.Label
    Friend WithEvents txtName5 As System.Windows.Forms.TextBox
    Friend WithEvents lblUser5 As System.Windows.Forms.Label
    Friend WithEvents cmbDrive5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblPath5 As System.Windows.Forms.Label
    Friend WithEvents txtPass5 As System.Windows.Forms.TextBox
    Friend WithEvents txtPath5 As System.Windows.Forms.TextBox
    Friend WithEvents txtUser5 As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus1 As System.Windows.Forms.Label
    Friend WithEvents lblStatus2 As System.Windows.Forms.Label
    Friend WithEvents lblStatus3 As System.Windows.Forms.Label
    Friend WithEvents lblStatus4 As System.Windows.Forms.Label
    Friend WithEvents lblStatus5 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
