<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFCAN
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
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.LB信道间隔 = New System.Windows.Forms.Label()
        Me.CK只接收 = New System.Windows.Forms.CheckBox()
        Me.LB扫描漫游列表 = New System.Windows.Forms.Label()
        Me.CB扫描列表A = New System.Windows.Forms.ComboBox()
        Me.CK自动开始扫描 = New System.Windows.Forms.CheckBox()
        Me.CK脱网 = New System.Windows.Forms.CheckBox()
        Me.LB亚音解码 = New System.Windows.Forms.Label()
        Me.CB亚音解码 = New System.Windows.Forms.ComboBox()
        Me.LB亚音编码 = New System.Windows.Forms.Label()
        Me.CB亚音编码 = New System.Windows.Forms.ComboBox()
        Me.LB发射允许条件 = New System.Windows.Forms.Label()
        Me.CB发射允许条件 = New System.Windows.Forms.ComboBox()
        Me.LB功率级别 = New System.Windows.Forms.Label()
        Me.CB功率级别A = New System.Windows.Forms.ComboBox()
        Me.LB超时禁发时间 = New System.Windows.Forms.Label()
        Me.CB超时禁发时间 = New System.Windows.Forms.ComboBox()
        Me.LB预告警时间 = New System.Windows.Forms.Label()
        Me.LB再按键时间 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CK尾音消除 = New System.Windows.Forms.CheckBox()
        Me.LB亚音频尾音消除 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CB信道间隔 = New System.Windows.Forms.ComboBox()
        Me.UP预告警时间 = New System.Windows.Forms.NumericUpDown()
        Me.UP再按键时间 = New System.Windows.Forms.NumericUpDown()
        Me.CB亚音频尾音消除 = New System.Windows.Forms.ComboBox()
        Me.CBTailHZ = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        'GB1
        '
        Me.GB1.Location = New System.Drawing.Point(10, 127)
        Me.GB1.Controls.Add(Me.LB再按键时间)
        Me.GB1.Controls.Add(Me.LB预告警时间)
        Me.GB1.Controls.Add(Me.CB超时禁发时间)
        Me.GB1.Controls.Add(Me.LB超时禁发时间)
        Me.GB1.Controls.Add(Me.CB功率级别A)
        Me.GB1.Controls.Add(Me.LB功率级别)
        Me.GB1.Controls.Add(Me.CB发射允许条件)
        Me.GB1.Controls.Add(Me.LB发射允许条件)
        Me.GB1.Controls.Add(Me.CB亚音编码)
        Me.GB1.Controls.Add(Me.LB亚音编码)
        Me.GB1.Controls.Add(Me.CB亚音解码)
        Me.GB1.Controls.Add(Me.LB亚音解码)
        Me.GB1.Controls.Add(Me.CK脱网)
        Me.GB1.Controls.Add(Me.CK自动开始扫描)
        Me.GB1.Controls.Add(Me.CB扫描列表A)
        Me.GB1.Controls.Add(Me.LB扫描漫游列表)
        Me.GB1.Controls.Add(Me.CK只接收)
        Me.GB1.Controls.Add(Me.LB信道间隔)
        Me.GB1.Controls.Add(Me.CB信道间隔)
        Me.GB1.Controls.Add(Me.UP预告警时间)
        Me.GB1.Controls.Add(Me.UP再按键时间)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(322, 327)
        Me.GB1.TabIndex = 13
        Me.GB1.Text = "接收"
        '
        'LB信道间隔
        '
        Me.LB信道间隔.Location = New System.Drawing.Point(8, 25)
        Me.LB信道间隔.AutoSize = True
        Me.LB信道间隔.Name = "LB信道间隔"
        Me.LB信道间隔.TabIndex = 14
        Me.LB信道间隔.Text = "信道间隔"
        '
        'CK只接收
        '
        Me.CK只接收.Location = New System.Drawing.Point(8, 265)
        Me.CK只接收.AutoSize = True
        Me.CK只接收.Name = "CK只接收"
        Me.CK只接收.TabIndex = 15
        Me.CK只接收.Text = "只接收"
        Me.CK只接收.UseVisualStyleBackColor = True
        '
        'LB扫描漫游列表
        '
        Me.LB扫描漫游列表.Location = New System.Drawing.Point(8, 52)
        Me.LB扫描漫游列表.AutoSize = True
        Me.LB扫描漫游列表.Name = "LB扫描漫游列表"
        Me.LB扫描漫游列表.TabIndex = 16
        Me.LB扫描漫游列表.Text = "扫描列表"
        '
        'CB扫描列表A
        '
        Me.CB扫描列表A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB扫描列表A.FormattingEnabled = True
        Me.CB扫描列表A.Items.AddRange(New Object() {"无"})
        Me.CB扫描列表A.Location = New System.Drawing.Point(158, 49)
        Me.CB扫描列表A.Name = "CB扫描列表A"
        Me.CB扫描列表A.Size = New System.Drawing.Size(154, 23)
        Me.CB扫描列表A.TabIndex = 17
        '
        'CK自动开始扫描
        '
        Me.CK自动开始扫描.Location = New System.Drawing.Point(8, 292)
        Me.CK自动开始扫描.AutoSize = True
        Me.CK自动开始扫描.Name = "CK自动开始扫描"
        Me.CK自动开始扫描.TabIndex = 18
        Me.CK自动开始扫描.Text = "自动开始扫描"
        Me.CK自动开始扫描.UseVisualStyleBackColor = True
        '
        'CK脱网
        '
        Me.CK脱网.Location = New System.Drawing.Point(158, 265)
        Me.CK脱网.AutoSize = True
        Me.CK脱网.Name = "CK脱网"
        Me.CK脱网.TabIndex = 19
        Me.CK脱网.Text = "脱网"
        Me.CK脱网.UseVisualStyleBackColor = True
        '
        'LB亚音解码
        '
        Me.LB亚音解码.Location = New System.Drawing.Point(8, 79)
        Me.LB亚音解码.AutoSize = True
        Me.LB亚音解码.Name = "LB亚音解码"
        Me.LB亚音解码.TabIndex = 20
        Me.LB亚音解码.Text = "接收亚音解码"
        '
        'CB亚音解码
        '
        Me.CB亚音解码.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB亚音解码.FormattingEnabled = True
        Me.CB亚音解码.Items.AddRange(New Object() {"无", "670", "693", "719", "744", "770", "797", "825", "854", "885", "915", "948", "974", "1000", _
            "1035", "1072", "1109", "1148", "1188", "1230", "1273", "1318", "1365", "1413", "1462", "1514", "1567", _
            "1598", "1622", "1655", "1679", "1713", "1738", "1773", "1799", "1835", "1862", "1899", "1928", "1966", _
            "1995", "2035", "2065", "2107", "2181", "2257", "2291", "2336", "2418", "2503", "2541", "D023N", _
            "D025N", "D026N", "D031N", "D032N", "D036N", "D043N", "D047N", "D051N", "D053N", "D054N", "D065N", _
            "D071N", "D072N", "D073N", "D074N", "D114N", "D115N", "D116N", "D122N", "D125N", "D131N", "D132N", _
            "D134N", "D143N", "D145N", "D152N", "D155N", "D156N", "D162N", "D165N", "D172N", "D174N", "D205N", _
            "D212N", "D223N", "D225N", "D226N", "D243N", "D244N", "D245N", "D246N", "D251N", "D252N", "D255N", _
            "D261N", "D263N", "D265N", "D266N", "D271N", "D274N", "D306N", "D311N", "D315N", "D325N", "D331N", _
            "D332N", "D343N", "D346N", "D351N", "D356N", "D364N", "D365N", "D371N", "D411N", "D412N", "D413N", _
            "D423N", "D431N", "D432N", "D445N", "D446N", "D452N", "D454N", "D455N", "D462N", "D464N", "D465N", _
            "D466N", "D503N", "D506N", "D516N", "D523N", "D526N", "D532N", "D546N", "D565N", "D606N", "D612N", _
            "D624N", "D627N", "D631N", "D632N", "D645N", "D654N", "D662N", "D664N", "D703N", "D712N", "D723N", _
            "D731N", "D732N", "D734N", "D743N", "D754N", "D023I", "D025I", "D026I", "D031I", "D032I", "D036I", _
            "D043I", "D047I", "D051I", "D053I", "D054I", "D065I", "D071I", "D072I", "D073I", "D074I", "D114I", _
            "D115I", "D116I", "D122I", "D125I", "D131I", "D132I", "D134I", "D143I", "D145I", "D152I", "D155I", _
            "D156I", "D162I", "D165I", "D172I", "D174I", "D205I", "D212I", "D223I", "D225I", "D226I", "D243I", _
            "D244I", "D245I", "D246I", "D251I", "D252I", "D255I", "D261I", "D263I", "D265I", "D266I", "D271I", _
            "D274I", "D306I", "D311I", "D315I", "D325I", "D331I", "D332I", "D343I", "D346I", "D351I", "D356I", _
            "D364I", "D365I", "D371I", "D411I", "D412I", "D413I", "D423I", "D431I", "D432I", "D445I", "D446I", _
            "D452I", "D454I", "D455I", "D462I", "D464I", "D465I", "D466I", "D503I", "D506I", "D516I", "D523I", _
            "D526I", "D532I", "D546I", "D565I", "D606I", "D612I", "D624I", "D627I", "D631I", "D632I", "D645I", _
            "D654I", "D662I", "D664I", "D703I", "D712I", "D723I", "D731I", "D732I", "D734I", "D743I", "D754I"})
        Me.CB亚音解码.Location = New System.Drawing.Point(158, 76)
        Me.CB亚音解码.Name = "CB亚音解码"
        Me.CB亚音解码.Size = New System.Drawing.Size(154, 23)
        Me.CB亚音解码.TabIndex = 21
        '
        'LB亚音编码
        '
        Me.LB亚音编码.Location = New System.Drawing.Point(8, 106)
        Me.LB亚音编码.AutoSize = True
        Me.LB亚音编码.Name = "LB亚音编码"
        Me.LB亚音编码.TabIndex = 22
        Me.LB亚音编码.Text = "发射亚音编码"
        '
        'CB亚音编码
        '
        Me.CB亚音编码.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB亚音编码.FormattingEnabled = True
        Me.CB亚音编码.Items.AddRange(New Object() {"无", "670", "693", "719", "744", "770", "797", "825", "854", "885", "915", "948", "974", "1000", _
            "1035", "1072", "1109", "1148", "1188", "1230", "1273", "1318", "1365", "1413", "1462", "1514", "1567", _
            "1598", "1622", "1655", "1679", "1713", "1738", "1773", "1799", "1835", "1862", "1899", "1928", "1966", _
            "1995", "2035", "2065", "2107", "2181", "2257", "2291", "2336", "2418", "2503", "2541", "D023N", _
            "D025N", "D026N", "D031N", "D032N", "D036N", "D043N", "D047N", "D051N", "D053N", "D054N", "D065N", _
            "D071N", "D072N", "D073N", "D074N", "D114N", "D115N", "D116N", "D122N", "D125N", "D131N", "D132N", _
            "D134N", "D143N", "D145N", "D152N", "D155N", "D156N", "D162N", "D165N", "D172N", "D174N", "D205N", _
            "D212N", "D223N", "D225N", "D226N", "D243N", "D244N", "D245N", "D246N", "D251N", "D252N", "D255N", _
            "D261N", "D263N", "D265N", "D266N", "D271N", "D274N", "D306N", "D311N", "D315N", "D325N", "D331N", _
            "D332N", "D343N", "D346N", "D351N", "D356N", "D364N", "D365N", "D371N", "D411N", "D412N", "D413N", _
            "D423N", "D431N", "D432N", "D445N", "D446N", "D452N", "D454N", "D455N", "D462N", "D464N", "D465N", _
            "D466N", "D503N", "D506N", "D516N", "D523N", "D526N", "D532N", "D546N", "D565N", "D606N", "D612N", _
            "D624N", "D627N", "D631N", "D632N", "D645N", "D654N", "D662N", "D664N", "D703N", "D712N", "D723N", _
            "D731N", "D732N", "D734N", "D743N", "D754N", "D023I", "D025I", "D026I", "D031I", "D032I", "D036I", _
            "D043I", "D047I", "D051I", "D053I", "D054I", "D065I", "D071I", "D072I", "D073I", "D074I", "D114I", _
            "D115I", "D116I", "D122I", "D125I", "D131I", "D132I", "D134I", "D143I", "D145I", "D152I", "D155I", _
            "D156I", "D162I", "D165I", "D172I", "D174I", "D205I", "D212I", "D223I", "D225I", "D226I", "D243I", _
            "D244I", "D245I", "D246I", "D251I", "D252I", "D255I", "D261I", "D263I", "D265I", "D266I", "D271I", _
            "D274I", "D306I", "D311I", "D315I", "D325I", "D331I", "D332I", "D343I", "D346I", "D351I", "D356I", _
            "D364I", "D365I", "D371I", "D411I", "D412I", "D413I", "D423I", "D431I", "D432I", "D445I", "D446I", _
            "D452I", "D454I", "D455I", "D462I", "D464I", "D465I", "D466I", "D503I", "D506I", "D516I", "D523I", _
            "D526I", "D532I", "D546I", "D565I", "D606I", "D612I", "D624I", "D627I", "D631I", "D632I", "D645I", _
            "D654I", "D662I", "D664I", "D703I", "D712I", "D723I", "D731I", "D732I", "D734I", "D743I", "D754I"})
        Me.CB亚音编码.Location = New System.Drawing.Point(158, 103)
        Me.CB亚音编码.Name = "CB亚音编码"
        Me.CB亚音编码.Size = New System.Drawing.Size(154, 23)
        Me.CB亚音编码.TabIndex = 23
        '
        'LB发射允许条件
        '
        Me.LB发射允许条件.Location = New System.Drawing.Point(8, 133)
        Me.LB发射允许条件.AutoSize = True
        Me.LB发射允许条件.Name = "LB发射允许条件"
        Me.LB发射允许条件.TabIndex = 24
        Me.LB发射允许条件.Text = "发射允许条件"
        '
        'CB发射允许条件
        '
        Me.CB发射允许条件.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB发射允许条件.FormattingEnabled = True
        Me.CB发射允许条件.Items.AddRange(New Object() {"永远允许", "信道空闲"})
        Me.CB发射允许条件.Location = New System.Drawing.Point(158, 130)
        Me.CB发射允许条件.Name = "CB发射允许条件"
        Me.CB发射允许条件.Size = New System.Drawing.Size(154, 23)
        Me.CB发射允许条件.TabIndex = 25
        '
        'LB功率级别
        '
        Me.LB功率级别.Location = New System.Drawing.Point(8, 160)
        Me.LB功率级别.AutoSize = True
        Me.LB功率级别.Name = "LB功率级别"
        Me.LB功率级别.TabIndex = 26
        Me.LB功率级别.Text = "功率级别"
        '
        'CB功率级别A
        '
        Me.CB功率级别A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB功率级别A.FormattingEnabled = True
        Me.CB功率级别A.Items.AddRange(New Object() {"高", "低"})
        Me.CB功率级别A.Location = New System.Drawing.Point(158, 157)
        Me.CB功率级别A.Name = "CB功率级别A"
        Me.CB功率级别A.Size = New System.Drawing.Size(154, 23)
        Me.CB功率级别A.TabIndex = 27
        '
        'LB超时禁发时间
        '
        Me.LB超时禁发时间.Location = New System.Drawing.Point(8, 187)
        Me.LB超时禁发时间.AutoSize = True
        Me.LB超时禁发时间.Name = "LB超时禁发时间"
        Me.LB超时禁发时间.TabIndex = 28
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
        Me.CB超时禁发时间.Location = New System.Drawing.Point(158, 184)
        Me.CB超时禁发时间.Name = "CB超时禁发时间"
        Me.CB超时禁发时间.Size = New System.Drawing.Size(154, 23)
        Me.CB超时禁发时间.TabIndex = 29
        '
        'LB预告警时间
        '
        Me.LB预告警时间.Location = New System.Drawing.Point(8, 214)
        Me.LB预告警时间.AutoSize = True
        Me.LB预告警时间.Name = "LB预告警时间"
        Me.LB预告警时间.TabIndex = 30
        Me.LB预告警时间.Text = "超时禁发预告警时间(秒)"
        '
        'LB再按键时间
        '
        Me.LB再按键时间.Location = New System.Drawing.Point(8, 241)
        Me.LB再按键时间.AutoSize = True
        Me.LB再按键时间.Name = "LB再按键时间"
        Me.LB再按键时间.TabIndex = 31
        Me.LB再按键时间.Text = "超时禁发再按键时间(秒)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(342, 127)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.LB亚音频尾音消除)
        Me.GroupBox2.Controls.Add(Me.CK尾音消除)
        Me.GroupBox2.Controls.Add(Me.CB亚音频尾音消除)
        Me.GroupBox2.Controls.Add(Me.CBTailHZ)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(322, 111)
        Me.GroupBox2.TabIndex = 32
        Me.GroupBox2.Text = "CTCSS/DCS尾音"
        '
        'CK尾音消除
        '
        Me.CK尾音消除.Location = New System.Drawing.Point(8, 22)
        Me.CK尾音消除.AutoSize = True
        Me.CK尾音消除.Name = "CK尾音消除"
        Me.CK尾音消除.TabIndex = 33
        Me.CK尾音消除.Text = "尾音消除"
        Me.CK尾音消除.UseVisualStyleBackColor = True
        '
        'LB亚音频尾音消除
        '
        Me.LB亚音频尾音消除.Location = New System.Drawing.Point(8, 52)
        Me.LB亚音频尾音消除.AutoSize = True
        Me.LB亚音频尾音消除.Name = "LB亚音频尾音消除"
        Me.LB亚音频尾音消除.TabIndex = 34
        Me.LB亚音频尾音消除.Text = "亚音频尾音消除(度)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 79)
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "频率(Hz)"
        '
        'CB信道间隔
        '
        Me.CB信道间隔.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB信道间隔.FormattingEnabled = True
        Me.CB信道间隔.Location = New System.Drawing.Point(158, 22)
        Me.CB信道间隔.Name = "CB信道间隔"
        Me.CB信道间隔.Size = New System.Drawing.Size(154, 23)
        Me.CB信道间隔.TabIndex = 110
        '
        'UP预告警时间
        '
        Me.UP预告警时间.Location = New System.Drawing.Point(158, 211)
        Me.UP预告警时间.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UP预告警时间.Name = "UP预告警时间"
        Me.UP预告警时间.Size = New System.Drawing.Size(154, 23)
        Me.UP预告警时间.TabIndex = 111
        '
        'UP再按键时间
        '
        Me.UP再按键时间.Location = New System.Drawing.Point(158, 238)
        Me.UP再按键时间.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.UP再按键时间.Name = "UP再按键时间"
        Me.UP再按键时间.Size = New System.Drawing.Size(154, 23)
        Me.UP再按键时间.TabIndex = 112
        '
        'CB亚音频尾音消除
        '
        Me.CB亚音频尾音消除.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB亚音频尾音消除.FormattingEnabled = True
        Me.CB亚音频尾音消除.Location = New System.Drawing.Point(180, 49)
        Me.CB亚音频尾音消除.Name = "CB亚音频尾音消除"
        Me.CB亚音频尾音消除.Size = New System.Drawing.Size(132, 23)
        Me.CB亚音频尾音消除.TabIndex = 113
        '
        'CBTailHZ
        '
        Me.CBTailHZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTailHZ.FormattingEnabled = True
        Me.CBTailHZ.Location = New System.Drawing.Point(180, 76)
        Me.CBTailHZ.Name = "CBTailHZ"
        Me.CBTailHZ.Size = New System.Drawing.Size(132, 23)
        Me.CBTailHZ.TabIndex = 114
        '
        'BNok
        '
        Me.BNok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BNok.Location = New System.Drawing.Point(484, 435)
        Me.BNok.Name = "BNok"
        Me.BNok.Size = New System.Drawing.Size(80, 27)
        Me.BNok.TabIndex = 104
        Me.BNok.Text = "确定"
        Me.BNok.UseVisualStyleBackColor = True
        '
        'BNcancel
        '
        Me.BNcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BNcancel.Location = New System.Drawing.Point(574, 435)
        Me.BNcancel.Name = "BNcancel"
        Me.BNcancel.Size = New System.Drawing.Size(80, 27)
        Me.BNcancel.TabIndex = 105
        Me.BNcancel.Text = "取消"
        Me.BNcancel.UseVisualStyleBackColor = True
        '
        'AFCAN
        '
        Me.AcceptButton = Me.BNok
        Me.CancelButton = Me.BNcancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 472)
        Me.Controls.Add(Me.LB模式)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BNok)
        Me.Controls.Add(Me.BNcancel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AFCAN"
        Me.Text = "AFCAN"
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
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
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
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents LB信道间隔 As System.Windows.Forms.Label
    Friend WithEvents CK只接收 As System.Windows.Forms.CheckBox
    Friend WithEvents LB扫描漫游列表 As System.Windows.Forms.Label
    Friend WithEvents CB扫描列表A As System.Windows.Forms.ComboBox
    Friend WithEvents CK自动开始扫描 As System.Windows.Forms.CheckBox
    Friend WithEvents CK脱网 As System.Windows.Forms.CheckBox
    Friend WithEvents LB亚音解码 As System.Windows.Forms.Label
    Friend WithEvents CB亚音解码 As System.Windows.Forms.ComboBox
    Friend WithEvents LB亚音编码 As System.Windows.Forms.Label
    Friend WithEvents CB亚音编码 As System.Windows.Forms.ComboBox
    Friend WithEvents LB发射允许条件 As System.Windows.Forms.Label
    Friend WithEvents CB发射允许条件 As System.Windows.Forms.ComboBox
    Friend WithEvents LB功率级别 As System.Windows.Forms.Label
    Friend WithEvents CB功率级别A As System.Windows.Forms.ComboBox
    Friend WithEvents LB超时禁发时间 As System.Windows.Forms.Label
    Friend WithEvents CB超时禁发时间 As System.Windows.Forms.ComboBox
    Friend WithEvents LB预告警时间 As System.Windows.Forms.Label
    Friend WithEvents LB再按键时间 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CK尾音消除 As System.Windows.Forms.CheckBox
    Friend WithEvents LB亚音频尾音消除 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UP数量 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UP接收频率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UP发射频率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UP频率间隔 As System.Windows.Forms.NumericUpDown
    Friend WithEvents BNok As System.Windows.Forms.Button
    Friend WithEvents BNcancel As System.Windows.Forms.Button
    Friend WithEvents CB信道间隔 As System.Windows.Forms.ComboBox
    Friend WithEvents UP预告警时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UP再按键时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CB亚音频尾音消除 As System.Windows.Forms.ComboBox
    Friend WithEvents CBTailHZ As System.Windows.Forms.ComboBox
End Class
