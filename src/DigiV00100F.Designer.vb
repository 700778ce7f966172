<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigiV00100F
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーに必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PicTitle As System.Windows.Forms.PictureBox
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    Friend WithEvents CmdCardRead As System.Windows.Forms.Button
    Friend WithEvents TimHistory As System.Windows.Forms.Timer
    Friend WithEvents LblCompanyName As System.Windows.Forms.Label
    Friend WithEvents TimSize As System.Windows.Forms.Timer

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigiV00100F))
        Me.PicTitle = New System.Windows.Forms.PictureBox
        Me.CmdCardRead = New System.Windows.Forms.Button
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.LblCompanyName = New System.Windows.Forms.Label
        Me.TimHistory = New System.Windows.Forms.Timer(Me.components)
        Me.TimSize = New System.Windows.Forms.Timer(Me.components)
        Me.lblVer = New System.Windows.Forms.Label
        Me.GrpCardRead = New System.Windows.Forms.GroupBox
        Me.LblCardRead = New System.Windows.Forms.Label
        Me.GrpReport = New System.Windows.Forms.GroupBox
        Me.LblReport = New System.Windows.Forms.Label
        Me.CmdReport = New System.Windows.Forms.Button
        Me.GrpManagementData = New System.Windows.Forms.GroupBox
        Me.CmdManagementData = New System.Windows.Forms.Button
        Me.LblManagementData = New System.Windows.Forms.Label
        Me.GrpManagementCompany = New System.Windows.Forms.GroupBox
        Me.LblManagementCompany = New System.Windows.Forms.Label
        Me.CmdManagementCompany = New System.Windows.Forms.Button
        Me.GrpCardInit = New System.Windows.Forms.GroupBox
        Me.LblCardInit = New System.Windows.Forms.Label
        Me.CmdCardInit = New System.Windows.Forms.Button
        Me.GrpManagementAdmin = New System.Windows.Forms.GroupBox
        Me.LblManagementAdmin = New System.Windows.Forms.Label
        Me.CmdManagementAdmin = New System.Windows.Forms.Button
        Me.GrpManagementCar = New System.Windows.Forms.GroupBox
        Me.LblManagementCar = New System.Windows.Forms.Label
        Me.CmdManagementCar = New System.Windows.Forms.Button
        Me.GrpManagementCrew = New System.Windows.Forms.GroupBox
        Me.LblManagementCrew = New System.Windows.Forms.Label
        Me.CmdManagementCrew = New System.Windows.Forms.Button
        Me.lblCardInitDialog = New System.Windows.Forms.Label
        Me.lblCardReadDialog = New System.Windows.Forms.Label
        CType(Me.PicTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCardRead.SuspendLayout()
        Me.GrpReport.SuspendLayout()
        Me.GrpManagementData.SuspendLayout()
        Me.GrpManagementCompany.SuspendLayout()
        Me.GrpCardInit.SuspendLayout()
        Me.GrpManagementAdmin.SuspendLayout()
        Me.GrpManagementCar.SuspendLayout()
        Me.GrpManagementCrew.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicTitle
        '
        Me.PicTitle.Image = CType(resources.GetObject("PicTitle.Image"), System.Drawing.Image)
        Me.PicTitle.Location = New System.Drawing.Point(0, 0)
        Me.PicTitle.Name = "PicTitle"
        Me.PicTitle.Size = New System.Drawing.Size(1020, 100)
        Me.PicTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTitle.TabIndex = 0
        Me.PicTitle.TabStop = False
        '
        'CmdCardRead
        '
        Me.CmdCardRead.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdCardRead.Image = CType(resources.GetObject("CmdCardRead.Image"), System.Drawing.Image)
        Me.CmdCardRead.Location = New System.Drawing.Point(24, 25)
        Me.CmdCardRead.Name = "CmdCardRead"
        Me.CmdCardRead.Size = New System.Drawing.Size(80, 64)
        Me.CmdCardRead.TabIndex = 0
        Me.CmdCardRead.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'CmdEnd
        '
        Me.CmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Image = CType(resources.GetObject("CmdEnd.Image"), System.Drawing.Image)
        Me.CmdEnd.Location = New System.Drawing.Point(880, 623)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(112, 80)
        Me.CmdEnd.TabIndex = 11
        Me.CmdEnd.Text = "終了(&E)"
        Me.CmdEnd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'LblCompanyName
        '
        Me.LblCompanyName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblCompanyName.Location = New System.Drawing.Point(192, 108)
        Me.LblCompanyName.Name = "LblCompanyName"
        Me.LblCompanyName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblCompanyName.Size = New System.Drawing.Size(804, 20)
        Me.LblCompanyName.TabIndex = 1
        Me.LblCompanyName.Text = "会社："
        '
        'TimHistory
        '
        Me.TimHistory.Enabled = True
        '
        'TimSize
        '
        Me.TimSize.Enabled = True
        '
        'lblVer
        '
        Me.lblVer.AutoSize = True
        Me.lblVer.BackColor = System.Drawing.SystemColors.Window
        Me.lblVer.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVer.ForeColor = System.Drawing.Color.Blue
        Me.lblVer.Location = New System.Drawing.Point(12, 68)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(111, 19)
        Me.lblVer.TabIndex = 0
        Me.lblVer.Text = "V00L00E00"
        Me.lblVer.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GrpCardRead
        '
        Me.GrpCardRead.Controls.Add(Me.LblCardRead)
        Me.GrpCardRead.Controls.Add(Me.CmdCardRead)
        Me.GrpCardRead.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpCardRead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GrpCardRead.Location = New System.Drawing.Point(12, 131)
        Me.GrpCardRead.Name = "GrpCardRead"
        Me.GrpCardRead.Size = New System.Drawing.Size(472, 112)
        Me.GrpCardRead.TabIndex = 2
        Me.GrpCardRead.TabStop = False
        Me.GrpCardRead.Text = "カード読み込み(&C)"
        '
        'LblCardRead
        '
        Me.LblCardRead.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblCardRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCardRead.Location = New System.Drawing.Point(128, 40)
        Me.LblCardRead.Name = "LblCardRead"
        Me.LblCardRead.Size = New System.Drawing.Size(328, 56)
        Me.LblCardRead.TabIndex = 1
        Me.LblCardRead.Text = "管理者マスタの編集を行います。"
        '
        'GrpReport
        '
        Me.GrpReport.Controls.Add(Me.LblReport)
        Me.GrpReport.Controls.Add(Me.CmdReport)
        Me.GrpReport.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpReport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GrpReport.Location = New System.Drawing.Point(12, 249)
        Me.GrpReport.Name = "GrpReport"
        Me.GrpReport.Size = New System.Drawing.Size(472, 112)
        Me.GrpReport.TabIndex = 3
        Me.GrpReport.TabStop = False
        Me.GrpReport.Text = "帳票検索(&S)"
        '
        'LblReport
        '
        Me.LblReport.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblReport.Location = New System.Drawing.Point(128, 40)
        Me.LblReport.Name = "LblReport"
        Me.LblReport.Size = New System.Drawing.Size(328, 56)
        Me.LblReport.TabIndex = 1
        Me.LblReport.Text = "管理者マスタの編集を行います。"
        '
        'CmdReport
        '
        Me.CmdReport.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdReport.Image = CType(resources.GetObject("CmdReport.Image"), System.Drawing.Image)
        Me.CmdReport.Location = New System.Drawing.Point(24, 25)
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(80, 64)
        Me.CmdReport.TabIndex = 0
        Me.CmdReport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GrpManagementData
        '
        Me.GrpManagementData.Controls.Add(Me.CmdManagementData)
        Me.GrpManagementData.Controls.Add(Me.LblManagementData)
        Me.GrpManagementData.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpManagementData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GrpManagementData.Location = New System.Drawing.Point(12, 485)
        Me.GrpManagementData.Name = "GrpManagementData"
        Me.GrpManagementData.Size = New System.Drawing.Size(472, 112)
        Me.GrpManagementData.TabIndex = 5
        Me.GrpManagementData.TabStop = False
        Me.GrpManagementData.Text = "データ管理(&H)"
        '
        'CmdManagementData
        '
        Me.CmdManagementData.Image = CType(resources.GetObject("CmdManagementData.Image"), System.Drawing.Image)
        Me.CmdManagementData.Location = New System.Drawing.Point(24, 32)
        Me.CmdManagementData.Name = "CmdManagementData"
        Me.CmdManagementData.Size = New System.Drawing.Size(80, 64)
        Me.CmdManagementData.TabIndex = 0
        '
        'LblManagementData
        '
        Me.LblManagementData.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblManagementData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblManagementData.Location = New System.Drawing.Point(128, 40)
        Me.LblManagementData.Name = "LblManagementData"
        Me.LblManagementData.Size = New System.Drawing.Size(328, 56)
        Me.LblManagementData.TabIndex = 1
        Me.LblManagementData.Text = "データの保存期間の設定・データのバックアップを行います。"
        '
        'GrpManagementCompany
        '
        Me.GrpManagementCompany.Controls.Add(Me.LblManagementCompany)
        Me.GrpManagementCompany.Controls.Add(Me.CmdManagementCompany)
        Me.GrpManagementCompany.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpManagementCompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GrpManagementCompany.Location = New System.Drawing.Point(520, 485)
        Me.GrpManagementCompany.Name = "GrpManagementCompany"
        Me.GrpManagementCompany.Size = New System.Drawing.Size(472, 112)
        Me.GrpManagementCompany.TabIndex = 9
        Me.GrpManagementCompany.TabStop = False
        Me.GrpManagementCompany.Text = "会社名／営業所名入力(&B)"
        '
        'LblManagementCompany
        '
        Me.LblManagementCompany.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblManagementCompany.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblManagementCompany.Location = New System.Drawing.Point(128, 40)
        Me.LblManagementCompany.Name = "LblManagementCompany"
        Me.LblManagementCompany.Size = New System.Drawing.Size(328, 56)
        Me.LblManagementCompany.TabIndex = 1
        Me.LblManagementCompany.Text = "会社名、営業所名を設定します。"
        '
        'CmdManagementCompany
        '
        Me.CmdManagementCompany.Image = CType(resources.GetObject("CmdManagementCompany.Image"), System.Drawing.Image)
        Me.CmdManagementCompany.Location = New System.Drawing.Point(24, 32)
        Me.CmdManagementCompany.Name = "CmdManagementCompany"
        Me.CmdManagementCompany.Size = New System.Drawing.Size(80, 64)
        Me.CmdManagementCompany.TabIndex = 0
        '
        'GrpCardInit
        '
        Me.GrpCardInit.Controls.Add(Me.LblCardInit)
        Me.GrpCardInit.Controls.Add(Me.CmdCardInit)
        Me.GrpCardInit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpCardInit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GrpCardInit.Location = New System.Drawing.Point(12, 367)
        Me.GrpCardInit.Name = "GrpCardInit"
        Me.GrpCardInit.Size = New System.Drawing.Size(472, 112)
        Me.GrpCardInit.TabIndex = 4
        Me.GrpCardInit.TabStop = False
        Me.GrpCardInit.Text = "カード初期化(&I)"
        '
        'LblCardInit
        '
        Me.LblCardInit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblCardInit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCardInit.Location = New System.Drawing.Point(128, 40)
        Me.LblCardInit.Name = "LblCardInit"
        Me.LblCardInit.Size = New System.Drawing.Size(328, 56)
        Me.LblCardInit.TabIndex = 1
        Me.LblCardInit.Text = "指定する運転者で、リーダライタに挿入されているカードを初期化します。"
        '
        'CmdCardInit
        '
        Me.CmdCardInit.Image = CType(resources.GetObject("CmdCardInit.Image"), System.Drawing.Image)
        Me.CmdCardInit.Location = New System.Drawing.Point(24, 32)
        Me.CmdCardInit.Name = "CmdCardInit"
        Me.CmdCardInit.Size = New System.Drawing.Size(80, 64)
        Me.CmdCardInit.TabIndex = 0
        '
        'GrpManagementAdmin
        '
        Me.GrpManagementAdmin.Controls.Add(Me.LblManagementAdmin)
        Me.GrpManagementAdmin.Controls.Add(Me.CmdManagementAdmin)
        Me.GrpManagementAdmin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpManagementAdmin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GrpManagementAdmin.Location = New System.Drawing.Point(520, 131)
        Me.GrpManagementAdmin.Name = "GrpManagementAdmin"
        Me.GrpManagementAdmin.Size = New System.Drawing.Size(472, 112)
        Me.GrpManagementAdmin.TabIndex = 6
        Me.GrpManagementAdmin.TabStop = False
        Me.GrpManagementAdmin.Text = "管理者登録(&A)"
        '
        'LblManagementAdmin
        '
        Me.LblManagementAdmin.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblManagementAdmin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblManagementAdmin.Location = New System.Drawing.Point(128, 40)
        Me.LblManagementAdmin.Name = "LblManagementAdmin"
        Me.LblManagementAdmin.Size = New System.Drawing.Size(328, 56)
        Me.LblManagementAdmin.TabIndex = 1
        Me.LblManagementAdmin.Text = "管理者マスタの編集を行います。"
        '
        'CmdManagementAdmin
        '
        Me.CmdManagementAdmin.Image = CType(resources.GetObject("CmdManagementAdmin.Image"), System.Drawing.Image)
        Me.CmdManagementAdmin.Location = New System.Drawing.Point(24, 32)
        Me.CmdManagementAdmin.Name = "CmdManagementAdmin"
        Me.CmdManagementAdmin.Size = New System.Drawing.Size(80, 64)
        Me.CmdManagementAdmin.TabIndex = 0
        '
        'GrpManagementCar
        '
        Me.GrpManagementCar.Controls.Add(Me.LblManagementCar)
        Me.GrpManagementCar.Controls.Add(Me.CmdManagementCar)
        Me.GrpManagementCar.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpManagementCar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GrpManagementCar.Location = New System.Drawing.Point(520, 367)
        Me.GrpManagementCar.Name = "GrpManagementCar"
        Me.GrpManagementCar.Size = New System.Drawing.Size(472, 112)
        Me.GrpManagementCar.TabIndex = 8
        Me.GrpManagementCar.TabStop = False
        Me.GrpManagementCar.Text = "車両管理(&V)"
        '
        'LblManagementCar
        '
        Me.LblManagementCar.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblManagementCar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblManagementCar.Location = New System.Drawing.Point(128, 40)
        Me.LblManagementCar.Name = "LblManagementCar"
        Me.LblManagementCar.Size = New System.Drawing.Size(328, 56)
        Me.LblManagementCar.TabIndex = 1
        Me.LblManagementCar.Text = "車両マスタの編集を行います。"
        '
        'CmdManagementCar
        '
        Me.CmdManagementCar.Image = CType(resources.GetObject("CmdManagementCar.Image"), System.Drawing.Image)
        Me.CmdManagementCar.Location = New System.Drawing.Point(24, 32)
        Me.CmdManagementCar.Name = "CmdManagementCar"
        Me.CmdManagementCar.Size = New System.Drawing.Size(80, 64)
        Me.CmdManagementCar.TabIndex = 0
        '
        'GrpManagementCrew
        '
        Me.GrpManagementCrew.Controls.Add(Me.LblManagementCrew)
        Me.GrpManagementCrew.Controls.Add(Me.CmdManagementCrew)
        Me.GrpManagementCrew.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpManagementCrew.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GrpManagementCrew.Location = New System.Drawing.Point(520, 249)
        Me.GrpManagementCrew.Name = "GrpManagementCrew"
        Me.GrpManagementCrew.Size = New System.Drawing.Size(472, 112)
        Me.GrpManagementCrew.TabIndex = 7
        Me.GrpManagementCrew.TabStop = False
        Me.GrpManagementCrew.Text = "乗務員管理(&M)"
        '
        'LblManagementCrew
        '
        Me.LblManagementCrew.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblManagementCrew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblManagementCrew.Location = New System.Drawing.Point(128, 40)
        Me.LblManagementCrew.Name = "LblManagementCrew"
        Me.LblManagementCrew.Size = New System.Drawing.Size(328, 56)
        Me.LblManagementCrew.TabIndex = 1
        Me.LblManagementCrew.Text = "乗務員マスタの編集を行います。"
        '
        'CmdManagementCrew
        '
        Me.CmdManagementCrew.Image = CType(resources.GetObject("CmdManagementCrew.Image"), System.Drawing.Image)
        Me.CmdManagementCrew.Location = New System.Drawing.Point(24, 32)
        Me.CmdManagementCrew.Name = "CmdManagementCrew"
        Me.CmdManagementCrew.Size = New System.Drawing.Size(80, 64)
        Me.CmdManagementCrew.TabIndex = 0
        '
        'lblCardInitDialog
        '
        Me.lblCardInitDialog.BackColor = System.Drawing.Color.Red
        Me.lblCardInitDialog.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCardInitDialog.Location = New System.Drawing.Point(212, 270)
        Me.lblCardInitDialog.Name = "lblCardInitDialog"
        Me.lblCardInitDialog.Size = New System.Drawing.Size(600, 200)
        Me.lblCardInitDialog.TabIndex = 10
        Me.lblCardInitDialog.Text = "カードを初期化中です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "暫くお待ち下さい。"
        Me.lblCardInitDialog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCardInitDialog.Visible = False
        '
        'lblCardReadDialog
        '
        Me.lblCardReadDialog.BackColor = System.Drawing.Color.Red
        Me.lblCardReadDialog.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCardReadDialog.Location = New System.Drawing.Point(212, 270)
        Me.lblCardReadDialog.Name = "lblCardReadDialog"
        Me.lblCardReadDialog.Size = New System.Drawing.Size(600, 200)
        Me.lblCardReadDialog.TabIndex = 12
        Me.lblCardReadDialog.Text = "カードを読込中です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "暫くお待ち下さい。"
        Me.lblCardReadDialog.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCardReadDialog.Visible = False
        '
        'DigiV00100F
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdEnd
        Me.ClientSize = New System.Drawing.Size(1018, 715)
        Me.Controls.Add(Me.lblCardReadDialog)
        Me.Controls.Add(Me.lblCardInitDialog)
        Me.Controls.Add(Me.GrpManagementData)
        Me.Controls.Add(Me.GrpManagementCompany)
        Me.Controls.Add(Me.GrpCardInit)
        Me.Controls.Add(Me.GrpManagementAdmin)
        Me.Controls.Add(Me.GrpManagementCar)
        Me.Controls.Add(Me.GrpManagementCrew)
        Me.Controls.Add(Me.GrpReport)
        Me.Controls.Add(Me.GrpCardRead)
        Me.Controls.Add(Me.lblVer)
        Me.Controls.Add(Me.LblCompanyName)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.PicTitle)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "DigiV00100F"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "メインメニュー - DTS-A ディジタル式運行記録計 利用者ソフト"
        CType(Me.PicTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCardRead.ResumeLayout(False)
        Me.GrpReport.ResumeLayout(False)
        Me.GrpManagementData.ResumeLayout(False)
        Me.GrpManagementCompany.ResumeLayout(False)
        Me.GrpCardInit.ResumeLayout(False)
        Me.GrpManagementAdmin.ResumeLayout(False)
        Me.GrpManagementCar.ResumeLayout(False)
        Me.GrpManagementCrew.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVer As System.Windows.Forms.Label
    Friend WithEvents GrpCardRead As System.Windows.Forms.GroupBox
    Friend WithEvents LblCardRead As System.Windows.Forms.Label
    Friend WithEvents GrpReport As System.Windows.Forms.GroupBox
    Friend WithEvents LblReport As System.Windows.Forms.Label
    Friend WithEvents CmdReport As System.Windows.Forms.Button
    Friend WithEvents GrpManagementData As System.Windows.Forms.GroupBox
    Friend WithEvents CmdManagementData As System.Windows.Forms.Button
    Friend WithEvents LblManagementData As System.Windows.Forms.Label
    Friend WithEvents GrpManagementCompany As System.Windows.Forms.GroupBox
    Friend WithEvents LblManagementCompany As System.Windows.Forms.Label
    Friend WithEvents CmdManagementCompany As System.Windows.Forms.Button
    Friend WithEvents GrpCardInit As System.Windows.Forms.GroupBox
    Friend WithEvents LblCardInit As System.Windows.Forms.Label
    Friend WithEvents CmdCardInit As System.Windows.Forms.Button
    Friend WithEvents GrpManagementAdmin As System.Windows.Forms.GroupBox
    Friend WithEvents LblManagementAdmin As System.Windows.Forms.Label
    Friend WithEvents CmdManagementAdmin As System.Windows.Forms.Button
    Friend WithEvents GrpManagementCar As System.Windows.Forms.GroupBox
    Friend WithEvents LblManagementCar As System.Windows.Forms.Label
    Friend WithEvents CmdManagementCar As System.Windows.Forms.Button
    Friend WithEvents GrpManagementCrew As System.Windows.Forms.GroupBox
    Friend WithEvents LblManagementCrew As System.Windows.Forms.Label
    Friend WithEvents CmdManagementCrew As System.Windows.Forms.Button
    Friend WithEvents lblCardInitDialog As System.Windows.Forms.Label
    Friend WithEvents lblCardReadDialog As System.Windows.Forms.Label

End Class
