<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFA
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
        Me.LB本机别名 = New System.Windows.Forms.Label()
        Me.TT本机别名 = New System.Windows.Forms.TextBox()
        Me.LB本机ID数字 = New System.Windows.Forms.Label()
        Me.UP本机ID数字 = New System.Windows.Forms.NumericUpDown()
        Me.LB遥死解码源ID = New System.Windows.Forms.Label()
        Me.UP遥毙解码源ID = New System.Windows.Forms.NumericUpDown()
        Me.LB头帧 = New System.Windows.Forms.Label()
        Me.CB头帧 = New System.Windows.Forms.ComboBox()
        Me.LB组呼保持时间 = New System.Windows.Forms.Label()
        Me.CB组呼保持时间 = New System.Windows.Forms.ComboBox()
        Me.LB个呼保持时间 = New System.Windows.Forms.Label()
        Me.CB个呼保持时间 = New System.Windows.Forms.ComboBox()
        Me.LB优先信道保持时间 = New System.Windows.Forms.Label()
        Me.CB优先信道保持时间 = New System.Windows.Forms.ComboBox()
        Me.LB远程监听持续时间 = New System.Windows.Forms.Label()
        Me.CB远程监听持续时间 = New System.Windows.Forms.ComboBox()
        Me.UGB数字解码 = New Valredex.UGbox()
        Me.CK遥晕激活解码 = New System.Windows.Forms.CheckBox()
        Me.CK呼叫提示解码 = New System.Windows.Forms.CheckBox()
        Me.CK远程监听解码 = New System.Windows.Forms.CheckBox()
        Me.CK遥毙解码 = New System.Windows.Forms.CheckBox()
        Me.CK对讲机检查解码 = New System.Windows.Forms.CheckBox()
        CType(Me.UP本机ID数字, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UP遥毙解码源ID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGB数字解码.SuspendLayout()
        Me.SuspendLayout()
        '
        'LB本机别名
        '
        Me.LB本机别名.Location = New System.Drawing.Point(20, 19)
        Me.LB本机别名.Name = "LB本机别名"
        Me.LB本机别名.Size = New System.Drawing.Size(220, 23)
        Me.LB本机别名.TabIndex = 0
        Me.LB本机别名.Text = "本机别名"
        Me.LB本机别名.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TT本机别名
        '
        Me.TT本机别名.Location = New System.Drawing.Point(250, 20)
        Me.TT本机别名.Name = "TT本机别名"
        Me.TT本机别名.Size = New System.Drawing.Size(160, 23)
        Me.TT本机别名.TabIndex = 1
        '
        'LB本机ID数字
        '
        Me.LB本机ID数字.Location = New System.Drawing.Point(20, 54)
        Me.LB本机ID数字.Name = "LB本机ID数字"
        Me.LB本机ID数字.Size = New System.Drawing.Size(220, 23)
        Me.LB本机ID数字.TabIndex = 2
        Me.LB本机ID数字.Text = "本机ID号"
        Me.LB本机ID数字.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP本机ID数字
        '
        Me.UP本机ID数字.Location = New System.Drawing.Point(250, 55)
        Me.UP本机ID数字.Maximum = New Decimal(New Integer() {16776415, 0, 0, 0})
        Me.UP本机ID数字.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UP本机ID数字.Name = "UP本机ID数字"
        Me.UP本机ID数字.Size = New System.Drawing.Size(160, 23)
        Me.UP本机ID数字.TabIndex = 3
        Me.UP本机ID数字.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LB遥死解码源ID
        '
        Me.LB遥死解码源ID.Location = New System.Drawing.Point(20, 89)
        Me.LB遥死解码源ID.Name = "LB遥死解码源ID"
        Me.LB遥死解码源ID.Size = New System.Drawing.Size(220, 23)
        Me.LB遥死解码源ID.TabIndex = 4
        Me.LB遥死解码源ID.Text = "遥毙解码源ID"
        Me.LB遥死解码源ID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UP遥毙解码源ID
        '
        Me.UP遥毙解码源ID.Location = New System.Drawing.Point(250, 90)
        Me.UP遥毙解码源ID.Maximum = New Decimal(New Integer() {16776415, 0, 0, 0})
        Me.UP遥毙解码源ID.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UP遥毙解码源ID.Name = "UP遥毙解码源ID"
        Me.UP遥毙解码源ID.Size = New System.Drawing.Size(160, 23)
        Me.UP遥毙解码源ID.TabIndex = 5
        Me.UP遥毙解码源ID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LB头帧
        '
        Me.LB头帧.Location = New System.Drawing.Point(20, 124)
        Me.LB头帧.Name = "LB头帧"
        Me.LB头帧.Size = New System.Drawing.Size(220, 23)
        Me.LB头帧.TabIndex = 6
        Me.LB头帧.Text = "头帧"
        Me.LB头帧.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB头帧
        '
        Me.CB头帧.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB头帧.FormattingEnabled = True
        Me.CB头帧.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CB头帧.Location = New System.Drawing.Point(250, 125)
        Me.CB头帧.Name = "CB头帧"
        Me.CB头帧.Size = New System.Drawing.Size(160, 23)
        Me.CB头帧.TabIndex = 7
        '
        'LB组呼保持时间
        '
        Me.LB组呼保持时间.Location = New System.Drawing.Point(20, 159)
        Me.LB组呼保持时间.Name = "LB组呼保持时间"
        Me.LB组呼保持时间.Size = New System.Drawing.Size(220, 23)
        Me.LB组呼保持时间.TabIndex = 8
        Me.LB组呼保持时间.Text = "组呼保持时间(毫秒)"
        Me.LB组呼保持时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB组呼保持时间
        '
        Me.CB组呼保持时间.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB组呼保持时间.FormattingEnabled = True
        Me.CB组呼保持时间.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14"})
        Me.CB组呼保持时间.Location = New System.Drawing.Point(250, 160)
        Me.CB组呼保持时间.Name = "CB组呼保持时间"
        Me.CB组呼保持时间.Size = New System.Drawing.Size(160, 23)
        Me.CB组呼保持时间.TabIndex = 9
        '
        'LB个呼保持时间
        '
        Me.LB个呼保持时间.Location = New System.Drawing.Point(20, 194)
        Me.LB个呼保持时间.Name = "LB个呼保持时间"
        Me.LB个呼保持时间.Size = New System.Drawing.Size(220, 23)
        Me.LB个呼保持时间.TabIndex = 10
        Me.LB个呼保持时间.Text = "个呼保持时间(毫秒)"
        Me.LB个呼保持时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB个呼保持时间
        '
        Me.CB个呼保持时间.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB个呼保持时间.FormattingEnabled = True
        Me.CB个呼保持时间.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14"})
        Me.CB个呼保持时间.Location = New System.Drawing.Point(250, 195)
        Me.CB个呼保持时间.Name = "CB个呼保持时间"
        Me.CB个呼保持时间.Size = New System.Drawing.Size(160, 23)
        Me.CB个呼保持时间.TabIndex = 11
        '
        'LB优先信道保持时间
        '
        Me.LB优先信道保持时间.Location = New System.Drawing.Point(20, 229)
        Me.LB优先信道保持时间.Name = "LB优先信道保持时间"
        Me.LB优先信道保持时间.Size = New System.Drawing.Size(220, 23)
        Me.LB优先信道保持时间.TabIndex = 12
        Me.LB优先信道保持时间.Text = "优先信道保持时间(毫秒)"
        Me.LB优先信道保持时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB优先信道保持时间
        '
        Me.CB优先信道保持时间.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB优先信道保持时间.FormattingEnabled = True
        Me.CB优先信道保持时间.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14"})
        Me.CB优先信道保持时间.Location = New System.Drawing.Point(250, 230)
        Me.CB优先信道保持时间.Name = "CB优先信道保持时间"
        Me.CB优先信道保持时间.Size = New System.Drawing.Size(160, 23)
        Me.CB优先信道保持时间.TabIndex = 13
        '
        'LB远程监听持续时间
        '
        Me.LB远程监听持续时间.Location = New System.Drawing.Point(20, 264)
        Me.LB远程监听持续时间.Name = "LB远程监听持续时间"
        Me.LB远程监听持续时间.Size = New System.Drawing.Size(220, 23)
        Me.LB远程监听持续时间.TabIndex = 14
        Me.LB远程监听持续时间.Text = "远程监听持续时间(秒)"
        Me.LB远程监听持续时间.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB远程监听持续时间
        '
        Me.CB远程监听持续时间.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB远程监听持续时间.FormattingEnabled = True
        Me.CB远程监听持续时间.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.CB远程监听持续时间.Location = New System.Drawing.Point(250, 265)
        Me.CB远程监听持续时间.Name = "CB远程监听持续时间"
        Me.CB远程监听持续时间.Size = New System.Drawing.Size(160, 23)
        Me.CB远程监听持续时间.TabIndex = 15
        '
        'UGB数字解码
        '
        Me.UGB数字解码.BC = System.Drawing.Color.Black
        Me.UGB数字解码.BS = 1
        Me.UGB数字解码.Controls.Add(Me.CK遥晕激活解码)
        Me.UGB数字解码.Controls.Add(Me.CK呼叫提示解码)
        Me.UGB数字解码.Controls.Add(Me.CK远程监听解码)
        Me.UGB数字解码.Controls.Add(Me.CK遥毙解码)
        Me.UGB数字解码.Controls.Add(Me.CK对讲机检查解码)
        Me.UGB数字解码.Location = New System.Drawing.Point(450, 20)
        Me.UGB数字解码.Name = "UGB数字解码"
        Me.UGB数字解码.Size = New System.Drawing.Size(280, 190)
        Me.UGB数字解码.TabIndex = 16
        Me.UGB数字解码.TabStop = False
        Me.UGB数字解码.Text = "数字解码"
        Me.UGB数字解码.Titlecolor = System.Drawing.Color.Black
        '
        'CK遥晕激活解码
        '
        Me.CK遥晕激活解码.AutoSize = True
        Me.CK遥晕激活解码.Location = New System.Drawing.Point(20, 28)
        Me.CK遥晕激活解码.Name = "CK遥晕激活解码"
        Me.CK遥晕激活解码.Size = New System.Drawing.Size(120, 19)
        Me.CK遥晕激活解码.TabIndex = 17
        Me.CK遥晕激活解码.Text = "遥晕激活/遥毙"
        Me.CK遥晕激活解码.UseVisualStyleBackColor = True
        '
        'CK呼叫提示解码
        '
        Me.CK呼叫提示解码.AutoSize = True
        Me.CK呼叫提示解码.Location = New System.Drawing.Point(20, 58)
        Me.CK呼叫提示解码.Name = "CK呼叫提示解码"
        Me.CK呼叫提示解码.Size = New System.Drawing.Size(120, 19)
        Me.CK呼叫提示解码.TabIndex = 18
        Me.CK呼叫提示解码.Text = "呼叫提示"
        Me.CK呼叫提示解码.UseVisualStyleBackColor = True
        '
        'CK远程监听解码
        '
        Me.CK远程监听解码.AutoSize = True
        Me.CK远程监听解码.Location = New System.Drawing.Point(20, 88)
        Me.CK远程监听解码.Name = "CK远程监听解码"
        Me.CK远程监听解码.Size = New System.Drawing.Size(120, 19)
        Me.CK远程监听解码.TabIndex = 19
        Me.CK远程监听解码.Text = "远程监听"
        Me.CK远程监听解码.UseVisualStyleBackColor = True
        '
        'CK遥毙解码
        '
        Me.CK遥毙解码.AutoSize = True
        Me.CK遥毙解码.Location = New System.Drawing.Point(20, 118)
        Me.CK遥毙解码.Name = "CK遥毙解码"
        Me.CK遥毙解码.Size = New System.Drawing.Size(120, 19)
        Me.CK遥毙解码.TabIndex = 20
        Me.CK遥毙解码.Text = "遥毙"
        Me.CK遥毙解码.UseVisualStyleBackColor = True
        '
        'CK对讲机检查解码
        '
        Me.CK对讲机检查解码.AutoSize = True
        Me.CK对讲机检查解码.Location = New System.Drawing.Point(20, 148)
        Me.CK对讲机检查解码.Name = "CK对讲机检查解码"
        Me.CK对讲机检查解码.Size = New System.Drawing.Size(120, 19)
        Me.CK对讲机检查解码.TabIndex = 21
        Me.CK对讲机检查解码.Text = "对讲机检查"
        Me.CK对讲机检查解码.UseVisualStyleBackColor = True
        '
        'AFA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 310)
        Me.Controls.Add(Me.LB本机别名)
        Me.Controls.Add(Me.TT本机别名)
        Me.Controls.Add(Me.LB本机ID数字)
        Me.Controls.Add(Me.UP本机ID数字)
        Me.Controls.Add(Me.LB遥死解码源ID)
        Me.Controls.Add(Me.UP遥毙解码源ID)
        Me.Controls.Add(Me.LB头帧)
        Me.Controls.Add(Me.CB头帧)
        Me.Controls.Add(Me.LB组呼保持时间)
        Me.Controls.Add(Me.CB组呼保持时间)
        Me.Controls.Add(Me.LB个呼保持时间)
        Me.Controls.Add(Me.CB个呼保持时间)
        Me.Controls.Add(Me.LB优先信道保持时间)
        Me.Controls.Add(Me.CB优先信道保持时间)
        Me.Controls.Add(Me.LB远程监听持续时间)
        Me.Controls.Add(Me.CB远程监听持续时间)
        Me.Controls.Add(Me.UGB数字解码)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AFA"
        Me.Text = "AFA"
        CType(Me.UP本机ID数字, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UP遥毙解码源ID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGB数字解码.ResumeLayout(False)
        Me.UGB数字解码.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LB本机别名 As System.Windows.Forms.Label
    Friend WithEvents TT本机别名 As System.Windows.Forms.TextBox
    Friend WithEvents LB本机ID数字 As System.Windows.Forms.Label
    Friend WithEvents UP本机ID数字 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB遥死解码源ID As System.Windows.Forms.Label
    Friend WithEvents UP遥毙解码源ID As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB头帧 As System.Windows.Forms.Label
    Friend WithEvents CB头帧 As System.Windows.Forms.ComboBox
    Friend WithEvents LB组呼保持时间 As System.Windows.Forms.Label
    Friend WithEvents CB组呼保持时间 As System.Windows.Forms.ComboBox
    Friend WithEvents LB个呼保持时间 As System.Windows.Forms.Label
    Friend WithEvents CB个呼保持时间 As System.Windows.Forms.ComboBox
    Friend WithEvents LB优先信道保持时间 As System.Windows.Forms.Label
    Friend WithEvents CB优先信道保持时间 As System.Windows.Forms.ComboBox
    Friend WithEvents LB远程监听持续时间 As System.Windows.Forms.Label
    Friend WithEvents CB远程监听持续时间 As System.Windows.Forms.ComboBox
    Friend WithEvents UGB数字解码 As Valredex.UGbox
    Friend WithEvents CK遥晕激活解码 As System.Windows.Forms.CheckBox
    Friend WithEvents CK呼叫提示解码 As System.Windows.Forms.CheckBox
    Friend WithEvents CK远程监听解码 As System.Windows.Forms.CheckBox
    Friend WithEvents CK遥毙解码 As System.Windows.Forms.CheckBox
    Friend WithEvents CK对讲机检查解码 As System.Windows.Forms.CheckBox
End Class
