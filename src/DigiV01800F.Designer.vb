<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV01800F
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
    Friend WithEvents LblExplanation As System.Windows.Forms.Label
    Friend WithEvents LblTitle_SavePeriod As System.Windows.Forms.Label
    Friend WithEvents TxtSavePeriod As System.Windows.Forms.TextBox
    Friend WithEvents LblDays As System.Windows.Forms.Label
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdBackup As System.Windows.Forms.Button
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    Friend WithEvents FbdBackup As System.Windows.Forms.FolderBrowserDialog
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.LblExplanation = New System.Windows.Forms.Label
        Me.LblTitle_SavePeriod = New System.Windows.Forms.Label
        Me.TxtSavePeriod = New System.Windows.Forms.TextBox
        Me.LblDays = New System.Windows.Forms.Label
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdBackup = New System.Windows.Forms.Button
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.FbdBackup = New System.Windows.Forms.FolderBrowserDialog
        Me.SuspendLayout()
        '
        'LblExplanation
        '
        Me.LblExplanation.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblExplanation.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblExplanation.Location = New System.Drawing.Point(32, 24)
        Me.LblExplanation.Name = "LblExplanation"
        Me.LblExplanation.Size = New System.Drawing.Size(480, 24)
        Me.LblExplanation.TabIndex = 0
        Me.LblExplanation.Text = "データの保存期間の設定・データのバックアップを行います。"
        '
        'LblTitle_SavePeriod
        '
        Me.LblTitle_SavePeriod.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_SavePeriod.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_SavePeriod.ForeColor = System.Drawing.Color.White
        Me.LblTitle_SavePeriod.Location = New System.Drawing.Point(56, 64)
        Me.LblTitle_SavePeriod.Name = "LblTitle_SavePeriod"
        Me.LblTitle_SavePeriod.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_SavePeriod.TabIndex = 1
        Me.LblTitle_SavePeriod.Text = "保存期間(&P)"
        Me.LblTitle_SavePeriod.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtSavePeriod
        '
        Me.TxtSavePeriod.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtSavePeriod.Location = New System.Drawing.Point(200, 64)
        Me.TxtSavePeriod.MaxLength = 4
        Me.TxtSavePeriod.Name = "TxtSavePeriod"
        Me.TxtSavePeriod.Size = New System.Drawing.Size(64, 23)
        Me.TxtSavePeriod.TabIndex = 2
        Me.TxtSavePeriod.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblDays
        '
        Me.LblDays.Location = New System.Drawing.Point(272, 68)
        Me.LblDays.Name = "LblDays"
        Me.LblDays.Size = New System.Drawing.Size(32, 20)
        Me.LblDays.TabIndex = 3
        Me.LblDays.Text = "日"
        '
        'CmdSave
        '
        Me.CmdSave.Enabled = False
        Me.CmdSave.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdSave.Location = New System.Drawing.Point(312, 56)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(112, 40)
        Me.CmdSave.TabIndex = 4
        Me.CmdSave.Text = "保存(&S)"
        '
        'CmdBackup
        '
        Me.CmdBackup.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBackup.Location = New System.Drawing.Point(56, 120)
        Me.CmdBackup.Name = "CmdBackup"
        Me.CmdBackup.Size = New System.Drawing.Size(208, 48)
        Me.CmdBackup.TabIndex = 5
        Me.CmdBackup.Text = "バックアップ(&B)"
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Location = New System.Drawing.Point(400, 184)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 48)
        Me.CmdEnd.TabIndex = 6
        Me.CmdEnd.Text = "戻る(&E)"
        '
        'DigiV01800F
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(544, 256)
        Me.Controls.Add(Me.LblExplanation)
        Me.Controls.Add(Me.LblTitle_SavePeriod)
        Me.Controls.Add(Me.TxtSavePeriod)
        Me.Controls.Add(Me.LblDays)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.CmdBackup)
        Me.Controls.Add(Me.CmdEnd)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV01800F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "データ管理 - 利用者ソフト"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
