<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF6数字信道1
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
        Me.components = New System.ComponentModel.Container()
        Me.TextBoxD = New System.Windows.Forms.TextBox()
        Me.UPDrxfreq = New System.Windows.Forms.NumericUpDown()
        Me.UPDtxfreq = New System.Windows.Forms.NumericUpDown()
        Me.LTpower = New System.Windows.Forms.ListBox()
        Me.LTCC = New System.Windows.Forms.ListBox()
        Me.LTSlot = New System.Windows.Forms.ListBox()
        Me.LTTxContact = New System.Windows.Forms.ListBox()
        Me.LTRxGroup = New System.Windows.Forms.ListBox()
        Me.LTScan = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Column0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnAlias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRxFreq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTxFreq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnPower = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnSlot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTxContact = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRxGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnScan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LB信道编号 = New System.Windows.Forms.Label()
        Me.CB信道编号 = New System.Windows.Forms.ComboBox()
        Me.LBCHno = New System.Windows.Forms.Label()
        Me.LB信道别名 = New System.Windows.Forms.Label()
        Me.TT信道别名 = New System.Windows.Forms.TextBox()
        Me.BNAdd = New System.Windows.Forms.Button()
        Me.BNdel = New System.Windows.Forms.Button()
        Me.UPADDn = New System.Windows.Forms.NumericUpDown()
        Me.BNaddn = New System.Windows.Forms.Button()
        Me.GBGS = New System.Windows.Forms.GroupBox()
        Me.CK频率同步 = New System.Windows.Forms.CheckBox()
        Me.LB偏移 = New System.Windows.Forms.Label()
        Me.UP偏移 = New System.Windows.Forms.NumericUpDown()
        Me.BNcopyR = New System.Windows.Forms.Button()
        Me.BNcopyT = New System.Windows.Forms.Button()
        Me.GB接收 = New System.Windows.Forms.GroupBox()
        Me.LB接收频率 = New System.Windows.Forms.Label()
        Me.UP接收频率 = New System.Windows.Forms.NumericUpDown()
        Me.LB色码 = New System.Windows.Forms.Label()
        Me.CB色码 = New System.Windows.Forms.ComboBox()
        Me.LB时隙 = New System.Windows.Forms.Label()
        Me.CB时隙 = New System.Windows.Forms.ComboBox()
        Me.LB接收组列表 = New System.Windows.Forms.Label()
        Me.CB接收组列表 = New System.Windows.Forms.ComboBox()
        Me.LB扫描列表 = New System.Windows.Forms.Label()
        Me.CB扫描列表 = New System.Windows.Forms.ComboBox()
        Me.LB定时前导首选项 = New System.Windows.Forms.Label()
        Me.CB定时前导首选项 = New System.Windows.Forms.ComboBox()
        Me.CK自动开始扫描 = New System.Windows.Forms.CheckBox()
        Me.CK单独工作 = New System.Windows.Forms.CheckBox()
        Me.CK只接收 = New System.Windows.Forms.CheckBox()
        Me.CK脱网 = New System.Windows.Forms.CheckBox()
        Me.CK直通双时隙 = New System.Windows.Forms.CheckBox()
        Me.CK紧急呼叫指示 = New System.Windows.Forms.CheckBox()
        Me.CK紧急警报指示 = New System.Windows.Forms.CheckBox()
        Me.CK紧急警报回复 = New System.Windows.Forms.CheckBox()
        Me.GB发射 = New System.Windows.Forms.GroupBox()
        Me.LB发射频率 = New System.Windows.Forms.Label()
        Me.UP发射频率 = New System.Windows.Forms.NumericUpDown()
        Me.LB发射联系人 = New System.Windows.Forms.Label()
        Me.CB发射联系人 = New System.Windows.Forms.ComboBox()
        Me.LBcall = New System.Windows.Forms.Label()
        Me.LB发射允许条件 = New System.Windows.Forms.Label()
        Me.CB发射允许条件 = New System.Windows.Forms.ComboBox()
        Me.LB功率级别 = New System.Windows.Forms.Label()
        Me.CB功率级别 = New System.Windows.Forms.ComboBox()
        Me.LB紧急报警系统 = New System.Windows.Forms.Label()
        Me.CB紧急报警系统 = New System.Windows.Forms.ComboBox()
        Me.LB超时禁发时间 = New System.Windows.Forms.Label()
        Me.CB超时禁发时间 = New System.Windows.Forms.ComboBox()
        Me.CB超时禁发时间DP4 = New System.Windows.Forms.ComboBox()
        Me.LB预告警时间 = New System.Windows.Forms.Label()
        Me.UP预告警时间 = New System.Windows.Forms.NumericUpDown()
        Me.LB再按键时间 = New System.Windows.Forms.Label()
        Me.UP再按键时间 = New System.Windows.Forms.NumericUpDown()
        Me.LB呼入接收过程发射时限 = New System.Windows.Forms.Label()
        Me.CB呼入时发射时限 = New System.Windows.Forms.ComboBox()
        Me.LB短消息格式 = New System.Windows.Forms.Label()
        Me.CB短消息格式 = New System.Windows.Forms.ComboBox()
        Me.CK个呼确认 = New System.Windows.Forms.CheckBox()
        Me.CK短消息确认 = New System.Windows.Forms.CheckBox()
        Me.UG加密 = New Valredex.UGbox()
        Me.CK加密 = New System.Windows.Forms.CheckBox()
        Me.LB基本加密密钥 = New System.Windows.Forms.Label()
        Me.CB加密密钥 = New System.Windows.Forms.ComboBox()
        Me.CK随机密钥加密 = New System.Windows.Forms.CheckBox()
        Me.CK多密钥解密 = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TTBalias = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.GBGS.SuspendLayout()
        Me.GB接收.SuspendLayout()
        Me.GB发射.SuspendLayout()
        Me.UG加密.SuspendLayout()
        CType(Me.UPDrxfreq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UPDtxfreq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UPADDn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP偏移, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP接收频率, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP发射频率, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP预告警时间, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP再按键时间, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBoxD
        '
        Me.TextBoxD.Location = New System.Drawing.Point(5, 60)
        Me.TextBoxD.Name = "TextBoxD"
        Me.TextBoxD.Size = New System.Drawing.Size(100, 23)
        Me.TextBoxD.TabIndex = 0
        Me.TextBoxD.Visible = False
        '
        'UPDrxfreq
        '
        Me.UPDrxfreq.DecimalPlaces = 5
        Me.UPDrxfreq.Increment = New Decimal(New Integer() {125, 0, 0, 327680})
        Me.UPDrxfreq.Location = New System.Drawing.Point(5, 60)
        Me.UPDrxfreq.Maximum = New Decimal(New Integer() {520, 0, 0, 0})
        Me.UPDrxfreq.Minimum = New Decimal(New Integer() {136, 0, 0, 0})
        Me.UPDrxfreq.Name = "UPDrxfreq"
        Me.UPDrxfreq.Size = New System.Drawing.Size(100, 23)
        Me.UPDrxfreq.TabIndex = 1
        Me.UPDrxfreq.Value = New Decimal(New Integer() {136, 0, 0, 0})
        Me.UPDrxfreq.Visible = False
        '
        'UPDtxfreq
        '
        Me.UPDtxfreq.DecimalPlaces = 5
        Me.UPDtxfreq.Increment = New Decimal(New Integer() {125, 0, 0, 327680})
        Me.UPDtxfreq.Location = New System.Drawing.Point(5, 60)
        Me.UPDtxfreq.Maximum = New Decimal(New Integer() {520, 0, 0, 0})
        Me.UPDtxfreq.Minimum = New Decimal(New Integer() {136, 0, 0, 0})
        Me.UPDtxfreq.Name = "UPDtxfreq"
        Me.UPDtxfreq.Size = New System.Drawing.Size(100, 23)
        Me.UPDtxfreq.TabIndex = 2
        Me.UPDtxfreq.Value = New Decimal(New Integer() {136, 0, 0, 0})
        Me.UPDtxfreq.Visible = False
        '
        'LTpower
        '
        Me.LTpower.FormattingEnabled = True
        Me.LTpower.ItemHeight = 15
        Me.LTpower.Items.AddRange(New Object() {"高", "低"})
        Me.LTpower.Location = New System.Drawing.Point(5, 60)
        Me.LTpower.Name = "LTpower"
        Me.LTpower.Size = New System.Drawing.Size(120, 94)
        Me.LTpower.TabIndex = 3
        Me.LTpower.Visible = False
        '
        'LTCC
        '
        Me.LTCC.FormattingEnabled = True
        Me.LTCC.ItemHeight = 15
        Me.LTCC.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.LTCC.Location = New System.Drawing.Point(5, 60)
        Me.LTCC.Name = "LTCC"
        Me.LTCC.Size = New System.Drawing.Size(120, 94)
        Me.LTCC.TabIndex = 4
        Me.LTCC.Visible = False
        '
        'LTSlot
        '
        Me.LTSlot.FormattingEnabled = True
        Me.LTSlot.ItemHeight = 15
        Me.LTSlot.Items.AddRange(New Object() {"1", "2"})
        Me.LTSlot.Location = New System.Drawing.Point(5, 60)
        Me.LTSlot.Name = "LTSlot"
        Me.LTSlot.Size = New System.Drawing.Size(120, 94)
        Me.LTSlot.TabIndex = 5
        Me.LTSlot.Visible = False
        '
        'LTTxContact
        '
        Me.LTTxContact.FormattingEnabled = True
        Me.LTTxContact.ItemHeight = 15
        Me.LTTxContact.Location = New System.Drawing.Point(5, 60)
        Me.LTTxContact.Name = "LTTxContact"
        Me.LTTxContact.Size = New System.Drawing.Size(120, 94)
        Me.LTTxContact.TabIndex = 6
        Me.LTTxContact.Visible = False
        '
        'LTRxGroup
        '
        Me.LTRxGroup.FormattingEnabled = True
        Me.LTRxGroup.ItemHeight = 15
        Me.LTRxGroup.Location = New System.Drawing.Point(5, 60)
        Me.LTRxGroup.Name = "LTRxGroup"
        Me.LTRxGroup.Size = New System.Drawing.Size(120, 94)
        Me.LTRxGroup.TabIndex = 7
        Me.LTRxGroup.Visible = False
        '
        'LTScan
        '
        Me.LTScan.FormattingEnabled = True
        Me.LTScan.ItemHeight = 15
        Me.LTScan.Location = New System.Drawing.Point(5, 60)
        Me.LTScan.Name = "LTScan"
        Me.LTScan.Size = New System.Drawing.Size(120, 94)
        Me.LTScan.TabIndex = 8
        Me.LTScan.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(690, 60)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(300, 94)
        Me.ListBox1.TabIndex = 9
        Me.ListBox1.Visible = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column0, Me.ColumnAlias, Me.ColumnRxFreq, Me.ColumnTxFreq, Me.ColumnPower, Me.ColumnCC, Me.ColumnSlot, Me.ColumnTxContact, Me.ColumnRxGroup, Me.ColumnScan})
        Me.DGV1.Location = New System.Drawing.Point(5, 28)
        Me.DGV1.MultiSelect = False
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowTemplate.Height = 23
        Me.DGV1.Size = New System.Drawing.Size(990, 280)
        Me.DGV1.TabIndex = 10
        '
        'Column0
        '
        Me.Column0.HeaderText = "序号"
        Me.Column0.Name = "Column0"
        Me.Column0.ReadOnly = True
        Me.Column0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column0.Width = 50
        '
        'ColumnAlias
        '
        Me.ColumnAlias.HeaderText = "信道别名"
        Me.ColumnAlias.Name = "ColumnAlias"
        Me.ColumnAlias.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnAlias.Width = 120
        '
        'ColumnRxFreq
        '
        Me.ColumnRxFreq.HeaderText = "接收频率"
        Me.ColumnRxFreq.Name = "ColumnRxFreq"
        Me.ColumnRxFreq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnRxFreq.Width = 100
        '
        'ColumnTxFreq
        '
        Me.ColumnTxFreq.HeaderText = "发射频率"
        Me.ColumnTxFreq.Name = "ColumnTxFreq"
        Me.ColumnTxFreq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnTxFreq.Width = 100
        '
        'ColumnPower
        '
        Me.ColumnPower.HeaderText = "功率"
        Me.ColumnPower.Name = "ColumnPower"
        Me.ColumnPower.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnPower.Width = 60
        '
        'ColumnCC
        '
        Me.ColumnCC.HeaderText = "色码"
        Me.ColumnCC.Name = "ColumnCC"
        Me.ColumnCC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnCC.Width = 50
        '
        'ColumnSlot
        '
        Me.ColumnSlot.HeaderText = "时隙"
        Me.ColumnSlot.Name = "ColumnSlot"
        Me.ColumnSlot.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnSlot.Width = 50
        '
        'ColumnTxContact
        '
        Me.ColumnTxContact.HeaderText = "发射联系人"
        Me.ColumnTxContact.Name = "ColumnTxContact"
        Me.ColumnTxContact.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnTxContact.Width = 130
        '
        'ColumnRxGroup
        '
        Me.ColumnRxGroup.HeaderText = "接收组列表"
        Me.ColumnRxGroup.Name = "ColumnRxGroup"
        Me.ColumnRxGroup.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnRxGroup.Width = 130
        '
        'ColumnScan
        '
        Me.ColumnScan.HeaderText = "扫描列表"
        Me.ColumnScan.Name = "ColumnScan"
        Me.ColumnScan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnScan.Width = 130
        '
        'LB信道编号
        '
        Me.LB信道编号.Location = New System.Drawing.Point(5, 318)
        Me.LB信道编号.AutoSize = True
        Me.LB信道编号.Name = "LB信道编号"
        Me.LB信道编号.TabIndex = 11
        Me.LB信道编号.Text = "信道序号"
        '
        'CB信道编号
        '
        Me.CB信道编号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB信道编号.FormattingEnabled = True
        Me.CB信道编号.Location = New System.Drawing.Point(95, 315)
        Me.CB信道编号.Name = "CB信道编号"
        Me.CB信道编号.Size = New System.Drawing.Size(70, 23)
        Me.CB信道编号.TabIndex = 12
        '
        'LBCHno
        '
        Me.LBCHno.Location = New System.Drawing.Point(175, 318)
        Me.LBCHno.AutoSize = True
        Me.LBCHno.Name = "LBCHno"
        Me.LBCHno.TabIndex = 13
        Me.LBCHno.Text = "1"
        '
        'LB信道别名
        '
        Me.LB信道别名.Location = New System.Drawing.Point(215, 318)
        Me.LB信道别名.AutoSize = True
        Me.LB信道别名.Name = "LB信道别名"
        Me.LB信道别名.TabIndex = 14
        Me.LB信道别名.Text = "信道别名"
        '
        'TT信道别名
        '
        Me.TT信道别名.Location = New System.Drawing.Point(305, 315)
        Me.TT信道别名.Name = "TT信道别名"
        Me.TT信道别名.Size = New System.Drawing.Size(134, 23)
        Me.TT信道别名.TabIndex = 15
        '
        'BNAdd
        '
        Me.BNAdd.Location = New System.Drawing.Point(445, 315)
        Me.BNAdd.Name = "BNAdd"
        Me.BNAdd.Size = New System.Drawing.Size(90, 25)
        Me.BNAdd.TabIndex = 16
        Me.BNAdd.Text = "新增"
        Me.BNAdd.UseVisualStyleBackColor = True
        '
        'BNdel
        '
        Me.BNdel.Location = New System.Drawing.Point(540, 315)
        Me.BNdel.Name = "BNdel"
        Me.BNdel.Size = New System.Drawing.Size(90, 25)
        Me.BNdel.TabIndex = 17
        Me.BNdel.Text = "删除"
        Me.BNdel.UseVisualStyleBackColor = True
        '
        'UPADDn
        '
        Me.UPADDn.Location = New System.Drawing.Point(635, 315)
        Me.UPADDn.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
        Me.UPADDn.Name = "UPADDn"
        Me.UPADDn.Size = New System.Drawing.Size(60, 23)
        Me.UPADDn.TabIndex = 18
        '
        'BNaddn
        '
        Me.BNaddn.Location = New System.Drawing.Point(705, 315)
        Me.BNaddn.Name = "BNaddn"
        Me.BNaddn.Size = New System.Drawing.Size(90, 25)
        Me.BNaddn.TabIndex = 19
        Me.BNaddn.Text = "+N"
        Me.BNaddn.UseVisualStyleBackColor = True
        '
        'GBGS
        '
        Me.GBGS.Location = New System.Drawing.Point(735, 345)
        Me.GBGS.Controls.Add(Me.BNcopyT)
        Me.GBGS.Controls.Add(Me.BNcopyR)
        Me.GBGS.Controls.Add(Me.UP偏移)
        Me.GBGS.Controls.Add(Me.LB偏移)
        Me.GBGS.Controls.Add(Me.CK频率同步)
        Me.GBGS.Name = "GBGS"
        Me.GBGS.Size = New System.Drawing.Size(260, 113)
        Me.GBGS.TabIndex = 20
        Me.GBGS.Text = "全局设置"
        '
        'CK频率同步
        '
        Me.CK频率同步.Location = New System.Drawing.Point(8, 22)
        Me.CK频率同步.AutoSize = True
        Me.CK频率同步.Name = "CK频率同步"
        Me.CK频率同步.TabIndex = 21
        Me.CK频率同步.Text = "频率同步"
        Me.CK频率同步.UseVisualStyleBackColor = True
        '
        'LB偏移
        '
        Me.LB偏移.Location = New System.Drawing.Point(8, 52)
        Me.LB偏移.AutoSize = True
        Me.LB偏移.Name = "LB偏移"
        Me.LB偏移.TabIndex = 22
        Me.LB偏移.Text = "偏移(MHz)"
        '
        'UP偏移
        '
        Me.UP偏移.DecimalPlaces = 5
        Me.UP偏移.Increment = New Decimal(New Integer() {125, 0, 0, 327680})
        Me.UP偏移.Location = New System.Drawing.Point(98, 49)
        Me.UP偏移.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.UP偏移.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.UP偏移.Name = "UP偏移"
        Me.UP偏移.Size = New System.Drawing.Size(90, 23)
        Me.UP偏移.TabIndex = 23
        '
        'BNcopyR
        '
        Me.BNcopyR.Location = New System.Drawing.Point(8, 76)
        Me.BNcopyR.Name = "BNcopyR"
        Me.BNcopyR.Size = New System.Drawing.Size(90, 25)
        Me.BNcopyR.TabIndex = 24
        Me.BNcopyR.Text = "RX偏移TX"
        Me.BNcopyR.UseVisualStyleBackColor = True
        '
        'BNcopyT
        '
        Me.BNcopyT.Location = New System.Drawing.Point(103, 76)
        Me.BNcopyT.Name = "BNcopyT"
        Me.BNcopyT.Size = New System.Drawing.Size(90, 25)
        Me.BNcopyT.TabIndex = 25
        Me.BNcopyT.Text = "TX偏移RX"
        Me.BNcopyT.UseVisualStyleBackColor = True
        '
        'GB接收
        '
        Me.GB接收.Location = New System.Drawing.Point(5, 345)
        Me.GB接收.Controls.Add(Me.CK紧急警报回复)
        Me.GB接收.Controls.Add(Me.CK紧急警报指示)
        Me.GB接收.Controls.Add(Me.CK紧急呼叫指示)
        Me.GB接收.Controls.Add(Me.CK直通双时隙)
        Me.GB接收.Controls.Add(Me.CK脱网)
        Me.GB接收.Controls.Add(Me.CK只接收)
        Me.GB接收.Controls.Add(Me.CK单独工作)
        Me.GB接收.Controls.Add(Me.CK自动开始扫描)
        Me.GB接收.Controls.Add(Me.CB定时前导首选项)
        Me.GB接收.Controls.Add(Me.LB定时前导首选项)
        Me.GB接收.Controls.Add(Me.CB扫描列表)
        Me.GB接收.Controls.Add(Me.LB扫描列表)
        Me.GB接收.Controls.Add(Me.CB接收组列表)
        Me.GB接收.Controls.Add(Me.LB接收组列表)
        Me.GB接收.Controls.Add(Me.CB时隙)
        Me.GB接收.Controls.Add(Me.LB时隙)
        Me.GB接收.Controls.Add(Me.CB色码)
        Me.GB接收.Controls.Add(Me.LB色码)
        Me.GB接收.Controls.Add(Me.UP接收频率)
        Me.GB接收.Controls.Add(Me.LB接收频率)
        Me.GB接收.Name = "GB接收"
        Me.GB接收.Size = New System.Drawing.Size(322, 300)
        Me.GB接收.TabIndex = 26
        Me.GB接收.Text = "接收"
        '
        'LB接收频率
        '
        Me.LB接收频率.Location = New System.Drawing.Point(8, 25)
        Me.LB接收频率.AutoSize = True
        Me.LB接收频率.Name = "LB接收频率"
        Me.LB接收频率.TabIndex = 27
        Me.LB接收频率.Text = "接收频率(兆赫兹)"
        '
        'UP接收频率
        '
        Me.UP接收频率.DecimalPlaces = 5
        Me.UP接收频率.Increment = New Decimal(New Integer() {125, 0, 0, 327680})
        Me.UP接收频率.Location = New System.Drawing.Point(158, 22)
        Me.UP接收频率.Maximum = New Decimal(New Integer() {520, 0, 0, 0})
        Me.UP接收频率.Minimum = New Decimal(New Integer() {136, 0, 0, 0})
        Me.UP接收频率.Name = "UP接收频率"
        Me.UP接收频率.Size = New System.Drawing.Size(154, 23)
        Me.UP接收频率.TabIndex = 28
        Me.UP接收频率.Value = New Decimal(New Integer() {136, 0, 0, 0})
        '
        'LB色码
        '
        Me.LB色码.Location = New System.Drawing.Point(8, 52)
        Me.LB色码.AutoSize = True
        Me.LB色码.Name = "LB色码"
        Me.LB色码.TabIndex = 29
        Me.LB色码.Text = "色码"
        '
        'CB色码
        '
        Me.CB色码.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB色码.FormattingEnabled = True
        Me.CB色码.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.CB色码.Location = New System.Drawing.Point(158, 49)
        Me.CB色码.Name = "CB色码"
        Me.CB色码.Size = New System.Drawing.Size(154, 23)
        Me.CB色码.TabIndex = 30
        '
        'LB时隙
        '
        Me.LB时隙.Location = New System.Drawing.Point(8, 79)
        Me.LB时隙.AutoSize = True
        Me.LB时隙.Name = "LB时隙"
        Me.LB时隙.TabIndex = 31
        Me.LB时隙.Text = "时隙"
        '
        'CB时隙
        '
        Me.CB时隙.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB时隙.FormattingEnabled = True
        Me.CB时隙.Items.AddRange(New Object() {"1", "2"})
        Me.CB时隙.Location = New System.Drawing.Point(158, 76)
        Me.CB时隙.Name = "CB时隙"
        Me.CB时隙.Size = New System.Drawing.Size(154, 23)
        Me.CB时隙.TabIndex = 32
        '
        'LB接收组列表
        '
        Me.LB接收组列表.Location = New System.Drawing.Point(8, 106)
        Me.LB接收组列表.AutoSize = True
        Me.LB接收组列表.Name = "LB接收组列表"
        Me.LB接收组列表.TabIndex = 33
        Me.LB接收组列表.Text = "接收组列表"
        '
        'CB接收组列表
        '
        Me.CB接收组列表.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB接收组列表.FormattingEnabled = True
        Me.CB接收组列表.Location = New System.Drawing.Point(158, 103)
        Me.CB接收组列表.Name = "CB接收组列表"
        Me.CB接收组列表.Size = New System.Drawing.Size(154, 23)
        Me.CB接收组列表.TabIndex = 34
        '
        'LB扫描列表
        '
        Me.LB扫描列表.Location = New System.Drawing.Point(8, 133)
        Me.LB扫描列表.AutoSize = True
        Me.LB扫描列表.Name = "LB扫描列表"
        Me.LB扫描列表.TabIndex = 35
        Me.LB扫描列表.Text = "扫描列表"
        '
        'CB扫描列表
        '
        Me.CB扫描列表.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB扫描列表.FormattingEnabled = True
        Me.CB扫描列表.Location = New System.Drawing.Point(158, 130)
        Me.CB扫描列表.Name = "CB扫描列表"
        Me.CB扫描列表.Size = New System.Drawing.Size(154, 23)
        Me.CB扫描列表.TabIndex = 36
        '
        'LB定时前导首选项
        '
        Me.LB定时前导首选项.Location = New System.Drawing.Point(8, 160)
        Me.LB定时前导首选项.AutoSize = True
        Me.LB定时前导首选项.Name = "LB定时前导首选项"
        Me.LB定时前导首选项.TabIndex = 37
        Me.LB定时前导首选项.Text = "定时前导首选项"
        '
        'CB定时前导首选项
        '
        Me.CB定时前导首选项.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB定时前导首选项.FormattingEnabled = True
        Me.CB定时前导首选项.Items.AddRange(New Object() {"不合格的", "合格", "首选的"})
        Me.CB定时前导首选项.Location = New System.Drawing.Point(158, 157)
        Me.CB定时前导首选项.Name = "CB定时前导首选项"
        Me.CB定时前导首选项.Size = New System.Drawing.Size(154, 23)
        Me.CB定时前导首选项.TabIndex = 38
        '
        'CK自动开始扫描
        '
        Me.CK自动开始扫描.Location = New System.Drawing.Point(8, 184)
        Me.CK自动开始扫描.AutoSize = True
        Me.CK自动开始扫描.Name = "CK自动开始扫描"
        Me.CK自动开始扫描.TabIndex = 39
        Me.CK自动开始扫描.Text = "自动开始扫描"
        Me.CK自动开始扫描.UseVisualStyleBackColor = True
        '
        'CK单独工作
        '
        Me.CK单独工作.Location = New System.Drawing.Point(158, 184)
        Me.CK单独工作.AutoSize = True
        Me.CK单独工作.Name = "CK单独工作"
        Me.CK单独工作.TabIndex = 40
        Me.CK单独工作.Text = "单独工作"
        Me.CK单独工作.UseVisualStyleBackColor = True
        '
        'CK只接收
        '
        Me.CK只接收.Location = New System.Drawing.Point(8, 211)
        Me.CK只接收.AutoSize = True
        Me.CK只接收.Name = "CK只接收"
        Me.CK只接收.TabIndex = 41
        Me.CK只接收.Text = "只接收"
        Me.CK只接收.UseVisualStyleBackColor = True
        '
        'CK脱网
        '
        Me.CK脱网.Location = New System.Drawing.Point(158, 211)
        Me.CK脱网.AutoSize = True
        Me.CK脱网.Name = "CK脱网"
        Me.CK脱网.TabIndex = 42
        Me.CK脱网.Text = "脱网"
        Me.CK脱网.UseVisualStyleBackColor = True
        '
        'CK直通双时隙
        '
        Me.CK直通双时隙.Location = New System.Drawing.Point(8, 238)
        Me.CK直通双时隙.AutoSize = True
        Me.CK直通双时隙.Name = "CK直通双时隙"
        Me.CK直通双时隙.TabIndex = 43
        Me.CK直通双时隙.Text = "直通双时隙"
        Me.CK直通双时隙.UseVisualStyleBackColor = True
        '
        'CK紧急呼叫指示
        '
        Me.CK紧急呼叫指示.Location = New System.Drawing.Point(158, 238)
        Me.CK紧急呼叫指示.AutoSize = True
        Me.CK紧急呼叫指示.Name = "CK紧急呼叫指示"
        Me.CK紧急呼叫指示.TabIndex = 44
        Me.CK紧急呼叫指示.Text = "紧急呼叫指示"
        Me.CK紧急呼叫指示.UseVisualStyleBackColor = True
        '
        'CK紧急警报指示
        '
        Me.CK紧急警报指示.Location = New System.Drawing.Point(8, 265)
        Me.CK紧急警报指示.AutoSize = True
        Me.CK紧急警报指示.Name = "CK紧急警报指示"
        Me.CK紧急警报指示.TabIndex = 45
        Me.CK紧急警报指示.Text = "紧急警报指示"
        Me.CK紧急警报指示.UseVisualStyleBackColor = True
        '
        'CK紧急警报回复
        '
        Me.CK紧急警报回复.Location = New System.Drawing.Point(158, 265)
        Me.CK紧急警报回复.AutoSize = True
        Me.CK紧急警报回复.Name = "CK紧急警报回复"
        Me.CK紧急警报回复.TabIndex = 46
        Me.CK紧急警报回复.Text = "紧急警报回复"
        Me.CK紧急警报回复.UseVisualStyleBackColor = True
        '
        'GB发射
        '
        Me.GB发射.Location = New System.Drawing.Point(332, 345)
        Me.GB发射.Controls.Add(Me.CK短消息确认)
        Me.GB发射.Controls.Add(Me.CK个呼确认)
        Me.GB发射.Controls.Add(Me.CB短消息格式)
        Me.GB发射.Controls.Add(Me.LB短消息格式)
        Me.GB发射.Controls.Add(Me.CB呼入时发射时限)
        Me.GB发射.Controls.Add(Me.LB呼入接收过程发射时限)
        Me.GB发射.Controls.Add(Me.UP再按键时间)
        Me.GB发射.Controls.Add(Me.LB再按键时间)
        Me.GB发射.Controls.Add(Me.UP预告警时间)
        Me.GB发射.Controls.Add(Me.LB预告警时间)
        Me.GB发射.Controls.Add(Me.CB超时禁发时间DP4)
        Me.GB发射.Controls.Add(Me.CB超时禁发时间)
        Me.GB发射.Controls.Add(Me.LB超时禁发时间)
        Me.GB发射.Controls.Add(Me.CB紧急报警系统)
        Me.GB发射.Controls.Add(Me.LB紧急报警系统)
        Me.GB发射.Controls.Add(Me.CB功率级别)
        Me.GB发射.Controls.Add(Me.LB功率级别)
        Me.GB发射.Controls.Add(Me.CB发射允许条件)
        Me.GB发射.Controls.Add(Me.LB发射允许条件)
        Me.GB发射.Controls.Add(Me.LBcall)
        Me.GB发射.Controls.Add(Me.CB发射联系人)
        Me.GB发射.Controls.Add(Me.LB发射联系人)
        Me.GB发射.Controls.Add(Me.UP发射频率)
        Me.GB发射.Controls.Add(Me.LB发射频率)
        Me.GB发射.Name = "GB发射"
        Me.GB发射.Size = New System.Drawing.Size(382, 327)
        Me.GB发射.TabIndex = 47
        Me.GB发射.Text = "发射"
        '
        'LB发射频率
        '
        Me.LB发射频率.Location = New System.Drawing.Point(8, 25)
        Me.LB发射频率.AutoSize = True
        Me.LB发射频率.Name = "LB发射频率"
        Me.LB发射频率.TabIndex = 48
        Me.LB发射频率.Text = "发射频率(兆赫兹)"
        '
        'UP发射频率
        '
        Me.UP发射频率.DecimalPlaces = 5
        Me.UP发射频率.Increment = New Decimal(New Integer() {125, 0, 0, 327680})
        Me.UP发射频率.Location = New System.Drawing.Point(158, 22)
        Me.UP发射频率.Maximum = New Decimal(New Integer() {520, 0, 0, 0})
        Me.UP发射频率.Minimum = New Decimal(New Integer() {136, 0, 0, 0})
        Me.UP发射频率.Name = "UP发射频率"
        Me.UP发射频率.Size = New System.Drawing.Size(154, 23)
        Me.UP发射频率.TabIndex = 49
        Me.UP发射频率.Value = New Decimal(New Integer() {136, 0, 0, 0})
        '
        'LB发射联系人
        '
        Me.LB发射联系人.Location = New System.Drawing.Point(8, 52)
        Me.LB发射联系人.AutoSize = True
        Me.LB发射联系人.Name = "LB发射联系人"
        Me.LB发射联系人.TabIndex = 50
        Me.LB发射联系人.Text = "发射联系人"
        '
        'CB发射联系人
        '
        Me.CB发射联系人.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB发射联系人.FormattingEnabled = True
        Me.CB发射联系人.Location = New System.Drawing.Point(158, 49)
        Me.CB发射联系人.Name = "CB发射联系人"
        Me.CB发射联系人.Size = New System.Drawing.Size(154, 23)
        Me.CB发射联系人.TabIndex = 51
        '
        'LBcall
        '
        Me.LBcall.Location = New System.Drawing.Point(318, 52)
        Me.LBcall.AutoSize = True
        Me.LBcall.Name = "LBcall"
        Me.LBcall.TabIndex = 52
        '
        'LB发射允许条件
        '
        Me.LB发射允许条件.Location = New System.Drawing.Point(8, 79)
        Me.LB发射允许条件.AutoSize = True
        Me.LB发射允许条件.Name = "LB发射允许条件"
        Me.LB发射允许条件.TabIndex = 53
        Me.LB发射允许条件.Text = "发射允许条件"
        '
        'CB发射允许条件
        '
        Me.CB发射允许条件.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB发射允许条件.FormattingEnabled = True
        Me.CB发射允许条件.Items.AddRange(New Object() {"永远允许", "信道空闲", "色码空闲"})
        Me.CB发射允许条件.Location = New System.Drawing.Point(158, 76)
        Me.CB发射允许条件.Name = "CB发射允许条件"
        Me.CB发射允许条件.Size = New System.Drawing.Size(154, 23)
        Me.CB发射允许条件.TabIndex = 54
        '
        'LB功率级别
        '
        Me.LB功率级别.Location = New System.Drawing.Point(8, 106)
        Me.LB功率级别.AutoSize = True
        Me.LB功率级别.Name = "LB功率级别"
        Me.LB功率级别.TabIndex = 55
        Me.LB功率级别.Text = "功率级别"
        '
        'CB功率级别
        '
        Me.CB功率级别.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB功率级别.FormattingEnabled = True
        Me.CB功率级别.Items.AddRange(New Object() {"高", "低"})
        Me.CB功率级别.Location = New System.Drawing.Point(158, 103)
        Me.CB功率级别.Name = "CB功率级别"
        Me.CB功率级别.Size = New System.Drawing.Size(154, 23)
        Me.CB功率级别.TabIndex = 56
        '
        'LB紧急报警系统
        '
        Me.LB紧急报警系统.Location = New System.Drawing.Point(8, 133)
        Me.LB紧急报警系统.AutoSize = True
        Me.LB紧急报警系统.Name = "LB紧急报警系统"
        Me.LB紧急报警系统.TabIndex = 57
        Me.LB紧急报警系统.Text = "紧急报警系统"
        '
        'CB紧急报警系统
        '
        Me.CB紧急报警系统.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB紧急报警系统.FormattingEnabled = True
        Me.CB紧急报警系统.Items.AddRange(New Object() {"无"})
        Me.CB紧急报警系统.Location = New System.Drawing.Point(158, 130)
        Me.CB紧急报警系统.Name = "CB紧急报警系统"
        Me.CB紧急报警系统.Size = New System.Drawing.Size(154, 23)
        Me.CB紧急报警系统.TabIndex = 58
        '
        'LB超时禁发时间
        '
        Me.LB超时禁发时间.Location = New System.Drawing.Point(8, 160)
        Me.LB超时禁发时间.AutoSize = True
        Me.LB超时禁发时间.Name = "LB超时禁发时间"
        Me.LB超时禁发时间.TabIndex = 59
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
        Me.CB超时禁发时间.Location = New System.Drawing.Point(158, 157)
        Me.CB超时禁发时间.Name = "CB超时禁发时间"
        Me.CB超时禁发时间.Size = New System.Drawing.Size(154, 23)
        Me.CB超时禁发时间.TabIndex = 60
        '
        'CB超时禁发时间DP4
        '
        Me.CB超时禁发时间DP4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB超时禁发时间DP4.FormattingEnabled = True
        Me.CB超时禁发时间DP4.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", _
            "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.CB超时禁发时间DP4.Location = New System.Drawing.Point(158, 157)
        Me.CB超时禁发时间DP4.Name = "CB超时禁发时间DP4"
        Me.CB超时禁发时间DP4.Size = New System.Drawing.Size(154, 23)
        Me.CB超时禁发时间DP4.TabIndex = 61
        Me.CB超时禁发时间DP4.Visible = False
        '
        'LB预告警时间
        '
        Me.LB预告警时间.Location = New System.Drawing.Point(8, 187)
        Me.LB预告警时间.AutoSize = True
        Me.LB预告警时间.Name = "LB预告警时间"
        Me.LB预告警时间.TabIndex = 62
        Me.LB预告警时间.Text = "超时禁发预告警时间(秒)"
        '
        'UP预告警时间
        '
        Me.UP预告警时间.Location = New System.Drawing.Point(158, 184)
        Me.UP预告警时间.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UP预告警时间.Name = "UP预告警时间"
        Me.UP预告警时间.Size = New System.Drawing.Size(154, 23)
        Me.UP预告警时间.TabIndex = 63
        '
        'LB再按键时间
        '
        Me.LB再按键时间.Location = New System.Drawing.Point(8, 214)
        Me.LB再按键时间.AutoSize = True
        Me.LB再按键时间.Name = "LB再按键时间"
        Me.LB再按键时间.TabIndex = 64
        Me.LB再按键时间.Text = "超时禁发再按键时间(秒)"
        '
        'UP再按键时间
        '
        Me.UP再按键时间.Location = New System.Drawing.Point(158, 211)
        Me.UP再按键时间.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.UP再按键时间.Name = "UP再按键时间"
        Me.UP再按键时间.Size = New System.Drawing.Size(154, 23)
        Me.UP再按键时间.TabIndex = 65
        '
        'LB呼入接收过程发射时限
        '
        Me.LB呼入接收过程发射时限.Location = New System.Drawing.Point(8, 241)
        Me.LB呼入接收过程发射时限.AutoSize = True
        Me.LB呼入接收过程发射时限.Name = "LB呼入接收过程发射时限"
        Me.LB呼入接收过程发射时限.TabIndex = 66
        Me.LB呼入接收过程发射时限.Text = "呼入接收过程发射权限"
        '
        'CB呼入时发射时限
        '
        Me.CB呼入时发射时限.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB呼入时发射时限.FormattingEnabled = True
        Me.CB呼入时发射时限.Items.AddRange(New Object() {"永远允许", "跟随发射权限"})
        Me.CB呼入时发射时限.Location = New System.Drawing.Point(158, 238)
        Me.CB呼入时发射时限.Name = "CB呼入时发射时限"
        Me.CB呼入时发射时限.Size = New System.Drawing.Size(154, 23)
        Me.CB呼入时发射时限.TabIndex = 67
        '
        'LB短消息格式
        '
        Me.LB短消息格式.Location = New System.Drawing.Point(8, 268)
        Me.LB短消息格式.AutoSize = True
        Me.LB短消息格式.Name = "LB短消息格式"
        Me.LB短消息格式.TabIndex = 68
        Me.LB短消息格式.Text = "短消息格式"
        '
        'CB短消息格式
        '
        Me.CB短消息格式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB短消息格式.FormattingEnabled = True
        Me.CB短消息格式.Items.AddRange(New Object() {"PDT", "短数据", "SMS文本"})
        Me.CB短消息格式.Location = New System.Drawing.Point(158, 265)
        Me.CB短消息格式.Name = "CB短消息格式"
        Me.CB短消息格式.Size = New System.Drawing.Size(154, 23)
        Me.CB短消息格式.TabIndex = 69
        '
        'CK个呼确认
        '
        Me.CK个呼确认.Location = New System.Drawing.Point(8, 292)
        Me.CK个呼确认.AutoSize = True
        Me.CK个呼确认.Name = "CK个呼确认"
        Me.CK个呼确认.TabIndex = 70
        Me.CK个呼确认.Text = "个呼确认"
        Me.CK个呼确认.UseVisualStyleBackColor = True
        '
        'CK短消息确认
        '
        Me.CK短消息确认.Location = New System.Drawing.Point(158, 292)
        Me.CK短消息确认.AutoSize = True
        Me.CK短消息确认.Name = "CK短消息确认"
        Me.CK短消息确认.TabIndex = 71
        Me.CK短消息确认.Text = "短消息确认"
        Me.CK短消息确认.UseVisualStyleBackColor = True
        '
        'UG加密
        '
        Me.UG加密.Location = New System.Drawing.Point(735, 463)
        Me.UG加密.Controls.Add(Me.CK多密钥解密)
        Me.UG加密.Controls.Add(Me.CK随机密钥加密)
        Me.UG加密.Controls.Add(Me.CB加密密钥)
        Me.UG加密.Controls.Add(Me.LB基本加密密钥)
        Me.UG加密.Controls.Add(Me.CK加密)
        Me.UG加密.Name = "UG加密"
        Me.UG加密.Size = New System.Drawing.Size(260, 165)
        Me.UG加密.TabIndex = 72
        Me.UG加密.Text = "语音加密"
        '
        'CK加密
        '
        Me.CK加密.Location = New System.Drawing.Point(8, 22)
        Me.CK加密.AutoSize = True
        Me.CK加密.Name = "CK加密"
        Me.CK加密.TabIndex = 73
        Me.CK加密.Text = "加密"
        Me.CK加密.UseVisualStyleBackColor = True
        '
        'LB基本加密密钥
        '
        Me.LB基本加密密钥.Location = New System.Drawing.Point(8, 52)
        Me.LB基本加密密钥.AutoSize = True
        Me.LB基本加密密钥.Name = "LB基本加密密钥"
        Me.LB基本加密密钥.TabIndex = 74
        Me.LB基本加密密钥.Text = "加密密钥"
        '
        'CB加密密钥
        '
        Me.CB加密密钥.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB加密密钥.FormattingEnabled = True
        Me.CB加密密钥.Location = New System.Drawing.Point(8, 74)
        Me.CB加密密钥.Name = "CB加密密钥"
        Me.CB加密密钥.Size = New System.Drawing.Size(240, 23)
        Me.CB加密密钥.TabIndex = 75
        '
        'CK随机密钥加密
        '
        Me.CK随机密钥加密.Location = New System.Drawing.Point(8, 103)
        Me.CK随机密钥加密.AutoSize = True
        Me.CK随机密钥加密.Name = "CK随机密钥加密"
        Me.CK随机密钥加密.TabIndex = 76
        Me.CK随机密钥加密.Text = "随机密钥加密"
        Me.CK随机密钥加密.UseVisualStyleBackColor = True
        '
        'CK多密钥解密
        '
        Me.CK多密钥解密.Location = New System.Drawing.Point(8, 130)
        Me.CK多密钥解密.AutoSize = True
        Me.CK多密钥解密.Name = "CK多密钥解密"
        Me.CK多密钥解密.TabIndex = 77
        Me.CK多密钥解密.Text = "多密钥解密"
        Me.CK多密钥解密.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTBalias})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1000, 25)
        Me.ToolStrip1.TabIndex = 78
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TTBalias
        '
        Me.TTBalias.Name = "TTBalias"
        Me.TTBalias.Size = New System.Drawing.Size(200, 25)
        '
        'AF6数字信道1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 682)
        Me.Controls.Add(Me.TextBoxD)
        Me.Controls.Add(Me.UPDrxfreq)
        Me.Controls.Add(Me.UPDtxfreq)
        Me.Controls.Add(Me.LTpower)
        Me.Controls.Add(Me.LTCC)
        Me.Controls.Add(Me.LTSlot)
        Me.Controls.Add(Me.LTTxContact)
        Me.Controls.Add(Me.LTRxGroup)
        Me.Controls.Add(Me.LTScan)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.LB信道编号)
        Me.Controls.Add(Me.CB信道编号)
        Me.Controls.Add(Me.LBCHno)
        Me.Controls.Add(Me.LB信道别名)
        Me.Controls.Add(Me.TT信道别名)
        Me.Controls.Add(Me.BNAdd)
        Me.Controls.Add(Me.BNdel)
        Me.Controls.Add(Me.UPADDn)
        Me.Controls.Add(Me.BNaddn)
        Me.Controls.Add(Me.GBGS)
        Me.Controls.Add(Me.GB接收)
        Me.Controls.Add(Me.GB发射)
        Me.Controls.Add(Me.UG加密)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AF6数字信道1"
        Me.Text = "AF6数字信道1"
        CType(Me.UPDrxfreq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UPDtxfreq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UPADDn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP偏移, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP接收频率, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP发射频率, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP预告警时间, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP再按键时间, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBGS.ResumeLayout(False)
        Me.GBGS.PerformLayout()
        Me.GB接收.ResumeLayout(False)
        Me.GB接收.PerformLayout()
        Me.GB发射.ResumeLayout(False)
        Me.GB发射.PerformLayout()
        Me.UG加密.ResumeLayout(False)
        Me.UG加密.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBoxD As System.Windows.Forms.TextBox
    Friend WithEvents UPDrxfreq As System.Windows.Forms.NumericUpDown
    Friend WithEvents UPDtxfreq As System.Windows.Forms.NumericUpDown
    Friend WithEvents LTpower As System.Windows.Forms.ListBox
    Friend WithEvents LTCC As System.Windows.Forms.ListBox
    Friend WithEvents LTSlot As System.Windows.Forms.ListBox
    Friend WithEvents LTTxContact As System.Windows.Forms.ListBox
    Friend WithEvents LTRxGroup As System.Windows.Forms.ListBox
    Friend WithEvents LTScan As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnAlias As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnRxFreq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTxFreq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnPower As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnSlot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTxContact As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnRxGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnScan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LB信道编号 As System.Windows.Forms.Label
    Friend WithEvents CB信道编号 As System.Windows.Forms.ComboBox
    Friend WithEvents LBCHno As System.Windows.Forms.Label
    Friend WithEvents LB信道别名 As System.Windows.Forms.Label
    Friend WithEvents TT信道别名 As System.Windows.Forms.TextBox
    Friend WithEvents BNAdd As System.Windows.Forms.Button
    Friend WithEvents BNdel As System.Windows.Forms.Button
    Friend WithEvents UPADDn As System.Windows.Forms.NumericUpDown
    Friend WithEvents BNaddn As System.Windows.Forms.Button
    Friend WithEvents GBGS As System.Windows.Forms.GroupBox
    Friend WithEvents CK频率同步 As System.Windows.Forms.CheckBox
    Friend WithEvents LB偏移 As System.Windows.Forms.Label
    Friend WithEvents UP偏移 As System.Windows.Forms.NumericUpDown
    Friend WithEvents BNcopyR As System.Windows.Forms.Button
    Friend WithEvents BNcopyT As System.Windows.Forms.Button
    Friend WithEvents GB接收 As System.Windows.Forms.GroupBox
    Friend WithEvents LB接收频率 As System.Windows.Forms.Label
    Friend WithEvents UP接收频率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB色码 As System.Windows.Forms.Label
    Friend WithEvents CB色码 As System.Windows.Forms.ComboBox
    Friend WithEvents LB时隙 As System.Windows.Forms.Label
    Friend WithEvents CB时隙 As System.Windows.Forms.ComboBox
    Friend WithEvents LB接收组列表 As System.Windows.Forms.Label
    Friend WithEvents CB接收组列表 As System.Windows.Forms.ComboBox
    Friend WithEvents LB扫描列表 As System.Windows.Forms.Label
    Friend WithEvents CB扫描列表 As System.Windows.Forms.ComboBox
    Friend WithEvents LB定时前导首选项 As System.Windows.Forms.Label
    Friend WithEvents CB定时前导首选项 As System.Windows.Forms.ComboBox
    Friend WithEvents CK自动开始扫描 As System.Windows.Forms.CheckBox
    Friend WithEvents CK单独工作 As System.Windows.Forms.CheckBox
    Friend WithEvents CK只接收 As System.Windows.Forms.CheckBox
    Friend WithEvents CK脱网 As System.Windows.Forms.CheckBox
    Friend WithEvents CK直通双时隙 As System.Windows.Forms.CheckBox
    Friend WithEvents CK紧急呼叫指示 As System.Windows.Forms.CheckBox
    Friend WithEvents CK紧急警报指示 As System.Windows.Forms.CheckBox
    Friend WithEvents CK紧急警报回复 As System.Windows.Forms.CheckBox
    Friend WithEvents GB发射 As System.Windows.Forms.GroupBox
    Friend WithEvents LB发射频率 As System.Windows.Forms.Label
    Friend WithEvents UP发射频率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB发射联系人 As System.Windows.Forms.Label
    Friend WithEvents CB发射联系人 As System.Windows.Forms.ComboBox
    Friend WithEvents LBcall As System.Windows.Forms.Label
    Friend WithEvents LB发射允许条件 As System.Windows.Forms.Label
    Friend WithEvents CB发射允许条件 As System.Windows.Forms.ComboBox
    Friend WithEvents LB功率级别 As System.Windows.Forms.Label
    Friend WithEvents CB功率级别 As System.Windows.Forms.ComboBox
    Friend WithEvents LB紧急报警系统 As System.Windows.Forms.Label
    Friend WithEvents CB紧急报警系统 As System.Windows.Forms.ComboBox
    Friend WithEvents LB超时禁发时间 As System.Windows.Forms.Label
    Friend WithEvents CB超时禁发时间 As System.Windows.Forms.ComboBox
    Friend WithEvents CB超时禁发时间DP4 As System.Windows.Forms.ComboBox
    Friend WithEvents LB预告警时间 As System.Windows.Forms.Label
    Friend WithEvents UP预告警时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB再按键时间 As System.Windows.Forms.Label
    Friend WithEvents UP再按键时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB呼入接收过程发射时限 As System.Windows.Forms.Label
    Friend WithEvents CB呼入时发射时限 As System.Windows.Forms.ComboBox
    Friend WithEvents LB短消息格式 As System.Windows.Forms.Label
    Friend WithEvents CB短消息格式 As System.Windows.Forms.ComboBox
    Friend WithEvents CK个呼确认 As System.Windows.Forms.CheckBox
    Friend WithEvents CK短消息确认 As System.Windows.Forms.CheckBox
    Friend WithEvents UG加密 As Valredex.UGbox
    Friend WithEvents CK加密 As System.Windows.Forms.CheckBox
    Friend WithEvents LB基本加密密钥 As System.Windows.Forms.Label
    Friend WithEvents CB加密密钥 As System.Windows.Forms.ComboBox
    Friend WithEvents CK随机密钥加密 As System.Windows.Forms.CheckBox
    Friend WithEvents CK多密钥解密 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TTBalias As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
