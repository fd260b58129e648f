<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFCA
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
        Me.UPDTxfreq = New System.Windows.Forms.NumericUpDown()
        Me.LTpower = New System.Windows.Forms.ListBox()
        Me.LTrxonly = New System.Windows.Forms.ListBox()
        Me.LTRxtone = New System.Windows.Forms.ListBox()
        Me.LTTxtone = New System.Windows.Forms.ListBox()
        Me.LTScan = New System.Windows.Forms.ListBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ColumnNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnaAlias = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRxFreq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTxFreq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnPower = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRxOnly = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRxTone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTxTone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnScan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LB信道编号 = New System.Windows.Forms.Label()
        Me.CB信道编号 = New System.Windows.Forms.ComboBox()
        Me.LB信道别名 = New System.Windows.Forms.Label()
        Me.TT信道别名 = New System.Windows.Forms.TextBox()
        Me.LB信道间隔 = New System.Windows.Forms.Label()
        Me.CB信道间隔 = New System.Windows.Forms.ComboBox()
        Me.BNadd = New System.Windows.Forms.Button()
        Me.BNdel = New System.Windows.Forms.Button()
        Me.UPADDn = New System.Windows.Forms.NumericUpDown()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.LB接收频率 = New System.Windows.Forms.Label()
        Me.UP接收频率 = New System.Windows.Forms.NumericUpDown()
        Me.LB亚音解码 = New System.Windows.Forms.Label()
        Me.CB亚音解码 = New System.Windows.Forms.ComboBox()
        Me.LB接收静噪模式 = New System.Windows.Forms.Label()
        Me.CB接收静噪模式 = New System.Windows.Forms.ComboBox()
        Me.LB扫描漫游列表 = New System.Windows.Forms.Label()
        Me.CB扫描列表A = New System.Windows.Forms.ComboBox()
        Me.CK自动开始扫描 = New System.Windows.Forms.CheckBox()
        Me.CK耳语 = New System.Windows.Forms.CheckBox()
        Me.CK只接收 = New System.Windows.Forms.CheckBox()
        Me.CK脱网 = New System.Windows.Forms.CheckBox()
        Me.GB2 = New System.Windows.Forms.GroupBox()
        Me.LB发射频率 = New System.Windows.Forms.Label()
        Me.UP发射频率 = New System.Windows.Forms.NumericUpDown()
        Me.LB亚音编码 = New System.Windows.Forms.Label()
        Me.CB亚音编码 = New System.Windows.Forms.ComboBox()
        Me.LB发射允许条件 = New System.Windows.Forms.Label()
        Me.CB发射允许条件 = New System.Windows.Forms.ComboBox()
        Me.LB功率级别 = New System.Windows.Forms.Label()
        Me.CB功率级别A = New System.Windows.Forms.ComboBox()
        Me.LB紧急报警系统 = New System.Windows.Forms.Label()
        Me.CB紧急报警系统 = New System.Windows.Forms.ComboBox()
        Me.LB超时禁发时间 = New System.Windows.Forms.Label()
        Me.CB超时禁发时间 = New System.Windows.Forms.ComboBox()
        Me.CB超时禁发时间AP4 = New System.Windows.Forms.ComboBox()
        Me.LB预告警时间 = New System.Windows.Forms.Label()
        Me.UP预告警时间 = New System.Windows.Forms.NumericUpDown()
        Me.LB再按键时间 = New System.Windows.Forms.Label()
        Me.UP再按键时间 = New System.Windows.Forms.NumericUpDown()
        Me.LB复位时间 = New System.Windows.Forms.Label()
        Me.UP复位时间 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CK尾音消除 = New System.Windows.Forms.CheckBox()
        Me.LB亚音频尾音消除 = New System.Windows.Forms.Label()
        Me.CB亚音频尾音消除 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CBTailHZ = New System.Windows.Forms.ComboBox()
        Me.GBGS = New System.Windows.Forms.GroupBox()
        Me.CK频率同步 = New System.Windows.Forms.CheckBox()
        Me.Ck亚音同步 = New System.Windows.Forms.CheckBox()
        Me.LB偏移 = New System.Windows.Forms.Label()
        Me.UP偏移 = New System.Windows.Forms.NumericUpDown()
        Me.BNcopyR = New System.Windows.Forms.Button()
        Me.BNcopyT = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TTBalias = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GBGS.SuspendLayout()
        CType(Me.UPDrxfreq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UPDTxfreq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UPADDn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP接收频率, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP发射频率, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP预告警时间, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP再按键时间, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP复位时间, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP偏移, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'UPDTxfreq
        '
        Me.UPDTxfreq.DecimalPlaces = 5
        Me.UPDTxfreq.Increment = New Decimal(New Integer() {125, 0, 0, 327680})
        Me.UPDTxfreq.Location = New System.Drawing.Point(5, 60)
        Me.UPDTxfreq.Maximum = New Decimal(New Integer() {520, 0, 0, 0})
        Me.UPDTxfreq.Minimum = New Decimal(New Integer() {136, 0, 0, 0})
        Me.UPDTxfreq.Name = "UPDTxfreq"
        Me.UPDTxfreq.Size = New System.Drawing.Size(100, 23)
        Me.UPDTxfreq.TabIndex = 2
        Me.UPDTxfreq.Value = New Decimal(New Integer() {136, 0, 0, 0})
        Me.UPDTxfreq.Visible = False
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
        'LTrxonly
        '
        Me.LTrxonly.FormattingEnabled = True
        Me.LTrxonly.ItemHeight = 15
        Me.LTrxonly.Items.AddRange(New Object() {"否", "是"})
        Me.LTrxonly.Location = New System.Drawing.Point(5, 60)
        Me.LTrxonly.Name = "LTrxonly"
        Me.LTrxonly.Size = New System.Drawing.Size(120, 94)
        Me.LTrxonly.TabIndex = 4
        Me.LTrxonly.Visible = False
        '
        'LTRxtone
        '
        Me.LTRxtone.FormattingEnabled = True
        Me.LTRxtone.ItemHeight = 15
        Me.LTRxtone.Items.AddRange(New Object() {"无", "670", "693", "719", "744", "770", "797", "825", "854", "885", "915", "948", "974", "1000", _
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
        Me.LTRxtone.Location = New System.Drawing.Point(5, 60)
        Me.LTRxtone.Name = "LTRxtone"
        Me.LTRxtone.Size = New System.Drawing.Size(120, 94)
        Me.LTRxtone.TabIndex = 5
        Me.LTRxtone.Visible = False
        '
        'LTTxtone
        '
        Me.LTTxtone.FormattingEnabled = True
        Me.LTTxtone.ItemHeight = 15
        Me.LTTxtone.Items.AddRange(New Object() {"无", "670", "693", "719", "744", "770", "797", "825", "854", "885", "915", "948", "974", "1000", _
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
        Me.LTTxtone.Location = New System.Drawing.Point(5, 60)
        Me.LTTxtone.Name = "LTTxtone"
        Me.LTTxtone.Size = New System.Drawing.Size(120, 94)
        Me.LTTxtone.TabIndex = 6
        Me.LTTxtone.Visible = False
        '
        'LTScan
        '
        Me.LTScan.FormattingEnabled = True
        Me.LTScan.ItemHeight = 15
        Me.LTScan.Items.AddRange(New Object() {"无"})
        Me.LTScan.Location = New System.Drawing.Point(5, 60)
        Me.LTScan.Name = "LTScan"
        Me.LTScan.Size = New System.Drawing.Size(120, 94)
        Me.LTScan.TabIndex = 7
        Me.LTScan.Visible = False
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnNo, Me.ColumnaAlias, Me.ColumnRxFreq, Me.ColumnTxFreq, Me.ColumnPower, Me.ColumnRxOnly, Me.ColumnRxTone, Me.ColumnTxTone, Me.ColumnScan})
        Me.DGV.Location = New System.Drawing.Point(5, 28)
        Me.DGV.MultiSelect = False
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Name = "DGV"
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(990, 280)
        Me.DGV.TabIndex = 8
        '
        'ColumnNo
        '
        Me.ColumnNo.HeaderText = "序号"
        Me.ColumnNo.Name = "ColumnNo"
        Me.ColumnNo.ReadOnly = True
        Me.ColumnNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnNo.Width = 50
        '
        'ColumnaAlias
        '
        Me.ColumnaAlias.HeaderText = "信道别名"
        Me.ColumnaAlias.Name = "ColumnaAlias"
        Me.ColumnaAlias.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnaAlias.Width = 130
        '
        'ColumnRxFreq
        '
        Me.ColumnRxFreq.HeaderText = "接收频率"
        Me.ColumnRxFreq.Name = "ColumnRxFreq"
        Me.ColumnRxFreq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnRxFreq.Width = 110
        '
        'ColumnTxFreq
        '
        Me.ColumnTxFreq.HeaderText = "发射频率"
        Me.ColumnTxFreq.Name = "ColumnTxFreq"
        Me.ColumnTxFreq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnTxFreq.Width = 110
        '
        'ColumnPower
        '
        Me.ColumnPower.HeaderText = "功率"
        Me.ColumnPower.Name = "ColumnPower"
        Me.ColumnPower.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnPower.Width = 70
        '
        'ColumnRxOnly
        '
        Me.ColumnRxOnly.HeaderText = "只接收"
        Me.ColumnRxOnly.Name = "ColumnRxOnly"
        Me.ColumnRxOnly.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnRxOnly.Width = 70
        '
        'ColumnRxTone
        '
        Me.ColumnRxTone.HeaderText = "接收亚音解码"
        Me.ColumnRxTone.Name = "ColumnRxTone"
        Me.ColumnRxTone.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnRxTone.Width = 110
        '
        'ColumnTxTone
        '
        Me.ColumnTxTone.HeaderText = "发射亚音编码"
        Me.ColumnTxTone.Name = "ColumnTxTone"
        Me.ColumnTxTone.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnTxTone.Width = 110
        '
        'ColumnScan
        '
        Me.ColumnScan.HeaderText = "扫描列表"
        Me.ColumnScan.Name = "ColumnScan"
        Me.ColumnScan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnScan.Width = 130
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(0, 313)
        Me.Panel2.Controls.Add(Me.GBGS)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.GB2)
        Me.Panel2.Controls.Add(Me.GB1)
        Me.Panel2.Controls.Add(Me.UPADDn)
        Me.Panel2.Controls.Add(Me.BNdel)
        Me.Panel2.Controls.Add(Me.BNadd)
        Me.Panel2.Controls.Add(Me.CB信道间隔)
        Me.Panel2.Controls.Add(Me.LB信道间隔)
        Me.Panel2.Controls.Add(Me.TT信道别名)
        Me.Panel2.Controls.Add(Me.LB信道别名)
        Me.Panel2.Controls.Add(Me.CB信道编号)
        Me.Panel2.Controls.Add(Me.LB信道编号)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1000, 353)
        Me.Panel2.TabIndex = 9
        '
        'LB信道编号
        '
        Me.LB信道编号.Location = New System.Drawing.Point(5, 8)
        Me.LB信道编号.AutoSize = True
        Me.LB信道编号.Name = "LB信道编号"
        Me.LB信道编号.TabIndex = 10
        Me.LB信道编号.Text = "信道序号"
        '
        'CB信道编号
        '
        Me.CB信道编号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB信道编号.FormattingEnabled = True
        Me.CB信道编号.Location = New System.Drawing.Point(95, 5)
        Me.CB信道编号.Name = "CB信道编号"
        Me.CB信道编号.Size = New System.Drawing.Size(70, 23)
        Me.CB信道编号.TabIndex = 11
        '
        'LB信道别名
        '
        Me.LB信道别名.Location = New System.Drawing.Point(175, 8)
        Me.LB信道别名.AutoSize = True
        Me.LB信道别名.Name = "LB信道别名"
        Me.LB信道别名.TabIndex = 12
        Me.LB信道别名.Text = "信道别名"
        '
        'TT信道别名
        '
        Me.TT信道别名.Location = New System.Drawing.Point(265, 5)
        Me.TT信道别名.Name = "TT信道别名"
        Me.TT信道别名.Size = New System.Drawing.Size(134, 23)
        Me.TT信道别名.TabIndex = 13
        '
        'LB信道间隔
        '
        Me.LB信道间隔.Location = New System.Drawing.Point(405, 8)
        Me.LB信道间隔.AutoSize = True
        Me.LB信道间隔.Name = "LB信道间隔"
        Me.LB信道间隔.TabIndex = 14
        Me.LB信道间隔.Text = "信道间隔"
        '
        'CB信道间隔
        '
        Me.CB信道间隔.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB信道间隔.FormattingEnabled = True
        Me.CB信道间隔.Items.AddRange(New Object() {"12.5KHz", "25KHz"})
        Me.CB信道间隔.Location = New System.Drawing.Point(495, 5)
        Me.CB信道间隔.Name = "CB信道间隔"
        Me.CB信道间隔.Size = New System.Drawing.Size(90, 23)
        Me.CB信道间隔.TabIndex = 15
        '
        'BNadd
        '
        Me.BNadd.Location = New System.Drawing.Point(595, 5)
        Me.BNadd.Name = "BNadd"
        Me.BNadd.Size = New System.Drawing.Size(90, 25)
        Me.BNadd.TabIndex = 16
        Me.BNadd.Text = "新增"
        Me.BNadd.UseVisualStyleBackColor = True
        '
        'BNdel
        '
        Me.BNdel.Location = New System.Drawing.Point(690, 5)
        Me.BNdel.Name = "BNdel"
        Me.BNdel.Size = New System.Drawing.Size(90, 25)
        Me.BNdel.TabIndex = 17
        Me.BNdel.Text = "删除"
        Me.BNdel.UseVisualStyleBackColor = True
        '
        'UPADDn
        '
        Me.UPADDn.Location = New System.Drawing.Point(785, 5)
        Me.UPADDn.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
        Me.UPADDn.Name = "UPADDn"
        Me.UPADDn.Size = New System.Drawing.Size(60, 23)
        Me.UPADDn.TabIndex = 18
        '
        'GB1
        '
        Me.GB1.Location = New System.Drawing.Point(5, 35)
        Me.GB1.Controls.Add(Me.CK脱网)
        Me.GB1.Controls.Add(Me.CK只接收)
        Me.GB1.Controls.Add(Me.CK耳语)
        Me.GB1.Controls.Add(Me.CK自动开始扫描)
        Me.GB1.Controls.Add(Me.CB扫描列表A)
        Me.GB1.Controls.Add(Me.LB扫描漫游列表)
        Me.GB1.Controls.Add(Me.CB接收静噪模式)
        Me.GB1.Controls.Add(Me.LB接收静噪模式)
        Me.GB1.Controls.Add(Me.CB亚音解码)
        Me.GB1.Controls.Add(Me.LB亚音解码)
        Me.GB1.Controls.Add(Me.UP接收频率)
        Me.GB1.Controls.Add(Me.LB接收频率)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(322, 192)
        Me.GB1.TabIndex = 19
        Me.GB1.Text = "接收"
        '
        'LB接收频率
        '
        Me.LB接收频率.Location = New System.Drawing.Point(8, 25)
        Me.LB接收频率.AutoSize = True
        Me.LB接收频率.Name = "LB接收频率"
        Me.LB接收频率.TabIndex = 20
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
        Me.UP接收频率.TabIndex = 21
        Me.UP接收频率.Value = New Decimal(New Integer() {136, 0, 0, 0})
        '
        'LB亚音解码
        '
        Me.LB亚音解码.Location = New System.Drawing.Point(8, 52)
        Me.LB亚音解码.AutoSize = True
        Me.LB亚音解码.Name = "LB亚音解码"
        Me.LB亚音解码.TabIndex = 22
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
        Me.CB亚音解码.Location = New System.Drawing.Point(158, 49)
        Me.CB亚音解码.Name = "CB亚音解码"
        Me.CB亚音解码.Size = New System.Drawing.Size(154, 23)
        Me.CB亚音解码.TabIndex = 23
        '
        'LB接收静噪模式
        '
        Me.LB接收静噪模式.Location = New System.Drawing.Point(8, 79)
        Me.LB接收静噪模式.AutoSize = True
        Me.LB接收静噪模式.Name = "LB接收静噪模式"
        Me.LB接收静噪模式.TabIndex = 24
        Me.LB接收静噪模式.Text = "接收静噪模式"
        '
        'CB接收静噪模式
        '
        Me.CB接收静噪模式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB接收静噪模式.FormattingEnabled = True
        Me.CB接收静噪模式.Items.AddRange(New Object() {"载波", "亚音"})
        Me.CB接收静噪模式.Location = New System.Drawing.Point(158, 76)
        Me.CB接收静噪模式.Name = "CB接收静噪模式"
        Me.CB接收静噪模式.Size = New System.Drawing.Size(154, 23)
        Me.CB接收静噪模式.TabIndex = 25
        '
        'LB扫描漫游列表
        '
        Me.LB扫描漫游列表.Location = New System.Drawing.Point(8, 106)
        Me.LB扫描漫游列表.AutoSize = True
        Me.LB扫描漫游列表.Name = "LB扫描漫游列表"
        Me.LB扫描漫游列表.TabIndex = 26
        Me.LB扫描漫游列表.Text = "扫描列表"
        '
        'CB扫描列表A
        '
        Me.CB扫描列表A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB扫描列表A.FormattingEnabled = True
        Me.CB扫描列表A.Items.AddRange(New Object() {"无"})
        Me.CB扫描列表A.Location = New System.Drawing.Point(158, 103)
        Me.CB扫描列表A.Name = "CB扫描列表A"
        Me.CB扫描列表A.Size = New System.Drawing.Size(154, 23)
        Me.CB扫描列表A.TabIndex = 27
        '
        'CK自动开始扫描
        '
        Me.CK自动开始扫描.Location = New System.Drawing.Point(8, 130)
        Me.CK自动开始扫描.AutoSize = True
        Me.CK自动开始扫描.Name = "CK自动开始扫描"
        Me.CK自动开始扫描.TabIndex = 28
        Me.CK自动开始扫描.Text = "自动开始扫描"
        Me.CK自动开始扫描.UseVisualStyleBackColor = True
        '
        'CK耳语
        '
        Me.CK耳语.Location = New System.Drawing.Point(158, 130)
        Me.CK耳语.AutoSize = True
        Me.CK耳语.Name = "CK耳语"
        Me.CK耳语.TabIndex = 29
        Me.CK耳语.Text = "耳语"
        Me.CK耳语.UseVisualStyleBackColor = True
        '
        'CK只接收
        '
        Me.CK只接收.Location = New System.Drawing.Point(8, 157)
        Me.CK只接收.AutoSize = True
        Me.CK只接收.Name = "CK只接收"
        Me.CK只接收.TabIndex = 30
        Me.CK只接收.Text = "只接收"
        Me.CK只接收.UseVisualStyleBackColor = True
        '
        'CK脱网
        '
        Me.CK脱网.Location = New System.Drawing.Point(158, 157)
        Me.CK脱网.AutoSize = True
        Me.CK脱网.Name = "CK脱网"
        Me.CK脱网.TabIndex = 31
        Me.CK脱网.Text = "脱网"
        Me.CK脱网.UseVisualStyleBackColor = True
        '
        'GB2
        '
        Me.GB2.Location = New System.Drawing.Point(332, 35)
        Me.GB2.Controls.Add(Me.UP复位时间)
        Me.GB2.Controls.Add(Me.LB复位时间)
        Me.GB2.Controls.Add(Me.UP再按键时间)
        Me.GB2.Controls.Add(Me.LB再按键时间)
        Me.GB2.Controls.Add(Me.UP预告警时间)
        Me.GB2.Controls.Add(Me.LB预告警时间)
        Me.GB2.Controls.Add(Me.CB超时禁发时间AP4)
        Me.GB2.Controls.Add(Me.CB超时禁发时间)
        Me.GB2.Controls.Add(Me.LB超时禁发时间)
        Me.GB2.Controls.Add(Me.CB紧急报警系统)
        Me.GB2.Controls.Add(Me.LB紧急报警系统)
        Me.GB2.Controls.Add(Me.CB功率级别A)
        Me.GB2.Controls.Add(Me.LB功率级别)
        Me.GB2.Controls.Add(Me.CB发射允许条件)
        Me.GB2.Controls.Add(Me.LB发射允许条件)
        Me.GB2.Controls.Add(Me.CB亚音编码)
        Me.GB2.Controls.Add(Me.LB亚音编码)
        Me.GB2.Controls.Add(Me.UP发射频率)
        Me.GB2.Controls.Add(Me.LB发射频率)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(322, 273)
        Me.GB2.TabIndex = 32
        Me.GB2.Text = "发射"
        '
        'LB发射频率
        '
        Me.LB发射频率.Location = New System.Drawing.Point(8, 25)
        Me.LB发射频率.AutoSize = True
        Me.LB发射频率.Name = "LB发射频率"
        Me.LB发射频率.TabIndex = 33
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
        Me.UP发射频率.TabIndex = 34
        Me.UP发射频率.Value = New Decimal(New Integer() {136, 0, 0, 0})
        '
        'LB亚音编码
        '
        Me.LB亚音编码.Location = New System.Drawing.Point(8, 52)
        Me.LB亚音编码.AutoSize = True
        Me.LB亚音编码.Name = "LB亚音编码"
        Me.LB亚音编码.TabIndex = 35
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
        Me.CB亚音编码.Location = New System.Drawing.Point(158, 49)
        Me.CB亚音编码.Name = "CB亚音编码"
        Me.CB亚音编码.Size = New System.Drawing.Size(154, 23)
        Me.CB亚音编码.TabIndex = 36
        '
        'LB发射允许条件
        '
        Me.LB发射允许条件.Location = New System.Drawing.Point(8, 79)
        Me.LB发射允许条件.AutoSize = True
        Me.LB发射允许条件.Name = "LB发射允许条件"
        Me.LB发射允许条件.TabIndex = 37
        Me.LB发射允许条件.Text = "发射允许条件"
        '
        'CB发射允许条件
        '
        Me.CB发射允许条件.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB发射允许条件.FormattingEnabled = True
        Me.CB发射允许条件.Items.AddRange(New Object() {"永远允许", "信道空闲"})
        Me.CB发射允许条件.Location = New System.Drawing.Point(158, 76)
        Me.CB发射允许条件.Name = "CB发射允许条件"
        Me.CB发射允许条件.Size = New System.Drawing.Size(154, 23)
        Me.CB发射允许条件.TabIndex = 38
        '
        'LB功率级别
        '
        Me.LB功率级别.Location = New System.Drawing.Point(8, 106)
        Me.LB功率级别.AutoSize = True
        Me.LB功率级别.Name = "LB功率级别"
        Me.LB功率级别.TabIndex = 39
        Me.LB功率级别.Text = "功率级别"
        '
        'CB功率级别A
        '
        Me.CB功率级别A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB功率级别A.FormattingEnabled = True
        Me.CB功率级别A.Items.AddRange(New Object() {"高", "低"})
        Me.CB功率级别A.Location = New System.Drawing.Point(158, 103)
        Me.CB功率级别A.Name = "CB功率级别A"
        Me.CB功率级别A.Size = New System.Drawing.Size(154, 23)
        Me.CB功率级别A.TabIndex = 40
        '
        'LB紧急报警系统
        '
        Me.LB紧急报警系统.Location = New System.Drawing.Point(8, 133)
        Me.LB紧急报警系统.AutoSize = True
        Me.LB紧急报警系统.Name = "LB紧急报警系统"
        Me.LB紧急报警系统.TabIndex = 41
        Me.LB紧急报警系统.Text = "紧急报警系统"
        '
        'CB紧急报警系统
        '
        Me.CB紧急报警系统.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB紧急报警系统.FormattingEnabled = True
        Me.CB紧急报警系统.Items.AddRange(New Object() {"无", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.CB紧急报警系统.Location = New System.Drawing.Point(158, 130)
        Me.CB紧急报警系统.Name = "CB紧急报警系统"
        Me.CB紧急报警系统.Size = New System.Drawing.Size(154, 23)
        Me.CB紧急报警系统.TabIndex = 42
        '
        'LB超时禁发时间
        '
        Me.LB超时禁发时间.Location = New System.Drawing.Point(8, 160)
        Me.LB超时禁发时间.AutoSize = True
        Me.LB超时禁发时间.Name = "LB超时禁发时间"
        Me.LB超时禁发时间.TabIndex = 43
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
        Me.CB超时禁发时间.TabIndex = 44
        '
        'CB超时禁发时间AP4
        '
        Me.CB超时禁发时间AP4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB超时禁发时间AP4.FormattingEnabled = True
        Me.CB超时禁发时间AP4.Items.AddRange(New Object() {"3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", _
            "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.CB超时禁发时间AP4.Location = New System.Drawing.Point(158, 157)
        Me.CB超时禁发时间AP4.Name = "CB超时禁发时间AP4"
        Me.CB超时禁发时间AP4.Size = New System.Drawing.Size(154, 23)
        Me.CB超时禁发时间AP4.TabIndex = 45
        Me.CB超时禁发时间AP4.Visible = False
        '
        'LB预告警时间
        '
        Me.LB预告警时间.Location = New System.Drawing.Point(8, 187)
        Me.LB预告警时间.AutoSize = True
        Me.LB预告警时间.Name = "LB预告警时间"
        Me.LB预告警时间.TabIndex = 46
        Me.LB预告警时间.Text = "超时禁发预告警时间(秒)"
        '
        'UP预告警时间
        '
        Me.UP预告警时间.Location = New System.Drawing.Point(158, 184)
        Me.UP预告警时间.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UP预告警时间.Name = "UP预告警时间"
        Me.UP预告警时间.Size = New System.Drawing.Size(154, 23)
        Me.UP预告警时间.TabIndex = 47
        '
        'LB再按键时间
        '
        Me.LB再按键时间.Location = New System.Drawing.Point(8, 214)
        Me.LB再按键时间.AutoSize = True
        Me.LB再按键时间.Name = "LB再按键时间"
        Me.LB再按键时间.TabIndex = 48
        Me.LB再按键时间.Text = "超时禁发再按键时间(秒)"
        '
        'UP再按键时间
        '
        Me.UP再按键时间.Location = New System.Drawing.Point(158, 211)
        Me.UP再按键时间.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.UP再按键时间.Name = "UP再按键时间"
        Me.UP再按键时间.Size = New System.Drawing.Size(154, 23)
        Me.UP再按键时间.TabIndex = 49
        '
        'LB复位时间
        '
        Me.LB复位时间.Location = New System.Drawing.Point(8, 241)
        Me.LB复位时间.AutoSize = True
        Me.LB复位时间.Name = "LB复位时间"
        Me.LB复位时间.TabIndex = 50
        Me.LB复位时间.Text = "超时禁发复位时间(秒)"
        '
        'UP复位时间
        '
        Me.UP复位时间.Location = New System.Drawing.Point(158, 238)
        Me.UP复位时间.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.UP复位时间.Name = "UP复位时间"
        Me.UP复位时间.Size = New System.Drawing.Size(154, 23)
        Me.UP复位时间.TabIndex = 51
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(5, 232)
        Me.GroupBox1.Controls.Add(Me.CBTailHZ)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CB亚音频尾音消除)
        Me.GroupBox1.Controls.Add(Me.LB亚音频尾音消除)
        Me.GroupBox1.Controls.Add(Me.CK尾音消除)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(322, 111)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.Text = "CTCSS/DCS尾音"
        '
        'CK尾音消除
        '
        Me.CK尾音消除.Location = New System.Drawing.Point(8, 22)
        Me.CK尾音消除.AutoSize = True
        Me.CK尾音消除.Name = "CK尾音消除"
        Me.CK尾音消除.TabIndex = 53
        Me.CK尾音消除.Text = "尾音消除"
        Me.CK尾音消除.UseVisualStyleBackColor = True
        '
        'LB亚音频尾音消除
        '
        Me.LB亚音频尾音消除.Location = New System.Drawing.Point(8, 52)
        Me.LB亚音频尾音消除.AutoSize = True
        Me.LB亚音频尾音消除.Name = "LB亚音频尾音消除"
        Me.LB亚音频尾音消除.TabIndex = 54
        Me.LB亚音频尾音消除.Text = "亚音频尾音消除(度)"
        '
        'CB亚音频尾音消除
        '
        Me.CB亚音频尾音消除.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB亚音频尾音消除.FormattingEnabled = True
        Me.CB亚音频尾音消除.Items.AddRange(New Object() {"120", "180", "240"})
        Me.CB亚音频尾音消除.Location = New System.Drawing.Point(158, 49)
        Me.CB亚音频尾音消除.Name = "CB亚音频尾音消除"
        Me.CB亚音频尾音消除.Size = New System.Drawing.Size(90, 23)
        Me.CB亚音频尾音消除.TabIndex = 55
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 79)
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "频率(Hz)"
        '
        'CBTailHZ
        '
        Me.CBTailHZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTailHZ.FormattingEnabled = True
        Me.CBTailHZ.Items.AddRange(New Object() {"55", "62"})
        Me.CBTailHZ.Location = New System.Drawing.Point(158, 76)
        Me.CBTailHZ.Name = "CBTailHZ"
        Me.CBTailHZ.Size = New System.Drawing.Size(90, 23)
        Me.CBTailHZ.TabIndex = 57
        '
        'GBGS
        '
        Me.GBGS.Location = New System.Drawing.Point(659, 35)
        Me.GBGS.Controls.Add(Me.BNcopyT)
        Me.GBGS.Controls.Add(Me.BNcopyR)
        Me.GBGS.Controls.Add(Me.UP偏移)
        Me.GBGS.Controls.Add(Me.LB偏移)
        Me.GBGS.Controls.Add(Me.Ck亚音同步)
        Me.GBGS.Controls.Add(Me.CK频率同步)
        Me.GBGS.Name = "GBGS"
        Me.GBGS.Size = New System.Drawing.Size(292, 113)
        Me.GBGS.TabIndex = 58
        Me.GBGS.Text = "全局设置"
        '
        'CK频率同步
        '
        Me.CK频率同步.Location = New System.Drawing.Point(8, 22)
        Me.CK频率同步.AutoSize = True
        Me.CK频率同步.Name = "CK频率同步"
        Me.CK频率同步.TabIndex = 59
        Me.CK频率同步.Text = "频率同步"
        Me.CK频率同步.UseVisualStyleBackColor = True
        '
        'Ck亚音同步
        '
        Me.Ck亚音同步.Location = New System.Drawing.Point(148, 22)
        Me.Ck亚音同步.AutoSize = True
        Me.Ck亚音同步.Name = "Ck亚音同步"
        Me.Ck亚音同步.TabIndex = 60
        Me.Ck亚音同步.Text = "亚音同步"
        Me.Ck亚音同步.UseVisualStyleBackColor = True
        '
        'LB偏移
        '
        Me.LB偏移.Location = New System.Drawing.Point(8, 52)
        Me.LB偏移.AutoSize = True
        Me.LB偏移.Name = "LB偏移"
        Me.LB偏移.TabIndex = 61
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
        Me.UP偏移.TabIndex = 62
        '
        'BNcopyR
        '
        Me.BNcopyR.Location = New System.Drawing.Point(8, 76)
        Me.BNcopyR.Name = "BNcopyR"
        Me.BNcopyR.Size = New System.Drawing.Size(90, 25)
        Me.BNcopyR.TabIndex = 63
        Me.BNcopyR.Text = "RX偏移TX"
        Me.BNcopyR.UseVisualStyleBackColor = True
        '
        'BNcopyT
        '
        Me.BNcopyT.Location = New System.Drawing.Point(103, 76)
        Me.BNcopyT.Name = "BNcopyT"
        Me.BNcopyT.Size = New System.Drawing.Size(90, 25)
        Me.BNcopyT.TabIndex = 64
        Me.BNcopyT.Text = "TX偏移RX"
        Me.BNcopyT.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTBalias})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1000, 25)
        Me.ToolStrip1.TabIndex = 65
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TTBalias
        '
        Me.TTBalias.Name = "TTBalias"
        Me.TTBalias.Size = New System.Drawing.Size(200, 25)
        '
        'AFCA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 666)
        Me.Controls.Add(Me.TextBoxD)
        Me.Controls.Add(Me.UPDrxfreq)
        Me.Controls.Add(Me.UPDTxfreq)
        Me.Controls.Add(Me.LTpower)
        Me.Controls.Add(Me.LTrxonly)
        Me.Controls.Add(Me.LTRxtone)
        Me.Controls.Add(Me.LTTxtone)
        Me.Controls.Add(Me.LTScan)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AFCA"
        Me.Text = "AFCA"
        CType(Me.UPDrxfreq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UPDTxfreq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UPADDn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP接收频率, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP发射频率, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP预告警时间, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP再按键时间, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP复位时间, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP偏移, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GBGS.ResumeLayout(False)
        Me.GBGS.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBoxD As System.Windows.Forms.TextBox
    Friend WithEvents UPDrxfreq As System.Windows.Forms.NumericUpDown
    Friend WithEvents UPDTxfreq As System.Windows.Forms.NumericUpDown
    Friend WithEvents LTpower As System.Windows.Forms.ListBox
    Friend WithEvents LTrxonly As System.Windows.Forms.ListBox
    Friend WithEvents LTRxtone As System.Windows.Forms.ListBox
    Friend WithEvents LTTxtone As System.Windows.Forms.ListBox
    Friend WithEvents LTScan As System.Windows.Forms.ListBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnaAlias As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnRxFreq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTxFreq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnPower As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnRxOnly As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnRxTone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTxTone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnScan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LB信道编号 As System.Windows.Forms.Label
    Friend WithEvents CB信道编号 As System.Windows.Forms.ComboBox
    Friend WithEvents LB信道别名 As System.Windows.Forms.Label
    Friend WithEvents TT信道别名 As System.Windows.Forms.TextBox
    Friend WithEvents LB信道间隔 As System.Windows.Forms.Label
    Friend WithEvents CB信道间隔 As System.Windows.Forms.ComboBox
    Friend WithEvents BNadd As System.Windows.Forms.Button
    Friend WithEvents BNdel As System.Windows.Forms.Button
    Friend WithEvents UPADDn As System.Windows.Forms.NumericUpDown
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents LB接收频率 As System.Windows.Forms.Label
    Friend WithEvents UP接收频率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB亚音解码 As System.Windows.Forms.Label
    Friend WithEvents CB亚音解码 As System.Windows.Forms.ComboBox
    Friend WithEvents LB接收静噪模式 As System.Windows.Forms.Label
    Friend WithEvents CB接收静噪模式 As System.Windows.Forms.ComboBox
    Friend WithEvents LB扫描漫游列表 As System.Windows.Forms.Label
    Friend WithEvents CB扫描列表A As System.Windows.Forms.ComboBox
    Friend WithEvents CK自动开始扫描 As System.Windows.Forms.CheckBox
    Friend WithEvents CK耳语 As System.Windows.Forms.CheckBox
    Friend WithEvents CK只接收 As System.Windows.Forms.CheckBox
    Friend WithEvents CK脱网 As System.Windows.Forms.CheckBox
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents LB发射频率 As System.Windows.Forms.Label
    Friend WithEvents UP发射频率 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB亚音编码 As System.Windows.Forms.Label
    Friend WithEvents CB亚音编码 As System.Windows.Forms.ComboBox
    Friend WithEvents LB发射允许条件 As System.Windows.Forms.Label
    Friend WithEvents CB发射允许条件 As System.Windows.Forms.ComboBox
    Friend WithEvents LB功率级别 As System.Windows.Forms.Label
    Friend WithEvents CB功率级别A As System.Windows.Forms.ComboBox
    Friend WithEvents LB紧急报警系统 As System.Windows.Forms.Label
    Friend WithEvents CB紧急报警系统 As System.Windows.Forms.ComboBox
    Friend WithEvents LB超时禁发时间 As System.Windows.Forms.Label
    Friend WithEvents CB超时禁发时间 As System.Windows.Forms.ComboBox
    Friend WithEvents CB超时禁发时间AP4 As System.Windows.Forms.ComboBox
    Friend WithEvents LB预告警时间 As System.Windows.Forms.Label
    Friend WithEvents UP预告警时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB再按键时间 As System.Windows.Forms.Label
    Friend WithEvents UP再按键时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB复位时间 As System.Windows.Forms.Label
    Friend WithEvents UP复位时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CK尾音消除 As System.Windows.Forms.CheckBox
    Friend WithEvents LB亚音频尾音消除 As System.Windows.Forms.Label
    Friend WithEvents CB亚音频尾音消除 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CBTailHZ As System.Windows.Forms.ComboBox
    Friend WithEvents GBGS As System.Windows.Forms.GroupBox
    Friend WithEvents CK频率同步 As System.Windows.Forms.CheckBox
    Friend WithEvents Ck亚音同步 As System.Windows.Forms.CheckBox
    Friend WithEvents LB偏移 As System.Windows.Forms.Label
    Friend WithEvents UP偏移 As System.Windows.Forms.NumericUpDown
    Friend WithEvents BNcopyR As System.Windows.Forms.Button
    Friend WithEvents BNcopyT As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TTBalias As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
