<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFCDN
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
        Me.LB模式 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LB信道序号 = New System.Windows.Forms.Label()
        Me.LB信道别名 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GB2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CK频率同步 = New System.Windows.Forms.CheckBox()
        Me.LBFreqMHz = New System.Windows.Forms.Label()
        Me.LB频率间隔 = New System.Windows.Forms.Label()
        Me.UP数量 = New System.Windows.Forms.NumericUpDown()
        Me.UP接收频率 = New System.Windows.Forms.NumericUpDown()
        Me.UP发射频率 = New System.Windows.Forms.NumericUpDown()
        Me.UP频率间隔 = New System.Windows.Forms.NumericUpDown()
        Me.BNok = New System.Windows.Forms.Button()
        Me.BNcancel = New System.Windows.Forms.Button()
        Me.GB接收 = New System.Windows.Forms.GroupBox()
        Me.LB色码 = New System.Windows.Forms.Label()
        Me.LB时隙 = New System.Windows.Forms.Label()
        Me.CK只接收 = New System.Windows.Forms.CheckBox()
        Me.CK脱网 = New System.Windows.Forms.CheckBox()
        Me.CK直通双时隙 = New System.Windows.Forms.CheckBox()
        Me.LB扫描列表 = New System.Windows.Forms.Label()
        Me.LB定时前导首选项 = New System.Windows.Forms.Label()
        Me.CB定时前导首选项 = New System.Windows.Forms.ComboBox()
        Me.CK自动开始扫描 = New System.Windows.Forms.CheckBox()
        Me.CK单独工作 = New System.Windows.Forms.CheckBox()
        Me.LB接收组列表 = New System.Windows.Forms.Label()
        Me.CK紧急呼叫指示 = New System.Windows.Forms.CheckBox()
        Me.CK紧急警报指示 = New System.Windows.Forms.CheckBox()
        Me.CK紧急警报回复 = New System.Windows.Forms.CheckBox()
        Me.GB发射 = New System.Windows.Forms.GroupBox()
        Me.LB发射联系人 = New System.Windows.Forms.Label()
        Me.CK个呼确认 = New System.Windows.Forms.CheckBox()
        Me.LB发射允许条件 = New System.Windows.Forms.Label()
        Me.CB发射允许条件 = New System.Windows.Forms.ComboBox()
        Me.LB功率级别 = New System.Windows.Forms.Label()
        Me.CB功率级别 = New System.Windows.Forms.ComboBox()
        Me.LB紧急报警系统 = New System.Windows.Forms.Label()
        Me.CB紧急报警系统 = New System.Windows.Forms.ComboBox()
        Me.LB超时禁发时间 = New System.Windows.Forms.Label()
        Me.CB超时禁发时间 = New System.Windows.Forms.ComboBox()
        Me.LB预告警时间 = New System.Windows.Forms.Label()
        Me.LB再按键时间 = New System.Windows.Forms.Label()
        Me.CK短消息确认 = New System.Windows.Forms.CheckBox()
        Me.LB短消息格式 = New System.Windows.Forms.Label()
        Me.UG加密 = New Valredex.UGbox()
        Me.LB基本加密密钥 = New System.Windows.Forms.Label()
        Me.CK随机密钥加密 = New System.Windows.Forms.CheckBox()
        Me.CK多密钥解密 = New System.Windows.Forms.CheckBox()
        Me.CB色码 = New System.Windows.Forms.ComboBox()
        Me.CB时隙 = New System.Windows.Forms.ComboBox()
        Me.CB接收组列表 = New System.Windows.Forms.ComboBox()
        Me.CB扫描列表 = New System.Windows.Forms.ComboBox()
        Me.CB发射联系人 = New System.Windows.Forms.ComboBox()
        Me.UP预告警时间 = New System.Windows.Forms.NumericUpDown()
        Me.UP再按键时间 = New System.Windows.Forms.NumericUpDown()
        Me.CB短消息格式 = New System.Windows.Forms.ComboBox()
        Me.CK加密 = New System.Windows.Forms.CheckBox()
        Me.CB加密密钥 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.GB接收.SuspendLayout()
        Me.GB发射.SuspendLayout()
        Me.UG加密.SuspendLayout()
        CType(Me.UP数量, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP接收频率, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP发射频率, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP频率间隔, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP预告警时间, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP再按键时间, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LB模式
        '
        Me.LB模式.Location = New System.Drawing.Point(10, 10)
        Me.LB模式.AutoSize = True
        Me.LB模式.Name = "LB模式"
        Me.LB模式.TabIndex = 0
        Me.LB模式.Text = "模式"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(10, 35)
        Me.GroupBox1.Controls.Add(Me.UP数量)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label212)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.LB信道别名)
        Me.GroupBox1.Controls.Add(Me.LB信道序号)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(312, 84)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.Text = "信道"
        '
        'LB信道序号
        '
        Me.LB信道序号.Location = New System.Drawing.Point(8, 25)
        Me.LB信道序号.AutoSize = True
        Me.LB信道序号.Name = "LB信道序号"
        Me.LB信道序号.TabIndex = 2
        Me.LB信道序号.Text = "序号"
        '
        'LB信道别名
        '
        Me.LB信道别名.Location = New System.Drawing.Point(108, 25)
        Me.LB信道别名.AutoSize = True
        Me.LB信道别名.Name = "LB信道别名"
        Me.LB信道别名.TabIndex = 3
        Me.LB信道别名.Text = "信道别名"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 52)
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "起始"
        '
        'Label212
        '
        Me.Label212.Location = New System.Drawing.Point(108, 52)
        Me.Label212.AutoSize = True
        Me.Label212.Name = "Label212"
        Me.Label212.TabIndex = 5
        Me.Label212.Text = "终止"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(208, 52)
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "数量"
        '
        'UP数量
        '
        Me.UP数量.Location = New System.Drawing.Point(258, 49)
        Me.UP数量.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
        Me.UP数量.Name = "UP数量"
        Me.UP数量.Size = New System.Drawing.Size(48, 23)
        Me.UP数量.TabIndex = 100
        '
        'GB2
        '
        Me.GB2.Location = New System.Drawing.Point(332, 35)
        Me.GB2.Controls.Add(Me.UP频率间隔)
        Me.GB2.Controls.Add(Me.UP发射频率)
        Me.GB2.Controls.Add(Me.UP接收频率)
        Me.GB2.Controls.Add(Me.LB频率间隔)
        Me.GB2.Controls.Add(Me.LBFreqMHz)
        Me.GB2.Controls.Add(Me.CK频率同步)
        Me.GB2.Controls.Add(Me.Label8)
        Me.GB2.Controls.Add(Me.Label7)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(332, 84)
        Me.GB2.TabIndex = 7
        Me.GB2.Text = "频率"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 25)
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "接收"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(168, 25)
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "发射"
        '
        'CK频率同步
        '
        Me.CK频率同步.Location = New System.Drawing.Point(256, 50)
        Me.CK频率同步.AutoSize = True
        Me.CK频率同步.Name = "CK频率同步"
        Me.CK频率同步.TabIndex = 10
        Me.CK频率同步.Text = "频率同步"
        Me.CK频率同步.UseVisualStyleBackColor = True
        '
        'LBFreqMHz
        '
        Me.LBFreqMHz.Location = New System.Drawing.Point(8, 52)
        Me.LBFreqMHz.AutoSize = True
        Me.LBFreqMHz.Name = "LBFreqMHz"
        Me.LBFreqMHz.TabIndex = 11
        Me.LBFreqMHz.Text = "频率(MHz)"
        '
        'LB频率间隔
        '
        Me.LB频率间隔.Location = New System.Drawing.Point(108, 52)
        Me.LB频率间隔.AutoSize = True
        Me.LB频率间隔.Name = "LB频率间隔"
        Me.LB频率间隔.TabIndex = 12
        Me.LB频率间隔.Text = "间隔(KHz)"
        '
        'UP接收频率
        '
        Me.UP接收频率.DecimalPlaces = 5
        Me.UP接收频率.Increment = New Decimal(New Integer() {125, 0, 0, 327680})
        Me.UP接收频率.Location = New System.Drawing.Point(60, 22)
        Me.UP接收频率.Maximum = New Decimal(New Integer() {520, 0, 0, 0})
        Me.UP接收频率.Minimum = New Decimal(New Integer() {136, 0, 0, 0})
        Me.UP接收频率.Name = "UP接收频率"
        Me.UP接收频率.Size = New System.Drawing.Size(100, 23)
        Me.UP接收频率.TabIndex = 101
        Me.UP接收频率.Value = New Decimal(New Integer() {136, 0, 0, 0})
        '
        'UP发射频率
        '
        Me.UP发射频率.DecimalPlaces = 5
        Me.UP发射频率.Increment = New Decimal(New Integer() {125, 0, 0, 327680})
        Me.UP发射频率.Location = New System.Drawing.Point(222, 22)
        Me.UP发射频率.Maximum = New Decimal(New Integer() {520, 0, 0, 0})
        Me.UP发射频率.Minimum = New Decimal(New Integer() {136, 0, 0, 0})
        Me.UP发射频率.Name = "UP发射频率"
        Me.UP发射频率.Size = New System.Drawing.Size(100, 23)
        Me.UP发射频率.TabIndex = 102
        Me.UP发射频率.Value = New Decimal(New Integer() {136, 0, 0, 0})
        '
        'UP频率间隔
        '
        Me.UP频率间隔.DecimalPlaces = 2
        Me.UP频率间隔.Increment = New Decimal(New Integer() {625, 0, 0, 131072})
        Me.UP频率间隔.Location = New System.Drawing.Point(190, 49)
        Me.UP频率间隔.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.UP频率间隔.Name = "UP频率间隔"
        Me.UP频率间隔.Size = New System.Drawing.Size(60, 23)
        Me.UP频率间隔.TabIndex = 103
        Me.UP频率间隔.Value = New Decimal(New Integer() {125, 0, 0, 65536})
        '
        'GB接收
        '
        Me.GB接收.Location = New System.Drawing.Point(10, 127)
        Me.GB接收.Controls.Add(Me.CK紧急警报回复)
        Me.GB接收.Controls.Add(Me.CK紧急警报指示)
        Me.GB接收.Controls.Add(Me.CK紧急呼叫指示)
        Me.GB接收.Controls.Add(Me.LB接收组列表)
        Me.GB接收.Controls.Add(Me.CK单独工作)
        Me.GB接收.Controls.Add(Me.CK自动开始扫描)
        Me.GB接收.Controls.Add(Me.CB定时前导首选项)
        Me.GB接收.Controls.Add(Me.LB定时前导首选项)
        Me.GB接收.Controls.Add(Me.LB扫描列表)
        Me.GB接收.Controls.Add(Me.CK直通双时隙)
        Me.GB接收.Controls.Add(Me.CK脱网)
        Me.GB接收.Controls.Add(Me.CK只接收)
        Me.GB接收.Controls.Add(Me.LB时隙)
        Me.GB接收.Controls.Add(Me.LB色码)
        Me.GB接收.Controls.Add(Me.CB色码)
        Me.GB接收.Controls.Add(Me.CB时隙)
        Me.GB接收.Controls.Add(Me.CB接收组列表)
        Me.GB接收.Controls.Add(Me.CB扫描列表)
        Me.GB接收.Name = "GB接收"
        Me.GB接收.Size = New System.Drawing.Size(322, 273)
        Me.GB接收.TabIndex = 13
        Me.GB接收.Text = "接收"
        '
        'LB色码
        '
        Me.LB色码.Location = New System.Drawing.Point(8, 25)
        Me.LB色码.AutoSize = True
        Me.LB色码.Name = "LB色码"
        Me.LB色码.TabIndex = 14
        Me.LB色码.Text = "色码"
        '
        'LB时隙
        '
        Me.LB时隙.Location = New System.Drawing.Point(8, 52)
        Me.LB时隙.AutoSize = True
        Me.LB时隙.Name = "LB时隙"
        Me.LB时隙.TabIndex = 15
        Me.LB时隙.Text = "时隙"
        '
        'CK只接收
        '
        Me.CK只接收.Location = New System.Drawing.Point(8, 157)
        Me.CK只接收.AutoSize = True
        Me.CK只接收.Name = "CK只接收"
        Me.CK只接收.TabIndex = 16
        Me.CK只接收.Text = "只接收"
        Me.CK只接收.UseVisualStyleBackColor = True
        '
        'CK脱网
        '
        Me.CK脱网.Location = New System.Drawing.Point(158, 157)
        Me.CK脱网.AutoSize = True
        Me.CK脱网.Name = "CK脱网"
        Me.CK脱网.TabIndex = 17
        Me.CK脱网.Text = "脱网"
        Me.CK脱网.UseVisualStyleBackColor = True
        '
        'CK直通双时隙
        '
        Me.CK直通双时隙.Location = New System.Drawing.Point(8, 184)
        Me.CK直通双时隙.AutoSize = True
        Me.CK直通双时隙.Name = "CK直通双时隙"
        Me.CK直通双时隙.TabIndex = 18
        Me.CK直通双时隙.Text = "直通双时隙"
        Me.CK直通双时隙.UseVisualStyleBackColor = True
        '
        'LB扫描列表
        '
        Me.LB扫描列表.Location = New System.Drawing.Point(8, 106)
        Me.LB扫描列表.AutoSize = True
        Me.LB扫描列表.Name = "LB扫描列表"
        Me.LB扫描列表.TabIndex = 19
        Me.LB扫描列表.Text = "扫描列表"
        '
        'LB定时前导首选项
        '
        Me.LB定时前导首选项.Location = New System.Drawing.Point(8, 133)
        Me.LB定时前导首选项.AutoSize = True
        Me.LB定时前导首选项.Name = "LB定时前导首选项"
        Me.LB定时前导首选项.TabIndex = 20
        Me.LB定时前导首选项.Text = "定时前导首选项"
        '
        'CB定时前导首选项
        '
        Me.CB定时前导首选项.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB定时前导首选项.FormattingEnabled = True
        Me.CB定时前导首选项.Items.AddRange(New Object() {"不合格的", "合格", "首选的"})
        Me.CB定时前导首选项.Location = New System.Drawing.Point(158, 130)
        Me.CB定时前导首选项.Name = "CB定时前导首选项"
        Me.CB定时前导首选项.Size = New System.Drawing.Size(154, 23)
        Me.CB定时前导首选项.TabIndex = 21
        '
        'CK自动开始扫描
        '
        Me.CK自动开始扫描.Location = New System.Drawing.Point(158, 184)
        Me.CK自动开始扫描.AutoSize = True
        Me.CK自动开始扫描.Name = "CK自动开始扫描"
        Me.CK自动开始扫描.TabIndex = 22
        Me.CK自动开始扫描.Text = "自动开始扫描"
        Me.CK自动开始扫描.UseVisualStyleBackColor = True
        '
        'CK单独工作
        '
        Me.CK单独工作.Location = New System.Drawing.Point(8, 211)
        Me.CK单独工作.AutoSize = True
        Me.CK单独工作.Name = "CK单独工作"
        Me.CK单独工作.TabIndex = 23
        Me.CK单独工作.Text = "单独工作"
        Me.CK单独工作.UseVisualStyleBackColor = True
        '
        'LB接收组列表
        '
        Me.LB接收组列表.Location = New System.Drawing.Point(8, 79)
        Me.LB接收组列表.AutoSize = True
        Me.LB接收组列表.Name = "LB接收组列表"
        Me.LB接收组列表.TabIndex = 24
        Me.LB接收组列表.Text = "接收组列表"
        '
        'CK紧急呼叫指示
        '
        Me.CK紧急呼叫指示.Location = New System.Drawing.Point(158, 211)
        Me.CK紧急呼叫指示.AutoSize = True
        Me.CK紧急呼叫指示.Name = "CK紧急呼叫指示"
        Me.CK紧急呼叫指示.TabIndex = 25
        Me.CK紧急呼叫指示.Text = "紧急呼叫指示"
        Me.CK紧急呼叫指示.UseVisualStyleBackColor = True
        '
        'CK紧急警报指示
        '
        Me.CK紧急警报指示.Location = New System.Drawing.Point(8, 238)
        Me.CK紧急警报指示.AutoSize = True
        Me.CK紧急警报指示.Name = "CK紧急警报指示"
        Me.CK紧急警报指示.TabIndex = 26
        Me.CK紧急警报指示.Text = "紧急警报指示"
        Me.CK紧急警报指示.UseVisualStyleBackColor = True
        '
        'CK紧急警报回复
        '
        Me.CK紧急警报回复.Location = New System.Drawing.Point(158, 238)
        Me.CK紧急警报回复.AutoSize = True
        Me.CK紧急警报回复.Name = "CK紧急警报回复"
        Me.CK紧急警报回复.TabIndex = 27
        Me.CK紧急警报回复.Text = "紧急警报回复"
        Me.CK紧急警报回复.UseVisualStyleBackColor = True
        '
        'GB发射
        '
        Me.GB发射.Location = New System.Drawing.Point(342, 127)
        Me.GB发射.Controls.Add(Me.LB短消息格式)
        Me.GB发射.Controls.Add(Me.CK短消息确认)
        Me.GB发射.Controls.Add(Me.LB再按键时间)
        Me.GB发射.Controls.Add(Me.LB预告警时间)
        Me.GB发射.Controls.Add(Me.CB超时禁发时间)
        Me.GB发射.Controls.Add(Me.LB超时禁发时间)
        Me.GB发射.Controls.Add(Me.CB紧急报警系统)
        Me.GB发射.Controls.Add(Me.LB紧急报警系统)
        Me.GB发射.Controls.Add(Me.CB功率级别)
        Me.GB发射.Controls.Add(Me.LB功率级别)
        Me.GB发射.Controls.Add(Me.CB发射允许条件)
        Me.GB发射.Controls.Add(Me.LB发射允许条件)
        Me.GB发射.Controls.Add(Me.CK个呼确认)
        Me.GB发射.Controls.Add(Me.LB发射联系人)
        Me.GB发射.Controls.Add(Me.CB发射联系人)
        Me.GB发射.Controls.Add(Me.UP预告警时间)
        Me.GB发射.Controls.Add(Me.UP再按键时间)
        Me.GB发射.Controls.Add(Me.CB短消息格式)
        Me.GB发射.Name = "GB发射"
        Me.GB发射.Size = New System.Drawing.Size(322, 273)
        Me.GB发射.TabIndex = 28
        Me.GB发射.Text = "发射"
        '
        'LB发射联系人
        '
        Me.LB发射联系人.Location = New System.Drawing.Point(8, 25)
        Me.LB发射联系人.AutoSize = True
        Me.LB发射联系人.Name = "LB发射联系人"
        Me.LB发射联系人.TabIndex = 29
        Me.LB发射联系人.Text = "发射联系人"
        '
        'CK个呼确认
        '
        Me.CK个呼确认.Location = New System.Drawing.Point(8, 238)
        Me.CK个呼确认.AutoSize = True
        Me.CK个呼确认.Name = "CK个呼确认"
        Me.CK个呼确认.TabIndex = 30
        Me.CK个呼确认.Text = "个呼确认"
        Me.CK个呼确认.UseVisualStyleBackColor = True
        '
        'LB发射允许条件
        '
        Me.LB发射允许条件.Location = New System.Drawing.Point(8, 52)
        Me.LB发射允许条件.AutoSize = True
        Me.LB发射允许条件.Name = "LB发射允许条件"
        Me.LB发射允许条件.TabIndex = 31
        Me.LB发射允许条件.Text = "发射允许条件"
        '
        'CB发射允许条件
        '
        Me.CB发射允许条件.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB发射允许条件.FormattingEnabled = True
        Me.CB发射允许条件.Items.AddRange(New Object() {"永远允许", "信道空闲", "色码空闲"})
        Me.CB发射允许条件.Location = New System.Drawing.Point(158, 49)
        Me.CB发射允许条件.Name = "CB发射允许条件"
        Me.CB发射允许条件.Size = New System.Drawing.Size(154, 23)
        Me.CB发射允许条件.TabIndex = 32
        '
        'LB功率级别
        '
        Me.LB功率级别.Location = New System.Drawing.Point(8, 79)
        Me.LB功率级别.AutoSize = True
        Me.LB功率级别.Name = "LB功率级别"
        Me.LB功率级别.TabIndex = 33
        Me.LB功率级别.Text = "功率级别"
        '
        'CB功率级别
        '
        Me.CB功率级别.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB功率级别.FormattingEnabled = True
        Me.CB功率级别.Items.AddRange(New Object() {"高", "低"})
        Me.CB功率级别.Location = New System.Drawing.Point(158, 76)
        Me.CB功率级别.Name = "CB功率级别"
        Me.CB功率级别.Size = New System.Drawing.Size(154, 23)
        Me.CB功率级别.TabIndex = 34
        '
        'LB紧急报警系统
        '
        Me.LB紧急报警系统.Location = New System.Drawing.Point(8, 106)
        Me.LB紧急报警系统.AutoSize = True
        Me.LB紧急报警系统.Name = "LB紧急报警系统"
        Me.LB紧急报警系统.TabIndex = 35
        Me.LB紧急报警系统.Text = "紧急报警系统"
        '
        'CB紧急报警系统
        '
        Me.CB紧急报警系统.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB紧急报警系统.FormattingEnabled = True
        Me.CB紧急报警系统.Items.AddRange(New Object() {"无"})
        Me.CB紧急报警系统.Location = New System.Drawing.Point(158, 103)
        Me.CB紧急报警系统.Name = "CB紧急报警系统"
        Me.CB紧急报警系统.Size = New System.Drawing.Size(154, 23)
        Me.CB紧急报警系统.TabIndex = 36
        '
        'LB超时禁发时间
        '
        Me.LB超时禁发时间.Location = New System.Drawing.Point(8, 133)
        Me.LB超时禁发时间.AutoSize = True
        Me.LB超时禁发时间.Name = "LB超时禁发时间"
        Me.LB超时禁发时间.TabIndex = 37
        Me.LB超时禁发时间.Text = "超时禁发时间(秒)"
        '
        'CB超时禁发时间
        '
        Me.CB超时禁发时间.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB超时禁发时间.FormattingEnabled = True
        Me.CB超时禁发时间.Items.AddRange(New Object() {"永远允许", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", _
            "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", _
            "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", _
            "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", _
            "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", _
            "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99"})
        Me.CB超时禁发时间.Location = New System.Drawing.Point(158, 130)
        Me.CB超时禁发时间.Name = "CB超时禁发时间"
        Me.CB超时禁发时间.Size = New System.Drawing.Size(154, 23)
        Me.CB超时禁发时间.TabIndex = 38
        '
        'LB预告警时间
        '
        Me.LB预告警时间.Location = New System.Drawing.Point(8, 160)
        Me.LB预告警时间.AutoSize = True
        Me.LB预告警时间.Name = "LB预告警时间"
        Me.LB预告警时间.TabIndex = 39
        Me.LB预告警时间.Text = "超时禁发预告警时间(秒)"
        '
        'LB再按键时间
        '
        Me.LB再按键时间.Location = New System.Drawing.Point(8, 187)
        Me.LB再按键时间.AutoSize = True
        Me.LB再按键时间.Name = "LB再按键时间"
        Me.LB再按键时间.TabIndex = 40
        Me.LB再按键时间.Text = "超时禁发再按键时间(秒)"
        '
        'CK短消息确认
        '
        Me.CK短消息确认.Location = New System.Drawing.Point(158, 238)
        Me.CK短消息确认.AutoSize = True
        Me.CK短消息确认.Name = "CK短消息确认"
        Me.CK短消息确认.TabIndex = 41
        Me.CK短消息确认.Text = "短消息确认"
        Me.CK短消息确认.UseVisualStyleBackColor = True
        '
        'LB短消息格式
        '
        Me.LB短消息格式.Location = New System.Drawing.Point(8, 214)
        Me.LB短消息格式.AutoSize = True
        Me.LB短消息格式.Name = "LB短消息格式"
        Me.LB短消息格式.TabIndex = 42
        Me.LB短消息格式.Text = "短消息格式"
        '
        'UG加密
        '
        Me.UG加密.Location = New System.Drawing.Point(10, 408)
        Me.UG加密.Controls.Add(Me.CK多密钥解密)
        Me.UG加密.Controls.Add(Me.CK随机密钥加密)
        Me.UG加密.Controls.Add(Me.LB基本加密密钥)
        Me.UG加密.Controls.Add(Me.CK加密)
        Me.UG加密.Controls.Add(Me.CB加密密钥)
        Me.UG加密.Name = "UG加密"
        Me.UG加密.Size = New System.Drawing.Size(322, 111)
        Me.UG加密.TabIndex = 43
        Me.UG加密.Text = "语音加密"
        '
        'LB基本加密密钥
        '
        Me.LB基本加密密钥.Location = New System.Drawing.Point(8, 52)
        Me.LB基本加密密钥.AutoSize = True
        Me.LB基本加密密钥.Name = "LB基本加密密钥"
        Me.LB基本加密密钥.TabIndex = 44
        Me.LB基本加密密钥.Text = "加密密钥"
        '
        'CK随机密钥加密
        '
        Me.CK随机密钥加密.Location = New System.Drawing.Point(158, 22)
        Me.CK随机密钥加密.AutoSize = True
        Me.CK随机密钥加密.Name = "CK随机密钥加密"
        Me.CK随机密钥加密.TabIndex = 45
        Me.CK随机密钥加密.Text = "随机密钥加密"
        Me.CK随机密钥加密.UseVisualStyleBackColor = True
        '
        'CK多密钥解密
        '
        Me.CK多密钥解密.Location = New System.Drawing.Point(8, 76)
        Me.CK多密钥解密.AutoSize = True
        Me.CK多密钥解密.Name = "CK多密钥解密"
        Me.CK多密钥解密.TabIndex = 46
        Me.CK多密钥解密.Text = "多密钥解密"
        Me.CK多密钥解密.UseVisualStyleBackColor = True
        '
        'CB色码
        '
        Me.CB色码.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB色码.FormattingEnabled = True
        Me.CB色码.Location = New System.Drawing.Point(158, 22)
        Me.CB色码.Name = "CB色码"
        Me.CB色码.Size = New System.Drawing.Size(154, 23)
        Me.CB色码.TabIndex = 110
        '
        'CB时隙
        '
        Me.CB时隙.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB时隙.FormattingEnabled = True
        Me.CB时隙.Location = New System.Drawing.Point(158, 49)
        Me.CB时隙.Name = "CB时隙"
        Me.CB时隙.Size = New System.Drawing.Size(154, 23)
        Me.CB时隙.TabIndex = 111
        '
        'CB接收组列表
        '
        Me.CB接收组列表.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB接收组列表.FormattingEnabled = True
        Me.CB接收组列表.Location = New System.Drawing.Point(158, 76)
        Me.CB接收组列表.Name = "CB接收组列表"
        Me.CB接收组列表.Size = New System.Drawing.Size(154, 23)
        Me.CB接收组列表.TabIndex = 112
        '
        'CB扫描列表
        '
        Me.CB扫描列表.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB扫描列表.FormattingEnabled = True
        Me.CB扫描列表.Location = New System.Drawing.Point(158, 103)
        Me.CB扫描列表.Name = "CB扫描列表"
        Me.CB扫描列表.Size = New System.Drawing.Size(154, 23)
        Me.CB扫描列表.TabIndex = 113
        '
        'CB发射联系人
        '
        Me.CB发射联系人.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB发射联系人.FormattingEnabled = True
        Me.CB发射联系人.Location = New System.Drawing.Point(158, 22)
        Me.CB发射联系人.Name = "CB发射联系人"
        Me.CB发射联系人.Size = New System.Drawing.Size(154, 23)
        Me.CB发射联系人.TabIndex = 114
        '
        'UP预告警时间
        '
        Me.UP预告警时间.Location = New System.Drawing.Point(158, 157)
        Me.UP预告警时间.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UP预告警时间.Name = "UP预告警时间"
        Me.UP预告警时间.Size = New System.Drawing.Size(154, 23)
        Me.UP预告警时间.TabIndex = 115
        '
        'UP再按键时间
        '
        Me.UP再按键时间.Location = New System.Drawing.Point(158, 184)
        Me.UP再按键时间.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.UP再按键时间.Name = "UP再按键时间"
        Me.UP再按键时间.Size = New System.Drawing.Size(154, 23)
        Me.UP再按键时间.TabIndex = 116
        '
        'CB短消息格式
        '
        Me.CB短消息格式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB短消息格式.FormattingEnabled = True
        Me.CB短消息格式.Location = New System.Drawing.Point(158, 211)
        Me.CB短消息格式.Name = "CB短消息格式"
        Me.CB短消息格式.Size = New System.Drawing.Size(154, 23)
        Me.CB短消息格式.TabIndex = 117
        '
        'CK加密
        '
        Me.CK加密.AutoSize = True
        Me.CK加密.Location = New System.Drawing.Point(8, 22)
        Me.CK加密.Text = "加密"
        Me.CK加密.Name = "CK加密"
        Me.CK加密.TabIndex = 118
        Me.CK加密.UseVisualStyleBackColor = True
        '
        'CB加密密钥
        '
        Me.CB加密密钥.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB加密密钥.FormattingEnabled = True
        Me.CB加密密钥.Location = New System.Drawing.Point(158, 49)
        Me.CB加密密钥.Name = "CB加密密钥"
        Me.CB加密密钥.Size = New System.Drawing.Size(154, 23)
        Me.CB加密密钥.TabIndex = 119
        '
        'BNok
        '
        Me.BNok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BNok.Location = New System.Drawing.Point(484, 492)
        Me.BNok.Name = "BNok"
        Me.BNok.Size = New System.Drawing.Size(80, 27)
        Me.BNok.TabIndex = 104
        Me.BNok.Text = "确定"
        Me.BNok.UseVisualStyleBackColor = True
        '
        'BNcancel
        '
        Me.BNcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BNcancel.Location = New System.Drawing.Point(574, 492)
        Me.BNcancel.Name = "BNcancel"
        Me.BNcancel.Size = New System.Drawing.Size(80, 27)
        Me.BNcancel.TabIndex = 105
        Me.BNcancel.Text = "取消"
        Me.BNcancel.UseVisualStyleBackColor = True
        '
        'AFCDN
        '
        Me.AcceptButton = Me.BNok
        Me.CancelButton = Me.BNcancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 530)
        Me.Controls.Add(Me.LB模式)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.GB接收)
        Me.Controls.Add(Me.GB发射)
        Me.Controls.Add(Me.UG加密)
        Me.Controls.Add(Me.BNok)
        Me.Controls.Add(Me.BNcancel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AFCDN"
        Me.Text = "AFCDN"
        CType(Me.UP数量, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP接收频率, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP发射频率, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP频率间隔, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP预告警时间, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP再按键时间, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.GB接收.ResumeLayout(False)
        Me.GB接收.PerformLayout()
        Me.GB发射.ResumeLayout(False)
        Me.GB发射.PerformLayout()
        Me.UG加密.ResumeLayout(False)
        Me.UG加密.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LB模式 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LB信道序号 As System.Windows.Forms.Label
    Friend WithEvents LB信道别名 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CK频率同步 As System.Windows.Forms.CheckBox
    Friend WithEvents LBFreqMHz As System.Windows.Forms.Label
    Friend WithEvents LB频率间隔 As System.Windows.Forms.Label
    Friend WithEvents GB接收 As System.Windows.Forms.GroupBox
    Friend WithEvents LB色码 As System.Windows.Forms.Label
    Friend WithEvents LB时隙 As System.Windows.Forms.Label
    Friend WithEvents CK只接收 As System.Windows.Forms.CheckBox
    Friend WithEvents CK脱网 As System.Windows.Forms.CheckBox
    Friend WithEvents CK直通双时隙 As System.Windows.Forms.CheckBox
    Friend WithEvents LB扫描列表 As System.Windows.Forms.Label
    Friend WithEvents LB定时前导首选项 As System.Windows.Forms.Label
    Friend WithEvents CB定时前导首选项 As System.Windows.Forms.ComboBox
    Friend WithEvents CK自动开始扫描 As System.Windows.Forms.CheckBox
    Friend WithEvents CK单独工作 As System.Windows.Forms.CheckBox
    Friend WithEvents LB接收组列表 As System.Windows.Forms.Label
    Friend WithEvents CK紧急呼叫指示 As System.Windows.Forms.CheckBox
    Friend WithEvents CK紧急警报指示 As System.Windows.Forms.CheckBox
    Friend WithEvents CK紧急警报回复 As System.Windows.Forms.CheckBox
    Friend WithEvents GB发射 As System.Windows.Forms.GroupBox
    Friend WithEvents LB发射联系人 As System.Windows.Forms.Label
    Friend WithEvents CK个呼确认 As System.Windows.Forms.CheckBox
    Friend WithEvents LB发射允许条件 As System.Windows.Forms.Label
    Friend WithEvents CB发射允许条件 As System.Windows.Forms.ComboBox
    Friend WithEvents LB功率级别 As System.Windows.Forms.Label
    Friend WithEvents CB功率级别 As System.Windows.Forms.ComboBox
    Friend WithEvents LB紧急报警系统 As System.Windows.Forms.Label
    Friend WithEvents CB紧急报警系统 As System.Windows.Forms.ComboBox
    Friend WithEvents LB超时禁发时间 As System.Windows.Forms.Label
    Friend WithEvents CB超时禁发时间 As System.Windows.Forms.ComboBox
    Friend WithEvents LB预告警时间 As System.Windows.Forms.Label
    Friend WithEvents LB再按键时间 As System.Windows.Forms.Label
    Friend WithEvents CK短消息确认 As System.Windows.Forms.CheckBox
    Friend WithEvents LB短消息格式 As System.Windows.Forms.Label
    Friend WithEvents UG加密 As Valredex.UGbox
    Friend WithEvents LB基本加密密钥 As System.Windows.Forms.Label
    Friend WithEvents CK随机密钥加密 As System.Windows.Forms.CheckBox
    Friend WithEvents CK多密钥解密 As System.Windows.Forms.CheckBox
    Friend WithEvents UP数量 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UP接收频率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UP发射频率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UP频率间隔 As System.Windows.Forms.NumericUpDown
    Friend WithEvents BNok As System.Windows.Forms.Button
    Friend WithEvents BNcancel As System.Windows.Forms.Button
    Friend WithEvents CB色码 As System.Windows.Forms.ComboBox
    Friend WithEvents CB时隙 As System.Windows.Forms.ComboBox
    Friend WithEvents CB接收组列表 As System.Windows.Forms.ComboBox
    Friend WithEvents CB扫描列表 As System.Windows.Forms.ComboBox
    Friend WithEvents CB发射联系人 As System.Windows.Forms.ComboBox
    Friend WithEvents UP预告警时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UP再按键时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CB短消息格式 As System.Windows.Forms.ComboBox
    Friend WithEvents CK加密 As System.Windows.Forms.CheckBox
    Friend WithEvents CB加密密钥 As System.Windows.Forms.ComboBox
End Class
