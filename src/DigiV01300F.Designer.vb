<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV01300F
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
    Friend WithEvents LblTitle_Crew As System.Windows.Forms.Label
    Friend WithEvents CmbCrew As System.Windows.Forms.ComboBox
    Friend WithEvents CmdInit As System.Windows.Forms.Button
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    Friend WithEvents lblCardInitDialog As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.LblExplanation = New System.Windows.Forms.Label
        Me.LblTitle_Crew = New System.Windows.Forms.Label
        Me.CmbCrew = New System.Windows.Forms.ComboBox
        Me.CmdInit = New System.Windows.Forms.Button
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.lblCardInitDialog = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LblExplanation
        '
        Me.LblExplanation.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblExplanation.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblExplanation.Location = New System.Drawing.Point(32, 24)
        Me.LblExplanation.Name = "LblExplanation"
        Me.LblExplanation.Size = New System.Drawing.Size(440, 24)
        Me.LblExplanation.TabIndex = 0
        Me.LblExplanation.Text = "カードに書き込む運転者を選択して下さい。"
        '
        'LblTitle_Crew
        '
        Me.LblTitle_Crew.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_Crew.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_Crew.ForeColor = System.Drawing.Color.White
        Me.LblTitle_Crew.Location = New System.Drawing.Point(56, 64)
        Me.LblTitle_Crew.Name = "LblTitle_Crew"
        Me.LblTitle_Crew.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_Crew.TabIndex = 1
        Me.LblTitle_Crew.Text = "乗務員(&D)"
        Me.LblTitle_Crew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbCrew
        '
        Me.CmbCrew.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCrew.Location = New System.Drawing.Point(200, 64)
        Me.CmbCrew.Name = "CmbCrew"
        Me.CmbCrew.Size = New System.Drawing.Size(262, 24)
        Me.CmbCrew.TabIndex = 2
        '
        'CmdInit
        '
        Me.CmdInit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdInit.Location = New System.Drawing.Point(232, 112)
        Me.CmdInit.Name = "CmdInit"
        Me.CmdInit.Size = New System.Drawing.Size(112, 48)
        Me.CmdInit.TabIndex = 3
        Me.CmdInit.Text = "初期化(&I)"
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Location = New System.Drawing.Point(352, 112)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 48)
        Me.CmdEnd.TabIndex = 4
        Me.CmdEnd.Text = "戻る(&E)"
        '
        'lblCardInitDialog
        '
        Me.lblCardInitDialog.BackColor = System.Drawing.Color.White
        Me.lblCardInitDialog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCardInitDialog.Location = New System.Drawing.Point(56, 176)
        Me.lblCardInitDialog.Name = "lblCardInitDialog"
        Me.lblCardInitDialog.Size = New System.Drawing.Size(408, 48)
        Me.lblCardInitDialog.TabIndex = 5
        Me.lblCardInitDialog.Text = "カードを初期化中です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "暫くお待ち下さい。"
        Me.lblCardInitDialog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCardInitDialog.Visible = False
        '
        'DigiV01300F
        '
        Me.AcceptButton = Me.CmdInit
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(496, 240)
        Me.Controls.Add(Me.LblExplanation)
        Me.Controls.Add(Me.LblTitle_Crew)
        Me.Controls.Add(Me.CmbCrew)
        Me.Controls.Add(Me.CmdInit)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.lblCardInitDialog)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV01300F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "カード初期化 - 利用者ソフト"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
