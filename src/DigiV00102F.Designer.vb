<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV00102F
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
    Friend WithEvents LblTitle_Driver As System.Windows.Forms.Label
    Friend WithEvents CmbDriver As System.Windows.Forms.ComboBox
    Friend WithEvents LblTitle_Car As System.Windows.Forms.Label
    Friend WithEvents CmbCar As System.Windows.Forms.ComboBox
    Friend WithEvents LblTitle_Date As System.Windows.Forms.Label
    Friend WithEvents DtpStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTilde As System.Windows.Forms.Label
    Friend WithEvents DtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents CmdSearch As System.Windows.Forms.Button
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.LblExplanation = New System.Windows.Forms.Label
        Me.LblTitle_Driver = New System.Windows.Forms.Label
        Me.CmbDriver = New System.Windows.Forms.ComboBox
        Me.LblTitle_Car = New System.Windows.Forms.Label
        Me.CmbCar = New System.Windows.Forms.ComboBox
        Me.LblTitle_Date = New System.Windows.Forms.Label
        Me.DtpStart = New System.Windows.Forms.DateTimePicker
        Me.LblTilde = New System.Windows.Forms.Label
        Me.DtpEnd = New System.Windows.Forms.DateTimePicker
        Me.CmdSearch = New System.Windows.Forms.Button
        Me.CmdEnd = New System.Windows.Forms.Button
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
        Me.LblExplanation.Text = "検索する条件を指定して下さい。"
        '
        'LblTitle_Driver
        '
        Me.LblTitle_Driver.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_Driver.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_Driver.ForeColor = System.Drawing.Color.White
        Me.LblTitle_Driver.Location = New System.Drawing.Point(56, 64)
        Me.LblTitle_Driver.Name = "LblTitle_Driver"
        Me.LblTitle_Driver.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_Driver.TabIndex = 1
        Me.LblTitle_Driver.Text = "乗務員(&D)"
        Me.LblTitle_Driver.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbDriver
        '
        Me.CmbDriver.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDriver.Location = New System.Drawing.Point(200, 64)
        Me.CmbDriver.Name = "CmbDriver"
        Me.CmbDriver.Size = New System.Drawing.Size(300, 24)
        Me.CmbDriver.TabIndex = 2
        '
        'LblTitle_Car
        '
        Me.LblTitle_Car.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_Car.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_Car.ForeColor = System.Drawing.Color.White
        Me.LblTitle_Car.Location = New System.Drawing.Point(56, 96)
        Me.LblTitle_Car.Name = "LblTitle_Car"
        Me.LblTitle_Car.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_Car.TabIndex = 3
        Me.LblTitle_Car.Text = "車両(&C)"
        Me.LblTitle_Car.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbCar
        '
        Me.CmbCar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCar.Location = New System.Drawing.Point(200, 96)
        Me.CmbCar.Name = "CmbCar"
        Me.CmbCar.Size = New System.Drawing.Size(300, 24)
        Me.CmbCar.TabIndex = 4
        '
        'LblTitle_Date
        '
        Me.LblTitle_Date.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblTitle_Date.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle_Date.ForeColor = System.Drawing.Color.White
        Me.LblTitle_Date.Location = New System.Drawing.Point(56, 128)
        Me.LblTitle_Date.Name = "LblTitle_Date"
        Me.LblTitle_Date.Size = New System.Drawing.Size(144, 24)
        Me.LblTitle_Date.TabIndex = 5
        Me.LblTitle_Date.Text = "運行開始日(&T)"
        Me.LblTitle_Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DtpStart
        '
        Me.DtpStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpStart.Location = New System.Drawing.Point(200, 128)
        Me.DtpStart.Name = "DtpStart"
        Me.DtpStart.Size = New System.Drawing.Size(136, 24)
        Me.DtpStart.TabIndex = 6
        '
        'LblTilde
        '
        Me.LblTilde.Location = New System.Drawing.Point(340, 132)
        Me.LblTilde.Name = "LblTilde"
        Me.LblTilde.Size = New System.Drawing.Size(24, 20)
        Me.LblTilde.TabIndex = 7
        Me.LblTilde.Text = "～"
        '
        'DtpEnd
        '
        Me.DtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpEnd.Location = New System.Drawing.Point(364, 128)
        Me.DtpEnd.Name = "DtpEnd"
        Me.DtpEnd.Size = New System.Drawing.Size(136, 24)
        Me.DtpEnd.TabIndex = 8
        '
        'CmdSearch
        '
        Me.CmdSearch.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdSearch.Location = New System.Drawing.Point(272, 184)
        Me.CmdSearch.Name = "CmdSearch"
        Me.CmdSearch.Size = New System.Drawing.Size(112, 48)
        Me.CmdSearch.TabIndex = 9
        Me.CmdSearch.Text = "検索(&S)"
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Location = New System.Drawing.Point(392, 184)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 48)
        Me.CmdEnd.TabIndex = 10
        Me.CmdEnd.Text = "戻る(&E)"
        '
        'DigiV00102F
        '
        Me.AcceptButton = Me.CmdSearch
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(544, 256)
        Me.Controls.Add(Me.LblExplanation)
        Me.Controls.Add(Me.LblTitle_Driver)
        Me.Controls.Add(Me.CmbDriver)
        Me.Controls.Add(Me.LblTitle_Car)
        Me.Controls.Add(Me.CmbCar)
        Me.Controls.Add(Me.LblTitle_Date)
        Me.Controls.Add(Me.DtpStart)
        Me.Controls.Add(Me.LblTilde)
        Me.Controls.Add(Me.DtpEnd)
        Me.Controls.Add(Me.CmdSearch)
        Me.Controls.Add(Me.CmdEnd)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV00102F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "運行リスト検索 - 利用者ソフト"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
