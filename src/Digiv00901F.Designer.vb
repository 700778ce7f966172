<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Digiv00901F
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Digiv00901F))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Lbl_Title = New System.Windows.Forms.Label
        Me.LblAdminName = New System.Windows.Forms.Label
        Me.LblPass1 = New System.Windows.Forms.Label
        Me.LblPass2 = New System.Windows.Forms.Label
        Me.TxtAdminName = New System.Windows.Forms.TextBox
        Me.TxtPass1 = New System.Windows.Forms.TextBox
        Me.TxtPass2 = New System.Windows.Forms.TextBox
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(400, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Lbl_Title
        '
        Me.Lbl_Title.AutoSize = True
        Me.Lbl_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_Title.Location = New System.Drawing.Point(12, 116)
        Me.Lbl_Title.Name = "Lbl_Title"
        Me.Lbl_Title.Size = New System.Drawing.Size(312, 16)
        Me.Lbl_Title.TabIndex = 1
        Me.Lbl_Title.Text = "管理者名とパスワードを入力して下さい。"
        '
        'LblAdminName
        '
        Me.LblAdminName.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAdminName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblAdminName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblAdminName.ForeColor = System.Drawing.Color.White
        Me.LblAdminName.Location = New System.Drawing.Point(15, 141)
        Me.LblAdminName.Name = "LblAdminName"
        Me.LblAdminName.Size = New System.Drawing.Size(173, 24)
        Me.LblAdminName.TabIndex = 0
        Me.LblAdminName.Text = "管理者名"
        Me.LblAdminName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPass1
        '
        Me.LblPass1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblPass1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPass1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblPass1.ForeColor = System.Drawing.Color.White
        Me.LblPass1.Location = New System.Drawing.Point(15, 165)
        Me.LblPass1.Name = "LblPass1"
        Me.LblPass1.Size = New System.Drawing.Size(173, 24)
        Me.LblPass1.TabIndex = 2
        Me.LblPass1.Text = "パスワード"
        Me.LblPass1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPass2
        '
        Me.LblPass2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblPass2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPass2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblPass2.ForeColor = System.Drawing.Color.White
        Me.LblPass2.Location = New System.Drawing.Point(15, 189)
        Me.LblPass2.Name = "LblPass2"
        Me.LblPass2.Size = New System.Drawing.Size(173, 24)
        Me.LblPass2.TabIndex = 4
        Me.LblPass2.Text = "パスワードの確認"
        Me.LblPass2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtAdminName
        '
        Me.TxtAdminName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TxtAdminName.Location = New System.Drawing.Point(190, 142)
        Me.TxtAdminName.MaxLength = 32
        Me.TxtAdminName.Name = "TxtAdminName"
        Me.TxtAdminName.Size = New System.Drawing.Size(190, 23)
        Me.TxtAdminName.TabIndex = 1
        '
        'TxtPass1
        '
        Me.TxtPass1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPass1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtPass1.Location = New System.Drawing.Point(190, 166)
        Me.TxtPass1.MaxLength = 32
        Me.TxtPass1.Name = "TxtPass1"
        Me.TxtPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPass1.Size = New System.Drawing.Size(190, 23)
        Me.TxtPass1.TabIndex = 3
        '
        'TxtPass2
        '
        Me.TxtPass2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPass2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtPass2.Location = New System.Drawing.Point(190, 190)
        Me.TxtPass2.MaxLength = 32
        Me.TxtPass2.Name = "TxtPass2"
        Me.TxtPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPass2.Size = New System.Drawing.Size(190, 23)
        Me.TxtPass2.TabIndex = 5
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Image = CType(resources.GetObject("CmdEnd.Image"), System.Drawing.Image)
        Me.CmdEnd.Location = New System.Drawing.Point(268, 226)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 80)
        Me.CmdEnd.TabIndex = 7
        Me.CmdEnd.Text = "戻る(&E)"
        Me.CmdEnd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CmdSave
        '
        Me.CmdSave.Enabled = False
        Me.CmdSave.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.CmdSave.Location = New System.Drawing.Point(132, 226)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(112, 80)
        Me.CmdSave.TabIndex = 6
        Me.CmdSave.Text = "設定(&S)"
        Me.CmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Digiv00901F
        '
        Me.AcceptButton = Me.CmdSave
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(394, 318)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.TxtPass2)
        Me.Controls.Add(Me.TxtPass1)
        Me.Controls.Add(Me.TxtAdminName)
        Me.Controls.Add(Me.LblPass2)
        Me.Controls.Add(Me.LblPass1)
        Me.Controls.Add(Me.LblAdminName)
        Me.Controls.Add(Me.Lbl_Title)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Digiv00901F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "管理者設定 - DTS-A ディジタル式運行記録計 利用者ソフト"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_Title As System.Windows.Forms.Label
    Friend WithEvents LblAdminName As System.Windows.Forms.Label
    Friend WithEvents LblPass1 As System.Windows.Forms.Label
    Friend WithEvents LblPass2 As System.Windows.Forms.Label
    Friend WithEvents TxtAdminName As System.Windows.Forms.TextBox
    Friend WithEvents TxtPass1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPass2 As System.Windows.Forms.TextBox
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
End Class
