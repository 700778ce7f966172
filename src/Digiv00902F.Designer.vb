<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Digiv00902F
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents TxtOldPass As System.Windows.Forms.TextBox
    Friend WithEvents TxtNewPass1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdminName As System.Windows.Forms.TextBox
    Friend WithEvents LbloldPass As System.Windows.Forms.Label
    Friend WithEvents LblNewPass1 As System.Windows.Forms.Label
    Friend WithEvents LblAdminName As System.Windows.Forms.Label
    Friend WithEvents Lbl_Title As System.Windows.Forms.Label
    Friend WithEvents TxtNewPass2 As System.Windows.Forms.TextBox
    Friend WithEvents LblNewPass2 As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Digiv00902F))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.TxtOldPass = New System.Windows.Forms.TextBox
        Me.TxtNewPass1 = New System.Windows.Forms.TextBox
        Me.TxtAdminName = New System.Windows.Forms.TextBox
        Me.LbloldPass = New System.Windows.Forms.Label
        Me.LblNewPass1 = New System.Windows.Forms.Label
        Me.LblAdminName = New System.Windows.Forms.Label
        Me.Lbl_Title = New System.Windows.Forms.Label
        Me.TxtNewPass2 = New System.Windows.Forms.TextBox
        Me.LblNewPass2 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(400, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Image = CType(resources.GetObject("CmdEnd.Image"), System.Drawing.Image)
        Me.CmdEnd.Location = New System.Drawing.Point(268, 234)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 80)
        Me.CmdEnd.TabIndex = 9
        Me.CmdEnd.Text = "戻る(&E)"
        Me.CmdEnd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CmdSave
        '
        Me.CmdSave.Enabled = False
        Me.CmdSave.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.CmdSave.Location = New System.Drawing.Point(130, 234)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(112, 80)
        Me.CmdSave.TabIndex = 8
        Me.CmdSave.Text = "変更(&S)"
        Me.CmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TxtOldPass
        '
        Me.TxtOldPass.BackColor = System.Drawing.SystemColors.Window
        Me.TxtOldPass.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtOldPass.Location = New System.Drawing.Point(190, 158)
        Me.TxtOldPass.MaxLength = 32
        Me.TxtOldPass.Name = "TxtOldPass"
        Me.TxtOldPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtOldPass.Size = New System.Drawing.Size(190, 23)
        Me.TxtOldPass.TabIndex = 3
        '
        'TxtNewPass1
        '
        Me.TxtNewPass1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNewPass1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtNewPass1.Location = New System.Drawing.Point(190, 183)
        Me.TxtNewPass1.MaxLength = 32
        Me.TxtNewPass1.Name = "TxtNewPass1"
        Me.TxtNewPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtNewPass1.Size = New System.Drawing.Size(190, 23)
        Me.TxtNewPass1.TabIndex = 5
        '
        'TxtAdminName
        '
        Me.TxtAdminName.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TxtAdminName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TxtAdminName.Location = New System.Drawing.Point(190, 133)
        Me.TxtAdminName.MaxLength = 32
        Me.TxtAdminName.Name = "TxtAdminName"
        Me.TxtAdminName.ReadOnly = True
        Me.TxtAdminName.Size = New System.Drawing.Size(190, 23)
        Me.TxtAdminName.TabIndex = 1
        '
        'LbloldPass
        '
        Me.LbloldPass.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LbloldPass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbloldPass.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LbloldPass.ForeColor = System.Drawing.Color.White
        Me.LbloldPass.Location = New System.Drawing.Point(15, 157)
        Me.LbloldPass.Name = "LbloldPass"
        Me.LbloldPass.Size = New System.Drawing.Size(173, 24)
        Me.LbloldPass.TabIndex = 2
        Me.LbloldPass.Text = "現在のパスワード"
        Me.LbloldPass.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblNewPass1
        '
        Me.LblNewPass1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblNewPass1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblNewPass1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblNewPass1.ForeColor = System.Drawing.Color.White
        Me.LblNewPass1.Location = New System.Drawing.Point(15, 182)
        Me.LblNewPass1.Name = "LblNewPass1"
        Me.LblNewPass1.Size = New System.Drawing.Size(173, 24)
        Me.LblNewPass1.TabIndex = 4
        Me.LblNewPass1.Text = "新しいパスワード"
        Me.LblNewPass1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAdminName
        '
        Me.LblAdminName.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAdminName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblAdminName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblAdminName.ForeColor = System.Drawing.Color.White
        Me.LblAdminName.Location = New System.Drawing.Point(15, 132)
        Me.LblAdminName.Name = "LblAdminName"
        Me.LblAdminName.Size = New System.Drawing.Size(173, 24)
        Me.LblAdminName.TabIndex = 0
        Me.LblAdminName.Text = "管理者名"
        Me.LblAdminName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_Title
        '
        Me.Lbl_Title.AutoSize = True
        Me.Lbl_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_Title.Location = New System.Drawing.Point(12, 107)
        Me.Lbl_Title.Name = "Lbl_Title"
        Me.Lbl_Title.Size = New System.Drawing.Size(312, 16)
        Me.Lbl_Title.TabIndex = 10
        Me.Lbl_Title.Text = "管理者名とパスワードを入力して下さい。"
        '
        'TxtNewPass2
        '
        Me.TxtNewPass2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNewPass2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtNewPass2.Location = New System.Drawing.Point(190, 207)
        Me.TxtNewPass2.MaxLength = 32
        Me.TxtNewPass2.Name = "TxtNewPass2"
        Me.TxtNewPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtNewPass2.Size = New System.Drawing.Size(190, 23)
        Me.TxtNewPass2.TabIndex = 7
        '
        'LblNewPass2
        '
        Me.LblNewPass2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblNewPass2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblNewPass2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblNewPass2.ForeColor = System.Drawing.Color.White
        Me.LblNewPass2.Location = New System.Drawing.Point(15, 206)
        Me.LblNewPass2.Name = "LblNewPass2"
        Me.LblNewPass2.Size = New System.Drawing.Size(173, 24)
        Me.LblNewPass2.TabIndex = 6
        Me.LblNewPass2.Text = "パスワードの確認"
        Me.LblNewPass2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Digiv00902F
        '
        Me.AcceptButton = Me.CmdSave
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(394, 318)
        Me.Controls.Add(Me.TxtNewPass2)
        Me.Controls.Add(Me.LblNewPass2)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.TxtOldPass)
        Me.Controls.Add(Me.TxtNewPass1)
        Me.Controls.Add(Me.TxtAdminName)
        Me.Controls.Add(Me.LbloldPass)
        Me.Controls.Add(Me.LblNewPass1)
        Me.Controls.Add(Me.LblAdminName)
        Me.Controls.Add(Me.Lbl_Title)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Digiv00902F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "パスワード変更 - DTS-A ディジタル式運行記録計 利用者ソフト"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
