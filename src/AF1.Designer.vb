<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF1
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
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.LB对讲机类型 = New System.Windows.Forms.Label()
        Me.CB对讲机型号 = New System.Windows.Forms.ComboBox()
        Me.LB机型名称 = New System.Windows.Forms.Label()
        Me.TT机型名称 = New System.Windows.Forms.TextBox()
        Me.LLB机型名称 = New System.Windows.Forms.Label()
        Me.LB序列号 = New System.Windows.Forms.Label()
        Me.TT序列号 = New System.Windows.Forms.TextBox()
        Me.LLB序列号 = New System.Windows.Forms.Label()
        Me.LB硬件 = New System.Windows.Forms.Label()
        Me.TT硬件 = New System.Windows.Forms.TextBox()
        Me.LB固件 = New System.Windows.Forms.Label()
        Me.LLB固件 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LLB固件日期 = New System.Windows.Forms.Label()
        Me.LBCPS软件版本 = New System.Windows.Forms.Label()
        Me.LLB软件版本 = New System.Windows.Forms.Label()
        Me.LB最后编程日期 = New System.Windows.Forms.Label()
        Me.LLB最后编程日期 = New System.Windows.Forms.Label()
        Me.LB频率范围 = New System.Windows.Forms.Label()
        Me.CB频率范围 = New System.Windows.Forms.ComboBox()
        Me.LLB频率范围 = New System.Windows.Forms.Label()
        Me.LB数据文件名 = New System.Windows.Forms.Label()
        Me.TTMcuMode = New System.Windows.Forms.TextBox()
        Me.GB1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.LB对讲机类型)
        Me.GB1.Controls.Add(Me.CB对讲机型号)
        Me.GB1.Controls.Add(Me.LB机型名称)
        Me.GB1.Controls.Add(Me.TT机型名称)
        Me.GB1.Controls.Add(Me.LLB机型名称)
        Me.GB1.Controls.Add(Me.LB序列号)
        Me.GB1.Controls.Add(Me.TT序列号)
        Me.GB1.Controls.Add(Me.LLB序列号)
        Me.GB1.Controls.Add(Me.LB硬件)
        Me.GB1.Controls.Add(Me.TT硬件)
        Me.GB1.Controls.Add(Me.LB固件)
        Me.GB1.Controls.Add(Me.LLB固件)
        Me.GB1.Controls.Add(Me.Label2)
        Me.GB1.Controls.Add(Me.LLB固件日期)
        Me.GB1.Controls.Add(Me.LBCPS软件版本)
        Me.GB1.Controls.Add(Me.LLB软件版本)
        Me.GB1.Controls.Add(Me.LB最后编程日期)
        Me.GB1.Controls.Add(Me.LLB最后编程日期)
        Me.GB1.Controls.Add(Me.LB频率范围)
        Me.GB1.Controls.Add(Me.CB频率范围)
        Me.GB1.Controls.Add(Me.LLB频率范围)
        Me.GB1.Controls.Add(Me.LB数据文件名)
        Me.GB1.Controls.Add(Me.TTMcuMode)
        Me.GB1.Location = New System.Drawing.Point(20, 20)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(560, 420)
        Me.GB1.TabIndex = 0
        Me.GB1.TabStop = False
        Me.GB1.Text = "基本信息"
        '
        'LB对讲机类型
        '
        Me.LB对讲机类型.Location = New System.Drawing.Point(20, 29)
        Me.LB对讲机类型.Name = "LB对讲机类型"
        Me.LB对讲机类型.Size = New System.Drawing.Size(150, 23)
        Me.LB对讲机类型.TabIndex = 1
        Me.LB对讲机类型.Text = "对讲机类型"
        Me.LB对讲机类型.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB对讲机型号
        '
        Me.CB对讲机型号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB对讲机型号.FormattingEnabled = True
        Me.CB对讲机型号.Items.AddRange(New Object() {"LK85", "LK85D", "LK86", "LK86D"})
        Me.CB对讲机型号.Location = New System.Drawing.Point(180, 30)
        Me.CB对讲机型号.Name = "CB对讲机型号"
        Me.CB对讲机型号.Size = New System.Drawing.Size(160, 23)
        Me.CB对讲机型号.TabIndex = 2
        '
        'LB机型名称
        '
        Me.LB机型名称.Location = New System.Drawing.Point(20, 67)
        Me.LB机型名称.Name = "LB机型名称"
        Me.LB机型名称.Size = New System.Drawing.Size(150, 23)
        Me.LB机型名称.TabIndex = 3
        Me.LB机型名称.Text = "机型名称"
        Me.LB机型名称.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TT机型名称
        '
        Me.TT机型名称.Location = New System.Drawing.Point(180, 68)
        Me.TT机型名称.Name = "TT机型名称"
        Me.TT机型名称.Size = New System.Drawing.Size(160, 23)
        Me.TT机型名称.TabIndex = 4
        Me.TT机型名称.Visible = False
        '
        'LLB机型名称
        '
        Me.LLB机型名称.Location = New System.Drawing.Point(350, 67)
        Me.LLB机型名称.Name = "LLB机型名称"
        Me.LLB机型名称.Size = New System.Drawing.Size(190, 23)
        Me.LLB机型名称.TabIndex = 5
        Me.LLB机型名称.Text = ""
        Me.LLB机型名称.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB序列号
        '
        Me.LB序列号.Location = New System.Drawing.Point(20, 105)
        Me.LB序列号.Name = "LB序列号"
        Me.LB序列号.Size = New System.Drawing.Size(150, 23)
        Me.LB序列号.TabIndex = 6
        Me.LB序列号.Text = "序列号"
        Me.LB序列号.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TT序列号
        '
        Me.TT序列号.Location = New System.Drawing.Point(180, 106)
        Me.TT序列号.Name = "TT序列号"
        Me.TT序列号.Size = New System.Drawing.Size(160, 23)
        Me.TT序列号.TabIndex = 7
        '
        'LLB序列号
        '
        Me.LLB序列号.Location = New System.Drawing.Point(350, 105)
        Me.LLB序列号.Name = "LLB序列号"
        Me.LLB序列号.Size = New System.Drawing.Size(190, 23)
        Me.LLB序列号.TabIndex = 8
        Me.LLB序列号.Text = ""
        Me.LLB序列号.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB硬件
        '
        Me.LB硬件.Location = New System.Drawing.Point(20, 143)
        Me.LB硬件.Name = "LB硬件"
        Me.LB硬件.Size = New System.Drawing.Size(150, 23)
        Me.LB硬件.TabIndex = 9
        Me.LB硬件.Text = "硬件"
        Me.LB硬件.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TT硬件
        '
        Me.TT硬件.Location = New System.Drawing.Point(180, 144)
        Me.TT硬件.Name = "TT硬件"
        Me.TT硬件.Size = New System.Drawing.Size(360, 23)
        Me.TT硬件.TabIndex = 10
        '
        'LB固件
        '
        Me.LB固件.Location = New System.Drawing.Point(20, 181)
        Me.LB固件.Name = "LB固件"
        Me.LB固件.Size = New System.Drawing.Size(150, 23)
        Me.LB固件.TabIndex = 11
        Me.LB固件.Text = "固件版本"
        Me.LB固件.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LLB固件
        '
        Me.LLB固件.Location = New System.Drawing.Point(180, 181)
        Me.LLB固件.Name = "LLB固件"
        Me.LLB固件.Size = New System.Drawing.Size(360, 23)
        Me.LLB固件.TabIndex = 12
        Me.LLB固件.Text = ""
        Me.LLB固件.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 219)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 23)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "固件更新日期"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LLB固件日期
        '
        Me.LLB固件日期.Location = New System.Drawing.Point(180, 219)
        Me.LLB固件日期.Name = "LLB固件日期"
        Me.LLB固件日期.Size = New System.Drawing.Size(360, 23)
        Me.LLB固件日期.TabIndex = 14
        Me.LLB固件日期.Text = ""
        Me.LLB固件日期.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBCPS软件版本
        '
        Me.LBCPS软件版本.Location = New System.Drawing.Point(20, 257)
        Me.LBCPS软件版本.Name = "LBCPS软件版本"
        Me.LBCPS软件版本.Size = New System.Drawing.Size(150, 23)
        Me.LBCPS软件版本.TabIndex = 15
        Me.LBCPS软件版本.Text = "CPS软件版本"
        Me.LBCPS软件版本.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LLB软件版本
        '
        Me.LLB软件版本.Location = New System.Drawing.Point(180, 257)
        Me.LLB软件版本.Name = "LLB软件版本"
        Me.LLB软件版本.Size = New System.Drawing.Size(360, 23)
        Me.LLB软件版本.TabIndex = 16
        Me.LLB软件版本.Text = ""
        Me.LLB软件版本.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB最后编程日期
        '
        Me.LB最后编程日期.Location = New System.Drawing.Point(20, 295)
        Me.LB最后编程日期.Name = "LB最后编程日期"
        Me.LB最后编程日期.Size = New System.Drawing.Size(150, 23)
        Me.LB最后编程日期.TabIndex = 17
        Me.LB最后编程日期.Text = "最后编程日期"
        Me.LB最后编程日期.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LLB最后编程日期
        '
        Me.LLB最后编程日期.Location = New System.Drawing.Point(180, 295)
        Me.LLB最后编程日期.Name = "LLB最后编程日期"
        Me.LLB最后编程日期.Size = New System.Drawing.Size(360, 23)
        Me.LLB最后编程日期.TabIndex = 18
        Me.LLB最后编程日期.Text = ""
        Me.LLB最后编程日期.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB频率范围
        '
        Me.LB频率范围.Location = New System.Drawing.Point(20, 333)
        Me.LB频率范围.Name = "LB频率范围"
        Me.LB频率范围.Size = New System.Drawing.Size(150, 23)
        Me.LB频率范围.TabIndex = 19
        Me.LB频率范围.Text = "频率范围"
        Me.LB频率范围.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB频率范围
        '
        Me.CB频率范围.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB频率范围.FormattingEnabled = True
        Me.CB频率范围.Items.AddRange(New Object() {"136-174MHz", "400-470MHz", "450-520MHz"})
        Me.CB频率范围.Location = New System.Drawing.Point(180, 334)
        Me.CB频率范围.Name = "CB频率范围"
        Me.CB频率范围.Size = New System.Drawing.Size(160, 23)
        Me.CB频率范围.TabIndex = 20
        '
        'LLB频率范围
        '
        Me.LLB频率范围.Location = New System.Drawing.Point(350, 333)
        Me.LLB频率范围.Name = "LLB频率范围"
        Me.LLB频率范围.Size = New System.Drawing.Size(190, 23)
        Me.LLB频率范围.TabIndex = 21
        Me.LLB频率范围.Text = ""
        Me.LLB频率范围.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB数据文件名
        '
        Me.LB数据文件名.Location = New System.Drawing.Point(20, 371)
        Me.LB数据文件名.Name = "LB数据文件名"
        Me.LB数据文件名.Size = New System.Drawing.Size(150, 23)
        Me.LB数据文件名.TabIndex = 22
        Me.LB数据文件名.Text = "CPS数据文件名"
        Me.LB数据文件名.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TTMcuMode
        '
        Me.TTMcuMode.Location = New System.Drawing.Point(180, 372)
        Me.TTMcuMode.Name = "TTMcuMode"
        Me.TTMcuMode.Size = New System.Drawing.Size(360, 23)
        Me.TTMcuMode.TabIndex = 23
        '
        'AF1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 470)
        Me.Controls.Add(Me.GB1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AF1"
        Me.Text = "AF1"
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents LB对讲机类型 As System.Windows.Forms.Label
    Friend WithEvents CB对讲机型号 As System.Windows.Forms.ComboBox
    Friend WithEvents LB机型名称 As System.Windows.Forms.Label
    Friend WithEvents TT机型名称 As System.Windows.Forms.TextBox
    Friend WithEvents LLB机型名称 As System.Windows.Forms.Label
    Friend WithEvents LB序列号 As System.Windows.Forms.Label
    Friend WithEvents TT序列号 As System.Windows.Forms.TextBox
    Friend WithEvents LLB序列号 As System.Windows.Forms.Label
    Friend WithEvents LB硬件 As System.Windows.Forms.Label
    Friend WithEvents TT硬件 As System.Windows.Forms.TextBox
    Friend WithEvents LB固件 As System.Windows.Forms.Label
    Friend WithEvents LLB固件 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LLB固件日期 As System.Windows.Forms.Label
    Friend WithEvents LBCPS软件版本 As System.Windows.Forms.Label
    Friend WithEvents LLB软件版本 As System.Windows.Forms.Label
    Friend WithEvents LB最后编程日期 As System.Windows.Forms.Label
    Friend WithEvents LLB最后编程日期 As System.Windows.Forms.Label
    Friend WithEvents LB频率范围 As System.Windows.Forms.Label
    Friend WithEvents CB频率范围 As System.Windows.Forms.ComboBox
    Friend WithEvents LLB频率范围 As System.Windows.Forms.Label
    Friend WithEvents LB数据文件名 As System.Windows.Forms.Label
    Friend WithEvents TTMcuMode As System.Windows.Forms.TextBox
End Class
