<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF6混合数字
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
        Me.LB信道编号 = New System.Windows.Forms.Label()
        Me.LB信道别名 = New System.Windows.Forms.Label()
        Me.LB信道间隔 = New System.Windows.Forms.Label()
        Me.GB接收 = New System.Windows.Forms.GroupBox()
        Me.LB接收频率 = New System.Windows.Forms.Label()
        Me.LB色码 = New System.Windows.Forms.Label()
        Me.LB扫描列表 = New System.Windows.Forms.Label()
        Me.LB接收组列表 = New System.Windows.Forms.Label()
        Me.LB亚音解码 = New System.Windows.Forms.Label()
        Me.CK自动开始扫描 = New System.Windows.Forms.CheckBox()
        Me.CK只接收 = New System.Windows.Forms.CheckBox()
        Me.CK脱网 = New System.Windows.Forms.CheckBox()
        Me.CK单独工作 = New System.Windows.Forms.CheckBox()
        Me.CK加密 = New System.Windows.Forms.CheckBox()
        Me.LB基本加密密钥 = New System.Windows.Forms.Label()
        Me.CB基本加密密钥 = New System.Windows.Forms.ComboBox()
        Me.GB发射 = New System.Windows.Forms.GroupBox()
        Me.LB发射频率 = New System.Windows.Forms.Label()
        Me.LB偏移 = New System.Windows.Forms.Label()
        Me.LB发射联系人 = New System.Windows.Forms.Label()
        Me.CK个呼确认 = New System.Windows.Forms.CheckBox()
        Me.LB数字发射允许条件 = New System.Windows.Forms.Label()
        Me.CB数字发射允许条件 = New System.Windows.Forms.ComboBox()
        Me.LB模拟发射允许条件 = New System.Windows.Forms.Label()
        Me.CB模拟发射允许条件 = New System.Windows.Forms.ComboBox()
        Me.LB功率级别 = New System.Windows.Forms.Label()
        Me.CB功率级别 = New System.Windows.Forms.ComboBox()
        Me.LB紧急报警系统 = New System.Windows.Forms.Label()
        Me.LB亚音编码 = New System.Windows.Forms.Label()
        Me.LB超时禁发时间 = New System.Windows.Forms.Label()
        Me.LB预告警时间 = New System.Windows.Forms.Label()
        Me.LB再按键时间 = New System.Windows.Forms.Label()
        Me.LB复位时间 = New System.Windows.Forms.Label()
        Me.GB接收.SuspendLayout()
        Me.GB发射.SuspendLayout()
        Me.SuspendLayout()
        '
        'LB信道编号
        '
        Me.LB信道编号.Location = New System.Drawing.Point(10, 13)
        Me.LB信道编号.AutoSize = True
        Me.LB信道编号.Name = "LB信道编号"
        Me.LB信道编号.TabIndex = 0
        Me.LB信道编号.Text = "信道序号"
        '
        'LB信道别名
        '
        Me.LB信道别名.Location = New System.Drawing.Point(110, 13)
        Me.LB信道别名.AutoSize = True
        Me.LB信道别名.Name = "LB信道别名"
        Me.LB信道别名.TabIndex = 1
        Me.LB信道别名.Text = "信道别名"
        '
        'LB信道间隔
        '
        Me.LB信道间隔.Location = New System.Drawing.Point(210, 13)
        Me.LB信道间隔.AutoSize = True
        Me.LB信道间隔.Name = "LB信道间隔"
        Me.LB信道间隔.TabIndex = 2
        Me.LB信道间隔.Text = "信道间隔"
        '
        'GB接收
        '
        Me.GB接收.Location = New System.Drawing.Point(10, 40)
        Me.GB接收.Controls.Add(Me.CB基本加密密钥)
        Me.GB接收.Controls.Add(Me.LB基本加密密钥)
        Me.GB接收.Controls.Add(Me.CK加密)
        Me.GB接收.Controls.Add(Me.CK单独工作)
        Me.GB接收.Controls.Add(Me.CK脱网)
        Me.GB接收.Controls.Add(Me.CK只接收)
        Me.GB接收.Controls.Add(Me.CK自动开始扫描)
        Me.GB接收.Controls.Add(Me.LB亚音解码)
        Me.GB接收.Controls.Add(Me.LB接收组列表)
        Me.GB接收.Controls.Add(Me.LB扫描列表)
        Me.GB接收.Controls.Add(Me.LB色码)
        Me.GB接收.Controls.Add(Me.LB接收频率)
        Me.GB接收.Name = "GB接收"
        Me.GB接收.Size = New System.Drawing.Size(322, 192)
        Me.GB接收.TabIndex = 3
        Me.GB接收.Text = "接收"
        '
        'LB接收频率
        '
        Me.LB接收频率.Location = New System.Drawing.Point(8, 25)
        Me.LB接收频率.AutoSize = True
        Me.LB接收频率.Name = "LB接收频率"
        Me.LB接收频率.TabIndex = 4
        Me.LB接收频率.Text = "接收频率(兆赫兹)"
        '
        'LB色码
        '
        Me.LB色码.Location = New System.Drawing.Point(158, 25)
        Me.LB色码.AutoSize = True
        Me.LB色码.Name = "LB色码"
        Me.LB色码.TabIndex = 5
        Me.LB色码.Text = "色码"
        '
        'LB扫描列表
        '
        Me.LB扫描列表.Location = New System.Drawing.Point(8, 52)
        Me.LB扫描列表.AutoSize = True
        Me.LB扫描列表.Name = "LB扫描列表"
        Me.LB扫描列表.TabIndex = 6
        Me.LB扫描列表.Text = "扫描列表"
        '
        'LB接收组列表
        '
        Me.LB接收组列表.Location = New System.Drawing.Point(158, 52)
        Me.LB接收组列表.AutoSize = True
        Me.LB接收组列表.Name = "LB接收组列表"
        Me.LB接收组列表.TabIndex = 7
        Me.LB接收组列表.Text = "接收组列表"
        '
        'LB亚音解码
        '
        Me.LB亚音解码.Location = New System.Drawing.Point(8, 79)
        Me.LB亚音解码.AutoSize = True
        Me.LB亚音解码.Name = "LB亚音解码"
        Me.LB亚音解码.TabIndex = 8
        Me.LB亚音解码.Text = "接收亚音解码"
        '
        'CK自动开始扫描
        '
        Me.CK自动开始扫描.Location = New System.Drawing.Point(158, 76)
        Me.CK自动开始扫描.AutoSize = True
        Me.CK自动开始扫描.Name = "CK自动开始扫描"
        Me.CK自动开始扫描.TabIndex = 9
        Me.CK自动开始扫描.Text = "自动开始扫描"
        Me.CK自动开始扫描.UseVisualStyleBackColor = True
        '
        'CK只接收
        '
        Me.CK只接收.Location = New System.Drawing.Point(8, 103)
        Me.CK只接收.AutoSize = True
        Me.CK只接收.Name = "CK只接收"
        Me.CK只接收.TabIndex = 10
        Me.CK只接收.Text = "只接收"
        Me.CK只接收.UseVisualStyleBackColor = True
        '
        'CK脱网
        '
        Me.CK脱网.Location = New System.Drawing.Point(158, 103)
        Me.CK脱网.AutoSize = True
        Me.CK脱网.Name = "CK脱网"
        Me.CK脱网.TabIndex = 11
        Me.CK脱网.Text = "脱网"
        Me.CK脱网.UseVisualStyleBackColor = True
        '
        'CK单独工作
        '
        Me.CK单独工作.Location = New System.Drawing.Point(8, 130)
        Me.CK单独工作.AutoSize = True
        Me.CK单独工作.Name = "CK单独工作"
        Me.CK单独工作.TabIndex = 12
        Me.CK单独工作.Text = "单独工作"
        Me.CK单独工作.UseVisualStyleBackColor = True
        '
        'CK加密
        '
        Me.CK加密.Location = New System.Drawing.Point(158, 130)
        Me.CK加密.AutoSize = True
        Me.CK加密.Name = "CK加密"
        Me.CK加密.TabIndex = 13
        Me.CK加密.Text = "加密"
        Me.CK加密.UseVisualStyleBackColor = True
        '
        'LB基本加密密钥
        '
        Me.LB基本加密密钥.Location = New System.Drawing.Point(8, 160)
        Me.LB基本加密密钥.AutoSize = True
        Me.LB基本加密密钥.Name = "LB基本加密密钥"
        Me.LB基本加密密钥.TabIndex = 14
        Me.LB基本加密密钥.Text = "加密密钥"
        '
        'CB基本加密密钥
        '
        Me.CB基本加密密钥.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB基本加密密钥.FormattingEnabled = True
        Me.CB基本加密密钥.Location = New System.Drawing.Point(158, 157)
        Me.CB基本加密密钥.Name = "CB基本加密密钥"
        Me.CB基本加密密钥.Size = New System.Drawing.Size(154, 23)
        Me.CB基本加密密钥.TabIndex = 15
        '
        'GB发射
        '
        Me.GB发射.Location = New System.Drawing.Point(342, 40)
        Me.GB发射.Controls.Add(Me.LB复位时间)
        Me.GB发射.Controls.Add(Me.LB再按键时间)
        Me.GB发射.Controls.Add(Me.LB预告警时间)
        Me.GB发射.Controls.Add(Me.LB超时禁发时间)
        Me.GB发射.Controls.Add(Me.LB亚音编码)
        Me.GB发射.Controls.Add(Me.LB紧急报警系统)
        Me.GB发射.Controls.Add(Me.CB功率级别)
        Me.GB发射.Controls.Add(Me.LB功率级别)
        Me.GB发射.Controls.Add(Me.CB模拟发射允许条件)
        Me.GB发射.Controls.Add(Me.LB模拟发射允许条件)
        Me.GB发射.Controls.Add(Me.CB数字发射允许条件)
        Me.GB发射.Controls.Add(Me.LB数字发射允许条件)
        Me.GB发射.Controls.Add(Me.CK个呼确认)
        Me.GB发射.Controls.Add(Me.LB发射联系人)
        Me.GB发射.Controls.Add(Me.LB偏移)
        Me.GB发射.Controls.Add(Me.LB发射频率)
        Me.GB发射.Name = "GB发射"
        Me.GB发射.Size = New System.Drawing.Size(322, 246)
        Me.GB发射.TabIndex = 16
        Me.GB发射.Text = "发射"
        '
        'LB发射频率
        '
        Me.LB发射频率.Location = New System.Drawing.Point(8, 25)
        Me.LB发射频率.AutoSize = True
        Me.LB发射频率.Name = "LB发射频率"
        Me.LB发射频率.TabIndex = 17
        Me.LB发射频率.Text = "发射频率(兆赫兹)"
        '
        'LB偏移
        '
        Me.LB偏移.Location = New System.Drawing.Point(158, 25)
        Me.LB偏移.AutoSize = True
        Me.LB偏移.Name = "LB偏移"
        Me.LB偏移.TabIndex = 18
        Me.LB偏移.Text = "偏移(MHz)"
        '
        'LB发射联系人
        '
        Me.LB发射联系人.Location = New System.Drawing.Point(8, 52)
        Me.LB发射联系人.AutoSize = True
        Me.LB发射联系人.Name = "LB发射联系人"
        Me.LB发射联系人.TabIndex = 19
        Me.LB发射联系人.Text = "发射联系人"
        '
        'CK个呼确认
        '
        Me.CK个呼确认.Location = New System.Drawing.Point(158, 49)
        Me.CK个呼确认.AutoSize = True
        Me.CK个呼确认.Name = "CK个呼确认"
        Me.CK个呼确认.TabIndex = 20
        Me.CK个呼确认.Text = "个呼确认"
        Me.CK个呼确认.UseVisualStyleBackColor = True
        '
        'LB数字发射允许条件
        '
        Me.LB数字发射允许条件.Location = New System.Drawing.Point(8, 79)
        Me.LB数字发射允许条件.AutoSize = True
        Me.LB数字发射允许条件.Name = "LB数字发射允许条件"
        Me.LB数字发射允许条件.TabIndex = 21
        Me.LB数字发射允许条件.Text = "发射允许条件"
        '
        'CB数字发射允许条件
        '
        Me.CB数字发射允许条件.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB数字发射允许条件.FormattingEnabled = True
        Me.CB数字发射允许条件.Items.AddRange(New Object() {"永远允许", "信道空闲", "色码空闲"})
        Me.CB数字发射允许条件.Location = New System.Drawing.Point(158, 76)
        Me.CB数字发射允许条件.Name = "CB数字发射允许条件"
        Me.CB数字发射允许条件.Size = New System.Drawing.Size(154, 23)
        Me.CB数字发射允许条件.TabIndex = 22
        '
        'LB模拟发射允许条件
        '
        Me.LB模拟发射允许条件.Location = New System.Drawing.Point(8, 106)
        Me.LB模拟发射允许条件.AutoSize = True
        Me.LB模拟发射允许条件.Name = "LB模拟发射允许条件"
        Me.LB模拟发射允许条件.TabIndex = 23
        Me.LB模拟发射允许条件.Text = "发射允许条件"
        '
        'CB模拟发射允许条件
        '
        Me.CB模拟发射允许条件.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB模拟发射允许条件.FormattingEnabled = True
        Me.CB模拟发射允许条件.Items.AddRange(New Object() {"永远允许", "信道空闲", "色码空闲"})
        Me.CB模拟发射允许条件.Location = New System.Drawing.Point(158, 103)
        Me.CB模拟发射允许条件.Name = "CB模拟发射允许条件"
        Me.CB模拟发射允许条件.Size = New System.Drawing.Size(154, 23)
        Me.CB模拟发射允许条件.TabIndex = 24
        '
        'LB功率级别
        '
        Me.LB功率级别.Location = New System.Drawing.Point(8, 133)
        Me.LB功率级别.AutoSize = True
        Me.LB功率级别.Name = "LB功率级别"
        Me.LB功率级别.TabIndex = 25
        Me.LB功率级别.Text = "功率级别"
        '
        'CB功率级别
        '
        Me.CB功率级别.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB功率级别.FormattingEnabled = True
        Me.CB功率级别.Items.AddRange(New Object() {"高", "低"})
        Me.CB功率级别.Location = New System.Drawing.Point(158, 130)
        Me.CB功率级别.Name = "CB功率级别"
        Me.CB功率级别.Size = New System.Drawing.Size(154, 23)
        Me.CB功率级别.TabIndex = 26
        '
        'LB紧急报警系统
        '
        Me.LB紧急报警系统.Location = New System.Drawing.Point(8, 160)
        Me.LB紧急报警系统.AutoSize = True
        Me.LB紧急报警系统.Name = "LB紧急报警系统"
        Me.LB紧急报警系统.TabIndex = 27
        Me.LB紧急报警系统.Text = "紧急报警系统"
        '
        'LB亚音编码
        '
        Me.LB亚音编码.Location = New System.Drawing.Point(158, 160)
        Me.LB亚音编码.AutoSize = True
        Me.LB亚音编码.Name = "LB亚音编码"
        Me.LB亚音编码.TabIndex = 28
        Me.LB亚音编码.Text = "发射亚音编码"
        '
        'LB超时禁发时间
        '
        Me.LB超时禁发时间.Location = New System.Drawing.Point(8, 187)
        Me.LB超时禁发时间.AutoSize = True
        Me.LB超时禁发时间.Name = "LB超时禁发时间"
        Me.LB超时禁发时间.TabIndex = 29
        Me.LB超时禁发时间.Text = "超时禁发时间(秒)"
        '
        'LB预告警时间
        '
        Me.LB预告警时间.Location = New System.Drawing.Point(158, 187)
        Me.LB预告警时间.AutoSize = True
        Me.LB预告警时间.Name = "LB预告警时间"
        Me.LB预告警时间.TabIndex = 30
        Me.LB预告警时间.Text = "超时禁发预告警时间(秒)"
        '
        'LB再按键时间
        '
        Me.LB再按键时间.Location = New System.Drawing.Point(8, 214)
        Me.LB再按键时间.AutoSize = True
        Me.LB再按键时间.Name = "LB再按键时间"
        Me.LB再按键时间.TabIndex = 31
        Me.LB再按键时间.Text = "超时禁发再按键时间(秒)"
        '
        'LB复位时间
        '
        Me.LB复位时间.Location = New System.Drawing.Point(158, 214)
        Me.LB复位时间.AutoSize = True
        Me.LB复位时间.Name = "LB复位时间"
        Me.LB复位时间.TabIndex = 32
        Me.LB复位时间.Text = "超时禁发复位时间(秒)"
        '
        'AF6混合数字
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 296)
        Me.Controls.Add(Me.LB信道编号)
        Me.Controls.Add(Me.LB信道别名)
        Me.Controls.Add(Me.LB信道间隔)
        Me.Controls.Add(Me.GB接收)
        Me.Controls.Add(Me.GB发射)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AF6混合数字"
        Me.Text = "AF6混合数字"
        Me.GB接收.ResumeLayout(False)
        Me.GB接收.PerformLayout()
        Me.GB发射.ResumeLayout(False)
        Me.GB发射.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LB信道编号 As System.Windows.Forms.Label
    Friend WithEvents LB信道别名 As System.Windows.Forms.Label
    Friend WithEvents LB信道间隔 As System.Windows.Forms.Label
    Friend WithEvents GB接收 As System.Windows.Forms.GroupBox
    Friend WithEvents LB接收频率 As System.Windows.Forms.Label
    Friend WithEvents LB色码 As System.Windows.Forms.Label
    Friend WithEvents LB扫描列表 As System.Windows.Forms.Label
    Friend WithEvents LB接收组列表 As System.Windows.Forms.Label
    Friend WithEvents LB亚音解码 As System.Windows.Forms.Label
    Friend WithEvents CK自动开始扫描 As System.Windows.Forms.CheckBox
    Friend WithEvents CK只接收 As System.Windows.Forms.CheckBox
    Friend WithEvents CK脱网 As System.Windows.Forms.CheckBox
    Friend WithEvents CK单独工作 As System.Windows.Forms.CheckBox
    Friend WithEvents CK加密 As System.Windows.Forms.CheckBox
    Friend WithEvents LB基本加密密钥 As System.Windows.Forms.Label
    Friend WithEvents CB基本加密密钥 As System.Windows.Forms.ComboBox
    Friend WithEvents GB发射 As System.Windows.Forms.GroupBox
    Friend WithEvents LB发射频率 As System.Windows.Forms.Label
    Friend WithEvents LB偏移 As System.Windows.Forms.Label
    Friend WithEvents LB发射联系人 As System.Windows.Forms.Label
    Friend WithEvents CK个呼确认 As System.Windows.Forms.CheckBox
    Friend WithEvents LB数字发射允许条件 As System.Windows.Forms.Label
    Friend WithEvents CB数字发射允许条件 As System.Windows.Forms.ComboBox
    Friend WithEvents LB模拟发射允许条件 As System.Windows.Forms.Label
    Friend WithEvents CB模拟发射允许条件 As System.Windows.Forms.ComboBox
    Friend WithEvents LB功率级别 As System.Windows.Forms.Label
    Friend WithEvents CB功率级别 As System.Windows.Forms.ComboBox
    Friend WithEvents LB紧急报警系统 As System.Windows.Forms.Label
    Friend WithEvents LB亚音编码 As System.Windows.Forms.Label
    Friend WithEvents LB超时禁发时间 As System.Windows.Forms.Label
    Friend WithEvents LB预告警时间 As System.Windows.Forms.Label
    Friend WithEvents LB再按键时间 As System.Windows.Forms.Label
    Friend WithEvents LB复位时间 As System.Windows.Forms.Label
End Class
