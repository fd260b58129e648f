<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF2A
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.UG读写频密码 = New Valredex.UGbox()
        Me.CK读写频密码 = New System.Windows.Forms.CheckBox()
        Me.LB确认密码 = New System.Windows.Forms.Label()
        Me.TT读写密码 = New System.Windows.Forms.TextBox()
        Me.LB更新密码请按Enter = New System.Windows.Forms.Label()
        Me.UG倒放 = New Valredex.UGbox()
        Me.CK倒放 = New System.Windows.Forms.CheckBox()
        Me.LB倒放预警时间 = New System.Windows.Forms.Label()
        Me.UP倒放预警时间 = New System.Windows.Forms.NumericUpDown()
        Me.LB倒放延时 = New System.Windows.Forms.Label()
        Me.UP倒放延时 = New System.Windows.Forms.NumericUpDown()
        Me.LB倒放启动角度 = New System.Windows.Forms.Label()
        Me.CB倒放启动角度 = New System.Windows.Forms.ComboBox()
        Me.UG单独工作 = New Valredex.UGbox()
        Me.CK单独工作 = New System.Windows.Forms.CheckBox()
        Me.CK单独工作预警提示音 = New System.Windows.Forms.CheckBox()
        Me.LB单独工作响应时间 = New System.Windows.Forms.Label()
        Me.UP单独工作响应时间 = New System.Windows.Forms.NumericUpDown()
        Me.LB单独工作预警时间 = New System.Windows.Forms.Label()
        Me.UP单独工作预警时间 = New System.Windows.Forms.NumericUpDown()
        Me.UG麦克风增益 = New Valredex.UGbox()
        Me.LB内置麦克风增益 = New System.Windows.Forms.Label()
        Me.CB内置麦克风增益 = New System.Windows.Forms.ComboBox()
        Me.LB模拟麦克风增益 = New System.Windows.Forms.Label()
        Me.UP模拟麦克风增益 = New System.Windows.Forms.NumericUpDown()
        Me.LBMIC自动增益 = New System.Windows.Forms.Label()
        Me.CBMIC自动增益 = New System.Windows.Forms.ComboBox()
        Me.UG声音 = New Valredex.UGbox()
        Me.LB静噪电平级别 = New System.Windows.Forms.Label()
        Me.CB静噪电平级别 = New System.Windows.Forms.ComboBox()
        Me.LB语音播报 = New System.Windows.Forms.Label()
        Me.CB语音播报 = New System.Windows.Forms.ComboBox()
        Me.LB最大音量 = New System.Windows.Forms.Label()
        Me.UP最大音量 = New System.Windows.Forms.NumericUpDown()
        Me.LB最小音量 = New System.Windows.Forms.Label()
        Me.UP最小音量 = New System.Windows.Forms.NumericUpDown()
        Me.UG电池省电 = New Valredex.UGbox()
        Me.LB省电模式 = New System.Windows.Forms.Label()
        Me.CB省电模式 = New System.Windows.Forms.ComboBox()
        Me.LB省电比例 = New System.Windows.Forms.Label()
        Me.CB省电比例 = New System.Windows.Forms.ComboBox()
        Me.lb延时时间 = New System.Windows.Forms.Label()
        Me.CB延时时间 = New System.Windows.Forms.ComboBox()
        Me.UG灵敏度 = New Valredex.UGbox()
        Me.CKHighsensitivity = New System.Windows.Forms.CheckBox()
        Me.LB灵敏度 = New System.Windows.Forms.Label()
        Me.CB灵敏度 = New System.Windows.Forms.ComboBox()
        Me.UGVcode = New Valredex.UGbox()
        Me.LBVcode = New System.Windows.Forms.Label()
        Me.CBVcode = New System.Windows.Forms.ComboBox()
        Me.LB信道模式 = New System.Windows.Forms.Label()
        Me.CB信道模式 = New System.Windows.Forms.ComboBox()
        Me.LB短消息格式 = New System.Windows.Forms.Label()
        Me.CB短消息格式 = New System.Windows.Forms.ComboBox()
        CType(Me.UP倒放预警时间, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP倒放延时, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP单独工作响应时间, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP单独工作预警时间, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP模拟麦克风增益, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP最大音量, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP最小音量, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UG读写频密码.SuspendLayout()
        Me.UG倒放.SuspendLayout()
        Me.UG单独工作.SuspendLayout()
        Me.UG麦克风增益.SuspendLayout()
        Me.UG声音.SuspendLayout()
        Me.UG电池省电.SuspendLayout()
        Me.UG灵敏度.SuspendLayout()
        Me.UGVcode.SuspendLayout()
        Me.SuspendLayout()
        '
        'UG读写频密码
        '
        Me.UG读写频密码.BC = System.Drawing.Color.Black
        Me.UG读写频密码.BS = 1
        Me.UG读写频密码.Controls.Add(Me.CK读写频密码)
        Me.UG读写频密码.Controls.Add(Me.LB确认密码)
        Me.UG读写频密码.Controls.Add(Me.TT读写密码)
        Me.UG读写频密码.Controls.Add(Me.LB更新密码请按Enter)
        Me.UG读写频密码.Location = New System.Drawing.Point(10, 10)
        Me.UG读写频密码.Name = "UG读写频密码"
        Me.UG读写频密码.Size = New System.Drawing.Size(360, 110)
        Me.UG读写频密码.TabIndex = 0
        Me.UG读写频密码.TabStop = False
        Me.UG读写频密码.Text = "读写频密码"
        Me.UG读写频密码.Titlecolor = System.Drawing.Color.Black
        '
        'CK读写频密码
        '
        Me.CK读写频密码.AutoSize = True
        Me.CK读写频密码.Location = New System.Drawing.Point(15, 25)
        Me.CK读写频密码.Name = "CK读写频密码"
        Me.CK读写频密码.Size = New System.Drawing.Size(100, 19)
        Me.CK读写频密码.TabIndex = 1
        Me.CK读写频密码.Text = "读写频密码"
        Me.CK读写频密码.UseVisualStyleBackColor = True
        '
        'LB确认密码
        '
        Me.LB确认密码.Location = New System.Drawing.Point(15, 51)
        Me.LB确认密码.Name = "LB确认密码"
        Me.LB确认密码.Size = New System.Drawing.Size(200, 23)
        Me.LB确认密码.TabIndex = 2
        Me.LB确认密码.Text = "密码"
        Me.LB确认密码.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TT读写密码
        '
        Me.TT读写密码.Location = New System.Drawing.Point(225, 52)
        Me.TT读写密码.MaxLength = 8
        Me.TT读写密码.Name = "TT读写密码"
        Me.TT读写密码.Size = New System.Drawing.Size(120, 23)
        Me.TT读写密码.TabIndex = 3
        '
        'LB更新密码请按Enter
        '
        Me.LB更新密码请按Enter.AutoSize = True
        Me.LB更新密码请按Enter.Location = New System.Drawing.Point(225, 82)
        Me.LB更新密码请按Enter.Name = "LB更新密码请按Enter"
        Me.LB更新密码请按Enter.Size = New System.Drawing.Size(120, 15)
        Me.LB更新密码请按Enter.TabIndex = 4
        Me.LB更新密码请按Enter.Text = "设置密码按Enter"
        '
        'UG倒放
        '
        Me.UG倒放.BC = System.Drawing.Color.Black
        Me.UG倒放.BS = 1
        Me.UG倒放.Controls.Add(Me.CK倒放)
        Me.UG倒放.Controls.Add(Me.LB倒放预警时间)
        Me.UG倒放.Controls.Add(Me.UP倒放预警时间)
        Me.UG倒放.Controls.Add(Me.LB倒放延时)
        Me.UG倒放.Controls.Add(Me.UP倒放延时)
        Me.UG倒放.Controls.Add(Me.LB倒放启动角度)
        Me.UG倒放.Controls.Add(Me.CB倒放启动角度)
        Me.UG倒放.Location = New System.Drawing.Point(10, 130)
        Me.UG倒放.Name = "UG倒放"
        Me.UG倒放.Size = New System.Drawing.Size(360, 150)
        Me.UG倒放.TabIndex = 5
        Me.UG倒放.TabStop = False
        Me.UG倒放.Text = "倒放"
        Me.UG倒放.Titlecolor = System.Drawing.Color.Black
        '
        'CK倒放
        '
        Me.CK倒放.AutoSize = True
        Me.CK倒放.Location = New System.Drawing.Point(15, 25)
        Me.CK倒放.Name = "CK倒放"
        Me.CK倒放.Size = New System.Drawing.Size(60, 19)
        Me.CK倒放.TabIndex = 6
        Me.CK倒放.Text = "倒放"
        Me.CK倒放.UseVisualStyleBackColor = True
        '
        'LB倒放预警时间
        '
        Me.LB倒放预警时间.Location = New System.Drawing.Point(15, 51)
        Me.LB倒放预警时间.Name = "LB倒放预警时间"
        Me.LB倒放预警时间.Size = New System.Drawing.Size(200, 23)
        Me.LB倒放预警时间.TabIndex = 7
        Me.LB倒放预警时间.Text = "倒放预警报警时间(秒)"
        Me.LB倒放预警时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP倒放预警时间
        '
        Me.UP倒放预警时间.Location = New System.Drawing.Point(225, 52)
        Me.UP倒放预警时间.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.UP倒放预警时间.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.UP倒放预警时间.Name = "UP倒放预警时间"
        Me.UP倒放预警时间.Size = New System.Drawing.Size(120, 23)
        Me.UP倒放预警时间.TabIndex = 8
        Me.UP倒放预警时间.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'LB倒放延时
        '
        Me.LB倒放延时.Location = New System.Drawing.Point(15, 81)
        Me.LB倒放延时.Name = "LB倒放延时"
        Me.LB倒放延时.Size = New System.Drawing.Size(200, 23)
        Me.LB倒放延时.TabIndex = 9
        Me.LB倒放延时.Text = "倒放报警延迟时间(秒)"
        Me.LB倒放延时.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP倒放延时
        '
        Me.UP倒放延时.Location = New System.Drawing.Point(225, 82)
        Me.UP倒放延时.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.UP倒放延时.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.UP倒放延时.Name = "UP倒放延时"
        Me.UP倒放延时.Size = New System.Drawing.Size(120, 23)
        Me.UP倒放延时.TabIndex = 10
        Me.UP倒放延时.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'LB倒放启动角度
        '
        Me.LB倒放启动角度.Location = New System.Drawing.Point(15, 111)
        Me.LB倒放启动角度.Name = "LB倒放启动角度"
        Me.LB倒放启动角度.Size = New System.Drawing.Size(200, 23)
        Me.LB倒放启动角度.TabIndex = 11
        Me.LB倒放启动角度.Text = "倒放报警倾斜角"
        Me.LB倒放启动角度.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB倒放启动角度
        '
        Me.CB倒放启动角度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB倒放启动角度.FormattingEnabled = True
        Me.CB倒放启动角度.Items.AddRange(New Object() {"10", "15", "20", "25", "30", "35", "40", "45", "50", "55", "60"})
        Me.CB倒放启动角度.Location = New System.Drawing.Point(225, 112)
        Me.CB倒放启动角度.Name = "CB倒放启动角度"
        Me.CB倒放启动角度.Size = New System.Drawing.Size(120, 23)
        Me.CB倒放启动角度.TabIndex = 12
        '
        'UG单独工作
        '
        Me.UG单独工作.BC = System.Drawing.Color.Black
        Me.UG单独工作.BS = 1
        Me.UG单独工作.Controls.Add(Me.CK单独工作)
        Me.UG单独工作.Controls.Add(Me.CK单独工作预警提示音)
        Me.UG单独工作.Controls.Add(Me.LB单独工作响应时间)
        Me.UG单独工作.Controls.Add(Me.UP单独工作响应时间)
        Me.UG单独工作.Controls.Add(Me.LB单独工作预警时间)
        Me.UG单独工作.Controls.Add(Me.UP单独工作预警时间)
        Me.UG单独工作.Location = New System.Drawing.Point(10, 290)
        Me.UG单独工作.Name = "UG单独工作"
        Me.UG单独工作.Size = New System.Drawing.Size(360, 120)
        Me.UG单独工作.TabIndex = 13
        Me.UG单独工作.TabStop = False
        Me.UG单独工作.Text = "单独工作"
        Me.UG单独工作.Titlecolor = System.Drawing.Color.Black
        '
        'CK单独工作
        '
        Me.CK单独工作.AutoSize = True
        Me.CK单独工作.Location = New System.Drawing.Point(15, 25)
        Me.CK单独工作.Name = "CK单独工作"
        Me.CK单独工作.Size = New System.Drawing.Size(80, 19)
        Me.CK单独工作.TabIndex = 14
        Me.CK单独工作.Text = "单独工作"
        Me.CK单独工作.UseVisualStyleBackColor = True
        '
        'CK单独工作预警提示音
        '
        Me.CK单独工作预警提示音.AutoSize = True
        Me.CK单独工作预警提示音.Location = New System.Drawing.Point(225, 25)
        Me.CK单独工作预警提示音.Name = "CK单独工作预警提示音"
        Me.CK单独工作预警提示音.Size = New System.Drawing.Size(90, 19)
        Me.CK单独工作预警提示音.TabIndex = 15
        Me.CK单独工作预警提示音.Text = "预警提示音"
        Me.CK单独工作预警提示音.UseVisualStyleBackColor = True
        '
        'LB单独工作响应时间
        '
        Me.LB单独工作响应时间.Location = New System.Drawing.Point(15, 51)
        Me.LB单独工作响应时间.Name = "LB单独工作响应时间"
        Me.LB单独工作响应时间.Size = New System.Drawing.Size(200, 23)
        Me.LB单独工作响应时间.TabIndex = 16
        Me.LB单独工作响应时间.Text = "响应时间(分钟)"
        Me.LB单独工作响应时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP单独工作响应时间
        '
        Me.UP单独工作响应时间.Location = New System.Drawing.Point(225, 52)
        Me.UP单独工作响应时间.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UP单独工作响应时间.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UP单独工作响应时间.Name = "UP单独工作响应时间"
        Me.UP单独工作响应时间.Size = New System.Drawing.Size(120, 23)
        Me.UP单独工作响应时间.TabIndex = 17
        Me.UP单独工作响应时间.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LB单独工作预警时间
        '
        Me.LB单独工作预警时间.Location = New System.Drawing.Point(15, 81)
        Me.LB单独工作预警时间.Name = "LB单独工作预警时间"
        Me.LB单独工作预警时间.Size = New System.Drawing.Size(200, 23)
        Me.LB单独工作预警时间.TabIndex = 18
        Me.LB单独工作预警时间.Text = "预警时间(秒)"
        Me.LB单独工作预警时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP单独工作预警时间
        '
        Me.UP单独工作预警时间.Location = New System.Drawing.Point(225, 82)
        Me.UP单独工作预警时间.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UP单独工作预警时间.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UP单独工作预警时间.Name = "UP单独工作预警时间"
        Me.UP单独工作预警时间.Size = New System.Drawing.Size(120, 23)
        Me.UP单独工作预警时间.TabIndex = 19
        Me.UP单独工作预警时间.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'UG麦克风增益
        '
        Me.UG麦克风增益.BC = System.Drawing.Color.Black
        Me.UG麦克风增益.BS = 1
        Me.UG麦克风增益.Controls.Add(Me.LB内置麦克风增益)
        Me.UG麦克风增益.Controls.Add(Me.CB内置麦克风增益)
        Me.UG麦克风增益.Controls.Add(Me.LB模拟麦克风增益)
        Me.UG麦克风增益.Controls.Add(Me.UP模拟麦克风增益)
        Me.UG麦克风增益.Controls.Add(Me.LBMIC自动增益)
        Me.UG麦克风增益.Controls.Add(Me.CBMIC自动增益)
        Me.UG麦克风增益.Location = New System.Drawing.Point(10, 420)
        Me.UG麦克风增益.Name = "UG麦克风增益"
        Me.UG麦克风增益.Size = New System.Drawing.Size(360, 120)
        Me.UG麦克风增益.TabIndex = 20
        Me.UG麦克风增益.TabStop = False
        Me.UG麦克风增益.Text = "麦克风增益"
        Me.UG麦克风增益.Titlecolor = System.Drawing.Color.Black
        '
        'LB内置麦克风增益
        '
        Me.LB内置麦克风增益.Location = New System.Drawing.Point(15, 21)
        Me.LB内置麦克风增益.Name = "LB内置麦克风增益"
        Me.LB内置麦克风增益.Size = New System.Drawing.Size(200, 23)
        Me.LB内置麦克风增益.TabIndex = 21
        Me.LB内置麦克风增益.Text = "内置麦克风增益(分贝)"
        Me.LB内置麦克风增益.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB内置麦克风增益
        '
        Me.CB内置麦克风增益.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB内置麦克风增益.FormattingEnabled = True
        Me.CB内置麦克风增益.Items.AddRange(New Object() {"低", "中", "高"})
        Me.CB内置麦克风增益.Location = New System.Drawing.Point(225, 22)
        Me.CB内置麦克风增益.Name = "CB内置麦克风增益"
        Me.CB内置麦克风增益.Size = New System.Drawing.Size(120, 23)
        Me.CB内置麦克风增益.TabIndex = 22
        '
        'LB模拟麦克风增益
        '
        Me.LB模拟麦克风增益.Location = New System.Drawing.Point(15, 51)
        Me.LB模拟麦克风增益.Name = "LB模拟麦克风增益"
        Me.LB模拟麦克风增益.Size = New System.Drawing.Size(200, 23)
        Me.LB模拟麦克风增益.TabIndex = 23
        Me.LB模拟麦克风增益.Text = "模拟麦克风增益(分贝)"
        Me.LB模拟麦克风增益.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP模拟麦克风增益
        '
        Me.UP模拟麦克风增益.Location = New System.Drawing.Point(225, 52)
        Me.UP模拟麦克风增益.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.UP模拟麦克风增益.Minimum = New Decimal(New Integer() {42, 0, 0, -2147483648})
        Me.UP模拟麦克风增益.Name = "UP模拟麦克风增益"
        Me.UP模拟麦克风增益.Size = New System.Drawing.Size(120, 23)
        Me.UP模拟麦克风增益.TabIndex = 24
        Me.UP模拟麦克风增益.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'LBMIC自动增益
        '
        Me.LBMIC自动增益.Location = New System.Drawing.Point(15, 81)
        Me.LBMIC自动增益.Name = "LBMIC自动增益"
        Me.LBMIC自动增益.Size = New System.Drawing.Size(200, 23)
        Me.LBMIC自动增益.TabIndex = 25
        Me.LBMIC自动增益.Text = "数字麦克风自动增益"
        Me.LBMIC自动增益.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBMIC自动增益
        '
        Me.CBMIC自动增益.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBMIC自动增益.FormattingEnabled = True
        Me.CBMIC自动增益.Items.AddRange(New Object() {"关闭", "开启"})
        Me.CBMIC自动增益.Location = New System.Drawing.Point(225, 82)
        Me.CBMIC自动增益.Name = "CBMIC自动增益"
        Me.CBMIC自动增益.Size = New System.Drawing.Size(120, 23)
        Me.CBMIC自动增益.TabIndex = 26
        '
        'UG声音
        '
        Me.UG声音.BC = System.Drawing.Color.Black
        Me.UG声音.BS = 1
        Me.UG声音.Controls.Add(Me.LB静噪电平级别)
        Me.UG声音.Controls.Add(Me.CB静噪电平级别)
        Me.UG声音.Controls.Add(Me.LB语音播报)
        Me.UG声音.Controls.Add(Me.CB语音播报)
        Me.UG声音.Controls.Add(Me.LB最大音量)
        Me.UG声音.Controls.Add(Me.UP最大音量)
        Me.UG声音.Controls.Add(Me.LB最小音量)
        Me.UG声音.Controls.Add(Me.UP最小音量)
        Me.UG声音.Location = New System.Drawing.Point(385, 10)
        Me.UG声音.Name = "UG声音"
        Me.UG声音.Size = New System.Drawing.Size(360, 150)
        Me.UG声音.TabIndex = 27
        Me.UG声音.TabStop = False
        Me.UG声音.Text = "声音"
        Me.UG声音.Titlecolor = System.Drawing.Color.Black
        '
        'LB静噪电平级别
        '
        Me.LB静噪电平级别.Location = New System.Drawing.Point(15, 21)
        Me.LB静噪电平级别.Name = "LB静噪电平级别"
        Me.LB静噪电平级别.Size = New System.Drawing.Size(200, 23)
        Me.LB静噪电平级别.TabIndex = 28
        Me.LB静噪电平级别.Text = "静噪电平级别"
        Me.LB静噪电平级别.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB静噪电平级别
        '
        Me.CB静噪电平级别.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB静噪电平级别.FormattingEnabled = True
        Me.CB静噪电平级别.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.CB静噪电平级别.Location = New System.Drawing.Point(225, 22)
        Me.CB静噪电平级别.Name = "CB静噪电平级别"
        Me.CB静噪电平级别.Size = New System.Drawing.Size(120, 23)
        Me.CB静噪电平级别.TabIndex = 29
        '
        'LB语音播报
        '
        Me.LB语音播报.Location = New System.Drawing.Point(15, 51)
        Me.LB语音播报.Name = "LB语音播报"
        Me.LB语音播报.Size = New System.Drawing.Size(200, 23)
        Me.LB语音播报.TabIndex = 30
        Me.LB语音播报.Text = "语音播报"
        Me.LB语音播报.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB语音播报
        '
        Me.CB语音播报.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB语音播报.FormattingEnabled = True
        Me.CB语音播报.Items.AddRange(New Object() {"关闭", "英文", "中文"})
        Me.CB语音播报.Location = New System.Drawing.Point(225, 52)
        Me.CB语音播报.Name = "CB语音播报"
        Me.CB语音播报.Size = New System.Drawing.Size(120, 23)
        Me.CB语音播报.TabIndex = 31
        '
        'LB最大音量
        '
        Me.LB最大音量.Location = New System.Drawing.Point(15, 81)
        Me.LB最大音量.Name = "LB最大音量"
        Me.LB最大音量.Size = New System.Drawing.Size(200, 23)
        Me.LB最大音量.TabIndex = 32
        Me.LB最大音量.Text = "最大音量"
        Me.LB最大音量.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP最大音量
        '
        Me.UP最大音量.Location = New System.Drawing.Point(225, 82)
        Me.UP最大音量.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.UP最大音量.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UP最大音量.Name = "UP最大音量"
        Me.UP最大音量.Size = New System.Drawing.Size(120, 23)
        Me.UP最大音量.TabIndex = 33
        Me.UP最大音量.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'LB最小音量
        '
        Me.LB最小音量.Location = New System.Drawing.Point(15, 111)
        Me.LB最小音量.Name = "LB最小音量"
        Me.LB最小音量.Size = New System.Drawing.Size(200, 23)
        Me.LB最小音量.TabIndex = 34
        Me.LB最小音量.Text = "最小音量"
        Me.LB最小音量.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP最小音量
        '
        Me.UP最小音量.Location = New System.Drawing.Point(225, 112)
        Me.UP最小音量.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.UP最小音量.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UP最小音量.Name = "UP最小音量"
        Me.UP最小音量.Size = New System.Drawing.Size(120, 23)
        Me.UP最小音量.TabIndex = 35
        Me.UP最小音量.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'UG电池省电
        '
        Me.UG电池省电.BC = System.Drawing.Color.Black
        Me.UG电池省电.BS = 1
        Me.UG电池省电.Controls.Add(Me.LB省电模式)
        Me.UG电池省电.Controls.Add(Me.CB省电模式)
        Me.UG电池省电.Controls.Add(Me.LB省电比例)
        Me.UG电池省电.Controls.Add(Me.CB省电比例)
        Me.UG电池省电.Controls.Add(Me.lb延时时间)
        Me.UG电池省电.Controls.Add(Me.CB延时时间)
        Me.UG电池省电.Location = New System.Drawing.Point(385, 170)
        Me.UG电池省电.Name = "UG电池省电"
        Me.UG电池省电.Size = New System.Drawing.Size(360, 120)
        Me.UG电池省电.TabIndex = 36
        Me.UG电池省电.TabStop = False
        Me.UG电池省电.Text = "电池省电"
        Me.UG电池省电.Titlecolor = System.Drawing.Color.Black
        '
        'LB省电模式
        '
        Me.LB省电模式.Location = New System.Drawing.Point(15, 21)
        Me.LB省电模式.Name = "LB省电模式"
        Me.LB省电模式.Size = New System.Drawing.Size(200, 23)
        Me.LB省电模式.TabIndex = 37
        Me.LB省电模式.Text = "省电模式"
        Me.LB省电模式.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB省电模式
        '
        Me.CB省电模式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB省电模式.FormattingEnabled = True
        Me.CB省电模式.Items.AddRange(New Object() {"关", "1", "2", "3"})
        Me.CB省电模式.Location = New System.Drawing.Point(225, 22)
        Me.CB省电模式.Name = "CB省电模式"
        Me.CB省电模式.Size = New System.Drawing.Size(120, 23)
        Me.CB省电模式.TabIndex = 38
        '
        'LB省电比例
        '
        Me.LB省电比例.Location = New System.Drawing.Point(15, 51)
        Me.LB省电比例.Name = "LB省电比例"
        Me.LB省电比例.Size = New System.Drawing.Size(200, 23)
        Me.LB省电比例.TabIndex = 39
        Me.LB省电比例.Text = "省电比例"
        Me.LB省电比例.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB省电比例
        '
        Me.CB省电比例.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB省电比例.FormattingEnabled = True
        Me.CB省电比例.Items.AddRange(New Object() {"1:1"})
        Me.CB省电比例.Location = New System.Drawing.Point(225, 52)
        Me.CB省电比例.Name = "CB省电比例"
        Me.CB省电比例.Size = New System.Drawing.Size(120, 23)
        Me.CB省电比例.TabIndex = 40
        '
        'lb延时时间
        '
        Me.lb延时时间.Location = New System.Drawing.Point(15, 81)
        Me.lb延时时间.Name = "lb延时时间"
        Me.lb延时时间.Size = New System.Drawing.Size(200, 23)
        Me.lb延时时间.TabIndex = 41
        Me.lb延时时间.Text = "延时时间(秒)"
        Me.lb延时时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB延时时间
        '
        Me.CB延时时间.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB延时时间.FormattingEnabled = True
        Me.CB延时时间.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.CB延时时间.Location = New System.Drawing.Point(225, 82)
        Me.CB延时时间.Name = "CB延时时间"
        Me.CB延时时间.Size = New System.Drawing.Size(120, 23)
        Me.CB延时时间.TabIndex = 42
        '
        'UG灵敏度
        '
        Me.UG灵敏度.BC = System.Drawing.Color.Black
        Me.UG灵敏度.BS = 1
        Me.UG灵敏度.Controls.Add(Me.CKHighsensitivity)
        Me.UG灵敏度.Controls.Add(Me.LB灵敏度)
        Me.UG灵敏度.Controls.Add(Me.CB灵敏度)
        Me.UG灵敏度.Location = New System.Drawing.Point(385, 300)
        Me.UG灵敏度.Name = "UG灵敏度"
        Me.UG灵敏度.Size = New System.Drawing.Size(360, 90)
        Me.UG灵敏度.TabIndex = 43
        Me.UG灵敏度.TabStop = False
        Me.UG灵敏度.Text = "灵敏度"
        Me.UG灵敏度.Titlecolor = System.Drawing.Color.Black
        '
        'CKHighsensitivity
        '
        Me.CKHighsensitivity.AutoSize = True
        Me.CKHighsensitivity.Location = New System.Drawing.Point(15, 25)
        Me.CKHighsensitivity.Name = "CKHighsensitivity"
        Me.CKHighsensitivity.Size = New System.Drawing.Size(80, 19)
        Me.CKHighsensitivity.TabIndex = 44
        Me.CKHighsensitivity.Text = "高灵敏度"
        Me.CKHighsensitivity.UseVisualStyleBackColor = True
        '
        'LB灵敏度
        '
        Me.LB灵敏度.Location = New System.Drawing.Point(15, 51)
        Me.LB灵敏度.Name = "LB灵敏度"
        Me.LB灵敏度.Size = New System.Drawing.Size(200, 23)
        Me.LB灵敏度.TabIndex = 45
        Me.LB灵敏度.Text = "灵敏度"
        Me.LB灵敏度.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB灵敏度
        '
        Me.CB灵敏度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB灵敏度.FormattingEnabled = True
        Me.CB灵敏度.Items.AddRange(New Object() {"基本", "增强"})
        Me.CB灵敏度.Location = New System.Drawing.Point(225, 52)
        Me.CB灵敏度.Name = "CB灵敏度"
        Me.CB灵敏度.Size = New System.Drawing.Size(120, 23)
        Me.CB灵敏度.TabIndex = 46
        '
        'UGVcode
        '
        Me.UGVcode.BC = System.Drawing.Color.Black
        Me.UGVcode.BS = 1
        Me.UGVcode.Controls.Add(Me.LBVcode)
        Me.UGVcode.Controls.Add(Me.CBVcode)
        Me.UGVcode.Location = New System.Drawing.Point(385, 400)
        Me.UGVcode.Name = "UGVcode"
        Me.UGVcode.Size = New System.Drawing.Size(360, 60)
        Me.UGVcode.TabIndex = 47
        Me.UGVcode.TabStop = False
        Me.UGVcode.Text = "声码器"
        Me.UGVcode.Titlecolor = System.Drawing.Color.Black
        '
        'LBVcode
        '
        Me.LBVcode.Location = New System.Drawing.Point(15, 21)
        Me.LBVcode.Name = "LBVcode"
        Me.LBVcode.Size = New System.Drawing.Size(200, 23)
        Me.LBVcode.TabIndex = 48
        Me.LBVcode.Text = "声码器"
        Me.LBVcode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBVcode
        '
        Me.CBVcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBVcode.FormattingEnabled = True
        Me.CBVcode.Items.AddRange(New Object() {"0", "1"})
        Me.CBVcode.Location = New System.Drawing.Point(225, 22)
        Me.CBVcode.Name = "CBVcode"
        Me.CBVcode.Size = New System.Drawing.Size(120, 23)
        Me.CBVcode.TabIndex = 49
        '
        'LB信道模式
        '
        Me.LB信道模式.Location = New System.Drawing.Point(400, 469)
        Me.LB信道模式.Name = "LB信道模式"
        Me.LB信道模式.Size = New System.Drawing.Size(200, 23)
        Me.LB信道模式.TabIndex = 50
        Me.LB信道模式.Text = "信道模式"
        Me.LB信道模式.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB信道模式
        '
        Me.CB信道模式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB信道模式.FormattingEnabled = True
        Me.CB信道模式.Items.AddRange(New Object() {"数字", "模拟", "模拟+数字"})
        Me.CB信道模式.Location = New System.Drawing.Point(610, 470)
        Me.CB信道模式.Name = "CB信道模式"
        Me.CB信道模式.Size = New System.Drawing.Size(120, 23)
        Me.CB信道模式.TabIndex = 51
        '
        'LB短消息格式
        '
        Me.LB短消息格式.Location = New System.Drawing.Point(400, 504)
        Me.LB短消息格式.Name = "LB短消息格式"
        Me.LB短消息格式.Size = New System.Drawing.Size(200, 23)
        Me.LB短消息格式.TabIndex = 52
        Me.LB短消息格式.Text = "短消息格式"
        Me.LB短消息格式.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB短消息格式
        '
        Me.CB短消息格式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB短消息格式.FormattingEnabled = True
        Me.CB短消息格式.Items.AddRange(New Object() {"0", "1", "2"})
        Me.CB短消息格式.Location = New System.Drawing.Point(610, 505)
        Me.CB短消息格式.Name = "CB短消息格式"
        Me.CB短消息格式.Size = New System.Drawing.Size(120, 23)
        Me.CB短消息格式.TabIndex = 53
        '
        'AF2A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 550)
        Me.Controls.Add(Me.UG读写频密码)
        Me.Controls.Add(Me.UG倒放)
        Me.Controls.Add(Me.UG单独工作)
        Me.Controls.Add(Me.UG麦克风增益)
        Me.Controls.Add(Me.UG声音)
        Me.Controls.Add(Me.UG电池省电)
        Me.Controls.Add(Me.UG灵敏度)
        Me.Controls.Add(Me.UGVcode)
        Me.Controls.Add(Me.LB信道模式)
        Me.Controls.Add(Me.CB信道模式)
        Me.Controls.Add(Me.LB短消息格式)
        Me.Controls.Add(Me.CB短消息格式)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AF2A"
        Me.Text = "AF2A"
        CType(Me.UP倒放预警时间, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP倒放延时, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP单独工作响应时间, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP单独工作预警时间, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP模拟麦克风增益, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP最大音量, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP最小音量, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UG读写频密码.ResumeLayout(False)
        Me.UG读写频密码.PerformLayout()
        Me.UG倒放.ResumeLayout(False)
        Me.UG倒放.PerformLayout()
        Me.UG单独工作.ResumeLayout(False)
        Me.UG单独工作.PerformLayout()
        Me.UG麦克风增益.ResumeLayout(False)
        Me.UG麦克风增益.PerformLayout()
        Me.UG声音.ResumeLayout(False)
        Me.UG声音.PerformLayout()
        Me.UG电池省电.ResumeLayout(False)
        Me.UG电池省电.PerformLayout()
        Me.UG灵敏度.ResumeLayout(False)
        Me.UG灵敏度.PerformLayout()
        Me.UGVcode.ResumeLayout(False)
        Me.UGVcode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents UG读写频密码 As Valredex.UGbox
    Friend WithEvents CK读写频密码 As System.Windows.Forms.CheckBox
    Friend WithEvents LB确认密码 As System.Windows.Forms.Label
    Friend WithEvents TT读写密码 As System.Windows.Forms.TextBox
    Friend WithEvents LB更新密码请按Enter As System.Windows.Forms.Label
    Friend WithEvents UG倒放 As Valredex.UGbox
    Friend WithEvents CK倒放 As System.Windows.Forms.CheckBox
    Friend WithEvents LB倒放预警时间 As System.Windows.Forms.Label
    Friend WithEvents UP倒放预警时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB倒放延时 As System.Windows.Forms.Label
    Friend WithEvents UP倒放延时 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB倒放启动角度 As System.Windows.Forms.Label
    Friend WithEvents CB倒放启动角度 As System.Windows.Forms.ComboBox
    Friend WithEvents UG单独工作 As Valredex.UGbox
    Friend WithEvents CK单独工作 As System.Windows.Forms.CheckBox
    Friend WithEvents CK单独工作预警提示音 As System.Windows.Forms.CheckBox
    Friend WithEvents LB单独工作响应时间 As System.Windows.Forms.Label
    Friend WithEvents UP单独工作响应时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB单独工作预警时间 As System.Windows.Forms.Label
    Friend WithEvents UP单独工作预警时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UG麦克风增益 As Valredex.UGbox
    Friend WithEvents LB内置麦克风增益 As System.Windows.Forms.Label
    Friend WithEvents CB内置麦克风增益 As System.Windows.Forms.ComboBox
    Friend WithEvents LB模拟麦克风增益 As System.Windows.Forms.Label
    Friend WithEvents UP模拟麦克风增益 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LBMIC自动增益 As System.Windows.Forms.Label
    Friend WithEvents CBMIC自动增益 As System.Windows.Forms.ComboBox
    Friend WithEvents UG声音 As Valredex.UGbox
    Friend WithEvents LB静噪电平级别 As System.Windows.Forms.Label
    Friend WithEvents CB静噪电平级别 As System.Windows.Forms.ComboBox
    Friend WithEvents LB语音播报 As System.Windows.Forms.Label
    Friend WithEvents CB语音播报 As System.Windows.Forms.ComboBox
    Friend WithEvents LB最大音量 As System.Windows.Forms.Label
    Friend WithEvents UP最大音量 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB最小音量 As System.Windows.Forms.Label
    Friend WithEvents UP最小音量 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UG电池省电 As Valredex.UGbox
    Friend WithEvents LB省电模式 As System.Windows.Forms.Label
    Friend WithEvents CB省电模式 As System.Windows.Forms.ComboBox
    Friend WithEvents LB省电比例 As System.Windows.Forms.Label
    Friend WithEvents CB省电比例 As System.Windows.Forms.ComboBox
    Friend WithEvents lb延时时间 As System.Windows.Forms.Label
    Friend WithEvents CB延时时间 As System.Windows.Forms.ComboBox
    Friend WithEvents UG灵敏度 As Valredex.UGbox
    Friend WithEvents CKHighsensitivity As System.Windows.Forms.CheckBox
    Friend WithEvents LB灵敏度 As System.Windows.Forms.Label
    Friend WithEvents CB灵敏度 As System.Windows.Forms.ComboBox
    Friend WithEvents UGVcode As Valredex.UGbox
    Friend WithEvents LBVcode As System.Windows.Forms.Label
    Friend WithEvents CBVcode As System.Windows.Forms.ComboBox
    Friend WithEvents LB信道模式 As System.Windows.Forms.Label
    Friend WithEvents CB信道模式 As System.Windows.Forms.ComboBox
    Friend WithEvents LB短消息格式 As System.Windows.Forms.Label
    Friend WithEvents CB短消息格式 As System.Windows.Forms.ComboBox
End Class
