<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AF读频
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
        Me.CK读取前保存数据 = New System.Windows.Forms.CheckBox()
        Me.CK结束后离开 = New System.Windows.Forms.CheckBox()
        Me.CK结束提示 = New System.Windows.Forms.CheckBox()
        Me.CK频段检查 = New System.Windows.Forms.CheckBox()
        Me.BNok = New System.Windows.Forms.Button()
        Me.BNcancel = New System.Windows.Forms.Button()
        Me.RRList = New System.Windows.Forms.ListBox()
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
        'CK读取前保存数据
        '
        Me.CK读取前保存数据.AutoSize = True
        Me.CK读取前保存数据.Location = New System.Drawing.Point(20, 60)
        Me.CK读取前保存数据.Name = "CK读取前保存数据"
        Me.CK读取前保存数据.Size = New System.Drawing.Size(110, 19)
        Me.CK读取前保存数据.TabIndex = 1
        Me.CK读取前保存数据.Text = "读取前保存数据"
        Me.CK读取前保存数据.UseVisualStyleBackColor = True
        '
        'CK结束后离开
        '
        Me.CK结束后离开.AutoSize = True
        Me.CK结束后离开.Location = New System.Drawing.Point(20, 90)
        Me.CK结束后离开.Name = "CK结束后离开"
        Me.CK结束后离开.Size = New System.Drawing.Size(80, 19)
        Me.CK结束后离开.TabIndex = 2
        Me.CK结束后离开.Text = "结束后离开"
        Me.CK结束后离开.UseVisualStyleBackColor = True
        '
        'CK结束提示
        '
        Me.CK结束提示.AutoSize = True
        Me.CK结束提示.Checked = True
        Me.CK结束提示.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK结束提示.Location = New System.Drawing.Point(20, 120)
        Me.CK结束提示.Name = "CK结束提示"
        Me.CK结束提示.Size = New System.Drawing.Size(70, 19)
        Me.CK结束提示.TabIndex = 3
        Me.CK结束提示.Text = "结束提示"
        Me.CK结束提示.UseVisualStyleBackColor = True
        '
        'CK频段检查
        '
        Me.CK频段检查.AutoSize = True
        Me.CK频段检查.Location = New System.Drawing.Point(20, 150)
        Me.CK频段检查.Name = "CK频段检查"
        Me.CK频段检查.Size = New System.Drawing.Size(70, 19)
        Me.CK频段检查.TabIndex = 4
        Me.CK频段检查.Text = "频段检查"
        Me.CK频段检查.UseVisualStyleBackColor = True
        '
        'BNok
        '
        Me.BNok.Location = New System.Drawing.Point(20, 190)
        Me.BNok.Name = "BNok"
        Me.BNok.Size = New System.Drawing.Size(100, 30)
        Me.BNok.TabIndex = 5
        Me.BNok.Text = "确定"
        Me.BNok.UseVisualStyleBackColor = True
        '
        'BNcancel
        '
        Me.BNcancel.Location = New System.Drawing.Point(130, 190)
        Me.BNcancel.Name = "BNcancel"
        Me.BNcancel.Size = New System.Drawing.Size(100, 30)
        Me.BNcancel.TabIndex = 6
        Me.BNcancel.Text = "取消"
        Me.BNcancel.UseVisualStyleBackColor = True
        '
        'RRList
        '
        Me.RRList.FormattingEnabled = True
        Me.RRList.ItemHeight = 15
        Me.RRList.Location = New System.Drawing.Point(260, 20)
        Me.RRList.Name = "RRList"
        Me.RRList.Size = New System.Drawing.Size(480, 409)
        Me.RRList.TabIndex = 7
        '
        'AF读频
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 450)
        Me.Controls.Add(Me.CBcomlist)
        Me.Controls.Add(Me.CK读取前保存数据)
        Me.Controls.Add(Me.CK结束后离开)
        Me.Controls.Add(Me.CK结束提示)
        Me.Controls.Add(Me.CK频段检查)
        Me.Controls.Add(Me.BNok)
        Me.Controls.Add(Me.BNcancel)
        Me.Controls.Add(Me.RRList)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AF读频"
        Me.Text = "读频"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CBcomlist As System.Windows.Forms.ComboBox
    Friend WithEvents CK读取前保存数据 As System.Windows.Forms.CheckBox
    Friend WithEvents CK结束后离开 As System.Windows.Forms.CheckBox
    Friend WithEvents CK结束提示 As System.Windows.Forms.CheckBox
    Friend WithEvents CK频段检查 As System.Windows.Forms.CheckBox
    Friend WithEvents BNok As System.Windows.Forms.Button
    Friend WithEvents BNcancel As System.Windows.Forms.Button
    Friend WithEvents RRList As System.Windows.Forms.ListBox
End Class
