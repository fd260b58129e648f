<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF5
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TTBalias = New System.Windows.Forms.ToolStripTextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Column0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BNAdd = New System.Windows.Forms.Button()
        Me.BNDel = New System.Windows.Forms.Button()
        Me.LB报警系统列名 = New System.Windows.Forms.Label()
        Me.LB报警类型 = New System.Windows.Forms.Label()
        Me.LB报警跳转信道 = New System.Windows.Forms.Label()
        Me.LB报警模式 = New System.Windows.Forms.Label()
        Me.LB礼貌发射次数 = New System.Windows.Forms.Label()
        Me.LB不礼貌发射次数 = New System.Windows.Forms.Label()
        Me.LB热麦克持续时间 = New System.Windows.Forms.Label()
        Me.LB接收持续时间 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CB报警类型 = New System.Windows.Forms.ComboBox()
        Me.CB报警跳转信道 = New System.Windows.Forms.ComboBox()
        Me.CB报警模式 = New System.Windows.Forms.ComboBox()
        Me.UP礼貌发射次数 = New System.Windows.Forms.NumericUpDown()
        Me.UP不礼貌发射次数 = New System.Windows.Forms.NumericUpDown()
        Me.UP热麦克持续时间 = New System.Windows.Forms.NumericUpDown()
        Me.UP接收持续时间 = New System.Windows.Forms.NumericUpDown()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP礼貌发射次数, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP不礼貌发射次数, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP热麦克持续时间, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP接收持续时间, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTBalias})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(700, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TTBalias
        '
        Me.TTBalias.Name = "TTBalias"
        Me.TTBalias.Size = New System.Drawing.Size(200, 25)
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column0, Me.Column1})
        Me.DGV.Location = New System.Drawing.Point(12, 40)
        Me.DGV.Name = "DGV"
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(260, 450)
        Me.DGV.TabIndex = 1
        '
        'Column0
        '
        Me.Column0.HeaderText = "No."
        Me.Column0.Name = "Column0"
        Me.Column0.ReadOnly = True
        Me.Column0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column0.Width = 50
        '
        'Column1
        '
        Me.Column1.HeaderText = "报警系统别名"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 170
        '
        'BNAdd
        '
        Me.BNAdd.Location = New System.Drawing.Point(12, 500)
        Me.BNAdd.Name = "BNAdd"
        Me.BNAdd.Size = New System.Drawing.Size(90, 27)
        Me.BNAdd.TabIndex = 2
        Me.BNAdd.Text = "新增"
        Me.BNAdd.UseVisualStyleBackColor = True
        '
        'BNDel
        '
        Me.BNDel.Location = New System.Drawing.Point(110, 500)
        Me.BNDel.Name = "BNDel"
        Me.BNDel.Size = New System.Drawing.Size(90, 27)
        Me.BNDel.TabIndex = 3
        Me.BNDel.Text = "删除"
        Me.BNDel.UseVisualStyleBackColor = True
        '
        'LB报警系统列名
        '
        Me.LB报警系统列名.AutoSize = True
        Me.LB报警系统列名.Location = New System.Drawing.Point(290, 45)
        Me.LB报警系统列名.Name = "LB报警系统列名"
        Me.LB报警系统列名.Size = New System.Drawing.Size(48, 15)
        Me.LB报警系统列名.TabIndex = 4
        Me.LB报警系统列名.Text = "报警系统别名"
        '
        'LB报警类型
        '
        Me.LB报警类型.AutoSize = True
        Me.LB报警类型.Location = New System.Drawing.Point(290, 80)
        Me.LB报警类型.Name = "LB报警类型"
        Me.LB报警类型.Size = New System.Drawing.Size(32, 15)
        Me.LB报警类型.TabIndex = 5
        Me.LB报警类型.Text = "报警类型"
        '
        'LB报警跳转信道
        '
        Me.LB报警跳转信道.AutoSize = True
        Me.LB报警跳转信道.Location = New System.Drawing.Point(290, 115)
        Me.LB报警跳转信道.Name = "LB报警跳转信道"
        Me.LB报警跳转信道.Size = New System.Drawing.Size(48, 15)
        Me.LB报警跳转信道.TabIndex = 6
        Me.LB报警跳转信道.Text = "报警跳转信道"
        '
        'LB报警模式
        '
        Me.LB报警模式.AutoSize = True
        Me.LB报警模式.Location = New System.Drawing.Point(290, 150)
        Me.LB报警模式.Name = "LB报警模式"
        Me.LB报警模式.Size = New System.Drawing.Size(32, 15)
        Me.LB报警模式.TabIndex = 7
        Me.LB报警模式.Text = "报警模式"
        '
        'LB礼貌发射次数
        '
        Me.LB礼貌发射次数.AutoSize = True
        Me.LB礼貌发射次数.Location = New System.Drawing.Point(290, 185)
        Me.LB礼貌发射次数.Name = "LB礼貌发射次数"
        Me.LB礼貌发射次数.Size = New System.Drawing.Size(48, 15)
        Me.LB礼貌发射次数.TabIndex = 8
        Me.LB礼貌发射次数.Text = "礼貌发射次数"
        '
        'LB不礼貌发射次数
        '
        Me.LB不礼貌发射次数.AutoSize = True
        Me.LB不礼貌发射次数.Location = New System.Drawing.Point(290, 220)
        Me.LB不礼貌发射次数.Name = "LB不礼貌发射次数"
        Me.LB不礼貌发射次数.Size = New System.Drawing.Size(56, 15)
        Me.LB不礼貌发射次数.TabIndex = 9
        Me.LB不礼貌发射次数.Text = "不礼貌发射次数"
        '
        'LB热麦克持续时间
        '
        Me.LB热麦克持续时间.AutoSize = True
        Me.LB热麦克持续时间.Location = New System.Drawing.Point(290, 255)
        Me.LB热麦克持续时间.Name = "LB热麦克持续时间"
        Me.LB热麦克持续时间.Size = New System.Drawing.Size(80, 15)
        Me.LB热麦克持续时间.TabIndex = 10
        Me.LB热麦克持续时间.Text = "热麦克持续时间(秒)"
        '
        'LB接收持续时间
        '
        Me.LB接收持续时间.AutoSize = True
        Me.LB接收持续时间.Location = New System.Drawing.Point(290, 290)
        Me.LB接收持续时间.Name = "LB接收持续时间"
        Me.LB接收持续时间.Size = New System.Drawing.Size(72, 15)
        Me.LB接收持续时间.TabIndex = 11
        Me.LB接收持续时间.Text = "接收持续时间(秒)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(450, 42)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(200, 23)
        Me.TextBox1.TabIndex = 12
        '
        'CB报警类型
        '
        Me.CB报警类型.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB报警类型.FormattingEnabled = True
        Me.CB报警类型.Items.AddRange(New Object() {"无", "仅鸣笛", "正常", "静默", "静默带语音"})
        Me.CB报警类型.Location = New System.Drawing.Point(450, 77)
        Me.CB报警类型.Name = "CB报警类型"
        Me.CB报警类型.Size = New System.Drawing.Size(200, 23)
        Me.CB报警类型.TabIndex = 13
        '
        'CB报警跳转信道
        '
        Me.CB报警跳转信道.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB报警跳转信道.FormattingEnabled = True
        Me.CB报警跳转信道.Location = New System.Drawing.Point(450, 112)
        Me.CB报警跳转信道.Name = "CB报警跳转信道"
        Me.CB报警跳转信道.Size = New System.Drawing.Size(200, 23)
        Me.CB报警跳转信道.TabIndex = 14
        '
        'CB报警模式
        '
        Me.CB报警模式.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB报警模式.FormattingEnabled = True
        Me.CB报警模式.Items.AddRange(New Object() {"警报", "警报呼叫", "警报和跟随语音"})
        Me.CB报警模式.Location = New System.Drawing.Point(450, 147)
        Me.CB报警模式.Name = "CB报警模式"
        Me.CB报警模式.Size = New System.Drawing.Size(200, 23)
        Me.CB报警模式.TabIndex = 15
        '
        'UP礼貌发射次数
        '
        Me.UP礼貌发射次数.Location = New System.Drawing.Point(450, 182)
        Me.UP礼貌发射次数.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.UP礼貌发射次数.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UP礼貌发射次数.Name = "UP礼貌发射次数"
        Me.UP礼貌发射次数.Size = New System.Drawing.Size(80, 23)
        Me.UP礼貌发射次数.TabIndex = 16
        Me.UP礼貌发射次数.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'UP不礼貌发射次数
        '
        Me.UP不礼貌发射次数.Location = New System.Drawing.Point(450, 217)
        Me.UP不礼貌发射次数.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.UP不礼貌发射次数.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UP不礼貌发射次数.Name = "UP不礼貌发射次数"
        Me.UP不礼貌发射次数.Size = New System.Drawing.Size(80, 23)
        Me.UP不礼貌发射次数.TabIndex = 17
        Me.UP不礼貌发射次数.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'UP热麦克持续时间
        '
        Me.UP热麦克持续时间.Location = New System.Drawing.Point(450, 252)
        Me.UP热麦克持续时间.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.UP热麦克持续时间.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UP热麦克持续时间.Name = "UP热麦克持续时间"
        Me.UP热麦克持续时间.Size = New System.Drawing.Size(80, 23)
        Me.UP热麦克持续时间.TabIndex = 18
        Me.UP热麦克持续时间.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'UP接收持续时间
        '
        Me.UP接收持续时间.Location = New System.Drawing.Point(450, 287)
        Me.UP接收持续时间.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.UP接收持续时间.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UP接收持续时间.Name = "UP接收持续时间"
        Me.UP接收持续时间.Size = New System.Drawing.Size(80, 23)
        Me.UP接收持续时间.TabIndex = 19
        Me.UP接收持续时间.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'AF5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 540)
        Me.Controls.Add(Me.UP接收持续时间)
        Me.Controls.Add(Me.UP热麦克持续时间)
        Me.Controls.Add(Me.UP不礼貌发射次数)
        Me.Controls.Add(Me.UP礼貌发射次数)
        Me.Controls.Add(Me.CB报警模式)
        Me.Controls.Add(Me.CB报警跳转信道)
        Me.Controls.Add(Me.CB报警类型)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.LB接收持续时间)
        Me.Controls.Add(Me.LB热麦克持续时间)
        Me.Controls.Add(Me.LB不礼貌发射次数)
        Me.Controls.Add(Me.LB礼貌发射次数)
        Me.Controls.Add(Me.LB报警模式)
        Me.Controls.Add(Me.LB报警跳转信道)
        Me.Controls.Add(Me.LB报警类型)
        Me.Controls.Add(Me.LB报警系统列名)
        Me.Controls.Add(Me.BNDel)
        Me.Controls.Add(Me.BNAdd)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AF5"
        Me.Text = "AF5"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP礼貌发射次数, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP不礼貌发射次数, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP热麦克持续时间, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP接收持续时间, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TTBalias As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Column0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BNAdd As System.Windows.Forms.Button
    Friend WithEvents BNDel As System.Windows.Forms.Button
    Friend WithEvents LB报警系统列名 As System.Windows.Forms.Label
    Friend WithEvents LB报警类型 As System.Windows.Forms.Label
    Friend WithEvents LB报警跳转信道 As System.Windows.Forms.Label
    Friend WithEvents LB报警模式 As System.Windows.Forms.Label
    Friend WithEvents LB礼貌发射次数 As System.Windows.Forms.Label
    Friend WithEvents LB不礼貌发射次数 As System.Windows.Forms.Label
    Friend WithEvents LB热麦克持续时间 As System.Windows.Forms.Label
    Friend WithEvents LB接收持续时间 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CB报警类型 As System.Windows.Forms.ComboBox
    Friend WithEvents CB报警跳转信道 As System.Windows.Forms.ComboBox
    Friend WithEvents CB报警模式 As System.Windows.Forms.ComboBox
    Friend WithEvents UP礼貌发射次数 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UP不礼貌发射次数 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UP热麦克持续时间 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UP接收持续时间 As System.Windows.Forms.NumericUpDown
End Class
