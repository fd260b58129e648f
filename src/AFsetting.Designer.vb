<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFsetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AFsetting))
        Me.CK序号不可写入 = New System.Windows.Forms.CheckBox()
        Me.CK自动切换机型 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UG自动切换机型 = New Valredex.UGbox()
        Me.CK自动切换频段 = New System.Windows.Forms.CheckBox()
        Me.UG标题 = New Valredex.UGbox()
        Me.CK标题增加版日期 = New System.Windows.Forms.CheckBox()
        Me.CK标题增加频段 = New System.Windows.Forms.CheckBox()
        Me.UGAlias = New Valredex.UGbox()
        Me.TTA短信 = New System.Windows.Forms.TextBox()
        Me.LB短信 = New System.Windows.Forms.Label()
        Me.LB模拟信道 = New System.Windows.Forms.Label()
        Me.TTA模拟信道 = New System.Windows.Forms.TextBox()
        Me.TTA数字信道 = New System.Windows.Forms.TextBox()
        Me.LB数字信道 = New System.Windows.Forms.Label()
        Me.TTA报警 = New System.Windows.Forms.TextBox()
        Me.LB报警 = New System.Windows.Forms.Label()
        Me.TTA加密 = New System.Windows.Forms.TextBox()
        Me.LB加密 = New System.Windows.Forms.Label()
        Me.TTA接收组 = New System.Windows.Forms.TextBox()
        Me.LB接收组 = New System.Windows.Forms.Label()
        Me.LB联系人 = New System.Windows.Forms.Label()
        Me.TTA联系人 = New System.Windows.Forms.TextBox()
        Me.LB扫描 = New System.Windows.Forms.Label()
        Me.TTA扫描 = New System.Windows.Forms.TextBox()
        Me.TTA区域 = New System.Windows.Forms.TextBox()
        Me.LB区域 = New System.Windows.Forms.Label()
        Me.UG结束提示 = New Valredex.UGbox()
        Me.CK结束提示R = New System.Windows.Forms.CheckBox()
        Me.CK结束提示Save = New System.Windows.Forms.CheckBox()
        Me.CK结束提示W = New System.Windows.Forms.CheckBox()
        Me.CK结束提示FR = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.UG自动切换机型.SuspendLayout()
        Me.UG标题.SuspendLayout()
        Me.UGAlias.SuspendLayout()
        Me.UG结束提示.SuspendLayout()
        Me.SuspendLayout()
        '
        'CK序号不可写入
        '
        Me.CK序号不可写入.AutoSize = True
        Me.CK序号不可写入.Checked = True
        Me.CK序号不可写入.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK序号不可写入.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK序号不可写入.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK序号不可写入.Location = New System.Drawing.Point(55, 25)
        Me.CK序号不可写入.Margin = New System.Windows.Forms.Padding(5)
        Me.CK序号不可写入.Name = "CK序号不可写入"
        Me.CK序号不可写入.Size = New System.Drawing.Size(96, 16)
        Me.CK序号不可写入.TabIndex = 98
        Me.CK序号不可写入.Text = "序号不可写入"
        Me.CK序号不可写入.UseVisualStyleBackColor = True
        '
        'CK自动切换机型
        '
        Me.CK自动切换机型.AutoSize = True
        Me.CK自动切换机型.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK自动切换机型.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK自动切换机型.Location = New System.Drawing.Point(316, 25)
        Me.CK自动切换机型.Margin = New System.Windows.Forms.Padding(5)
        Me.CK自动切换机型.Name = "CK自动切换机型"
        Me.CK自动切换机型.Size = New System.Drawing.Size(98, 19)
        Me.CK自动切换机型.TabIndex = 100
        Me.CK自动切换机型.Text = "机型自动切换"
        Me.CK自动切换机型.UseVisualStyleBackColor = True
        Me.CK自动切换机型.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UG自动切换机型)
        Me.Panel1.Controls.Add(Me.UG标题)
        Me.Panel1.Controls.Add(Me.UGAlias)
        Me.Panel1.Controls.Add(Me.CK自动切换机型)
        Me.Panel1.Controls.Add(Me.CK序号不可写入)
        Me.Panel1.Controls.Add(Me.UG结束提示)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(660, 565)
        Me.Panel1.TabIndex = 104
        '
        'UG自动切换机型
        '
        Me.UG自动切换机型.BC = System.Drawing.Color.Black
        Me.UG自动切换机型.BS = 1
        Me.UG自动切换机型.Controls.Add(Me.CK自动切换频段)
        Me.UG自动切换机型.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UG自动切换机型.Location = New System.Drawing.Point(25, 164)
        Me.UG自动切换机型.Margin = New System.Windows.Forms.Padding(4)
        Me.UG自动切换机型.Name = "UG自动切换机型"
        Me.UG自动切换机型.Padding = New System.Windows.Forms.Padding(4)
        Me.UG自动切换机型.Size = New System.Drawing.Size(265, 57)
        Me.UG自动切换机型.TabIndex = 104
        Me.UG自动切换机型.TabStop = False
        Me.UG自动切换机型.Text = "Sofeware Title"
        Me.UG自动切换机型.Titlecolor = System.Drawing.Color.Black
        '
        'CK自动切换频段
        '
        Me.CK自动切换频段.AutoSize = True
        Me.CK自动切换频段.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK自动切换频段.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK自动切换频段.Location = New System.Drawing.Point(30, 23)
        Me.CK自动切换频段.Margin = New System.Windows.Forms.Padding(5)
        Me.CK自动切换频段.Name = "CK自动切换频段"
        Me.CK自动切换频段.Size = New System.Drawing.Size(96, 16)
        Me.CK自动切换频段.TabIndex = 99
        Me.CK自动切换频段.Text = "频段自动切换"
        Me.CK自动切换频段.UseVisualStyleBackColor = True
        '
        'UG标题
        '
        Me.UG标题.BC = System.Drawing.Color.Black
        Me.UG标题.BS = 1
        Me.UG标题.Controls.Add(Me.CK标题增加版日期)
        Me.UG标题.Controls.Add(Me.CK标题增加频段)
        Me.UG标题.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UG标题.Location = New System.Drawing.Point(25, 64)
        Me.UG标题.Margin = New System.Windows.Forms.Padding(4)
        Me.UG标题.Name = "UG标题"
        Me.UG标题.Padding = New System.Windows.Forms.Padding(4)
        Me.UG标题.Size = New System.Drawing.Size(265, 82)
        Me.UG标题.TabIndex = 103
        Me.UG标题.TabStop = False
        Me.UG标题.Text = "Sofeware Title"
        Me.UG标题.Titlecolor = System.Drawing.Color.Black
        '
        'CK标题增加版日期
        '
        Me.CK标题增加版日期.AutoSize = True
        Me.CK标题增加版日期.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK标题增加版日期.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK标题增加版日期.Location = New System.Drawing.Point(30, 27)
        Me.CK标题增加版日期.Margin = New System.Windows.Forms.Padding(5)
        Me.CK标题增加版日期.Name = "CK标题增加版日期"
        Me.CK标题增加版日期.Size = New System.Drawing.Size(120, 16)
        Me.CK标题增加版日期.TabIndex = 104
        Me.CK标题增加版日期.Text = "Version and Date"
        Me.CK标题增加版日期.UseVisualStyleBackColor = True
        '
        'CK标题增加频段
        '
        Me.CK标题增加频段.AutoSize = True
        Me.CK标题增加频段.Checked = True
        Me.CK标题增加频段.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK标题增加频段.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK标题增加频段.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK标题增加频段.Location = New System.Drawing.Point(30, 53)
        Me.CK标题增加频段.Margin = New System.Windows.Forms.Padding(5)
        Me.CK标题增加频段.Name = "CK标题增加频段"
        Me.CK标题增加频段.Size = New System.Drawing.Size(96, 16)
        Me.CK标题增加频段.TabIndex = 102
        Me.CK标题增加频段.Text = "标题增加频段"
        Me.CK标题增加频段.UseVisualStyleBackColor = True
        '
        'UGAlias
        '
        Me.UGAlias.BC = System.Drawing.Color.Black
        Me.UGAlias.BS = 1
        Me.UGAlias.Controls.Add(Me.TTA短信)
        Me.UGAlias.Controls.Add(Me.LB短信)
        Me.UGAlias.Controls.Add(Me.LB模拟信道)
        Me.UGAlias.Controls.Add(Me.TTA模拟信道)
        Me.UGAlias.Controls.Add(Me.TTA数字信道)
        Me.UGAlias.Controls.Add(Me.LB数字信道)
        Me.UGAlias.Controls.Add(Me.TTA报警)
        Me.UGAlias.Controls.Add(Me.LB报警)
        Me.UGAlias.Controls.Add(Me.TTA加密)
        Me.UGAlias.Controls.Add(Me.LB加密)
        Me.UGAlias.Controls.Add(Me.TTA接收组)
        Me.UGAlias.Controls.Add(Me.LB接收组)
        Me.UGAlias.Controls.Add(Me.LB联系人)
        Me.UGAlias.Controls.Add(Me.TTA联系人)
        Me.UGAlias.Controls.Add(Me.LB扫描)
        Me.UGAlias.Controls.Add(Me.TTA扫描)
        Me.UGAlias.Controls.Add(Me.TTA区域)
        Me.UGAlias.Controls.Add(Me.LB区域)
        Me.UGAlias.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UGAlias.Location = New System.Drawing.Point(316, 64)
        Me.UGAlias.Margin = New System.Windows.Forms.Padding(4)
        Me.UGAlias.Name = "UGAlias"
        Me.UGAlias.Padding = New System.Windows.Forms.Padding(4)
        Me.UGAlias.Size = New System.Drawing.Size(317, 389)
        Me.UGAlias.TabIndex = 101
        Me.UGAlias.TabStop = False
        Me.UGAlias.Text = "别名"
        Me.UGAlias.Titlecolor = System.Drawing.Color.Black
        '
        'TTA短信
        '
        Me.TTA短信.Location = New System.Drawing.Point(159, 269)
        Me.TTA短信.Margin = New System.Windows.Forms.Padding(4)
        Me.TTA短信.MaxLength = 12
        Me.TTA短信.Multiline = True
        Me.TTA短信.Name = "TTA短信"
        Me.TTA短信.Size = New System.Drawing.Size(128, 100)
        Me.TTA短信.TabIndex = 57
        '
        'LB短信
        '
        Me.LB短信.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB短信.Location = New System.Drawing.Point(63, 267)
        Me.LB短信.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB短信.Name = "LB短信"
        Me.LB短信.Size = New System.Drawing.Size(90, 21)
        Me.LB短信.TabIndex = 56
        Me.LB短信.Text = "短信"
        Me.LB短信.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LB模拟信道
        '
        Me.LB模拟信道.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB模拟信道.Location = New System.Drawing.Point(31, 232)
        Me.LB模拟信道.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB模拟信道.Name = "LB模拟信道"
        Me.LB模拟信道.Size = New System.Drawing.Size(120, 21)
        Me.LB模拟信道.TabIndex = 55
        Me.LB模拟信道.Text = "模拟信道"
        Me.LB模拟信道.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TTA模拟信道
        '
        Me.TTA模拟信道.Location = New System.Drawing.Point(159, 234)
        Me.TTA模拟信道.Margin = New System.Windows.Forms.Padding(4)
        Me.TTA模拟信道.MaxLength = 12
        Me.TTA模拟信道.Name = "TTA模拟信道"
        Me.TTA模拟信道.Size = New System.Drawing.Size(128, 21)
        Me.TTA模拟信道.TabIndex = 54
        '
        'TTA数字信道
        '
        Me.TTA数字信道.Location = New System.Drawing.Point(159, 205)
        Me.TTA数字信道.Margin = New System.Windows.Forms.Padding(4)
        Me.TTA数字信道.MaxLength = 12
        Me.TTA数字信道.Name = "TTA数字信道"
        Me.TTA数字信道.Size = New System.Drawing.Size(128, 21)
        Me.TTA数字信道.TabIndex = 53
        '
        'LB数字信道
        '
        Me.LB数字信道.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB数字信道.Location = New System.Drawing.Point(31, 203)
        Me.LB数字信道.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB数字信道.Name = "LB数字信道"
        Me.LB数字信道.Size = New System.Drawing.Size(120, 21)
        Me.LB数字信道.TabIndex = 52
        Me.LB数字信道.Text = "数字信道"
        Me.LB数字信道.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TTA报警
        '
        Me.TTA报警.Location = New System.Drawing.Point(159, 177)
        Me.TTA报警.Margin = New System.Windows.Forms.Padding(4)
        Me.TTA报警.MaxLength = 12
        Me.TTA报警.Name = "TTA报警"
        Me.TTA报警.Size = New System.Drawing.Size(128, 21)
        Me.TTA报警.TabIndex = 51
        '
        'LB报警
        '
        Me.LB报警.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB报警.Location = New System.Drawing.Point(31, 175)
        Me.LB报警.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB报警.Name = "LB报警"
        Me.LB报警.Size = New System.Drawing.Size(120, 21)
        Me.LB报警.TabIndex = 50
        Me.LB报警.Text = "报警"
        Me.LB报警.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TTA加密
        '
        Me.TTA加密.Location = New System.Drawing.Point(159, 148)
        Me.TTA加密.Margin = New System.Windows.Forms.Padding(4)
        Me.TTA加密.MaxLength = 12
        Me.TTA加密.Name = "TTA加密"
        Me.TTA加密.Size = New System.Drawing.Size(128, 21)
        Me.TTA加密.TabIndex = 49
        '
        'LB加密
        '
        Me.LB加密.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB加密.Location = New System.Drawing.Point(31, 146)
        Me.LB加密.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB加密.Name = "LB加密"
        Me.LB加密.Size = New System.Drawing.Size(120, 21)
        Me.LB加密.TabIndex = 48
        Me.LB加密.Text = "加密"
        Me.LB加密.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TTA接收组
        '
        Me.TTA接收组.Location = New System.Drawing.Point(159, 119)
        Me.TTA接收组.Margin = New System.Windows.Forms.Padding(4)
        Me.TTA接收组.MaxLength = 12
        Me.TTA接收组.Name = "TTA接收组"
        Me.TTA接收组.Size = New System.Drawing.Size(128, 21)
        Me.TTA接收组.TabIndex = 47
        '
        'LB接收组
        '
        Me.LB接收组.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB接收组.Location = New System.Drawing.Point(31, 117)
        Me.LB接收组.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB接收组.Name = "LB接收组"
        Me.LB接收组.Size = New System.Drawing.Size(120, 21)
        Me.LB接收组.TabIndex = 46
        Me.LB接收组.Text = "接收组"
        Me.LB接收组.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LB联系人
        '
        Me.LB联系人.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB联系人.Location = New System.Drawing.Point(33, 88)
        Me.LB联系人.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB联系人.Name = "LB联系人"
        Me.LB联系人.Size = New System.Drawing.Size(120, 21)
        Me.LB联系人.TabIndex = 45
        Me.LB联系人.Text = "联系人"
        Me.LB联系人.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TTA联系人
        '
        Me.TTA联系人.Location = New System.Drawing.Point(159, 90)
        Me.TTA联系人.Margin = New System.Windows.Forms.Padding(4)
        Me.TTA联系人.MaxLength = 12
        Me.TTA联系人.Name = "TTA联系人"
        Me.TTA联系人.Size = New System.Drawing.Size(128, 21)
        Me.TTA联系人.TabIndex = 44
        '
        'LB扫描
        '
        Me.LB扫描.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB扫描.Location = New System.Drawing.Point(8, 59)
        Me.LB扫描.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB扫描.Name = "LB扫描"
        Me.LB扫描.Size = New System.Drawing.Size(145, 21)
        Me.LB扫描.TabIndex = 43
        Me.LB扫描.Text = "扫描"
        Me.LB扫描.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TTA扫描
        '
        Me.TTA扫描.Location = New System.Drawing.Point(159, 61)
        Me.TTA扫描.Margin = New System.Windows.Forms.Padding(4)
        Me.TTA扫描.MaxLength = 12
        Me.TTA扫描.Name = "TTA扫描"
        Me.TTA扫描.Size = New System.Drawing.Size(128, 21)
        Me.TTA扫描.TabIndex = 42
        '
        'TTA区域
        '
        Me.TTA区域.Location = New System.Drawing.Point(159, 32)
        Me.TTA区域.Margin = New System.Windows.Forms.Padding(4)
        Me.TTA区域.MaxLength = 12
        Me.TTA区域.Name = "TTA区域"
        Me.TTA区域.Size = New System.Drawing.Size(128, 21)
        Me.TTA区域.TabIndex = 41
        '
        'LB区域
        '
        Me.LB区域.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LB区域.Location = New System.Drawing.Point(33, 32)
        Me.LB区域.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LB区域.Name = "LB区域"
        Me.LB区域.Size = New System.Drawing.Size(120, 21)
        Me.LB区域.TabIndex = 2
        Me.LB区域.Text = "区域"
        Me.LB区域.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UG结束提示
        '
        Me.UG结束提示.BC = System.Drawing.Color.Black
        Me.UG结束提示.BS = 1
        Me.UG结束提示.Controls.Add(Me.CK结束提示R)
        Me.UG结束提示.Controls.Add(Me.CK结束提示Save)
        Me.UG结束提示.Controls.Add(Me.CK结束提示W)
        Me.UG结束提示.Controls.Add(Me.CK结束提示FR)
        Me.UG结束提示.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UG结束提示.Location = New System.Drawing.Point(25, 240)
        Me.UG结束提示.Margin = New System.Windows.Forms.Padding(4)
        Me.UG结束提示.Name = "UG结束提示"
        Me.UG结束提示.Padding = New System.Windows.Forms.Padding(4)
        Me.UG结束提示.Size = New System.Drawing.Size(265, 139)
        Me.UG结束提示.TabIndex = 9
        Me.UG结束提示.TabStop = False
        Me.UG结束提示.Text = "结束提示"
        Me.UG结束提示.Titlecolor = System.Drawing.Color.Black
        '
        'CK结束提示R
        '
        Me.CK结束提示R.AutoSize = True
        Me.CK结束提示R.Checked = True
        Me.CK结束提示R.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK结束提示R.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK结束提示R.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK结束提示R.Location = New System.Drawing.Point(30, 75)
        Me.CK结束提示R.Margin = New System.Windows.Forms.Padding(5)
        Me.CK结束提示R.Name = "CK结束提示R"
        Me.CK结束提示R.Size = New System.Drawing.Size(48, 16)
        Me.CK结束提示R.TabIndex = 103
        Me.CK结束提示R.Text = "读频"
        Me.CK结束提示R.UseVisualStyleBackColor = True
        '
        'CK结束提示Save
        '
        Me.CK结束提示Save.AutoSize = True
        Me.CK结束提示Save.Checked = True
        Me.CK结束提示Save.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK结束提示Save.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK结束提示Save.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK结束提示Save.Location = New System.Drawing.Point(30, 50)
        Me.CK结束提示Save.Margin = New System.Windows.Forms.Padding(5)
        Me.CK结束提示Save.Name = "CK结束提示Save"
        Me.CK结束提示Save.Size = New System.Drawing.Size(48, 16)
        Me.CK结束提示Save.TabIndex = 102
        Me.CK结束提示Save.Text = "存档"
        Me.CK结束提示Save.UseVisualStyleBackColor = True
        '
        'CK结束提示W
        '
        Me.CK结束提示W.AutoSize = True
        Me.CK结束提示W.Checked = True
        Me.CK结束提示W.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK结束提示W.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK结束提示W.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK结束提示W.Location = New System.Drawing.Point(30, 100)
        Me.CK结束提示W.Margin = New System.Windows.Forms.Padding(5)
        Me.CK结束提示W.Name = "CK结束提示W"
        Me.CK结束提示W.Size = New System.Drawing.Size(48, 16)
        Me.CK结束提示W.TabIndex = 101
        Me.CK结束提示W.Text = "写频"
        Me.CK结束提示W.UseVisualStyleBackColor = True
        '
        'CK结束提示FR
        '
        Me.CK结束提示FR.AutoSize = True
        Me.CK结束提示FR.Checked = True
        Me.CK结束提示FR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK结束提示FR.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK结束提示FR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK结束提示FR.Location = New System.Drawing.Point(30, 25)
        Me.CK结束提示FR.Margin = New System.Windows.Forms.Padding(5)
        Me.CK结束提示FR.Name = "CK结束提示FR"
        Me.CK结束提示FR.Size = New System.Drawing.Size(48, 16)
        Me.CK结束提示FR.TabIndex = 100
        Me.CK结束提示FR.Text = "开档"
        Me.CK结束提示FR.UseVisualStyleBackColor = True
        '
        'AFsetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(901, 565)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AFsetting"
        Me.Text = "AFsetting"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.UG自动切换机型.ResumeLayout(False)
        Me.UG自动切换机型.PerformLayout()
        Me.UG标题.ResumeLayout(False)
        Me.UG标题.PerformLayout()
        Me.UGAlias.ResumeLayout(False)
        Me.UGAlias.PerformLayout()
        Me.UG结束提示.ResumeLayout(False)
        Me.UG结束提示.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UG结束提示 As Valredex.UGbox
    Friend WithEvents CK结束提示R As System.Windows.Forms.CheckBox
    Friend WithEvents CK结束提示Save As System.Windows.Forms.CheckBox
    Friend WithEvents CK结束提示W As System.Windows.Forms.CheckBox
    Friend WithEvents CK结束提示FR As System.Windows.Forms.CheckBox
    Friend WithEvents CK序号不可写入 As System.Windows.Forms.CheckBox
    Friend WithEvents CK自动切换频段 As System.Windows.Forms.CheckBox
    Friend WithEvents CK自动切换机型 As System.Windows.Forms.CheckBox
    Friend WithEvents UGAlias As Valredex.UGbox
    Friend WithEvents TTA区域 As System.Windows.Forms.TextBox
    Friend WithEvents LB区域 As System.Windows.Forms.Label
    Friend WithEvents CK标题增加频段 As System.Windows.Forms.CheckBox
    Friend WithEvents UG标题 As Valredex.UGbox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CK标题增加版日期 As System.Windows.Forms.CheckBox
    Friend WithEvents UG自动切换机型 As Valredex.UGbox
    Friend WithEvents LB扫描 As System.Windows.Forms.Label
    Friend WithEvents TTA扫描 As System.Windows.Forms.TextBox
    Friend WithEvents LB加密 As System.Windows.Forms.Label
    Friend WithEvents TTA接收组 As System.Windows.Forms.TextBox
    Friend WithEvents LB接收组 As System.Windows.Forms.Label
    Friend WithEvents LB联系人 As System.Windows.Forms.Label
    Friend WithEvents TTA联系人 As System.Windows.Forms.TextBox
    Friend WithEvents TTA短信 As System.Windows.Forms.TextBox
    Friend WithEvents LB短信 As System.Windows.Forms.Label
    Friend WithEvents LB模拟信道 As System.Windows.Forms.Label
    Friend WithEvents TTA模拟信道 As System.Windows.Forms.TextBox
    Friend WithEvents TTA数字信道 As System.Windows.Forms.TextBox
    Friend WithEvents LB数字信道 As System.Windows.Forms.Label
    Friend WithEvents TTA报警 As System.Windows.Forms.TextBox
    Friend WithEvents LB报警 As System.Windows.Forms.Label
    Friend WithEvents TTA加密 As System.Windows.Forms.TextBox
End Class
