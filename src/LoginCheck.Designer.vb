<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginCheck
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoginCheck))
        Me.lblPasswd = New System.Windows.Forms.Label()
        Me.txtPasswd = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCansel = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblErr = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblPasswd
        '
        Me.lblPasswd.BackColor = System.Drawing.Color.Yellow
        Me.lblPasswd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPasswd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPasswd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPasswd.Location = New System.Drawing.Point(50, 55)
        Me.lblPasswd.Name = "lblPasswd"
        Me.lblPasswd.Size = New System.Drawing.Size(100, 23)
        Me.lblPasswd.TabIndex = 0
        Me.lblPasswd.Text = "パスワード"
        Me.lblPasswd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPasswd
        '
        Me.txtPasswd.BackColor = System.Drawing.SystemColors.Window
        Me.txtPasswd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPasswd.Location = New System.Drawing.Point(160, 55)
        Me.txtPasswd.MaxLength = 25
        Me.txtPasswd.Name = "txtPasswd"
        Me.txtPasswd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPasswd.Size = New System.Drawing.Size(135, 23)
        Me.txtPasswd.TabIndex = 1
        Me.txtPasswd.Text = "123456789012345"
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(195, 115)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 30)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCansel
        '
        Me.btnCansel.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCansel.Location = New System.Drawing.Point(50, 115)
        Me.btnCansel.Name = "btnCansel"
        Me.btnCansel.Size = New System.Drawing.Size(100, 30)
        Me.btnCansel.TabIndex = 3
        Me.btnCansel.Text = "キャンセル"
        Me.btnCansel.UseVisualStyleBackColor = True
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Ivory
        Me.lblMsg.Location = New System.Drawing.Point(38, 15)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(278, 16)
        Me.lblMsg.TabIndex = 4
        Me.lblMsg.Text = "当処理にはパスワード入力が必要です。"
        '
        'lblErr
        '
        Me.lblErr.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblErr.ForeColor = System.Drawing.Color.Aqua
        Me.lblErr.Location = New System.Drawing.Point(52, 88)
        Me.lblErr.Name = "lblErr"
        Me.lblErr.Size = New System.Drawing.Size(250, 16)
        Me.lblErr.TabIndex = 5
        Me.lblErr.Text = "パスワードに誤りがあります。"
        Me.lblErr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LoginCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MidnightBlue
        Me.ClientSize = New System.Drawing.Size(344, 162)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblErr)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnCansel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblPasswd)
        Me.Controls.Add(Me.txtPasswd)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LoginCheck"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "パスワード入力"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPasswd As System.Windows.Forms.Label
    Friend WithEvents txtPasswd As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCansel As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblErr As System.Windows.Forms.Label

End Class
