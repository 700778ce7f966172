<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Digiv00903F
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Digiv00903F))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TxtPass = New System.Windows.Forms.TextBox
        Me.TxtAdminName = New System.Windows.Forms.TextBox
        Me.LblPass = New System.Windows.Forms.Label
        Me.LblAdminName = New System.Windows.Forms.Label
        Me.Lbl_Title = New System.Windows.Forms.Label
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.CmdDelete = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(400, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TxtPass
        '
        Me.TxtPass.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPass.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtPass.Location = New System.Drawing.Point(190, 173)
        Me.TxtPass.MaxLength = 32
        Me.TxtPass.Name = "TxtPass"
        Me.TxtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPass.Size = New System.Drawing.Size(190, 23)
        Me.TxtPass.TabIndex = 8
        '
        'TxtAdminName
        '
        Me.TxtAdminName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TxtAdminName.Location = New System.Drawing.Point(190, 149)
        Me.TxtAdminName.MaxLength = 32
        Me.TxtAdminName.Name = "TxtAdminName"
        Me.TxtAdminName.ReadOnly = True
        Me.TxtAdminName.Size = New System.Drawing.Size(190, 23)
        Me.TxtAdminName.TabIndex = 6
        '
        'LblPass
        '
        Me.LblPass.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblPass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPass.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblPass.ForeColor = System.Drawing.Color.White
        Me.LblPass.Location = New System.Drawing.Point(15, 172)
        Me.LblPass.Name = "LblPass"
        Me.LblPass.Size = New System.Drawing.Size(173, 24)
        Me.LblPass.TabIndex = 7
        Me.LblPass.Text = "パスワード"
        Me.LblPass.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAdminName
        '
        Me.LblAdminName.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAdminName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblAdminName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblAdminName.ForeColor = System.Drawing.Color.White
        Me.LblAdminName.Location = New System.Drawing.Point(15, 148)
        Me.LblAdminName.Name = "LblAdminName"
        Me.LblAdminName.Size = New System.Drawing.Size(173, 24)
        Me.LblAdminName.TabIndex = 4
        Me.LblAdminName.Text = "管理者名"
        Me.LblAdminName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Title
        '
        Me.Lbl_Title.AutoSize = True
        Me.Lbl_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_Title.Location = New System.Drawing.Point(12, 123)
        Me.Lbl_Title.Name = "Lbl_Title"
        Me.Lbl_Title.Size = New System.Drawing.Size(312, 16)
        Me.Lbl_Title.TabIndex = 5
        Me.Lbl_Title.Text = "管理者名とパスワードを入力して下さい。"
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Image = CType(resources.GetObject("CmdEnd.Image"), System.Drawing.Image)
        Me.CmdEnd.Location = New System.Drawing.Point(268, 220)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 80)
        Me.CmdEnd.TabIndex = 11
        Me.CmdEnd.Text = "戻る(&E)"
        Me.CmdEnd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CmdDelete
        '
        Me.CmdDelete.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdDelete.Image = CType(resources.GetObject("CmdDelete.Image"), System.Drawing.Image)
        Me.CmdDelete.Location = New System.Drawing.Point(135, 220)
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(112, 80)
        Me.CmdDelete.TabIndex = 10
        Me.CmdDelete.Text = "削除(&D)"
        Me.CmdDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Digiv00903F
        '
        Me.AcceptButton = Me.CmdDelete
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(394, 318)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.CmdDelete)
        Me.Controls.Add(Me.TxtPass)
        Me.Controls.Add(Me.TxtAdminName)
        Me.Controls.Add(Me.LblPass)
        Me.Controls.Add(Me.LblAdminName)
        Me.Controls.Add(Me.Lbl_Title)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Digiv00903F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "管理者削除 - DTS-A ディジタル式運行記録計 利用者ソフト"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtPass As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdminName As System.Windows.Forms.TextBox
    Friend WithEvents LblPass As System.Windows.Forms.Label
    Friend WithEvents LblAdminName As System.Windows.Forms.Label
    Friend WithEvents Lbl_Title As System.Windows.Forms.Label
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
End Class
