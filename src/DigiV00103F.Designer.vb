<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV00103F
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Lbl_Title As System.Windows.Forms.Label
    Friend WithEvents LblAdminName As System.Windows.Forms.Label
    Friend WithEvents CmbAdmin As System.Windows.Forms.ComboBox
    Friend WithEvents LblPass As System.Windows.Forms.Label
    Friend WithEvents TxtPass As System.Windows.Forms.TextBox
    Friend WithEvents CmdOK As System.Windows.Forms.Button
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Lbl_Title = New System.Windows.Forms.Label
        Me.LblAdminName = New System.Windows.Forms.Label
        Me.CmbAdmin = New System.Windows.Forms.ComboBox
        Me.LblPass = New System.Windows.Forms.Label
        Me.TxtPass = New System.Windows.Forms.TextBox
        Me.CmdOK = New System.Windows.Forms.Button
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Lbl_Title
        '
        Me.Lbl_Title.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_Title.ForeColor = System.Drawing.Color.DarkBlue
        Me.Lbl_Title.Location = New System.Drawing.Point(32, 24)
        Me.Lbl_Title.Name = "Lbl_Title"
        Me.Lbl_Title.Size = New System.Drawing.Size(440, 24)
        Me.Lbl_Title.TabIndex = 0
        Me.Lbl_Title.Text = "管理者名とパスワードを入力して下さい。"
        '
        'LblAdminName
        '
        Me.LblAdminName.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblAdminName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblAdminName.ForeColor = System.Drawing.Color.White
        Me.LblAdminName.Location = New System.Drawing.Point(56, 64)
        Me.LblAdminName.Name = "LblAdminName"
        Me.LblAdminName.Size = New System.Drawing.Size(144, 24)
        Me.LblAdminName.TabIndex = 1
        Me.LblAdminName.Text = "管理者名"
        Me.LblAdminName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbAdmin
        '
        Me.CmbAdmin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAdmin.Location = New System.Drawing.Point(200, 64)
        Me.CmbAdmin.Name = "CmbAdmin"
        Me.CmbAdmin.Size = New System.Drawing.Size(262, 24)
        Me.CmbAdmin.TabIndex = 2
        '
        'LblPass
        '
        Me.LblPass.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblPass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPass.ForeColor = System.Drawing.Color.White
        Me.LblPass.Location = New System.Drawing.Point(56, 96)
        Me.LblPass.Name = "LblPass"
        Me.LblPass.Size = New System.Drawing.Size(144, 24)
        Me.LblPass.TabIndex = 3
        Me.LblPass.Text = "パスワード"
        Me.LblPass.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtPass
        '
        Me.TxtPass.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtPass.Location = New System.Drawing.Point(200, 96)
        Me.TxtPass.MaxLength = 32
        Me.TxtPass.Name = "TxtPass"
        Me.TxtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPass.Size = New System.Drawing.Size(262, 23)
        Me.TxtPass.TabIndex = 4
        '
        'CmdOK
        '
        Me.CmdOK.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdOK.Location = New System.Drawing.Point(232, 144)
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.Size = New System.Drawing.Size(112, 48)
        Me.CmdOK.TabIndex = 5
        Me.CmdOK.Text = "確定(&S)"
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Location = New System.Drawing.Point(352, 144)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 48)
        Me.CmdEnd.TabIndex = 6
        Me.CmdEnd.Text = "終了(&E)"
        '
        'DigiV00103F
        '
        Me.AcceptButton = Me.CmdOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(496, 216)
        Me.Controls.Add(Me.Lbl_Title)
        Me.Controls.Add(Me.LblAdminName)
        Me.Controls.Add(Me.CmbAdmin)
        Me.Controls.Add(Me.LblPass)
        Me.Controls.Add(Me.TxtPass)
        Me.Controls.Add(Me.CmdOK)
        Me.Controls.Add(Me.CmdEnd)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV00103F"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "管理者確認 - 利用者ソフト"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
