<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV00700F
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナによって生成されたコード "

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    Friend WithEvents TxtCrewName As System.Windows.Forms.TextBox
    Friend WithEvents TxtBelongName As System.Windows.Forms.TextBox
    Friend WithEvents TxtCrewNameKana As System.Windows.Forms.TextBox
    Friend WithEvents LblTilte_CrewCode As System.Windows.Forms.Label
    Friend WithEvents LblTitle_CrewName As System.Windows.Forms.Label
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdAdd As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents LblTilte_BelongName As System.Windows.Forms.Label
    Friend WithEvents LblTitle_CrewNameKana As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents FlxCrew As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TimSize As System.Windows.Forms.Timer
    Friend WithEvents LblTitle_AdminName As System.Windows.Forms.Label
    Friend WithEvents cmbAdmin As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCrewCode As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigiV00700F))
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.TxtCrewName = New System.Windows.Forms.TextBox
        Me.TxtBelongName = New System.Windows.Forms.TextBox
        Me.TxtCrewNameKana = New System.Windows.Forms.TextBox
        Me.LblTilte_CrewCode = New System.Windows.Forms.Label
        Me.LblTitle_CrewName = New System.Windows.Forms.Label
        Me.CmdDelete = New System.Windows.Forms.Button
        Me.CmdAdd = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.LblTilte_BelongName = New System.Windows.Forms.Label
        Me.LblTitle_CrewNameKana = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TxtCrewCode = New System.Windows.Forms.TextBox
        Me.FlxCrew = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.TimSize = New System.Windows.Forms.Timer(Me.components)
        Me.LblTitle_AdminName = New System.Windows.Forms.Label
        Me.cmbAdmin = New System.Windows.Forms.ComboBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlxCrew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Image = CType(resources.GetObject("CmdEnd.Image"), System.Drawing.Image)
        Me.CmdEnd.Location = New System.Drawing.Point(872, 624)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 80)
        Me.CmdEnd.TabIndex = 1
        Me.CmdEnd.Text = "戻る(&E)"
        Me.CmdEnd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TxtCrewName
        '
        Me.TxtCrewName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtCrewName.Location = New System.Drawing.Point(168, 598)
        Me.TxtCrewName.MaxLength = 16
        Me.TxtCrewName.Name = "TxtCrewName"
        Me.TxtCrewName.Size = New System.Drawing.Size(272, 23)
        Me.TxtCrewName.TabIndex = 6
        '
        'TxtBelongName
        '
        Me.TxtBelongName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtBelongName.Location = New System.Drawing.Point(168, 680)
        Me.TxtBelongName.MaxLength = 32
        Me.TxtBelongName.Name = "TxtBelongName"
        Me.TxtBelongName.Size = New System.Drawing.Size(272, 23)
        Me.TxtBelongName.TabIndex = 12
        '
        'TxtCrewNameKana
        '
        Me.TxtCrewNameKana.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtCrewNameKana.Location = New System.Drawing.Point(168, 625)
        Me.TxtCrewNameKana.MaxLength = 32
        Me.TxtCrewNameKana.Name = "TxtCrewNameKana"
        Me.TxtCrewNameKana.Size = New System.Drawing.Size(272, 23)
        Me.TxtCrewNameKana.TabIndex = 8
        '
        'LblTilte_CrewCode
        '
        Me.LblTilte_CrewCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTilte_CrewCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_CrewCode.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_CrewCode.ForeColor = System.Drawing.Color.White
        Me.LblTilte_CrewCode.Location = New System.Drawing.Point(32, 571)
        Me.LblTilte_CrewCode.Name = "LblTilte_CrewCode"
        Me.LblTilte_CrewCode.Size = New System.Drawing.Size(136, 24)
        Me.LblTilte_CrewCode.TabIndex = 3
        Me.LblTilte_CrewCode.Text = "乗務員コード(&C):"
        Me.LblTilte_CrewCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTitle_CrewName
        '
        Me.LblTitle_CrewName.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_CrewName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_CrewName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_CrewName.ForeColor = System.Drawing.Color.White
        Me.LblTitle_CrewName.Location = New System.Drawing.Point(32, 598)
        Me.LblTitle_CrewName.Name = "LblTitle_CrewName"
        Me.LblTitle_CrewName.Size = New System.Drawing.Size(136, 24)
        Me.LblTitle_CrewName.TabIndex = 5
        Me.LblTitle_CrewName.Text = "乗務員名(&N):"
        Me.LblTitle_CrewName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdDelete
        '
        Me.CmdDelete.Enabled = False
        Me.CmdDelete.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdDelete.Image = CType(resources.GetObject("CmdDelete.Image"), System.Drawing.Image)
        Me.CmdDelete.Location = New System.Drawing.Point(600, 624)
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(112, 80)
        Me.CmdDelete.TabIndex = 14
        Me.CmdDelete.Text = "削除(&T)"
        Me.CmdDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CmdAdd
        '
        Me.CmdAdd.Enabled = False
        Me.CmdAdd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdAdd.Image = CType(resources.GetObject("CmdAdd.Image"), System.Drawing.Image)
        Me.CmdAdd.Location = New System.Drawing.Point(464, 624)
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.Size = New System.Drawing.Size(112, 80)
        Me.CmdAdd.TabIndex = 13
        Me.CmdAdd.Text = "追加(&A)"
        Me.CmdAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CmdSave
        '
        Me.CmdSave.Enabled = False
        Me.CmdSave.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.CmdSave.Location = New System.Drawing.Point(736, 624)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(112, 80)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "保存(&S)"
        Me.CmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'LblTilte_BelongName
        '
        Me.LblTilte_BelongName.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTilte_BelongName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_BelongName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_BelongName.ForeColor = System.Drawing.Color.White
        Me.LblTilte_BelongName.Location = New System.Drawing.Point(32, 680)
        Me.LblTilte_BelongName.Name = "LblTilte_BelongName"
        Me.LblTilte_BelongName.Size = New System.Drawing.Size(136, 24)
        Me.LblTilte_BelongName.TabIndex = 11
        Me.LblTilte_BelongName.Text = "所属(&B):"
        Me.LblTilte_BelongName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTitle_CrewNameKana
        '
        Me.LblTitle_CrewNameKana.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_CrewNameKana.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_CrewNameKana.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_CrewNameKana.ForeColor = System.Drawing.Color.White
        Me.LblTitle_CrewNameKana.Location = New System.Drawing.Point(32, 625)
        Me.LblTitle_CrewNameKana.Name = "LblTitle_CrewNameKana"
        Me.LblTitle_CrewNameKana.Size = New System.Drawing.Size(136, 24)
        Me.LblTitle_CrewNameKana.TabIndex = 7
        Me.LblTitle_CrewNameKana.Text = "かな(&H)"
        Me.LblTitle_CrewNameKana.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1024, 100)
        Me.PictureBox1.TabIndex = 38
        Me.PictureBox1.TabStop = False
        '
        'TxtCrewCode
        '
        Me.TxtCrewCode.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtCrewCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxtCrewCode.Location = New System.Drawing.Point(168, 571)
        Me.TxtCrewCode.MaxLength = 8
        Me.TxtCrewCode.Name = "TxtCrewCode"
        Me.TxtCrewCode.Size = New System.Drawing.Size(272, 23)
        Me.TxtCrewCode.TabIndex = 4
        '
        'FlxCrew
        '
        Me.FlxCrew.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.FlxCrew.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.FlxCrew.AutoResize = False
        Me.FlxCrew.ColumnInfo = resources.GetString("FlxCrew.ColumnInfo")
        Me.FlxCrew.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FlxCrew.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None
        Me.FlxCrew.Location = New System.Drawing.Point(32, 118)
        Me.FlxCrew.Name = "FlxCrew"
        Me.FlxCrew.Rows.Count = 1
        Me.FlxCrew.Rows.DefaultSize = 19
        Me.FlxCrew.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlxCrew.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.FlxCrew.ShowSort = False
        Me.FlxCrew.Size = New System.Drawing.Size(952, 443)
        Me.FlxCrew.StyleInfo = resources.GetString("FlxCrew.StyleInfo")
        Me.FlxCrew.TabIndex = 2
        '
        'TimSize
        '
        Me.TimSize.Enabled = True
        Me.TimSize.Interval = 1000
        '
        'LblTitle_AdminName
        '
        Me.LblTitle_AdminName.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_AdminName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_AdminName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_AdminName.ForeColor = System.Drawing.Color.White
        Me.LblTitle_AdminName.Location = New System.Drawing.Point(32, 652)
        Me.LblTitle_AdminName.Name = "LblTitle_AdminName"
        Me.LblTitle_AdminName.Size = New System.Drawing.Size(136, 24)
        Me.LblTitle_AdminName.TabIndex = 9
        Me.LblTitle_AdminName.Text = "管理者(&K):"
        Me.LblTitle_AdminName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbAdmin
        '
        Me.cmbAdmin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdmin.Items.AddRange(New Object() {"山田花子"})
        Me.cmbAdmin.Location = New System.Drawing.Point(168, 652)
        Me.cmbAdmin.Name = "cmbAdmin"
        Me.cmbAdmin.Size = New System.Drawing.Size(272, 24)
        Me.cmbAdmin.TabIndex = 10
        '
        'DigiV00700F
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(1018, 715)
        Me.Controls.Add(Me.cmbAdmin)
        Me.Controls.Add(Me.LblTitle_AdminName)
        Me.Controls.Add(Me.FlxCrew)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.TxtCrewCode)
        Me.Controls.Add(Me.TxtCrewName)
        Me.Controls.Add(Me.TxtBelongName)
        Me.Controls.Add(Me.TxtCrewNameKana)
        Me.Controls.Add(Me.LblTilte_CrewCode)
        Me.Controls.Add(Me.LblTitle_CrewName)
        Me.Controls.Add(Me.CmdDelete)
        Me.Controls.Add(Me.CmdAdd)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.LblTilte_BelongName)
        Me.Controls.Add(Me.LblTitle_CrewNameKana)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV00700F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "乗務員管理 - DTS-A ディジタル式運行記録計 利用者ソフト"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlxCrew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
