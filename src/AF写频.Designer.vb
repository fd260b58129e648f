<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF写频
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
        Me.CBcomlist = New System.Windows.Forms.ComboBox()
        Me.LB本机ID = New System.Windows.Forms.Label()
        Me.UP本机ID数字 = New System.Windows.Forms.NumericUpDown()
        Me.CKID自动增1 = New System.Windows.Forms.CheckBox()
        Me.CK时钟同步 = New System.Windows.Forms.CheckBox()
        Me.CK结束后离开 = New System.Windows.Forms.CheckBox()
        Me.CK结束提示 = New System.Windows.Forms.CheckBox()
        Me.CK频段检查 = New System.Windows.Forms.CheckBox()
        Me.LB密码 = New System.Windows.Forms.Label()
        Me.BNCodedone = New System.Windows.Forms.Button()
        Me.BNok = New System.Windows.Forms.Button()
        Me.BNcancel = New System.Windows.Forms.Button()
        Me.WWList = New System.Windows.Forms.ListBox()
        CType(Me.UP本机ID数字, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CBcomlist
        '
        Me.CBcomlist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBcomlist.FormattingEnabled = True
        Me.CBcomlist.Location = New System.Drawing.Point(20, 20)
        Me.CBcomlist.Name = "CBcomlist"
        Me.CBcomlist.Size = New System.Drawing.Size(160, 23)
        Me.CBcomlist.TabIndex = 0
        '
        'LB本机ID
        '
        Me.LB本机ID.AutoSize = True
        Me.LB本机ID.Location = New System.Drawing.Point(20, 63)
        Me.LB本机ID.Name = "LB本机ID"
        Me.LB本机ID.Size = New System.Drawing.Size(60, 15)
        Me.LB本机ID.TabIndex = 1
        Me.LB本机ID.Text = "本机ID"
        '
        'UP本机ID数字
        '
        Me.UP本机ID数字.Location = New System.Drawing.Point(100, 60)
        Me.UP本机ID数字.Maximum = New Decimal(New Integer() {16776415, 0, 0, 0})
        Me.UP本机ID数字.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UP本机ID数字.Name = "UP本机ID数字"
        Me.UP本机ID数字.Size = New System.Drawing.Size(130, 23)
        Me.UP本机ID数字.TabIndex = 2
        Me.UP本机ID数字.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CKID自动增1
        '
        Me.CKID自动增1.AutoSize = True
        Me.CKID自动增1.Location = New System.Drawing.Point(20, 95)
        Me.CKID自动增1.Name = "CKID自动增1"
        Me.CKID自动增1.Size = New System.Drawing.Size(100, 19)
        Me.CKID自动增1.TabIndex = 3
        Me.CKID自动增1.Text = "ID自动增加1"
        Me.CKID自动增1.UseVisualStyleBackColor = True
        '
        'CK时钟同步
        '
        Me.CK时钟同步.AutoSize = True
        Me.CK时钟同步.Location = New System.Drawing.Point(20, 125)
        Me.CK时钟同步.Name = "CK时钟同步"
        Me.CK时钟同步.Size = New System.Drawing.Size(80, 19)
        Me.CK时钟同步.TabIndex = 4
        Me.CK时钟同步.Text = "时钟同步"
        Me.CK时钟同步.UseVisualStyleBackColor = True
        '
        'CK结束后离开
        '
        Me.CK结束后离开.AutoSize = True
        Me.CK结束后离开.Location = New System.Drawing.Point(20, 155)
        Me.CK结束后离开.Name = "CK结束后离开"
        Me.CK结束后离开.Size = New System.Drawing.Size(80, 19)
        Me.CK结束后离开.TabIndex = 5
        Me.CK结束后离开.Text = "结束后离开"
        Me.CK结束后离开.UseVisualStyleBackColor = True
        '
        'CK结束提示
        '
        Me.CK结束提示.AutoSize = True
        Me.CK结束提示.Checked = True
        Me.CK结束提示.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK结束提示.Location = New System.Drawing.Point(20, 185)
        Me.CK结束提示.Name = "CK结束提示"
        Me.CK结束提示.Size = New System.Drawing.Size(70, 19)
        Me.CK结束提示.TabIndex = 6
        Me.CK结束提示.Text = "结束提示"
        Me.CK结束提示.UseVisualStyleBackColor = True
        '
        'CK频段检查
        '
        Me.CK频段检查.AutoSize = True
        Me.CK频段检查.Location = New System.Drawing.Point(20, 215)
        Me.CK频段检查.Name = "CK频段检查"
        Me.CK频段检查.Size = New System.Drawing.Size(70, 19)
        Me.CK频段检查.TabIndex = 7
        Me.CK频段检查.Text = "频段检查"
        Me.CK频段检查.UseVisualStyleBackColor = True
        '
        'LB密码
        '
        Me.LB密码.AutoSize = True
        Me.LB密码.Location = New System.Drawing.Point(20, 253)
        Me.LB密码.Name = "LB密码"
        Me.LB密码.Size = New System.Drawing.Size(60, 15)
        Me.LB密码.TabIndex = 8
        Me.LB密码.Text = "密码"
        '
        'BNCodedone
        '
        Me.BNCodedone.Location = New System.Drawing.Point(100, 247)
        Me.BNCodedone.Name = "BNCodedone"
        Me.BNCodedone.Size = New System.Drawing.Size(100, 27)
        Me.BNCodedone.TabIndex = 9
        Me.BNCodedone.Text = "确定"
        Me.BNCodedone.UseVisualStyleBackColor = True
        '
        'BNok
        '
        Me.BNok.Location = New System.Drawing.Point(20, 290)
        Me.BNok.Name = "BNok"
        Me.BNok.Size = New System.Drawing.Size(100, 30)
        Me.BNok.TabIndex = 10
        Me.BNok.Text = "写频"
        Me.BNok.UseVisualStyleBackColor = True
        '
        'BNcancel
        '
        Me.BNcancel.Location = New System.Drawing.Point(130, 290)
        Me.BNcancel.Name = "BNcancel"
        Me.BNcancel.Size = New System.Drawing.Size(100, 30)
        Me.BNcancel.TabIndex = 11
        Me.BNcancel.Text = "退出"
        Me.BNcancel.UseVisualStyleBackColor = True
        '
        'WWList
        '
        Me.WWList.FormattingEnabled = True
        Me.WWList.ItemHeight = 15
        Me.WWList.Location = New System.Drawing.Point(260, 20)
        Me.WWList.Name = "WWList"
        Me.WWList.Size = New System.Drawing.Size(480, 409)
        Me.WWList.TabIndex = 12
        '
        'AF写频
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 450)
        Me.Controls.Add(Me.CBcomlist)
        Me.Controls.Add(Me.LB本机ID)
        Me.Controls.Add(Me.UP本机ID数字)
        Me.Controls.Add(Me.CKID自动增1)
        Me.Controls.Add(Me.CK时钟同步)
        Me.Controls.Add(Me.CK结束后离开)
        Me.Controls.Add(Me.CK结束提示)
        Me.Controls.Add(Me.CK频段检查)
        Me.Controls.Add(Me.LB密码)
        Me.Controls.Add(Me.BNCodedone)
        Me.Controls.Add(Me.BNok)
        Me.Controls.Add(Me.BNcancel)
        Me.Controls.Add(Me.WWList)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AF写频"
        Me.Text = "写频"
        CType(Me.UP本机ID数字, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CBcomlist As System.Windows.Forms.ComboBox
    Friend WithEvents LB本机ID As System.Windows.Forms.Label
    Friend WithEvents UP本机ID数字 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CKID自动增1 As System.Windows.Forms.CheckBox
    Friend WithEvents CK时钟同步 As System.Windows.Forms.CheckBox
    Friend WithEvents CK结束后离开 As System.Windows.Forms.CheckBox
    Friend WithEvents CK结束提示 As System.Windows.Forms.CheckBox
    Friend WithEvents CK频段检查 As System.Windows.Forms.CheckBox
    Friend WithEvents LB密码 As System.Windows.Forms.Label
    Friend WithEvents BNCodedone As System.Windows.Forms.Button
    Friend WithEvents BNok As System.Windows.Forms.Button
    Friend WithEvents BNcancel As System.Windows.Forms.Button
    Friend WithEvents WWList As System.Windows.Forms.ListBox
End Class
