<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV00200F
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
    Friend WithEvents LblNippo As System.Windows.Forms.Label
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.LblNippo = New System.Windows.Forms.Label
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LblNippo
        '
        Me.LblNippo.BackColor = System.Drawing.Color.White
        Me.LblNippo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblNippo.Location = New System.Drawing.Point(24, 24)
        Me.LblNippo.Name = "LblNippo"
        Me.LblNippo.Padding = New System.Windows.Forms.Padding(16)
        Me.LblNippo.Size = New System.Drawing.Size(496, 320)
        Me.LblNippo.TabIndex = 0
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Location = New System.Drawing.Point(408, 360)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 48)
        Me.CmdEnd.TabIndex = 1
        Me.CmdEnd.Text = "戻る(&E)"
        '
        'DigiV00200F
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(544, 424)
        Me.Controls.Add(Me.LblNippo)
        Me.Controls.Add(Me.CmdEnd)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV00200F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "日報表示 - 利用者ソフト"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
