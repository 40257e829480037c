<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TELVOLIX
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TELVOLIX))
        Me.pbxLogo = New System.Windows.Forms.PictureBox()
        Me.pbxLogin = New System.Windows.Forms.PictureBox()
        Me.pbxLogoff = New System.Windows.Forms.PictureBox()
        Me.pbxCautions = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.pbxLogos = New System.Windows.Forms.PictureBox()
        CType(Me.pbxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxLogoff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxCautions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.pbxLogos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbxLogo
        '
        Me.pbxLogo.BackColor = System.Drawing.Color.White
        Me.pbxLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pbxLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbxLogo.Image = CType(resources.GetObject("pbxLogo.Image"), System.Drawing.Image)
        Me.pbxLogo.Location = New System.Drawing.Point(9, 7)
        Me.pbxLogo.Name = "pbxLogo"
        Me.pbxLogo.Size = New System.Drawing.Size(115, 26)
        Me.pbxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxLogo.TabIndex = 0
        Me.pbxLogo.TabStop = False
        '
        'pbxLogin
        '
        Me.pbxLogin.Image = CType(resources.GetObject("pbxLogin.Image"), System.Drawing.Image)
        Me.pbxLogin.Location = New System.Drawing.Point(134, 6)
        Me.pbxLogin.Name = "pbxLogin"
        Me.pbxLogin.Size = New System.Drawing.Size(45, 45)
        Me.pbxLogin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxLogin.TabIndex = 2
        Me.pbxLogin.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbxLogin, "接続中")
        '
        'pbxLogoff
        '
        Me.pbxLogoff.Image = CType(resources.GetObject("pbxLogoff.Image"), System.Drawing.Image)
        Me.pbxLogoff.Location = New System.Drawing.Point(134, 6)
        Me.pbxLogoff.Name = "pbxLogoff"
        Me.pbxLogoff.Size = New System.Drawing.Size(45, 45)
        Me.pbxLogoff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxLogoff.TabIndex = 4
        Me.pbxLogoff.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbxLogoff, "未接続")
        '
        'pbxCautions
        '
        Me.pbxCautions.Image = CType(resources.GetObject("pbxCautions.Image"), System.Drawing.Image)
        Me.pbxCautions.Location = New System.Drawing.Point(134, 6)
        Me.pbxCautions.Name = "pbxCautions"
        Me.pbxCautions.Size = New System.Drawing.Size(45, 45)
        Me.pbxCautions.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxCautions.TabIndex = 3
        Me.pbxCautions.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbxCautions, "一部未接続あり")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.ToolStripMenuItem7, Me.ToolStripMenuItem0, Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem6})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(147, 180)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem5.Text = "最小化"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem7.Text = "ライセンス入力"
        '
        'ToolStripMenuItem0
        '
        Me.ToolStripMenuItem0.Name = "ToolStripMenuItem0"
        Me.ToolStripMenuItem0.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem0.Text = "接続"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem1.Text = "切断"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem2.Text = "接続状況確認"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem3.Text = "パスワード変更"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem4.Text = "設定"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem6.Text = "終了"
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lblStatus.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus.Location = New System.Drawing.Point(10, 39)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(115, 11)
        Me.lblStatus.TabIndex = 7
        Me.lblStatus.Text = "一部未接続あり"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbxLogos
        '
        Me.pbxLogos.BackColor = System.Drawing.Color.White
        Me.pbxLogos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pbxLogos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbxLogos.Image = CType(resources.GetObject("pbxLogos.Image"), System.Drawing.Image)
        Me.pbxLogos.Location = New System.Drawing.Point(9, 7)
        Me.pbxLogos.Name = "pbxLogos"
        Me.pbxLogos.Size = New System.Drawing.Size(115, 26)
        Me.pbxLogos.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxLogos.TabIndex = 8
        Me.pbxLogos.TabStop = False
        Me.pbxLogos.Visible = False
        '
        'TELVOLIX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(189, 57)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.pbxLogos)
        Me.Controls.Add(Me.pbxLogo)
        Me.Controls.Add(Me.pbxLogoff)
        Me.Controls.Add(Me.pbxLogin)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.pbxCautions)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TELVOLIX"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "監視くん"
        CType(Me.pbxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxLogoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxCautions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.pbxLogos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents pbxLogin As System.Windows.Forms.PictureBox
    Friend WithEvents pbxLogoff As System.Windows.Forms.PictureBox
    Friend WithEvents pbxCautions As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbxLogos As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
End Class
