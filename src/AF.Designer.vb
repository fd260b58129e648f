<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF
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
        ' Node positions are fixed: AF_Lang relabels them by index (D_Lang.vb).
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("基本信息")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("整机参数")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("提示音")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("按键")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("整机参数", New System.Windows.Forms.TreeNode() {TreeNode2, TreeNode3, TreeNode4})
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("区域信息")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("扫描列表")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("模拟信道")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("数字信道")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("信道信息", New System.Windows.Forms.TreeNode() {TreeNode8, TreeNode9})
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("DMR设置")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("联系人")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("接收组列表")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("语音加密")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("短信")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("数字告警")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("DMR数字参数", New System.Windows.Forms.TreeNode() {TreeNode11, TreeNode12, TreeNode13, TreeNode14, TreeNode15, TreeNode16})
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Valredex", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode5, TreeNode6, TreeNode7, TreeNode10, TreeNode17})
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModelMenuitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuProg = New System.Windows.Forms.ToolStripMenuItem()
        Me.R读频 = New System.Windows.Forms.ToolStripMenuItem()
        Me.W写频 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM设置 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripCOM = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMband = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMBand0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMBand1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMBand2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClockMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ISPMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolRunMess = New System.Windows.Forms.ToolStripMenuItem()
        Me.LangMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.LChinese = New System.Windows.Forms.ToolStripMenuItem()
        Me.LEnglish = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.L韩文 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HELPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NewToolStrip = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip读频 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip写频 = New System.Windows.Forms.ToolStripButton()
        Me.Toolchinese = New System.Windows.Forms.ToolStripButton()
        Me.ToolEnglish = New System.Windows.Forms.ToolStripButton()
        Me.ToolBandFreq = New System.Windows.Forms.ToolStripLabel()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.TC = New System.Windows.Forms.TabControl()
        Me.ContextForm = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseOTHERMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Close4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ModelMenuitem, Me.MenuProg, Me.Setting, Me.ToolMenu, Me.LangMenu, Me.HelpMenu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1100, 25)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(44, 21)
        Me.FileMenu.Text = "文件"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripTextBox1.Text = "新建"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.OpenToolStripMenuItem.Text = "打开"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SaveToolStripMenuItem.Text = "保存"
        '
        'ModelMenuitem
        '
        Me.ModelMenuitem.Name = "ModelMenuitem"
        Me.ModelMenuitem.Size = New System.Drawing.Size(55, 21)
        Me.ModelMenuitem.Text = "Model"
        '
        'MenuProg
        '
        Me.MenuProg.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.R读频, Me.W写频})
        Me.MenuProg.Name = "MenuProg"
        Me.MenuProg.Size = New System.Drawing.Size(44, 21)
        Me.MenuProg.Text = "编程"
        '
        'R读频
        '
        Me.R读频.Name = "R读频"
        Me.R读频.Size = New System.Drawing.Size(180, 22)
        Me.R读频.Text = "读频"
        '
        'W写频
        '
        Me.W写频.Name = "W写频"
        Me.W写频.Size = New System.Drawing.Size(180, 22)
        Me.W写频.Text = "写频"
        '
        'Setting
        '
        Me.Setting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM设置})
        Me.Setting.Name = "Setting"
        Me.Setting.Size = New System.Drawing.Size(44, 21)
        Me.Setting.Text = "设置"
        '
        'TSM设置
        '
        Me.TSM设置.Name = "TSM设置"
        Me.TSM设置.Size = New System.Drawing.Size(180, 22)
        Me.TSM设置.Text = "设置"
        '
        'ToolMenu
        '
        Me.ToolMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripCOM, Me.TMband, Me.ClockMenu, Me.ISPMenu, Me.ToolRunMess})
        Me.ToolMenu.Name = "ToolMenu"
        Me.ToolMenu.Size = New System.Drawing.Size(44, 21)
        Me.ToolMenu.Text = "工具"
        '
        'ToolStripCOM
        '
        Me.ToolStripCOM.Name = "ToolStripCOM"
        Me.ToolStripCOM.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripCOM.Text = "通讯端口"
        '
        'TMband
        '
        Me.TMband.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TMBand0, Me.TMBand1, Me.TMBand2})
        Me.TMband.Name = "TMband"
        Me.TMband.Size = New System.Drawing.Size(180, 22)
        Me.TMband.Text = "频段"
        '
        'TMBand0
        '
        Me.TMBand0.Name = "TMBand0"
        Me.TMBand0.Size = New System.Drawing.Size(180, 22)
        Me.TMBand0.Text = "136 - 174MHz"
        '
        'TMBand1
        '
        Me.TMBand1.Name = "TMBand1"
        Me.TMBand1.Size = New System.Drawing.Size(180, 22)
        Me.TMBand1.Text = "400 - 470MHz"
        '
        'TMBand2
        '
        Me.TMBand2.Name = "TMBand2"
        Me.TMBand2.Size = New System.Drawing.Size(180, 22)
        Me.TMBand2.Text = "450 - 520MHz"
        '
        'ClockMenu
        '
        Me.ClockMenu.Name = "ClockMenu"
        Me.ClockMenu.Size = New System.Drawing.Size(180, 22)
        Me.ClockMenu.Text = "时钟同步"
        '
        'ISPMenu
        '
        Me.ISPMenu.Name = "ISPMenu"
        Me.ISPMenu.Size = New System.Drawing.Size(180, 22)
        Me.ISPMenu.Text = "固件升级"
        '
        'ToolRunMess
        '
        Me.ToolRunMess.Name = "ToolRunMess"
        Me.ToolRunMess.Size = New System.Drawing.Size(180, 22)
        Me.ToolRunMess.Text = "RunMess"
        Me.ToolRunMess.Visible = False
        '
        'LangMenu
        '
        Me.LangMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LChinese, Me.LEnglish, Me.ToolStripSeparator4, Me.L韩文})
        Me.LangMenu.Name = "LangMenu"
        Me.LangMenu.Size = New System.Drawing.Size(110, 21)
        Me.LangMenu.Text = "语言(Language)"
        '
        'LChinese
        '
        Me.LChinese.Name = "LChinese"
        Me.LChinese.Size = New System.Drawing.Size(180, 22)
        Me.LChinese.Text = "中文"
        '
        'LEnglish
        '
        Me.LEnglish.Name = "LEnglish"
        Me.LEnglish.Size = New System.Drawing.Size(180, 22)
        Me.LEnglish.Text = "English"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(177, 6)
        '
        'L韩文
        '
        Me.L韩文.Name = "L韩文"
        Me.L韩文.Size = New System.Drawing.Size(180, 22)
        Me.L韩文.Text = "韩文"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HELPToolStripMenuItem, Me.MenuItemAbout})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 21)
        Me.HelpMenu.Text = "关于"
        '
        'HELPToolStripMenuItem
        '
        Me.HELPToolStripMenuItem.Name = "HELPToolStripMenuItem"
        Me.HELPToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.HELPToolStripMenuItem.Text = "帮助"
        '
        'MenuItemAbout
        '
        Me.MenuItemAbout.Name = "MenuItemAbout"
        Me.MenuItemAbout.Size = New System.Drawing.Size(180, 22)
        Me.MenuItemAbout.Text = "关于.."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStrip, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStrip读频, Me.ToolStrip写频, Me.Toolchinese, Me.ToolEnglish, Me.ToolBandFreq})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1100, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'NewToolStrip
        '
        Me.NewToolStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NewToolStrip.Name = "NewToolStrip"
        Me.NewToolStrip.Size = New System.Drawing.Size(36, 22)
        Me.NewToolStrip.Text = "新建"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(36, 22)
        Me.OpenToolStripButton.Text = "打开"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(36, 22)
        Me.SaveToolStripButton.Text = "保存"
        '
        'ToolStrip读频
        '
        Me.ToolStrip读频.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStrip读频.Name = "ToolStrip读频"
        Me.ToolStrip读频.Size = New System.Drawing.Size(36, 22)
        Me.ToolStrip读频.Text = "读频"
        '
        'ToolStrip写频
        '
        Me.ToolStrip写频.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStrip写频.Name = "ToolStrip写频"
        Me.ToolStrip写频.Size = New System.Drawing.Size(36, 22)
        Me.ToolStrip写频.Text = "写频"
        '
        'Toolchinese
        '
        Me.Toolchinese.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Toolchinese.Name = "Toolchinese"
        Me.Toolchinese.Size = New System.Drawing.Size(36, 22)
        Me.Toolchinese.Text = "中文"
        '
        'ToolEnglish
        '
        Me.ToolEnglish.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolEnglish.Name = "ToolEnglish"
        Me.ToolEnglish.Size = New System.Drawing.Size(52, 22)
        Me.ToolEnglish.Text = "English"
        '
        'ToolBandFreq
        '
        Me.ToolBandFreq.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolBandFreq.Name = "ToolBandFreq"
        Me.ToolBandFreq.Size = New System.Drawing.Size(90, 22)
        Me.ToolBandFreq.Text = "400 - 470MHz"
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Location = New System.Drawing.Point(0, 50)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = "Node1"
        TreeNode1.Text = "基本信息"
        TreeNode2.Name = "Node2"
        TreeNode2.Text = "整机参数"
        TreeNode3.Name = "Node3"
        TreeNode3.Text = "提示音"
        TreeNode4.Name = "Node4"
        TreeNode4.Text = "按键"
        TreeNode5.Name = "Node5"
        TreeNode5.Text = "整机参数"
        TreeNode6.Name = "Node6"
        TreeNode6.Text = "区域信息"
        TreeNode7.Name = "Node7"
        TreeNode7.Text = "扫描列表"
        TreeNode8.Name = "Node8"
        TreeNode8.Text = "模拟信道"
        TreeNode9.Name = "Node9"
        TreeNode9.Text = "数字信道"
        TreeNode10.Name = "Node10"
        TreeNode10.Text = "信道信息"
        TreeNode11.Name = "Node11"
        TreeNode11.Text = "DMR设置"
        TreeNode12.Name = "Node12"
        TreeNode12.Text = "联系人"
        TreeNode13.Name = "Node13"
        TreeNode13.Text = "接收组列表"
        TreeNode14.Name = "Node14"
        TreeNode14.Text = "语音加密"
        TreeNode15.Name = "Node15"
        TreeNode15.Text = "短信"
        TreeNode16.Name = "Node16"
        TreeNode16.Text = "数字告警"
        TreeNode17.Name = "Node17"
        TreeNode17.Text = "DMR数字参数"
        TreeNode18.Name = "Node0"
        TreeNode18.Text = "Valredex"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode18})
        Me.TreeView1.Size = New System.Drawing.Size(200, 650)
        Me.TreeView1.TabIndex = 2
        '
        'TC
        '
        Me.TC.ContextMenuStrip = Me.ContextForm
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(200, 50)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(900, 650)
        Me.TC.TabIndex = 3
        '
        'ContextForm
        '
        Me.ContextForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem, Me.CloseOTHERMenuItem, Me.Close4ToolStripMenuItem})
        Me.ContextForm.Name = "ContextForm"
        Me.ContextForm.Size = New System.Drawing.Size(161, 70)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CloseToolStripMenuItem.Text = "关闭"
        '
        'CloseOTHERMenuItem
        '
        Me.CloseOTHERMenuItem.Name = "CloseOTHERMenuItem"
        Me.CloseOTHERMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CloseOTHERMenuItem.Text = "关闭其他页面"
        '
        'Close4ToolStripMenuItem
        '
        Me.Close4ToolStripMenuItem.Name = "Close4ToolStripMenuItem"
        Me.Close4ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.Close4ToolStripMenuItem.Text = "关闭所有页面"
        '
        'OFD
        '
        Me.OFD.FileName = ""
        '
        'AF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 700)
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Valredex"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextForm.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModelMenuitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuProg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents R读频 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents W写频 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM设置 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripCOM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMband As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMBand0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMBand1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMBand2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClockMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ISPMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolRunMess As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LangMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LChinese As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LEnglish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents L韩文 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HELPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NewToolStrip As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip读频 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip写频 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Toolchinese As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolEnglish As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBandFreq As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents ContextForm As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseOTHERMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Close4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
End Class
