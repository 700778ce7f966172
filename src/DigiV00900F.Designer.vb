<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV00900F
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigiV00900F))
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.TxtAdminName1 = New System.Windows.Forms.TextBox
        Me.LblTilte_AdminName1 = New System.Windows.Forms.Label
        Me.CmdSave = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GrpAdmin1 = New System.Windows.Forms.GroupBox
        Me.Cmd_AdminPass1 = New System.Windows.Forms.Button
        Me.Cmd_Admin1 = New System.Windows.Forms.Button
        Me.TxtAdminName2 = New System.Windows.Forms.TextBox
        Me.LblTilte_AdminName2 = New System.Windows.Forms.Label
        Me.GrpAdmin2 = New System.Windows.Forms.GroupBox
        Me.Cmd_AdminPass2 = New System.Windows.Forms.Button
        Me.Cmd_Admin2 = New System.Windows.Forms.Button
        Me.LblTilte_AdminName3 = New System.Windows.Forms.Label
        Me.TxtAdminName3 = New System.Windows.Forms.TextBox
        Me.GrpAdmin3 = New System.Windows.Forms.GroupBox
        Me.Cmd_AdminPass3 = New System.Windows.Forms.Button
        Me.Cmd_Admin3 = New System.Windows.Forms.Button
        Me.TxtAdminName4 = New System.Windows.Forms.TextBox
        Me.LblTilte_AdminName4 = New System.Windows.Forms.Label
        Me.GrpAdmin4 = New System.Windows.Forms.GroupBox
        Me.Cmd_AdminPass4 = New System.Windows.Forms.Button
        Me.Cmd_Admin4 = New System.Windows.Forms.Button
        Me.TxtAdminName5 = New System.Windows.Forms.TextBox
        Me.LblTilte_AdminName5 = New System.Windows.Forms.Label
        Me.GrpAdmin5 = New System.Windows.Forms.GroupBox
        Me.Cmd_AdminPass5 = New System.Windows.Forms.Button
        Me.Cmd_Admin5 = New System.Windows.Forms.Button
        Me.LblTilte_AdminName6 = New System.Windows.Forms.Label
        Me.TxtAdminName6 = New System.Windows.Forms.TextBox
        Me.GrpAdmin6 = New System.Windows.Forms.GroupBox
        Me.Cmd_AdminPass6 = New System.Windows.Forms.Button
        Me.Cmd_Admin6 = New System.Windows.Forms.Button
        Me.TxtAdminName10 = New System.Windows.Forms.TextBox
        Me.LblTilte_AdminName10 = New System.Windows.Forms.Label
        Me.GrpAdmin10 = New System.Windows.Forms.GroupBox
        Me.Cmd_AdminPass10 = New System.Windows.Forms.Button
        Me.Cmd_Admin10 = New System.Windows.Forms.Button
        Me.TxtAdminName11 = New System.Windows.Forms.TextBox
        Me.LblTilte_AdminName11 = New System.Windows.Forms.Label
        Me.GrpAdmin11 = New System.Windows.Forms.GroupBox
        Me.Cmd_AdminPass11 = New System.Windows.Forms.Button
        Me.Cmd_Admin11 = New System.Windows.Forms.Button
        Me.LblTilte_AdminName12 = New System.Windows.Forms.Label
        Me.TxtAdminName12 = New System.Windows.Forms.TextBox
        Me.GrpAdmin12 = New System.Windows.Forms.GroupBox
        Me.Cmd_AdminPass12 = New System.Windows.Forms.Button
        Me.Cmd_Admin12 = New System.Windows.Forms.Button
        Me.TxtAdminName7 = New System.Windows.Forms.TextBox
        Me.LblTilte_AdminName7 = New System.Windows.Forms.Label
        Me.GrpAdmin7 = New System.Windows.Forms.GroupBox
        Me.Cmd_AdminPass7 = New System.Windows.Forms.Button
        Me.Cmd_Admin7 = New System.Windows.Forms.Button
        Me.TxtAdminName8 = New System.Windows.Forms.TextBox
        Me.LblTilte_AdminName8 = New System.Windows.Forms.Label
        Me.GrpAdmin8 = New System.Windows.Forms.GroupBox
        Me.Cmd_AdminPass8 = New System.Windows.Forms.Button
        Me.Cmd_Admin8 = New System.Windows.Forms.Button
        Me.LblTilte_AdminName9 = New System.Windows.Forms.Label
        Me.TxtAdminName9 = New System.Windows.Forms.TextBox
        Me.GrpAdmin9 = New System.Windows.Forms.GroupBox
        Me.Cmd_AdminPass9 = New System.Windows.Forms.Button
        Me.Cmd_Admin9 = New System.Windows.Forms.Button
        Me.TimSize = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpAdmin1.SuspendLayout()
        Me.GrpAdmin2.SuspendLayout()
        Me.GrpAdmin3.SuspendLayout()
        Me.GrpAdmin4.SuspendLayout()
        Me.GrpAdmin5.SuspendLayout()
        Me.GrpAdmin6.SuspendLayout()
        Me.GrpAdmin10.SuspendLayout()
        Me.GrpAdmin11.SuspendLayout()
        Me.GrpAdmin12.SuspendLayout()
        Me.GrpAdmin7.SuspendLayout()
        Me.GrpAdmin8.SuspendLayout()
        Me.GrpAdmin9.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Image = CType(resources.GetObject("CmdEnd.Image"), System.Drawing.Image)
        Me.CmdEnd.Location = New System.Drawing.Point(892, 618)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 80)
        Me.CmdEnd.TabIndex = 37
        Me.CmdEnd.Text = "戻る(&E)"
        Me.CmdEnd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TxtAdminName1
        '
        Me.TxtAdminName1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TxtAdminName1.Location = New System.Drawing.Point(176, 133)
        Me.TxtAdminName1.MaxLength = 32
        Me.TxtAdminName1.Name = "TxtAdminName1"
        Me.TxtAdminName1.ReadOnly = True
        Me.TxtAdminName1.Size = New System.Drawing.Size(272, 23)
        Me.TxtAdminName1.TabIndex = 1
        Me.TxtAdminName1.TabStop = False
        '
        'LblTilte_AdminName1
        '
        Me.LblTilte_AdminName1.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.LblTilte_AdminName1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_AdminName1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_AdminName1.ForeColor = System.Drawing.Color.White
        Me.LblTilte_AdminName1.Location = New System.Drawing.Point(32, 133)
        Me.LblTilte_AdminName1.Name = "LblTilte_AdminName1"
        Me.LblTilte_AdminName1.Size = New System.Drawing.Size(144, 24)
        Me.LblTilte_AdminName1.TabIndex = 0
        Me.LblTilte_AdminName1.Text = "管理者名"
        Me.LblTilte_AdminName1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdSave
        '
        Me.CmdSave.Enabled = False
        Me.CmdSave.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.CmdSave.Location = New System.Drawing.Point(756, 618)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(112, 80)
        Me.CmdSave.TabIndex = 36
        Me.CmdSave.Text = "保存(&S)"
        Me.CmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 100)
        Me.PictureBox1.TabIndex = 49
        Me.PictureBox1.TabStop = False
        '
        'GrpAdmin1
        '
        Me.GrpAdmin1.Controls.Add(Me.Cmd_AdminPass1)
        Me.GrpAdmin1.Controls.Add(Me.Cmd_Admin1)
        Me.GrpAdmin1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpAdmin1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpAdmin1.Location = New System.Drawing.Point(24, 112)
        Me.GrpAdmin1.Name = "GrpAdmin1"
        Me.GrpAdmin1.Size = New System.Drawing.Size(440, 78)
        Me.GrpAdmin1.TabIndex = 0
        Me.GrpAdmin1.TabStop = False
        Me.GrpAdmin1.Text = "管理者1"
        '
        'Cmd_AdminPass1
        '
        Me.Cmd_AdminPass1.Enabled = False
        Me.Cmd_AdminPass1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_AdminPass1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_AdminPass1.Location = New System.Drawing.Point(292, 44)
        Me.Cmd_AdminPass1.Name = "Cmd_AdminPass1"
        Me.Cmd_AdminPass1.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_AdminPass1.TabIndex = 2
        Me.Cmd_AdminPass1.Text = "パスワード変更"
        Me.Cmd_AdminPass1.UseVisualStyleBackColor = True
        '
        'Cmd_Admin1
        '
        Me.Cmd_Admin1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_Admin1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Admin1.Location = New System.Drawing.Point(152, 44)
        Me.Cmd_Admin1.Name = "Cmd_Admin1"
        Me.Cmd_Admin1.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_Admin1.TabIndex = 1
        Me.Cmd_Admin1.Text = "管理者設定"
        Me.Cmd_Admin1.UseVisualStyleBackColor = True
        '
        'TxtAdminName2
        '
        Me.TxtAdminName2.AcceptsReturn = True
        Me.TxtAdminName2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName2.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TxtAdminName2.Location = New System.Drawing.Point(176, 215)
        Me.TxtAdminName2.MaxLength = 32
        Me.TxtAdminName2.Name = "TxtAdminName2"
        Me.TxtAdminName2.ReadOnly = True
        Me.TxtAdminName2.Size = New System.Drawing.Size(272, 23)
        Me.TxtAdminName2.TabIndex = 5
        Me.TxtAdminName2.TabStop = False
        '
        'LblTilte_AdminName2
        '
        Me.LblTilte_AdminName2.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.LblTilte_AdminName2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_AdminName2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_AdminName2.ForeColor = System.Drawing.Color.White
        Me.LblTilte_AdminName2.Location = New System.Drawing.Point(32, 215)
        Me.LblTilte_AdminName2.Name = "LblTilte_AdminName2"
        Me.LblTilte_AdminName2.Size = New System.Drawing.Size(144, 24)
        Me.LblTilte_AdminName2.TabIndex = 4
        Me.LblTilte_AdminName2.Text = "管理者名"
        Me.LblTilte_AdminName2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpAdmin2
        '
        Me.GrpAdmin2.Controls.Add(Me.Cmd_AdminPass2)
        Me.GrpAdmin2.Controls.Add(Me.Cmd_Admin2)
        Me.GrpAdmin2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpAdmin2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpAdmin2.Location = New System.Drawing.Point(24, 194)
        Me.GrpAdmin2.Name = "GrpAdmin2"
        Me.GrpAdmin2.Size = New System.Drawing.Size(440, 78)
        Me.GrpAdmin2.TabIndex = 3
        Me.GrpAdmin2.TabStop = False
        Me.GrpAdmin2.Text = "管理者2"
        '
        'Cmd_AdminPass2
        '
        Me.Cmd_AdminPass2.Enabled = False
        Me.Cmd_AdminPass2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_AdminPass2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_AdminPass2.Location = New System.Drawing.Point(292, 44)
        Me.Cmd_AdminPass2.Name = "Cmd_AdminPass2"
        Me.Cmd_AdminPass2.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_AdminPass2.TabIndex = 5
        Me.Cmd_AdminPass2.Text = "パスワード変更"
        Me.Cmd_AdminPass2.UseVisualStyleBackColor = True
        '
        'Cmd_Admin2
        '
        Me.Cmd_Admin2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_Admin2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Admin2.Location = New System.Drawing.Point(152, 44)
        Me.Cmd_Admin2.Name = "Cmd_Admin2"
        Me.Cmd_Admin2.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_Admin2.TabIndex = 4
        Me.Cmd_Admin2.Text = "管理者設定"
        Me.Cmd_Admin2.UseVisualStyleBackColor = True
        '
        'LblTilte_AdminName3
        '
        Me.LblTilte_AdminName3.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.LblTilte_AdminName3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_AdminName3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_AdminName3.ForeColor = System.Drawing.Color.White
        Me.LblTilte_AdminName3.Location = New System.Drawing.Point(32, 298)
        Me.LblTilte_AdminName3.Name = "LblTilte_AdminName3"
        Me.LblTilte_AdminName3.Size = New System.Drawing.Size(144, 24)
        Me.LblTilte_AdminName3.TabIndex = 8
        Me.LblTilte_AdminName3.Text = "管理者名"
        Me.LblTilte_AdminName3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtAdminName3
        '
        Me.TxtAdminName3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName3.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TxtAdminName3.Location = New System.Drawing.Point(176, 298)
        Me.TxtAdminName3.MaxLength = 32
        Me.TxtAdminName3.Name = "TxtAdminName3"
        Me.TxtAdminName3.ReadOnly = True
        Me.TxtAdminName3.Size = New System.Drawing.Size(272, 23)
        Me.TxtAdminName3.TabIndex = 9
        Me.TxtAdminName3.TabStop = False
        '
        'GrpAdmin3
        '
        Me.GrpAdmin3.Controls.Add(Me.Cmd_AdminPass3)
        Me.GrpAdmin3.Controls.Add(Me.Cmd_Admin3)
        Me.GrpAdmin3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpAdmin3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpAdmin3.Location = New System.Drawing.Point(24, 276)
        Me.GrpAdmin3.Name = "GrpAdmin3"
        Me.GrpAdmin3.Size = New System.Drawing.Size(440, 78)
        Me.GrpAdmin3.TabIndex = 6
        Me.GrpAdmin3.TabStop = False
        Me.GrpAdmin3.Text = "管理者3"
        '
        'Cmd_AdminPass3
        '
        Me.Cmd_AdminPass3.Enabled = False
        Me.Cmd_AdminPass3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_AdminPass3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_AdminPass3.Location = New System.Drawing.Point(292, 44)
        Me.Cmd_AdminPass3.Name = "Cmd_AdminPass3"
        Me.Cmd_AdminPass3.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_AdminPass3.TabIndex = 8
        Me.Cmd_AdminPass3.Text = "パスワード変更"
        Me.Cmd_AdminPass3.UseVisualStyleBackColor = True
        '
        'Cmd_Admin3
        '
        Me.Cmd_Admin3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_Admin3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Admin3.Location = New System.Drawing.Point(152, 44)
        Me.Cmd_Admin3.Name = "Cmd_Admin3"
        Me.Cmd_Admin3.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_Admin3.TabIndex = 7
        Me.Cmd_Admin3.Text = "管理者設定"
        Me.Cmd_Admin3.UseVisualStyleBackColor = True
        '
        'TxtAdminName4
        '
        Me.TxtAdminName4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName4.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TxtAdminName4.Location = New System.Drawing.Point(176, 379)
        Me.TxtAdminName4.MaxLength = 32
        Me.TxtAdminName4.Name = "TxtAdminName4"
        Me.TxtAdminName4.ReadOnly = True
        Me.TxtAdminName4.Size = New System.Drawing.Size(272, 23)
        Me.TxtAdminName4.TabIndex = 13
        Me.TxtAdminName4.TabStop = False
        '
        'LblTilte_AdminName4
        '
        Me.LblTilte_AdminName4.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.LblTilte_AdminName4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_AdminName4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_AdminName4.ForeColor = System.Drawing.Color.White
        Me.LblTilte_AdminName4.Location = New System.Drawing.Point(32, 379)
        Me.LblTilte_AdminName4.Name = "LblTilte_AdminName4"
        Me.LblTilte_AdminName4.Size = New System.Drawing.Size(144, 24)
        Me.LblTilte_AdminName4.TabIndex = 12
        Me.LblTilte_AdminName4.Text = "管理者名"
        Me.LblTilte_AdminName4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpAdmin4
        '
        Me.GrpAdmin4.Controls.Add(Me.Cmd_AdminPass4)
        Me.GrpAdmin4.Controls.Add(Me.Cmd_Admin4)
        Me.GrpAdmin4.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpAdmin4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpAdmin4.Location = New System.Drawing.Point(24, 358)
        Me.GrpAdmin4.Name = "GrpAdmin4"
        Me.GrpAdmin4.Size = New System.Drawing.Size(440, 78)
        Me.GrpAdmin4.TabIndex = 9
        Me.GrpAdmin4.TabStop = False
        Me.GrpAdmin4.Text = "管理者4"
        '
        'Cmd_AdminPass4
        '
        Me.Cmd_AdminPass4.Enabled = False
        Me.Cmd_AdminPass4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_AdminPass4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_AdminPass4.Location = New System.Drawing.Point(292, 44)
        Me.Cmd_AdminPass4.Name = "Cmd_AdminPass4"
        Me.Cmd_AdminPass4.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_AdminPass4.TabIndex = 11
        Me.Cmd_AdminPass4.Text = "パスワード変更"
        Me.Cmd_AdminPass4.UseVisualStyleBackColor = True
        '
        'Cmd_Admin4
        '
        Me.Cmd_Admin4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_Admin4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Admin4.Location = New System.Drawing.Point(152, 44)
        Me.Cmd_Admin4.Name = "Cmd_Admin4"
        Me.Cmd_Admin4.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_Admin4.TabIndex = 10
        Me.Cmd_Admin4.Text = "管理者設定"
        Me.Cmd_Admin4.UseVisualStyleBackColor = True
        '
        'TxtAdminName5
        '
        Me.TxtAdminName5.AcceptsReturn = True
        Me.TxtAdminName5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName5.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TxtAdminName5.Location = New System.Drawing.Point(176, 461)
        Me.TxtAdminName5.MaxLength = 32
        Me.TxtAdminName5.Name = "TxtAdminName5"
        Me.TxtAdminName5.ReadOnly = True
        Me.TxtAdminName5.Size = New System.Drawing.Size(272, 23)
        Me.TxtAdminName5.TabIndex = 17
        Me.TxtAdminName5.TabStop = False
        '
        'LblTilte_AdminName5
        '
        Me.LblTilte_AdminName5.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.LblTilte_AdminName5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_AdminName5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_AdminName5.ForeColor = System.Drawing.Color.White
        Me.LblTilte_AdminName5.Location = New System.Drawing.Point(32, 461)
        Me.LblTilte_AdminName5.Name = "LblTilte_AdminName5"
        Me.LblTilte_AdminName5.Size = New System.Drawing.Size(144, 24)
        Me.LblTilte_AdminName5.TabIndex = 16
        Me.LblTilte_AdminName5.Text = "管理者名"
        Me.LblTilte_AdminName5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpAdmin5
        '
        Me.GrpAdmin5.Controls.Add(Me.Cmd_AdminPass5)
        Me.GrpAdmin5.Controls.Add(Me.Cmd_Admin5)
        Me.GrpAdmin5.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpAdmin5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpAdmin5.Location = New System.Drawing.Point(24, 440)
        Me.GrpAdmin5.Name = "GrpAdmin5"
        Me.GrpAdmin5.Size = New System.Drawing.Size(440, 78)
        Me.GrpAdmin5.TabIndex = 12
        Me.GrpAdmin5.TabStop = False
        Me.GrpAdmin5.Text = "管理者5"
        '
        'Cmd_AdminPass5
        '
        Me.Cmd_AdminPass5.Enabled = False
        Me.Cmd_AdminPass5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_AdminPass5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_AdminPass5.Location = New System.Drawing.Point(292, 44)
        Me.Cmd_AdminPass5.Name = "Cmd_AdminPass5"
        Me.Cmd_AdminPass5.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_AdminPass5.TabIndex = 14
        Me.Cmd_AdminPass5.Text = "パスワード変更"
        Me.Cmd_AdminPass5.UseVisualStyleBackColor = True
        '
        'Cmd_Admin5
        '
        Me.Cmd_Admin5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_Admin5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Admin5.Location = New System.Drawing.Point(152, 44)
        Me.Cmd_Admin5.Name = "Cmd_Admin5"
        Me.Cmd_Admin5.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_Admin5.TabIndex = 13
        Me.Cmd_Admin5.Text = "管理者設定"
        Me.Cmd_Admin5.UseVisualStyleBackColor = True
        '
        'LblTilte_AdminName6
        '
        Me.LblTilte_AdminName6.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.LblTilte_AdminName6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_AdminName6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_AdminName6.ForeColor = System.Drawing.Color.White
        Me.LblTilte_AdminName6.Location = New System.Drawing.Point(32, 544)
        Me.LblTilte_AdminName6.Name = "LblTilte_AdminName6"
        Me.LblTilte_AdminName6.Size = New System.Drawing.Size(144, 24)
        Me.LblTilte_AdminName6.TabIndex = 20
        Me.LblTilte_AdminName6.Text = "管理者名"
        Me.LblTilte_AdminName6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtAdminName6
        '
        Me.TxtAdminName6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName6.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TxtAdminName6.Location = New System.Drawing.Point(176, 544)
        Me.TxtAdminName6.MaxLength = 32
        Me.TxtAdminName6.Name = "TxtAdminName6"
        Me.TxtAdminName6.ReadOnly = True
        Me.TxtAdminName6.Size = New System.Drawing.Size(272, 23)
        Me.TxtAdminName6.TabIndex = 21
        Me.TxtAdminName6.TabStop = False
        '
        'GrpAdmin6
        '
        Me.GrpAdmin6.Controls.Add(Me.Cmd_AdminPass6)
        Me.GrpAdmin6.Controls.Add(Me.Cmd_Admin6)
        Me.GrpAdmin6.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpAdmin6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpAdmin6.Location = New System.Drawing.Point(24, 522)
        Me.GrpAdmin6.Name = "GrpAdmin6"
        Me.GrpAdmin6.Size = New System.Drawing.Size(440, 78)
        Me.GrpAdmin6.TabIndex = 15
        Me.GrpAdmin6.TabStop = False
        Me.GrpAdmin6.Text = "管理者6"
        '
        'Cmd_AdminPass6
        '
        Me.Cmd_AdminPass6.Enabled = False
        Me.Cmd_AdminPass6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_AdminPass6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_AdminPass6.Location = New System.Drawing.Point(292, 44)
        Me.Cmd_AdminPass6.Name = "Cmd_AdminPass6"
        Me.Cmd_AdminPass6.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_AdminPass6.TabIndex = 17
        Me.Cmd_AdminPass6.Text = "パスワード変更"
        Me.Cmd_AdminPass6.UseVisualStyleBackColor = True
        '
        'Cmd_Admin6
        '
        Me.Cmd_Admin6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_Admin6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Admin6.Location = New System.Drawing.Point(152, 44)
        Me.Cmd_Admin6.Name = "Cmd_Admin6"
        Me.Cmd_Admin6.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_Admin6.TabIndex = 16
        Me.Cmd_Admin6.Text = "管理者設定"
        Me.Cmd_Admin6.UseVisualStyleBackColor = True
        '
        'TxtAdminName10
        '
        Me.TxtAdminName10.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName10.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TxtAdminName10.Location = New System.Drawing.Point(716, 379)
        Me.TxtAdminName10.MaxLength = 32
        Me.TxtAdminName10.Name = "TxtAdminName10"
        Me.TxtAdminName10.ReadOnly = True
        Me.TxtAdminName10.Size = New System.Drawing.Size(272, 23)
        Me.TxtAdminName10.TabIndex = 37
        Me.TxtAdminName10.TabStop = False
        '
        'LblTilte_AdminName10
        '
        Me.LblTilte_AdminName10.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.LblTilte_AdminName10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_AdminName10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_AdminName10.ForeColor = System.Drawing.Color.White
        Me.LblTilte_AdminName10.Location = New System.Drawing.Point(572, 379)
        Me.LblTilte_AdminName10.Name = "LblTilte_AdminName10"
        Me.LblTilte_AdminName10.Size = New System.Drawing.Size(144, 24)
        Me.LblTilte_AdminName10.TabIndex = 36
        Me.LblTilte_AdminName10.Text = "管理者名"
        Me.LblTilte_AdminName10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpAdmin10
        '
        Me.GrpAdmin10.Controls.Add(Me.Cmd_AdminPass10)
        Me.GrpAdmin10.Controls.Add(Me.Cmd_Admin10)
        Me.GrpAdmin10.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpAdmin10.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpAdmin10.Location = New System.Drawing.Point(564, 358)
        Me.GrpAdmin10.Name = "GrpAdmin10"
        Me.GrpAdmin10.Size = New System.Drawing.Size(440, 78)
        Me.GrpAdmin10.TabIndex = 27
        Me.GrpAdmin10.TabStop = False
        Me.GrpAdmin10.Text = "管理者10"
        '
        'Cmd_AdminPass10
        '
        Me.Cmd_AdminPass10.Enabled = False
        Me.Cmd_AdminPass10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_AdminPass10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_AdminPass10.Location = New System.Drawing.Point(292, 44)
        Me.Cmd_AdminPass10.Name = "Cmd_AdminPass10"
        Me.Cmd_AdminPass10.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_AdminPass10.TabIndex = 29
        Me.Cmd_AdminPass10.Text = "パスワード変更"
        Me.Cmd_AdminPass10.UseVisualStyleBackColor = True
        '
        'Cmd_Admin10
        '
        Me.Cmd_Admin10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_Admin10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Admin10.Location = New System.Drawing.Point(152, 44)
        Me.Cmd_Admin10.Name = "Cmd_Admin10"
        Me.Cmd_Admin10.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_Admin10.TabIndex = 28
        Me.Cmd_Admin10.Text = "管理者設定"
        Me.Cmd_Admin10.UseVisualStyleBackColor = True
        '
        'TxtAdminName11
        '
        Me.TxtAdminName11.AcceptsReturn = True
        Me.TxtAdminName11.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName11.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TxtAdminName11.Location = New System.Drawing.Point(716, 461)
        Me.TxtAdminName11.MaxLength = 32
        Me.TxtAdminName11.Name = "TxtAdminName11"
        Me.TxtAdminName11.ReadOnly = True
        Me.TxtAdminName11.Size = New System.Drawing.Size(272, 23)
        Me.TxtAdminName11.TabIndex = 41
        Me.TxtAdminName11.TabStop = False
        '
        'LblTilte_AdminName11
        '
        Me.LblTilte_AdminName11.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.LblTilte_AdminName11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_AdminName11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_AdminName11.ForeColor = System.Drawing.Color.White
        Me.LblTilte_AdminName11.Location = New System.Drawing.Point(572, 461)
        Me.LblTilte_AdminName11.Name = "LblTilte_AdminName11"
        Me.LblTilte_AdminName11.Size = New System.Drawing.Size(144, 24)
        Me.LblTilte_AdminName11.TabIndex = 40
        Me.LblTilte_AdminName11.Text = "管理者名"
        Me.LblTilte_AdminName11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpAdmin11
        '
        Me.GrpAdmin11.Controls.Add(Me.Cmd_AdminPass11)
        Me.GrpAdmin11.Controls.Add(Me.Cmd_Admin11)
        Me.GrpAdmin11.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpAdmin11.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpAdmin11.Location = New System.Drawing.Point(564, 440)
        Me.GrpAdmin11.Name = "GrpAdmin11"
        Me.GrpAdmin11.Size = New System.Drawing.Size(440, 78)
        Me.GrpAdmin11.TabIndex = 30
        Me.GrpAdmin11.TabStop = False
        Me.GrpAdmin11.Text = "管理者11"
        '
        'Cmd_AdminPass11
        '
        Me.Cmd_AdminPass11.Enabled = False
        Me.Cmd_AdminPass11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_AdminPass11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_AdminPass11.Location = New System.Drawing.Point(292, 44)
        Me.Cmd_AdminPass11.Name = "Cmd_AdminPass11"
        Me.Cmd_AdminPass11.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_AdminPass11.TabIndex = 32
        Me.Cmd_AdminPass11.Text = "パスワード変更"
        Me.Cmd_AdminPass11.UseVisualStyleBackColor = True
        '
        'Cmd_Admin11
        '
        Me.Cmd_Admin11.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_Admin11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Admin11.Location = New System.Drawing.Point(152, 44)
        Me.Cmd_Admin11.Name = "Cmd_Admin11"
        Me.Cmd_Admin11.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_Admin11.TabIndex = 31
        Me.Cmd_Admin11.Text = "管理者設定"
        Me.Cmd_Admin11.UseVisualStyleBackColor = True
        '
        'LblTilte_AdminName12
        '
        Me.LblTilte_AdminName12.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.LblTilte_AdminName12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_AdminName12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_AdminName12.ForeColor = System.Drawing.Color.White
        Me.LblTilte_AdminName12.Location = New System.Drawing.Point(572, 544)
        Me.LblTilte_AdminName12.Name = "LblTilte_AdminName12"
        Me.LblTilte_AdminName12.Size = New System.Drawing.Size(144, 24)
        Me.LblTilte_AdminName12.TabIndex = 44
        Me.LblTilte_AdminName12.Text = "管理者名"
        Me.LblTilte_AdminName12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtAdminName12
        '
        Me.TxtAdminName12.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName12.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TxtAdminName12.Location = New System.Drawing.Point(716, 544)
        Me.TxtAdminName12.MaxLength = 32
        Me.TxtAdminName12.Name = "TxtAdminName12"
        Me.TxtAdminName12.ReadOnly = True
        Me.TxtAdminName12.Size = New System.Drawing.Size(272, 23)
        Me.TxtAdminName12.TabIndex = 45
        Me.TxtAdminName12.TabStop = False
        '
        'GrpAdmin12
        '
        Me.GrpAdmin12.Controls.Add(Me.Cmd_AdminPass12)
        Me.GrpAdmin12.Controls.Add(Me.Cmd_Admin12)
        Me.GrpAdmin12.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpAdmin12.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpAdmin12.Location = New System.Drawing.Point(564, 522)
        Me.GrpAdmin12.Name = "GrpAdmin12"
        Me.GrpAdmin12.Size = New System.Drawing.Size(440, 78)
        Me.GrpAdmin12.TabIndex = 33
        Me.GrpAdmin12.TabStop = False
        Me.GrpAdmin12.Text = "管理者12"
        '
        'Cmd_AdminPass12
        '
        Me.Cmd_AdminPass12.Enabled = False
        Me.Cmd_AdminPass12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_AdminPass12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_AdminPass12.Location = New System.Drawing.Point(292, 44)
        Me.Cmd_AdminPass12.Name = "Cmd_AdminPass12"
        Me.Cmd_AdminPass12.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_AdminPass12.TabIndex = 35
        Me.Cmd_AdminPass12.Text = "パスワード変更"
        Me.Cmd_AdminPass12.UseVisualStyleBackColor = True
        '
        'Cmd_Admin12
        '
        Me.Cmd_Admin12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_Admin12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Admin12.Location = New System.Drawing.Point(152, 44)
        Me.Cmd_Admin12.Name = "Cmd_Admin12"
        Me.Cmd_Admin12.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_Admin12.TabIndex = 34
        Me.Cmd_Admin12.Text = "管理者設定"
        Me.Cmd_Admin12.UseVisualStyleBackColor = True
        '
        'TxtAdminName7
        '
        Me.TxtAdminName7.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName7.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TxtAdminName7.Location = New System.Drawing.Point(716, 133)
        Me.TxtAdminName7.MaxLength = 32
        Me.TxtAdminName7.Name = "TxtAdminName7"
        Me.TxtAdminName7.ReadOnly = True
        Me.TxtAdminName7.Size = New System.Drawing.Size(272, 23)
        Me.TxtAdminName7.TabIndex = 25
        Me.TxtAdminName7.TabStop = False
        '
        'LblTilte_AdminName7
        '
        Me.LblTilte_AdminName7.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.LblTilte_AdminName7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_AdminName7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_AdminName7.ForeColor = System.Drawing.Color.White
        Me.LblTilte_AdminName7.Location = New System.Drawing.Point(572, 133)
        Me.LblTilte_AdminName7.Name = "LblTilte_AdminName7"
        Me.LblTilte_AdminName7.Size = New System.Drawing.Size(144, 24)
        Me.LblTilte_AdminName7.TabIndex = 24
        Me.LblTilte_AdminName7.Text = "管理者名"
        Me.LblTilte_AdminName7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpAdmin7
        '
        Me.GrpAdmin7.Controls.Add(Me.Cmd_AdminPass7)
        Me.GrpAdmin7.Controls.Add(Me.Cmd_Admin7)
        Me.GrpAdmin7.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpAdmin7.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpAdmin7.Location = New System.Drawing.Point(564, 112)
        Me.GrpAdmin7.Name = "GrpAdmin7"
        Me.GrpAdmin7.Size = New System.Drawing.Size(440, 78)
        Me.GrpAdmin7.TabIndex = 18
        Me.GrpAdmin7.TabStop = False
        Me.GrpAdmin7.Text = "管理者7"
        '
        'Cmd_AdminPass7
        '
        Me.Cmd_AdminPass7.Enabled = False
        Me.Cmd_AdminPass7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_AdminPass7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_AdminPass7.Location = New System.Drawing.Point(290, 44)
        Me.Cmd_AdminPass7.Name = "Cmd_AdminPass7"
        Me.Cmd_AdminPass7.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_AdminPass7.TabIndex = 20
        Me.Cmd_AdminPass7.Text = "パスワード変更"
        Me.Cmd_AdminPass7.UseVisualStyleBackColor = True
        '
        'Cmd_Admin7
        '
        Me.Cmd_Admin7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_Admin7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Admin7.Location = New System.Drawing.Point(152, 44)
        Me.Cmd_Admin7.Name = "Cmd_Admin7"
        Me.Cmd_Admin7.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_Admin7.TabIndex = 19
        Me.Cmd_Admin7.Text = "管理者設定"
        Me.Cmd_Admin7.UseVisualStyleBackColor = True
        '
        'TxtAdminName8
        '
        Me.TxtAdminName8.AcceptsReturn = True
        Me.TxtAdminName8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName8.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TxtAdminName8.Location = New System.Drawing.Point(716, 215)
        Me.TxtAdminName8.MaxLength = 32
        Me.TxtAdminName8.Name = "TxtAdminName8"
        Me.TxtAdminName8.ReadOnly = True
        Me.TxtAdminName8.Size = New System.Drawing.Size(272, 23)
        Me.TxtAdminName8.TabIndex = 29
        Me.TxtAdminName8.TabStop = False
        '
        'LblTilte_AdminName8
        '
        Me.LblTilte_AdminName8.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.LblTilte_AdminName8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_AdminName8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_AdminName8.ForeColor = System.Drawing.Color.White
        Me.LblTilte_AdminName8.Location = New System.Drawing.Point(572, 215)
        Me.LblTilte_AdminName8.Name = "LblTilte_AdminName8"
        Me.LblTilte_AdminName8.Size = New System.Drawing.Size(144, 24)
        Me.LblTilte_AdminName8.TabIndex = 28
        Me.LblTilte_AdminName8.Text = "管理者名"
        Me.LblTilte_AdminName8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpAdmin8
        '
        Me.GrpAdmin8.Controls.Add(Me.Cmd_AdminPass8)
        Me.GrpAdmin8.Controls.Add(Me.Cmd_Admin8)
        Me.GrpAdmin8.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpAdmin8.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpAdmin8.Location = New System.Drawing.Point(564, 194)
        Me.GrpAdmin8.Name = "GrpAdmin8"
        Me.GrpAdmin8.Size = New System.Drawing.Size(440, 78)
        Me.GrpAdmin8.TabIndex = 21
        Me.GrpAdmin8.TabStop = False
        Me.GrpAdmin8.Text = "管理者8"
        '
        'Cmd_AdminPass8
        '
        Me.Cmd_AdminPass8.Enabled = False
        Me.Cmd_AdminPass8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_AdminPass8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_AdminPass8.Location = New System.Drawing.Point(292, 44)
        Me.Cmd_AdminPass8.Name = "Cmd_AdminPass8"
        Me.Cmd_AdminPass8.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_AdminPass8.TabIndex = 23
        Me.Cmd_AdminPass8.Text = "パスワード変更"
        Me.Cmd_AdminPass8.UseVisualStyleBackColor = True
        '
        'Cmd_Admin8
        '
        Me.Cmd_Admin8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_Admin8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Admin8.Location = New System.Drawing.Point(152, 44)
        Me.Cmd_Admin8.Name = "Cmd_Admin8"
        Me.Cmd_Admin8.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_Admin8.TabIndex = 22
        Me.Cmd_Admin8.Text = "管理者設定"
        Me.Cmd_Admin8.UseVisualStyleBackColor = True
        '
        'LblTilte_AdminName9
        '
        Me.LblTilte_AdminName9.BackColor = System.Drawing.Color.FromArgb(128, 128, 255)
        Me.LblTilte_AdminName9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTilte_AdminName9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTilte_AdminName9.ForeColor = System.Drawing.Color.White
        Me.LblTilte_AdminName9.Location = New System.Drawing.Point(572, 298)
        Me.LblTilte_AdminName9.Name = "LblTilte_AdminName9"
        Me.LblTilte_AdminName9.Size = New System.Drawing.Size(144, 24)
        Me.LblTilte_AdminName9.TabIndex = 32
        Me.LblTilte_AdminName9.Text = "管理者名"
        Me.LblTilte_AdminName9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtAdminName9
        '
        Me.TxtAdminName9.BackColor = System.Drawing.SystemColors.Window
        Me.TxtAdminName9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtAdminName9.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TxtAdminName9.Location = New System.Drawing.Point(716, 298)
        Me.TxtAdminName9.MaxLength = 32
        Me.TxtAdminName9.Name = "TxtAdminName9"
        Me.TxtAdminName9.ReadOnly = True
        Me.TxtAdminName9.Size = New System.Drawing.Size(272, 23)
        Me.TxtAdminName9.TabIndex = 33
        Me.TxtAdminName9.TabStop = False
        '
        'GrpAdmin9
        '
        Me.GrpAdmin9.Controls.Add(Me.Cmd_AdminPass9)
        Me.GrpAdmin9.Controls.Add(Me.Cmd_Admin9)
        Me.GrpAdmin9.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpAdmin9.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrpAdmin9.Location = New System.Drawing.Point(564, 276)
        Me.GrpAdmin9.Name = "GrpAdmin9"
        Me.GrpAdmin9.Size = New System.Drawing.Size(440, 78)
        Me.GrpAdmin9.TabIndex = 24
        Me.GrpAdmin9.TabStop = False
        Me.GrpAdmin9.Text = "管理者9"
        '
        'Cmd_AdminPass9
        '
        Me.Cmd_AdminPass9.Enabled = False
        Me.Cmd_AdminPass9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_AdminPass9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_AdminPass9.Location = New System.Drawing.Point(292, 44)
        Me.Cmd_AdminPass9.Name = "Cmd_AdminPass9"
        Me.Cmd_AdminPass9.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_AdminPass9.TabIndex = 26
        Me.Cmd_AdminPass9.Text = "パスワード変更"
        Me.Cmd_AdminPass9.UseVisualStyleBackColor = True
        '
        'Cmd_Admin9
        '
        Me.Cmd_Admin9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_Admin9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Admin9.Location = New System.Drawing.Point(152, 44)
        Me.Cmd_Admin9.Name = "Cmd_Admin9"
        Me.Cmd_Admin9.Size = New System.Drawing.Size(132, 28)
        Me.Cmd_Admin9.TabIndex = 25
        Me.Cmd_Admin9.Text = "管理者設定"
        Me.Cmd_Admin9.UseVisualStyleBackColor = True
        '
        'TimSize
        '
        Me.TimSize.Enabled = True
        Me.TimSize.Interval = 1000
        '
        'DigiV00900F
        '
        Me.AcceptButton = Me.CmdSave
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(1018, 715)
        Me.Controls.Add(Me.TxtAdminName10)
        Me.Controls.Add(Me.LblTilte_AdminName10)
        Me.Controls.Add(Me.GrpAdmin10)
        Me.Controls.Add(Me.TxtAdminName11)
        Me.Controls.Add(Me.LblTilte_AdminName11)
        Me.Controls.Add(Me.GrpAdmin11)
        Me.Controls.Add(Me.LblTilte_AdminName12)
        Me.Controls.Add(Me.TxtAdminName12)
        Me.Controls.Add(Me.GrpAdmin12)
        Me.Controls.Add(Me.TxtAdminName7)
        Me.Controls.Add(Me.LblTilte_AdminName7)
        Me.Controls.Add(Me.GrpAdmin7)
        Me.Controls.Add(Me.TxtAdminName8)
        Me.Controls.Add(Me.LblTilte_AdminName8)
        Me.Controls.Add(Me.GrpAdmin8)
        Me.Controls.Add(Me.LblTilte_AdminName9)
        Me.Controls.Add(Me.TxtAdminName9)
        Me.Controls.Add(Me.GrpAdmin9)
        Me.Controls.Add(Me.TxtAdminName4)
        Me.Controls.Add(Me.LblTilte_AdminName4)
        Me.Controls.Add(Me.GrpAdmin4)
        Me.Controls.Add(Me.TxtAdminName5)
        Me.Controls.Add(Me.LblTilte_AdminName5)
        Me.Controls.Add(Me.GrpAdmin5)
        Me.Controls.Add(Me.LblTilte_AdminName6)
        Me.Controls.Add(Me.TxtAdminName6)
        Me.Controls.Add(Me.GrpAdmin6)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.TxtAdminName1)
        Me.Controls.Add(Me.LblTilte_AdminName1)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.GrpAdmin1)
        Me.Controls.Add(Me.TxtAdminName2)
        Me.Controls.Add(Me.LblTilte_AdminName2)
        Me.Controls.Add(Me.GrpAdmin2)
        Me.Controls.Add(Me.LblTilte_AdminName3)
        Me.Controls.Add(Me.TxtAdminName3)
        Me.Controls.Add(Me.GrpAdmin3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DigiV00900F"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "管理者登録 - DTS-A ディジタル式運行記録計 利用者ソフト"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpAdmin1.ResumeLayout(False)
        Me.GrpAdmin2.ResumeLayout(False)
        Me.GrpAdmin3.ResumeLayout(False)
        Me.GrpAdmin4.ResumeLayout(False)
        Me.GrpAdmin5.ResumeLayout(False)
        Me.GrpAdmin6.ResumeLayout(False)
        Me.GrpAdmin10.ResumeLayout(False)
        Me.GrpAdmin11.ResumeLayout(False)
        Me.GrpAdmin12.ResumeLayout(False)
        Me.GrpAdmin7.ResumeLayout(False)
        Me.GrpAdmin8.ResumeLayout(False)
        Me.GrpAdmin9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents TxtAdminName1 As System.Windows.Forms.TextBox
    Friend WithEvents LblTilte_AdminName1 As System.Windows.Forms.Label
    Friend WithEvents GrpAdmin1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtAdminName2 As System.Windows.Forms.TextBox
    Friend WithEvents LblTilte_AdminName2 As System.Windows.Forms.Label
    Friend WithEvents GrpAdmin2 As System.Windows.Forms.GroupBox
    Friend WithEvents LblTilte_AdminName3 As System.Windows.Forms.Label
    Friend WithEvents TxtAdminName3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAdminName4 As System.Windows.Forms.TextBox
    Friend WithEvents LblTilte_AdminName4 As System.Windows.Forms.Label
    Friend WithEvents GrpAdmin4 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtAdminName5 As System.Windows.Forms.TextBox
    Friend WithEvents LblTilte_AdminName5 As System.Windows.Forms.Label
    Friend WithEvents GrpAdmin5 As System.Windows.Forms.GroupBox
    Friend WithEvents LblTilte_AdminName6 As System.Windows.Forms.Label
    Friend WithEvents TxtAdminName6 As System.Windows.Forms.TextBox
    Friend WithEvents GrpAdmin6 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtAdminName10 As System.Windows.Forms.TextBox
    Friend WithEvents LblTilte_AdminName10 As System.Windows.Forms.Label
    Friend WithEvents GrpAdmin10 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtAdminName11 As System.Windows.Forms.TextBox
    Friend WithEvents LblTilte_AdminName11 As System.Windows.Forms.Label
    Friend WithEvents GrpAdmin11 As System.Windows.Forms.GroupBox
    Friend WithEvents LblTilte_AdminName12 As System.Windows.Forms.Label
    Friend WithEvents TxtAdminName12 As System.Windows.Forms.TextBox
    Friend WithEvents GrpAdmin12 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtAdminName7 As System.Windows.Forms.TextBox
    Friend WithEvents LblTilte_AdminName7 As System.Windows.Forms.Label
    Friend WithEvents GrpAdmin7 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtAdminName8 As System.Windows.Forms.TextBox
    Friend WithEvents LblTilte_AdminName8 As System.Windows.Forms.Label
    Friend WithEvents GrpAdmin8 As System.Windows.Forms.GroupBox
    Friend WithEvents LblTilte_AdminName9 As System.Windows.Forms.Label
    Friend WithEvents TxtAdminName9 As System.Windows.Forms.TextBox
    Friend WithEvents GrpAdmin9 As System.Windows.Forms.GroupBox
    Friend WithEvents TimSize As System.Windows.Forms.Timer
    Friend WithEvents Cmd_AdminPass1 As System.Windows.Forms.Button
    Friend WithEvents Cmd_Admin1 As System.Windows.Forms.Button
    Friend WithEvents Cmd_AdminPass2 As System.Windows.Forms.Button
    Friend WithEvents Cmd_Admin2 As System.Windows.Forms.Button
    Friend WithEvents Cmd_AdminPass3 As System.Windows.Forms.Button
    Friend WithEvents Cmd_Admin3 As System.Windows.Forms.Button
    Friend WithEvents Cmd_AdminPass4 As System.Windows.Forms.Button
    Friend WithEvents Cmd_Admin4 As System.Windows.Forms.Button
    Friend WithEvents Cmd_AdminPass5 As System.Windows.Forms.Button
    Friend WithEvents Cmd_Admin5 As System.Windows.Forms.Button
    Friend WithEvents Cmd_AdminPass6 As System.Windows.Forms.Button
    Friend WithEvents Cmd_Admin6 As System.Windows.Forms.Button
    Friend WithEvents Cmd_AdminPass10 As System.Windows.Forms.Button
    Friend WithEvents Cmd_Admin10 As System.Windows.Forms.Button
    Friend WithEvents Cmd_AdminPass11 As System.Windows.Forms.Button
    Friend WithEvents Cmd_Admin11 As System.Windows.Forms.Button
    Friend WithEvents Cmd_AdminPass12 As System.Windows.Forms.Button
    Friend WithEvents Cmd_Admin12 As System.Windows.Forms.Button
    Friend WithEvents Cmd_AdminPass7 As System.Windows.Forms.Button
    Friend WithEvents Cmd_Admin7 As System.Windows.Forms.Button
    Friend WithEvents Cmd_AdminPass8 As System.Windows.Forms.Button
    Friend WithEvents Cmd_Admin8 As System.Windows.Forms.Button
    Friend WithEvents Cmd_AdminPass9 As System.Windows.Forms.Button
    Friend WithEvents Cmd_Admin9 As System.Windows.Forms.Button
    Friend WithEvents GrpAdmin3 As System.Windows.Forms.GroupBox
End Class
