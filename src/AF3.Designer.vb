<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF3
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
        Me.LB长按时间 = New System.Windows.Forms.Label()
        Me.CB长按时间 = New System.Windows.Forms.ComboBox()
        Me.UGbox1 = New Valredex.UGbox()
        Me.LBSK1 = New System.Windows.Forms.Label()
        Me.LB短按SK1 = New System.Windows.Forms.Label()
        Me.CB短按SK1 = New System.Windows.Forms.ComboBox()
        Me.LB长按SK1 = New System.Windows.Forms.Label()
        Me.CB长按SK1 = New System.Windows.Forms.ComboBox()
        Me.UGbox2 = New Valredex.UGbox()
        Me.LBSK2 = New System.Windows.Forms.Label()
        Me.LB短按SK2 = New System.Windows.Forms.Label()
        Me.CB短按SK2 = New System.Windows.Forms.ComboBox()
        Me.LB长按SK2 = New System.Windows.Forms.Label()
        Me.CB长按SK2 = New System.Windows.Forms.ComboBox()
        Me.UGBTK = New Valredex.UGbox()
        Me.LB短按TK = New System.Windows.Forms.Label()
        Me.CBTKS = New System.Windows.Forms.ComboBox()
        Me.LB长按TK = New System.Windows.Forms.Label()
        Me.CBTKL = New System.Windows.Forms.ComboBox()
        Me.UGboxKEY = New Valredex.UGbox()
        Me.LT模式 = New System.Windows.Forms.ListBox()
        Me.LT呼叫 = New System.Windows.Forms.ListBox()
        Me.LT呼叫类型 = New System.Windows.Forms.ListBox()
        Me.LT呼叫类型1 = New System.Windows.Forms.ListBox()
        Me.LT短信 = New System.Windows.Forms.ListBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Column序号 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column模式 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column呼叫 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column呼叫类型 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column短信 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGbox1.SuspendLayout()
        Me.UGbox2.SuspendLayout()
        Me.UGBTK.SuspendLayout()
        Me.UGboxKEY.SuspendLayout()
        Me.SuspendLayout()
        '
        'LB长按时间
        '
        Me.LB长按时间.Location = New System.Drawing.Point(20, 14)
        Me.LB长按时间.Name = "LB长按时间"
        Me.LB长按时间.Size = New System.Drawing.Size(180, 23)
        Me.LB长按时间.TabIndex = 0
        Me.LB长按时间.Text = "长按键时间(秒)"
        Me.LB长按时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB长按时间
        '
        Me.CB长按时间.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB长按时间.FormattingEnabled = True
        Me.CB长按时间.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.CB长按时间.Location = New System.Drawing.Point(210, 15)
        Me.CB长按时间.Name = "CB长按时间"
        Me.CB长按时间.Size = New System.Drawing.Size(100, 23)
        Me.CB长按时间.TabIndex = 1
        '
        'UGbox1
        '
        Me.UGbox1.BC = System.Drawing.Color.Black
        Me.UGbox1.BS = 1
        Me.UGbox1.Controls.Add(Me.LBSK1)
        Me.UGbox1.Controls.Add(Me.LB短按SK1)
        Me.UGbox1.Controls.Add(Me.CB短按SK1)
        Me.UGbox1.Controls.Add(Me.LB长按SK1)
        Me.UGbox1.Controls.Add(Me.CB长按SK1)
        Me.UGbox1.Location = New System.Drawing.Point(20, 50)
        Me.UGbox1.Name = "UGbox1"
        Me.UGbox1.Size = New System.Drawing.Size(345, 120)
        Me.UGbox1.TabIndex = 2
        Me.UGbox1.TabStop = False
        Me.UGbox1.Text = "侧键1"
        Me.UGbox1.Titlecolor = System.Drawing.Color.Black
        '
        'LBSK1
        '
        Me.LBSK1.AutoSize = True
        Me.LBSK1.Location = New System.Drawing.Point(15, 25)
        Me.LBSK1.Name = "LBSK1"
        Me.LBSK1.Size = New System.Drawing.Size(80, 15)
        Me.LBSK1.TabIndex = 3
        Me.LBSK1.Text = "侧键1"
        '
        'LB短按SK1
        '
        Me.LB短按SK1.Location = New System.Drawing.Point(15, 51)
        Me.LB短按SK1.Name = "LB短按SK1"
        Me.LB短按SK1.Size = New System.Drawing.Size(85, 23)
        Me.LB短按SK1.TabIndex = 4
        Me.LB短按SK1.Text = "短按"
        Me.LB短按SK1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB短按SK1
        '
        Me.CB短按SK1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB短按SK1.FormattingEnabled = True
        Me.CB短按SK1.Location = New System.Drawing.Point(110, 52)
        Me.CB短按SK1.Name = "CB短按SK1"
        Me.CB短按SK1.Size = New System.Drawing.Size(220, 23)
        Me.CB短按SK1.TabIndex = 5
        '
        'LB长按SK1
        '
        Me.LB长按SK1.Location = New System.Drawing.Point(15, 84)
        Me.LB长按SK1.Name = "LB长按SK1"
        Me.LB长按SK1.Size = New System.Drawing.Size(85, 23)
        Me.LB长按SK1.TabIndex = 6
        Me.LB长按SK1.Text = "长按"
        Me.LB长按SK1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB长按SK1
        '
        Me.CB长按SK1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB长按SK1.FormattingEnabled = True
        Me.CB长按SK1.Location = New System.Drawing.Point(110, 85)
        Me.CB长按SK1.Name = "CB长按SK1"
        Me.CB长按SK1.Size = New System.Drawing.Size(220, 23)
        Me.CB长按SK1.TabIndex = 7
        '
        'UGbox2
        '
        Me.UGbox2.BC = System.Drawing.Color.Black
        Me.UGbox2.BS = 1
        Me.UGbox2.Controls.Add(Me.LBSK2)
        Me.UGbox2.Controls.Add(Me.LB短按SK2)
        Me.UGbox2.Controls.Add(Me.CB短按SK2)
        Me.UGbox2.Controls.Add(Me.LB长按SK2)
        Me.UGbox2.Controls.Add(Me.CB长按SK2)
        Me.UGbox2.Location = New System.Drawing.Point(385, 50)
        Me.UGbox2.Name = "UGbox2"
        Me.UGbox2.Size = New System.Drawing.Size(345, 120)
        Me.UGbox2.TabIndex = 8
        Me.UGbox2.TabStop = False
        Me.UGbox2.Text = "侧键2"
        Me.UGbox2.Titlecolor = System.Drawing.Color.Black
        '
        'LBSK2
        '
        Me.LBSK2.AutoSize = True
        Me.LBSK2.Location = New System.Drawing.Point(15, 25)
        Me.LBSK2.Name = "LBSK2"
        Me.LBSK2.Size = New System.Drawing.Size(80, 15)
        Me.LBSK2.TabIndex = 9
        Me.LBSK2.Text = "侧键2"
        '
        'LB短按SK2
        '
        Me.LB短按SK2.Location = New System.Drawing.Point(15, 51)
        Me.LB短按SK2.Name = "LB短按SK2"
        Me.LB短按SK2.Size = New System.Drawing.Size(85, 23)
        Me.LB短按SK2.TabIndex = 10
        Me.LB短按SK2.Text = "短按"
        Me.LB短按SK2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB短按SK2
        '
        Me.CB短按SK2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB短按SK2.FormattingEnabled = True
        Me.CB短按SK2.Location = New System.Drawing.Point(110, 52)
        Me.CB短按SK2.Name = "CB短按SK2"
        Me.CB短按SK2.Size = New System.Drawing.Size(220, 23)
        Me.CB短按SK2.TabIndex = 11
        '
        'LB长按SK2
        '
        Me.LB长按SK2.Location = New System.Drawing.Point(15, 84)
        Me.LB长按SK2.Name = "LB长按SK2"
        Me.LB长按SK2.Size = New System.Drawing.Size(85, 23)
        Me.LB长按SK2.TabIndex = 12
        Me.LB长按SK2.Text = "长按"
        Me.LB长按SK2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB长按SK2
        '
        Me.CB长按SK2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB长按SK2.FormattingEnabled = True
        Me.CB长按SK2.Location = New System.Drawing.Point(110, 85)
        Me.CB长按SK2.Name = "CB长按SK2"
        Me.CB长按SK2.Size = New System.Drawing.Size(220, 23)
        Me.CB长按SK2.TabIndex = 13
        '
        'UGBTK
        '
        Me.UGBTK.BC = System.Drawing.Color.Black
        Me.UGBTK.BS = 1
        Me.UGBTK.Controls.Add(Me.LB短按TK)
        Me.UGBTK.Controls.Add(Me.CBTKS)
        Me.UGBTK.Controls.Add(Me.LB长按TK)
        Me.UGBTK.Controls.Add(Me.CBTKL)
        Me.UGBTK.Location = New System.Drawing.Point(20, 180)
        Me.UGBTK.Name = "UGBTK"
        Me.UGBTK.Size = New System.Drawing.Size(345, 90)
        Me.UGBTK.TabIndex = 14
        Me.UGBTK.TabStop = False
        Me.UGBTK.Text = "顶键"
        Me.UGBTK.Titlecolor = System.Drawing.Color.Black
        '
        'LB短按TK
        '
        Me.LB短按TK.Location = New System.Drawing.Point(15, 24)
        Me.LB短按TK.Name = "LB短按TK"
        Me.LB短按TK.Size = New System.Drawing.Size(85, 23)
        Me.LB短按TK.TabIndex = 15
        Me.LB短按TK.Text = "短按"
        Me.LB短按TK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBTKS
        '
        Me.CBTKS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTKS.FormattingEnabled = True
        Me.CBTKS.Location = New System.Drawing.Point(110, 25)
        Me.CBTKS.Name = "CBTKS"
        Me.CBTKS.Size = New System.Drawing.Size(220, 23)
        Me.CBTKS.TabIndex = 16
        '
        'LB长按TK
        '
        Me.LB长按TK.Location = New System.Drawing.Point(15, 54)
        Me.LB长按TK.Name = "LB长按TK"
        Me.LB长按TK.Size = New System.Drawing.Size(85, 23)
        Me.LB长按TK.TabIndex = 17
        Me.LB长按TK.Text = "长按"
        Me.LB长按TK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBTKL
        '
        Me.CBTKL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTKL.FormattingEnabled = True
        Me.CBTKL.Location = New System.Drawing.Point(110, 55)
        Me.CBTKL.Name = "CBTKL"
        Me.CBTKL.Size = New System.Drawing.Size(220, 23)
        Me.CBTKL.TabIndex = 18
        '
        'UGboxKEY
        '
        Me.UGboxKEY.BC = System.Drawing.Color.Black
        Me.UGboxKEY.BS = 1
        Me.UGboxKEY.Controls.Add(Me.LT模式)
        Me.UGboxKEY.Controls.Add(Me.LT呼叫)
        Me.UGboxKEY.Controls.Add(Me.LT呼叫类型)
        Me.UGboxKEY.Controls.Add(Me.LT呼叫类型1)
        Me.UGboxKEY.Controls.Add(Me.LT短信)
        Me.UGboxKEY.Controls.Add(Me.DGV)
        Me.UGboxKEY.Location = New System.Drawing.Point(20, 280)
        Me.UGboxKEY.Name = "UGboxKEY"
        Me.UGboxKEY.Size = New System.Drawing.Size(710, 250)
        Me.UGboxKEY.TabIndex = 19
        Me.UGboxKEY.TabStop = False
        Me.UGboxKEY.Text = "一键通"
        Me.UGboxKEY.Titlecolor = System.Drawing.Color.Black
        '
        'LT模式
        '
        Me.LT模式.FormattingEnabled = True
        Me.LT模式.ItemHeight = 15
        Me.LT模式.Items.AddRange(New Object() {"无", "数字"})
        Me.LT模式.Location = New System.Drawing.Point(70, 50)
        Me.LT模式.Name = "LT模式"
        Me.LT模式.Size = New System.Drawing.Size(120, 34)
        Me.LT模式.TabIndex = 20
        Me.LT模式.Visible = False
        '
        'LT呼叫
        '
        Me.LT呼叫.FormattingEnabled = True
        Me.LT呼叫.ItemHeight = 15
        Me.LT呼叫.Location = New System.Drawing.Point(190, 50)
        Me.LT呼叫.Name = "LT呼叫"
        Me.LT呼叫.Size = New System.Drawing.Size(200, 124)
        Me.LT呼叫.TabIndex = 21
        Me.LT呼叫.Visible = False
        '
        'LT呼叫类型
        '
        Me.LT呼叫类型.FormattingEnabled = True
        Me.LT呼叫类型.ItemHeight = 15
        Me.LT呼叫类型.Items.AddRange(New Object() {"呼叫", "短信"})
        Me.LT呼叫类型.Location = New System.Drawing.Point(390, 50)
        Me.LT呼叫类型.Name = "LT呼叫类型"
        Me.LT呼叫类型.Size = New System.Drawing.Size(120, 34)
        Me.LT呼叫类型.TabIndex = 22
        Me.LT呼叫类型.Visible = False
        '
        'LT呼叫类型1
        '
        Me.LT呼叫类型1.FormattingEnabled = True
        Me.LT呼叫类型1.ItemHeight = 15
        Me.LT呼叫类型1.Items.AddRange(New Object() {"呼叫", "短信", "遥晕激活", "呼叫提示", "远程监听", "遥毙", "对讲机检查"})
        Me.LT呼叫类型1.Location = New System.Drawing.Point(390, 50)
        Me.LT呼叫类型1.Name = "LT呼叫类型1"
        Me.LT呼叫类型1.Size = New System.Drawing.Size(120, 109)
        Me.LT呼叫类型1.TabIndex = 23
        Me.LT呼叫类型1.Visible = False
        '
        'LT短信
        '
        Me.LT短信.FormattingEnabled = True
        Me.LT短信.ItemHeight = 15
        Me.LT短信.Location = New System.Drawing.Point(510, 50)
        Me.LT短信.Name = "LT短信"
        Me.LT短信.Size = New System.Drawing.Size(180, 124)
        Me.LT短信.TabIndex = 24
        Me.LT短信.Visible = False
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column序号, Me.Column模式, Me.Column呼叫, Me.Column呼叫类型, Me.Column短信})
        Me.DGV.Location = New System.Drawing.Point(15, 25)
        Me.DGV.Name = "DGV"
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(680, 210)
        Me.DGV.TabIndex = 25
        '
        'Column序号
        '
        Me.Column序号.HeaderText = ""
        Me.Column序号.Name = "Column序号"
        Me.Column序号.ReadOnly = True
        Me.Column序号.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column序号.Width = 50
        '
        'Column模式
        '
        Me.Column模式.HeaderText = "模式"
        Me.Column模式.Name = "Column模式"
        Me.Column模式.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column模式.Width = 120
        '
        'Column呼叫
        '
        Me.Column呼叫.HeaderText = "联系人"
        Me.Column呼叫.Name = "Column呼叫"
        Me.Column呼叫.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column呼叫.Width = 200
        '
        'Column呼叫类型
        '
        Me.Column呼叫类型.HeaderText = "类型"
        Me.Column呼叫类型.Name = "Column呼叫类型"
        Me.Column呼叫类型.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column呼叫类型.Width = 120
        '
        'Column短信
        '
        Me.Column短信.HeaderText = "短信"
        Me.Column短信.Name = "Column短信"
        Me.Column短信.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column短信.Width = 180
        '
        'AF3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(750, 545)
        Me.Controls.Add(Me.LB长按时间)
        Me.Controls.Add(Me.CB长按时间)
        Me.Controls.Add(Me.UGbox1)
        Me.Controls.Add(Me.UGbox2)
        Me.Controls.Add(Me.UGBTK)
        Me.Controls.Add(Me.UGboxKEY)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AF3"
        Me.Text = "AF3"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGbox1.ResumeLayout(False)
        Me.UGbox1.PerformLayout()
        Me.UGbox2.ResumeLayout(False)
        Me.UGbox2.PerformLayout()
        Me.UGBTK.ResumeLayout(False)
        Me.UGBTK.PerformLayout()
        Me.UGboxKEY.ResumeLayout(False)
        Me.UGboxKEY.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LB长按时间 As System.Windows.Forms.Label
    Friend WithEvents CB长按时间 As System.Windows.Forms.ComboBox
    Friend WithEvents UGbox1 As Valredex.UGbox
    Friend WithEvents LBSK1 As System.Windows.Forms.Label
    Friend WithEvents LB短按SK1 As System.Windows.Forms.Label
    Friend WithEvents CB短按SK1 As System.Windows.Forms.ComboBox
    Friend WithEvents LB长按SK1 As System.Windows.Forms.Label
    Friend WithEvents CB长按SK1 As System.Windows.Forms.ComboBox
    Friend WithEvents UGbox2 As Valredex.UGbox
    Friend WithEvents LBSK2 As System.Windows.Forms.Label
    Friend WithEvents LB短按SK2 As System.Windows.Forms.Label
    Friend WithEvents CB短按SK2 As System.Windows.Forms.ComboBox
    Friend WithEvents LB长按SK2 As System.Windows.Forms.Label
    Friend WithEvents CB长按SK2 As System.Windows.Forms.ComboBox
    Friend WithEvents UGBTK As Valredex.UGbox
    Friend WithEvents LB短按TK As System.Windows.Forms.Label
    Friend WithEvents CBTKS As System.Windows.Forms.ComboBox
    Friend WithEvents LB长按TK As System.Windows.Forms.Label
    Friend WithEvents CBTKL As System.Windows.Forms.ComboBox
    Friend WithEvents UGboxKEY As Valredex.UGbox
    Friend WithEvents LT模式 As System.Windows.Forms.ListBox
    Friend WithEvents LT呼叫 As System.Windows.Forms.ListBox
    Friend WithEvents LT呼叫类型 As System.Windows.Forms.ListBox
    Friend WithEvents LT呼叫类型1 As System.Windows.Forms.ListBox
    Friend WithEvents LT短信 As System.Windows.Forms.ListBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Column序号 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column模式 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column呼叫 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column呼叫类型 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column短信 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
