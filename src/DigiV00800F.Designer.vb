Partial Class DigiV00800F
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigiV00800F))
        Me.TxtCarID = New System.Windows.Forms.TextBox
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.LblTitle_CarID = New System.Windows.Forms.Label
        Me.CmdAdd = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CmdDelete = New System.Windows.Forms.Button
        Me.FlxCar = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LblTitle_CarName = New System.Windows.Forms.Label
        Me.TxtCarName = New System.Windows.Forms.TextBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlxCar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtCarID
        '
        Me.TxtCarID.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxtCarID.Location = New System.Drawing.Point(170, 618)
        Me.TxtCarID.MaxLength = 8
        Me.TxtCarID.Name = "TxtCarID"
        Me.TxtCarID.Size = New System.Drawing.Size(272, 23)
        Me.TxtCarID.TabIndex = 6
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Image = CType(resources.GetObject("CmdEnd.Image"), System.Drawing.Image)
        Me.CmdEnd.Location = New System.Drawing.Point(872, 618)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 80)
        Me.CmdEnd.TabIndex = 1
        Me.CmdEnd.Text = "戻る(&E)"
        Me.CmdEnd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'LblTitle_CarID
        '
        Me.LblTitle_CarID.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_CarID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_CarID.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_CarID.ForeColor = System.Drawing.Color.White
        Me.LblTitle_CarID.Location = New System.Drawing.Point(32, 618)
        Me.LblTitle_CarID.Name = "LblTitle_CarID"
        Me.LblTitle_CarID.Size = New System.Drawing.Size(137, 24)
        Me.LblTitle_CarID.TabIndex = 5
        Me.LblTitle_CarID.Text = "車両番号(&C):"
        Me.LblTitle_CarID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdAdd
        '
        Me.CmdAdd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdAdd.Image = CType(resources.GetObject("CmdAdd.Image"), System.Drawing.Image)
        Me.CmdAdd.Location = New System.Drawing.Point(464, 618)
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.Size = New System.Drawing.Size(112, 80)
        Me.CmdAdd.TabIndex = 9
        Me.CmdAdd.Text = "追加(&A)"
        Me.CmdAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CmdSave
        '
        Me.CmdSave.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.CmdSave.Location = New System.Drawing.Point(736, 618)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(112, 80)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "保存(&S)"
        Me.CmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1024, 100)
        Me.PictureBox1.TabIndex = 46
        Me.PictureBox1.TabStop = False
        '
        'CmdDelete
        '
        Me.CmdDelete.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdDelete.Image = CType(resources.GetObject("CmdDelete.Image"), System.Drawing.Image)
        Me.CmdDelete.Location = New System.Drawing.Point(600, 618)
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(112, 80)
        Me.CmdDelete.TabIndex = 10
        Me.CmdDelete.Text = "削除(&D)"
        Me.CmdDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'FlxCar
        '
        Me.FlxCar.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.FlxCar.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.FlxCar.AutoResize = False
        Me.FlxCar.ColumnInfo = "1,0,0,0,0,100,Columns:0{Width:110;AllowEditing:False;TextAlign:LeftCenter;Tex" & _
            "tAlignFixed:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.FlxCar.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None
        Me.FlxCar.Location = New System.Drawing.Point(32, 118)
        Me.FlxCar.Name = "FlxCar"
        Me.FlxCar.Rows.Count = 1
        Me.FlxCar.Rows.DefaultSize = 20
        Me.FlxCar.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FlxCar.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.FlxCar.ShowSort = False
        Me.FlxCar.Size = New System.Drawing.Size(952, 480)
        Me.FlxCar.StyleInfo = resources.GetString("FlxCar.StyleInfo")
        Me.FlxCar.TabIndex = 2
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'LblTitle_CarName
        '
        Me.LblTitle_CarName.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_CarName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_CarName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTitle_CarName.ForeColor = System.Drawing.Color.White
        Me.LblTitle_CarName.Location = New System.Drawing.Point(32, 642)
        Me.LblTitle_CarName.Name = "LblTitle_CarName"
        Me.LblTitle_CarName.Size = New System.Drawing.Size(137, 24)
        Me.LblTitle_CarName.TabIndex = 7
        Me.LblTitle_CarName.Text = "車両名(&N):"
        Me.LblTitle_CarName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtCarName
        '
        Me.TxtCarName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtCarName.Location = New System.Drawing.Point(170, 642)
        Me.TxtCarName.MaxLength = 32
        Me.TxtCarName.Name = "TxtCarName"
        Me.TxtCarName.Size = New System.Drawing.Size(272, 23)
        Me.TxtCarName.TabIndex = 8
        '
        'DigiV00800F
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(1018, 715)
        Me.Controls.Add(Me.FlxCar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TxtCarName)
        Me.Controls.Add(Me.TxtCarID)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.LblTitle_CarName)
        Me.Controls.Add(Me.LblTitle_CarID)
        Me.Controls.Add(Me.CmdAdd)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.CmdDelete)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV00800F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "車両管理 - DTS-A ディジタル式運行記録計 利用者ソフト"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlxCar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TxtCarID As System.Windows.Forms.TextBox
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    Friend WithEvents LblTitle_CarID As System.Windows.Forms.Label
    Friend WithEvents CmdAdd As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblTitle_CarName As System.Windows.Forms.Label
    Friend WithEvents TxtCarName As System.Windows.Forms.TextBox
    Friend WithEvents FlxCar As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
End Class
