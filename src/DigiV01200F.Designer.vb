<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV01200F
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
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblTitle_Company As System.Windows.Forms.Label
    Friend WithEvents LblExplanation As System.Windows.Forms.Label
    Friend WithEvents LblTitle_Branch As System.Windows.Forms.Label
    Friend WithEvents CmdRegist As System.Windows.Forms.Button
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    Friend WithEvents TxtCompany As System.Windows.Forms.TextBox
    Friend WithEvents TxtBranch As System.Windows.Forms.TextBox
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigiV01200F))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LblTitle_Company = New System.Windows.Forms.Label
        Me.LblExplanation = New System.Windows.Forms.Label
        Me.TxtCompany = New System.Windows.Forms.TextBox
        Me.TxtBranch = New System.Windows.Forms.TextBox
        Me.LblTitle_Branch = New System.Windows.Forms.Label
        Me.CmdRegist = New System.Windows.Forms.Button
        Me.CmdEnd = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(500, 100)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'LblTitle_Company
        '
        Me.LblTitle_Company.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_Company.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_Company.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_Company.ForeColor = System.Drawing.Color.White
        Me.LblTitle_Company.Location = New System.Drawing.Point(56, 152)
        Me.LblTitle_Company.Name = "LblTitle_Company"
        Me.LblTitle_Company.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_Company.TabIndex = 0
        Me.LblTitle_Company.Text = "会社名(&C)"
        Me.LblTitle_Company.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblExplanation
        '
        Me.LblExplanation.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblExplanation.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblExplanation.Location = New System.Drawing.Point(32, 120)
        Me.LblExplanation.Name = "LblExplanation"
        Me.LblExplanation.Size = New System.Drawing.Size(352, 24)
        Me.LblExplanation.TabIndex = 4
        Me.LblExplanation.Text = "会社名と営業所名を入力して下さい。"
        '
        'TxtCompany
        '
        Me.TxtCompany.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtCompany.Location = New System.Drawing.Point(200, 152)
        Me.TxtCompany.MaxLength = 32
        Me.TxtCompany.Name = "TxtCompany"
        Me.TxtCompany.Size = New System.Drawing.Size(262, 23)
        Me.TxtCompany.TabIndex = 1
        '
        'TxtBranch
        '
        Me.TxtBranch.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtBranch.Location = New System.Drawing.Point(200, 176)
        Me.TxtBranch.MaxLength = 32
        Me.TxtBranch.Name = "TxtBranch"
        Me.TxtBranch.Size = New System.Drawing.Size(262, 23)
        Me.TxtBranch.TabIndex = 3
        '
        'LblTitle_Branch
        '
        Me.LblTitle_Branch.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_Branch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_Branch.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_Branch.ForeColor = System.Drawing.Color.White
        Me.LblTitle_Branch.Location = New System.Drawing.Point(56, 176)
        Me.LblTitle_Branch.Name = "LblTitle_Branch"
        Me.LblTitle_Branch.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_Branch.TabIndex = 2
        Me.LblTitle_Branch.Text = "営業所名(&P)"
        Me.LblTitle_Branch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdRegist
        '
        Me.CmdRegist.Enabled = False
        Me.CmdRegist.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdRegist.Image = CType(resources.GetObject("CmdRegist.Image"), System.Drawing.Image)
        Me.CmdRegist.Location = New System.Drawing.Point(232, 240)
        Me.CmdRegist.Name = "CmdRegist"
        Me.CmdRegist.Size = New System.Drawing.Size(112, 80)
        Me.CmdRegist.TabIndex = 6
        Me.CmdRegist.Text = "登録(&S)"
        Me.CmdRegist.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Image = CType(resources.GetObject("CmdEnd.Image"), System.Drawing.Image)
        Me.CmdEnd.Location = New System.Drawing.Point(360, 240)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 80)
        Me.CmdEnd.TabIndex = 7
        Me.CmdEnd.Text = "終了(&E)"
        Me.CmdEnd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'DigiV01200F
        '
        Me.AcceptButton = Me.CmdRegist
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(494, 335)
        Me.Controls.Add(Me.CmdRegist)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.TxtCompany)
        Me.Controls.Add(Me.LblExplanation)
        Me.Controls.Add(Me.LblTitle_Company)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TxtBranch)
        Me.Controls.Add(Me.LblTitle_Branch)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV01200F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "会社名／営業所名入力 - DTS-A ディジタル式運行記録計 利用者ソフト"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
