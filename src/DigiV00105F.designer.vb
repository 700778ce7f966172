Partial Class DigiV00105F
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで必要です。"

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents CmdView As System.Windows.Forms.Button

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは、Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigiV00105F))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CmdSelect = New System.Windows.Forms.Button
        Me.LblExplanation = New System.Windows.Forms.Label
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.FlxRunList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.TimSize = New System.Windows.Forms.Timer(Me.components)
        Me.CmdView = New System.Windows.Forms.Button
        Me.PnlMsgP = New System.Windows.Forms.Panel
        Me.LblMsgP = New System.Windows.Forms.Label
        Me.PnlMsg = New System.Windows.Forms.Panel
        Me.LblMsg = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlxRunList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlMsgP.SuspendLayout()
        Me.PnlMsg.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1024, 100)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'CmdSelect
        '
        Me.CmdSelect.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdSelect.Image = CType(resources.GetObject("CmdSelect.Image"), System.Drawing.Image)
        Me.CmdSelect.Location = New System.Drawing.Point(752, 624)
        Me.CmdSelect.Name = "CmdSelect"
        Me.CmdSelect.Size = New System.Drawing.Size(112, 80)
        Me.CmdSelect.TabIndex = 1
        Me.CmdSelect.Text = "印刷(&P)"
        Me.CmdSelect.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'LblExplanation
        '
        Me.LblExplanation.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblExplanation.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblExplanation.Location = New System.Drawing.Point(16, 112)
        Me.LblExplanation.Name = "LblExplanation"
        Me.LblExplanation.Size = New System.Drawing.Size(400, 24)
        Me.LblExplanation.TabIndex = 3
        Me.LblExplanation.Text = "印刷するデータを選択して下さい。"
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Image = CType(resources.GetObject("CmdEnd.Image"), System.Drawing.Image)
        Me.CmdEnd.Location = New System.Drawing.Point(888, 624)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 80)
        Me.CmdEnd.TabIndex = 2
        Me.CmdEnd.Text = "戻る(&E)"
        Me.CmdEnd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'FlxRunList
        '
        Me.FlxRunList.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.FlxRunList.AutoResize = False
        Me.FlxRunList.ColumnInfo = resources.GetString("FlxRunList.ColumnInfo")
        Me.FlxRunList.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None
        Me.FlxRunList.Location = New System.Drawing.Point(6, 139)
        Me.FlxRunList.Name = "FlxRunList"
        Me.FlxRunList.Rows.Count = 1
        Me.FlxRunList.Rows.DefaultSize = 20
        Me.FlxRunList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.FlxRunList.ShowSort = False
        Me.FlxRunList.Size = New System.Drawing.Size(1000, 472)
        Me.FlxRunList.StyleInfo = resources.GetString("FlxRunList.StyleInfo")
        Me.FlxRunList.TabIndex = 4
        '
        'TimSize
        '
        Me.TimSize.Enabled = True
        '
        'CmdView
        '
        Me.CmdView.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdView.Image = CType(resources.GetObject("CmdView.Image"), System.Drawing.Image)
        Me.CmdView.Location = New System.Drawing.Point(605, 626)
        Me.CmdView.Name = "CmdView"
        Me.CmdView.Size = New System.Drawing.Size(111, 78)
        Me.CmdView.TabIndex = 0
        Me.CmdView.Text = "日報表示(&V)"
        Me.CmdView.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'PnlMsgP
        '
        Me.PnlMsgP.Controls.Add(Me.LblMsgP)
        Me.PnlMsgP.Location = New System.Drawing.Point(260, 277)
        Me.PnlMsgP.Name = "PnlMsgP"
        Me.PnlMsgP.Size = New System.Drawing.Size(499, 161)
        Me.PnlMsgP.TabIndex = 6
        Me.PnlMsgP.Visible = False
        '
        'LblMsgP
        '
        Me.LblMsgP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblMsgP.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMsgP.ForeColor = System.Drawing.Color.Red
        Me.LblMsgP.Location = New System.Drawing.Point(22, 40)
        Me.LblMsgP.Name = "LblMsgP"
        Me.LblMsgP.Size = New System.Drawing.Size(452, 80)
        Me.LblMsgP.TabIndex = 6
        Me.LblMsgP.Text = "印刷中です。暫くお待ち下さい。"
        Me.LblMsgP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlMsg
        '
        Me.PnlMsg.Controls.Add(Me.LblMsg)
        Me.PnlMsg.Location = New System.Drawing.Point(260, 277)
        Me.PnlMsg.Name = "PnlMsg"
        Me.PnlMsg.Size = New System.Drawing.Size(499, 161)
        Me.PnlMsg.TabIndex = 5
        '
        'LblMsg
        '
        Me.LblMsg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblMsg.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMsg.ForeColor = System.Drawing.Color.Red
        Me.LblMsg.Location = New System.Drawing.Point(22, 40)
        Me.LblMsg.Name = "LblMsg"
        Me.LblMsg.Size = New System.Drawing.Size(452, 80)
        Me.LblMsg.TabIndex = 5
        Me.LblMsg.Text = "表示中です。暫くお待ち下さい。"
        Me.LblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DigiV00105F
        '
        Me.AcceptButton = Me.CmdView
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(1018, 715)
        Me.Controls.Add(Me.PnlMsg)
        Me.Controls.Add(Me.PnlMsgP)
        Me.Controls.Add(Me.CmdView)
        Me.Controls.Add(Me.CmdSelect)
        Me.Controls.Add(Me.LblExplanation)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.FlxRunList)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV00105F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "運行リスト表示 - DTS-A ディジタル式運行記録計 利用者ソフト"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlxRunList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlMsgP.ResumeLayout(False)
        Me.PnlMsg.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents LblExplanation As System.Windows.Forms.Label
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    Friend WithEvents FlxRunList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TimSize As System.Windows.Forms.Timer
    Friend WithEvents PnlMsgP As System.Windows.Forms.Panel
    Friend WithEvents LblMsgP As System.Windows.Forms.Label
    Friend WithEvents PnlMsg As System.Windows.Forms.Panel
    Friend WithEvents LblMsg As System.Windows.Forms.Label

#End Region

End Class
