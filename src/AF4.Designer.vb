<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF4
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
        Me.UGB提示音 = New Valredex.UGbox()
        Me.CK关闭所有提示音 = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CK低电告警音 = New System.Windows.Forms.CheckBox()
        Me.CK信道空闲指示提示音 = New System.Windows.Forms.CheckBox()
        Me.LB通话允许提示音 = New System.Windows.Forms.Label()
        Me.CB通话允许提示音 = New System.Windows.Forms.ComboBox()
        Me.UGB音量设置 = New Valredex.UGbox()
        Me.LB固定提示音音量等级 = New System.Windows.Forms.Label()
        Me.CB固定提示音音量等级 = New System.Windows.Forms.ComboBox()
        Me.UGB单音 = New Valredex.UGbox()
        Me.CK遥毙 = New System.Windows.Forms.CheckBox()
        Me.CK激活 = New System.Windows.Forms.CheckBox()
        Me.CK错误操作警告 = New System.Windows.Forms.CheckBox()
        Me.CK遇忙禁发 = New System.Windows.Forms.CheckBox()
        Me.CK通话超时 = New System.Windows.Forms.CheckBox()
        Me.CK通话超时预提醒 = New System.Windows.Forms.CheckBox()
        Me.CK呼出 = New System.Windows.Forms.CheckBox()
        Me.CK单呼 = New System.Windows.Forms.CheckBox()
        Me.CK组呼 = New System.Windows.Forms.CheckBox()
        Me.CK全呼 = New System.Windows.Forms.CheckBox()
        Me.CK低电提醒 = New System.Windows.Forms.CheckBox()
        Me.CK空信道 = New System.Windows.Forms.CheckBox()
        Me.CK扫描列表为空 = New System.Windows.Forms.CheckBox()
        Me.CK联系人列表为空 = New System.Windows.Forms.CheckBox()
        Me.CK报警停留 = New System.Windows.Forms.CheckBox()
        Me.CK开机 = New System.Windows.Forms.CheckBox()
        Me.CK报警提示音 = New System.Windows.Forms.CheckBox()
        Me.CK呼叫提示 = New System.Windows.Forms.CheckBox()
        Me.CK优先信道提示音 = New System.Windows.Forms.CheckBox()
        Me.CK发送失败提示音 = New System.Windows.Forms.CheckBox()
        Me.UGB提示音.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.UGB音量设置.SuspendLayout()
        Me.UGB单音.SuspendLayout()
        Me.SuspendLayout()
        '
        'UGB提示音
        '
        Me.UGB提示音.BC = System.Drawing.Color.Black
        Me.UGB提示音.BS = 1
        Me.UGB提示音.Controls.Add(Me.CK关闭所有提示音)
        Me.UGB提示音.Controls.Add(Me.Panel2)
        Me.UGB提示音.Location = New System.Drawing.Point(10, 10)
        Me.UGB提示音.Name = "UGB提示音"
        Me.UGB提示音.Size = New System.Drawing.Size(740, 420)
        Me.UGB提示音.TabIndex = 0
        Me.UGB提示音.TabStop = False
        Me.UGB提示音.Text = "提示音"
        Me.UGB提示音.Titlecolor = System.Drawing.Color.Black
        '
        'CK关闭所有提示音
        '
        Me.CK关闭所有提示音.AutoSize = True
        Me.CK关闭所有提示音.Location = New System.Drawing.Point(15, 25)
        Me.CK关闭所有提示音.Name = "CK关闭所有提示音"
        Me.CK关闭所有提示音.Size = New System.Drawing.Size(110, 19)
        Me.CK关闭所有提示音.TabIndex = 1
        Me.CK关闭所有提示音.Text = "关闭所有提示音"
        Me.CK关闭所有提示音.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CK低电告警音)
        Me.Panel2.Controls.Add(Me.CK信道空闲指示提示音)
        Me.Panel2.Controls.Add(Me.LB通话允许提示音)
        Me.Panel2.Controls.Add(Me.CB通话允许提示音)
        Me.Panel2.Controls.Add(Me.UGB音量设置)
        Me.Panel2.Controls.Add(Me.UGB单音)
        Me.Panel2.Location = New System.Drawing.Point(10, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(720, 360)
        Me.Panel2.TabIndex = 2
        '
        'CK低电告警音
        '
        Me.CK低电告警音.AutoSize = True
        Me.CK低电告警音.Location = New System.Drawing.Point(5, 5)
        Me.CK低电告警音.Name = "CK低电告警音"
        Me.CK低电告警音.Size = New System.Drawing.Size(90, 19)
        Me.CK低电告警音.TabIndex = 3
        Me.CK低电告警音.Text = "低电告警音"
        Me.CK低电告警音.UseVisualStyleBackColor = True
        '
        'CK信道空闲指示提示音
        '
        Me.CK信道空闲指示提示音.AutoSize = True
        Me.CK信道空闲指示提示音.Location = New System.Drawing.Point(200, 5)
        Me.CK信道空闲指示提示音.Name = "CK信道空闲指示提示音"
        Me.CK信道空闲指示提示音.Size = New System.Drawing.Size(140, 19)
        Me.CK信道空闲指示提示音.TabIndex = 4
        Me.CK信道空闲指示提示音.Text = "信道空闲指示提示音"
        Me.CK信道空闲指示提示音.UseVisualStyleBackColor = True
        '
        'LB通话允许提示音
        '
        Me.LB通话允许提示音.Location = New System.Drawing.Point(5, 34)
        Me.LB通话允许提示音.Name = "LB通话允许提示音"
        Me.LB通话允许提示音.Size = New System.Drawing.Size(180, 23)
        Me.LB通话允许提示音.TabIndex = 5
        Me.LB通话允许提示音.Text = "通话允许提示音"
        Me.LB通话允许提示音.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB通话允许提示音
        '
        Me.CB通话允许提示音.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB通话允许提示音.FormattingEnabled = True
        Me.CB通话允许提示音.Items.AddRange(New Object() {"禁止", "模拟", "数字", "模拟和数字"})
        Me.CB通话允许提示音.Location = New System.Drawing.Point(195, 35)
        Me.CB通话允许提示音.Name = "CB通话允许提示音"
        Me.CB通话允许提示音.Size = New System.Drawing.Size(180, 23)
        Me.CB通话允许提示音.TabIndex = 6
        '
        'UGB音量设置
        '
        Me.UGB音量设置.BC = System.Drawing.Color.Black
        Me.UGB音量设置.BS = 1
        Me.UGB音量设置.Controls.Add(Me.LB固定提示音音量等级)
        Me.UGB音量设置.Controls.Add(Me.CB固定提示音音量等级)
        Me.UGB音量设置.Location = New System.Drawing.Point(5, 70)
        Me.UGB音量设置.Name = "UGB音量设置"
        Me.UGB音量设置.Size = New System.Drawing.Size(700, 60)
        Me.UGB音量设置.TabIndex = 7
        Me.UGB音量设置.TabStop = False
        Me.UGB音量设置.Text = "音量"
        Me.UGB音量设置.Titlecolor = System.Drawing.Color.Black
        '
        'LB固定提示音音量等级
        '
        Me.LB固定提示音音量等级.Location = New System.Drawing.Point(15, 24)
        Me.LB固定提示音音量等级.Name = "LB固定提示音音量等级"
        Me.LB固定提示音音量等级.Size = New System.Drawing.Size(200, 23)
        Me.LB固定提示音音量等级.TabIndex = 8
        Me.LB固定提示音音量等级.Text = "固定提示音音量等级"
        Me.LB固定提示音音量等级.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB固定提示音音量等级
        '
        Me.CB固定提示音音量等级.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB固定提示音音量等级.FormattingEnabled = True
        Me.CB固定提示音音量等级.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CB固定提示音音量等级.Location = New System.Drawing.Point(225, 25)
        Me.CB固定提示音音量等级.Name = "CB固定提示音音量等级"
        Me.CB固定提示音音量等级.Size = New System.Drawing.Size(100, 23)
        Me.CB固定提示音音量等级.TabIndex = 9
        '
        'UGB单音
        '
        Me.UGB单音.BC = System.Drawing.Color.Black
        Me.UGB单音.BS = 1
        Me.UGB单音.Controls.Add(Me.CK遥毙)
        Me.UGB单音.Controls.Add(Me.CK激活)
        Me.UGB单音.Controls.Add(Me.CK错误操作警告)
        Me.UGB单音.Controls.Add(Me.CK遇忙禁发)
        Me.UGB单音.Controls.Add(Me.CK通话超时)
        Me.UGB单音.Controls.Add(Me.CK通话超时预提醒)
        Me.UGB单音.Controls.Add(Me.CK呼出)
        Me.UGB单音.Controls.Add(Me.CK单呼)
        Me.UGB单音.Controls.Add(Me.CK组呼)
        Me.UGB单音.Controls.Add(Me.CK全呼)
        Me.UGB单音.Controls.Add(Me.CK低电提醒)
        Me.UGB单音.Controls.Add(Me.CK空信道)
        Me.UGB单音.Controls.Add(Me.CK扫描列表为空)
        Me.UGB单音.Controls.Add(Me.CK联系人列表为空)
        Me.UGB单音.Controls.Add(Me.CK报警停留)
        Me.UGB单音.Controls.Add(Me.CK开机)
        Me.UGB单音.Controls.Add(Me.CK报警提示音)
        Me.UGB单音.Controls.Add(Me.CK呼叫提示)
        Me.UGB单音.Controls.Add(Me.CK优先信道提示音)
        Me.UGB单音.Controls.Add(Me.CK发送失败提示音)
        Me.UGB单音.Location = New System.Drawing.Point(5, 140)
        Me.UGB单音.Name = "UGB单音"
        Me.UGB单音.Size = New System.Drawing.Size(700, 200)
        Me.UGB单音.TabIndex = 10
        Me.UGB单音.TabStop = False
        Me.UGB单音.Text = "单音"
        Me.UGB单音.Titlecolor = System.Drawing.Color.Black
        '
        'CK遥毙
        '
        Me.CK遥毙.AutoSize = True
        Me.CK遥毙.Location = New System.Drawing.Point(15, 25)
        Me.CK遥毙.Name = "CK遥毙"
        Me.CK遥毙.Size = New System.Drawing.Size(120, 19)
        Me.CK遥毙.TabIndex = 11
        Me.CK遥毙.Text = "遥毙"
        Me.CK遥毙.UseVisualStyleBackColor = True
        '
        'CK激活
        '
        Me.CK激活.AutoSize = True
        Me.CK激活.Location = New System.Drawing.Point(185, 25)
        Me.CK激活.Name = "CK激活"
        Me.CK激活.Size = New System.Drawing.Size(120, 19)
        Me.CK激活.TabIndex = 12
        Me.CK激活.Text = "激活"
        Me.CK激活.UseVisualStyleBackColor = True
        '
        'CK错误操作警告
        '
        Me.CK错误操作警告.AutoSize = True
        Me.CK错误操作警告.Location = New System.Drawing.Point(355, 25)
        Me.CK错误操作警告.Name = "CK错误操作警告"
        Me.CK错误操作警告.Size = New System.Drawing.Size(120, 19)
        Me.CK错误操作警告.TabIndex = 13
        Me.CK错误操作警告.Text = "错误操作警告"
        Me.CK错误操作警告.UseVisualStyleBackColor = True
        '
        'CK遇忙禁发
        '
        Me.CK遇忙禁发.AutoSize = True
        Me.CK遇忙禁发.Location = New System.Drawing.Point(525, 25)
        Me.CK遇忙禁发.Name = "CK遇忙禁发"
        Me.CK遇忙禁发.Size = New System.Drawing.Size(120, 19)
        Me.CK遇忙禁发.TabIndex = 14
        Me.CK遇忙禁发.Text = "遇忙禁发"
        Me.CK遇忙禁发.UseVisualStyleBackColor = True
        '
        'CK通话超时
        '
        Me.CK通话超时.AutoSize = True
        Me.CK通话超时.Location = New System.Drawing.Point(15, 57)
        Me.CK通话超时.Name = "CK通话超时"
        Me.CK通话超时.Size = New System.Drawing.Size(120, 19)
        Me.CK通话超时.TabIndex = 15
        Me.CK通话超时.Text = "通话超时"
        Me.CK通话超时.UseVisualStyleBackColor = True
        '
        'CK通话超时预提醒
        '
        Me.CK通话超时预提醒.AutoSize = True
        Me.CK通话超时预提醒.Location = New System.Drawing.Point(185, 57)
        Me.CK通话超时预提醒.Name = "CK通话超时预提醒"
        Me.CK通话超时预提醒.Size = New System.Drawing.Size(120, 19)
        Me.CK通话超时预提醒.TabIndex = 16
        Me.CK通话超时预提醒.Text = "通话超时预提醒"
        Me.CK通话超时预提醒.UseVisualStyleBackColor = True
        '
        'CK呼出
        '
        Me.CK呼出.AutoSize = True
        Me.CK呼出.Location = New System.Drawing.Point(355, 57)
        Me.CK呼出.Name = "CK呼出"
        Me.CK呼出.Size = New System.Drawing.Size(120, 19)
        Me.CK呼出.TabIndex = 17
        Me.CK呼出.Text = "呼出"
        Me.CK呼出.UseVisualStyleBackColor = True
        '
        'CK单呼
        '
        Me.CK单呼.AutoSize = True
        Me.CK单呼.Location = New System.Drawing.Point(525, 57)
        Me.CK单呼.Name = "CK单呼"
        Me.CK单呼.Size = New System.Drawing.Size(120, 19)
        Me.CK单呼.TabIndex = 18
        Me.CK单呼.Text = "单呼"
        Me.CK单呼.UseVisualStyleBackColor = True
        '
        'CK组呼
        '
        Me.CK组呼.AutoSize = True
        Me.CK组呼.Location = New System.Drawing.Point(15, 89)
        Me.CK组呼.Name = "CK组呼"
        Me.CK组呼.Size = New System.Drawing.Size(120, 19)
        Me.CK组呼.TabIndex = 19
        Me.CK组呼.Text = "组呼"
        Me.CK组呼.UseVisualStyleBackColor = True
        '
        'CK全呼
        '
        Me.CK全呼.AutoSize = True
        Me.CK全呼.Location = New System.Drawing.Point(185, 89)
        Me.CK全呼.Name = "CK全呼"
        Me.CK全呼.Size = New System.Drawing.Size(120, 19)
        Me.CK全呼.TabIndex = 20
        Me.CK全呼.Text = "全呼"
        Me.CK全呼.UseVisualStyleBackColor = True
        '
        'CK低电提醒
        '
        Me.CK低电提醒.AutoSize = True
        Me.CK低电提醒.Location = New System.Drawing.Point(355, 89)
        Me.CK低电提醒.Name = "CK低电提醒"
        Me.CK低电提醒.Size = New System.Drawing.Size(120, 19)
        Me.CK低电提醒.TabIndex = 21
        Me.CK低电提醒.Text = "低电提醒"
        Me.CK低电提醒.UseVisualStyleBackColor = True
        '
        'CK空信道
        '
        Me.CK空信道.AutoSize = True
        Me.CK空信道.Location = New System.Drawing.Point(525, 89)
        Me.CK空信道.Name = "CK空信道"
        Me.CK空信道.Size = New System.Drawing.Size(120, 19)
        Me.CK空信道.TabIndex = 22
        Me.CK空信道.Text = "空信道"
        Me.CK空信道.UseVisualStyleBackColor = True
        '
        'CK扫描列表为空
        '
        Me.CK扫描列表为空.AutoSize = True
        Me.CK扫描列表为空.Location = New System.Drawing.Point(15, 121)
        Me.CK扫描列表为空.Name = "CK扫描列表为空"
        Me.CK扫描列表为空.Size = New System.Drawing.Size(120, 19)
        Me.CK扫描列表为空.TabIndex = 23
        Me.CK扫描列表为空.Text = "扫描列表为空"
        Me.CK扫描列表为空.UseVisualStyleBackColor = True
        '
        'CK联系人列表为空
        '
        Me.CK联系人列表为空.AutoSize = True
        Me.CK联系人列表为空.Location = New System.Drawing.Point(185, 121)
        Me.CK联系人列表为空.Name = "CK联系人列表为空"
        Me.CK联系人列表为空.Size = New System.Drawing.Size(120, 19)
        Me.CK联系人列表为空.TabIndex = 24
        Me.CK联系人列表为空.Text = "联系人列表为空"
        Me.CK联系人列表为空.UseVisualStyleBackColor = True
        '
        'CK报警停留
        '
        Me.CK报警停留.AutoSize = True
        Me.CK报警停留.Location = New System.Drawing.Point(355, 121)
        Me.CK报警停留.Name = "CK报警停留"
        Me.CK报警停留.Size = New System.Drawing.Size(120, 19)
        Me.CK报警停留.TabIndex = 25
        Me.CK报警停留.Text = "报警停留"
        Me.CK报警停留.UseVisualStyleBackColor = True
        '
        'CK开机
        '
        Me.CK开机.AutoSize = True
        Me.CK开机.Location = New System.Drawing.Point(525, 121)
        Me.CK开机.Name = "CK开机"
        Me.CK开机.Size = New System.Drawing.Size(120, 19)
        Me.CK开机.TabIndex = 26
        Me.CK开机.Text = "开机"
        Me.CK开机.UseVisualStyleBackColor = True
        '
        'CK报警提示音
        '
        Me.CK报警提示音.AutoSize = True
        Me.CK报警提示音.Location = New System.Drawing.Point(15, 153)
        Me.CK报警提示音.Name = "CK报警提示音"
        Me.CK报警提示音.Size = New System.Drawing.Size(120, 19)
        Me.CK报警提示音.TabIndex = 27
        Me.CK报警提示音.Text = "报警提示音"
        Me.CK报警提示音.UseVisualStyleBackColor = True
        '
        'CK呼叫提示
        '
        Me.CK呼叫提示.AutoSize = True
        Me.CK呼叫提示.Location = New System.Drawing.Point(185, 153)
        Me.CK呼叫提示.Name = "CK呼叫提示"
        Me.CK呼叫提示.Size = New System.Drawing.Size(120, 19)
        Me.CK呼叫提示.TabIndex = 28
        Me.CK呼叫提示.Text = "呼叫提示"
        Me.CK呼叫提示.UseVisualStyleBackColor = True
        '
        'CK优先信道提示音
        '
        Me.CK优先信道提示音.AutoSize = True
        Me.CK优先信道提示音.Location = New System.Drawing.Point(355, 153)
        Me.CK优先信道提示音.Name = "CK优先信道提示音"
        Me.CK优先信道提示音.Size = New System.Drawing.Size(120, 19)
        Me.CK优先信道提示音.TabIndex = 29
        Me.CK优先信道提示音.Text = "优先信道提示音"
        Me.CK优先信道提示音.UseVisualStyleBackColor = True
        '
        'CK发送失败提示音
        '
        Me.CK发送失败提示音.AutoSize = True
        Me.CK发送失败提示音.Location = New System.Drawing.Point(525, 153)
        Me.CK发送失败提示音.Name = "CK发送失败提示音"
        Me.CK发送失败提示音.Size = New System.Drawing.Size(120, 19)
        Me.CK发送失败提示音.TabIndex = 30
        Me.CK发送失败提示音.Text = "发送失败提示音"
        Me.CK发送失败提示音.UseVisualStyleBackColor = True
        '
        'AF4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 440)
        Me.Controls.Add(Me.UGB提示音)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AF4"
        Me.Text = "AF4"
        Me.UGB提示音.ResumeLayout(False)
        Me.UGB提示音.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.UGB音量设置.ResumeLayout(False)
        Me.UGB音量设置.PerformLayout()
        Me.UGB单音.ResumeLayout(False)
        Me.UGB单音.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents UGB提示音 As Valredex.UGbox
    Friend WithEvents CK关闭所有提示音 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CK低电告警音 As System.Windows.Forms.CheckBox
    Friend WithEvents CK信道空闲指示提示音 As System.Windows.Forms.CheckBox
    Friend WithEvents LB通话允许提示音 As System.Windows.Forms.Label
    Friend WithEvents CB通话允许提示音 As System.Windows.Forms.ComboBox
    Friend WithEvents UGB音量设置 As Valredex.UGbox
    Friend WithEvents LB固定提示音音量等级 As System.Windows.Forms.Label
    Friend WithEvents CB固定提示音音量等级 As System.Windows.Forms.ComboBox
    Friend WithEvents UGB单音 As Valredex.UGbox
    Friend WithEvents CK遥毙 As System.Windows.Forms.CheckBox
    Friend WithEvents CK激活 As System.Windows.Forms.CheckBox
    Friend WithEvents CK错误操作警告 As System.Windows.Forms.CheckBox
    Friend WithEvents CK遇忙禁发 As System.Windows.Forms.CheckBox
    Friend WithEvents CK通话超时 As System.Windows.Forms.CheckBox
    Friend WithEvents CK通话超时预提醒 As System.Windows.Forms.CheckBox
    Friend WithEvents CK呼出 As System.Windows.Forms.CheckBox
    Friend WithEvents CK单呼 As System.Windows.Forms.CheckBox
    Friend WithEvents CK组呼 As System.Windows.Forms.CheckBox
    Friend WithEvents CK全呼 As System.Windows.Forms.CheckBox
    Friend WithEvents CK低电提醒 As System.Windows.Forms.CheckBox
    Friend WithEvents CK空信道 As System.Windows.Forms.CheckBox
    Friend WithEvents CK扫描列表为空 As System.Windows.Forms.CheckBox
    Friend WithEvents CK联系人列表为空 As System.Windows.Forms.CheckBox
    Friend WithEvents CK报警停留 As System.Windows.Forms.CheckBox
    Friend WithEvents CK开机 As System.Windows.Forms.CheckBox
    Friend WithEvents CK报警提示音 As System.Windows.Forms.CheckBox
    Friend WithEvents CK呼叫提示 As System.Windows.Forms.CheckBox
    Friend WithEvents CK优先信道提示音 As System.Windows.Forms.CheckBox
    Friend WithEvents CK发送失败提示音 As System.Windows.Forms.CheckBox
End Class
