<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFISP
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
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.BN升级 = New System.Windows.Forms.Button()
        Me.CBcomlist = New System.Windows.Forms.ComboBox()
        Me.CK结束提示 = New System.Windows.Forms.CheckBox()
        Me.CK结束后离开 = New System.Windows.Forms.CheckBox()
        Me.ISPList = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(20, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(440, 23)
        Me.TextBox1.TabIndex = 0
        '
        'BN升级
        '
        Me.BN升级.Location = New System.Drawing.Point(475, 18)
        Me.BN升级.Name = "BN升级"
        Me.BN升级.Size = New System.Drawing.Size(100, 27)
        Me.BN升级.TabIndex = 1
        Me.BN升级.Text = "升级"
        Me.BN升级.UseVisualStyleBackColor = True
        '
        'CBcomlist
        '
        Me.CBcomlist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBcomlist.FormattingEnabled = True
        Me.CBcomlist.Location = New System.Drawing.Point(20, 55)
        Me.CBcomlist.Name = "CBcomlist"
        Me.CBcomlist.Size = New System.Drawing.Size(160, 23)
        Me.CBcomlist.TabIndex = 2
        '
        'CK结束提示
        '
        Me.CK结束提示.AutoSize = True
        Me.CK结束提示.Location = New System.Drawing.Point(200, 57)
        Me.CK结束提示.Name = "CK结束提示"
        Me.CK结束提示.Size = New System.Drawing.Size(70, 19)
        Me.CK结束提示.TabIndex = 3
        Me.CK结束提示.Text = "结束提示"
        Me.CK结束提示.UseVisualStyleBackColor = True
        '
        'CK结束后离开
        '
        Me.CK结束后离开.AutoSize = True
        Me.CK结束后离开.Location = New System.Drawing.Point(300, 57)
        Me.CK结束后离开.Name = "CK结束后离开"
        Me.CK结束后离开.Size = New System.Drawing.Size(80, 19)
        Me.CK结束后离开.TabIndex = 4
        Me.CK结束后离开.Text = "结束后离开"
        Me.CK结束后离开.UseVisualStyleBackColor = True
        '
        'ISPList
        '
        Me.ISPList.FormattingEnabled = True
        Me.ISPList.ItemHeight = 15
        Me.ISPList.Location = New System.Drawing.Point(20, 90)
        Me.ISPList.Name = "ISPList"
        Me.ISPList.Size = New System.Drawing.Size(555, 274)
        Me.ISPList.TabIndex = 5
        '
        'AFISP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(595, 380)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.BN升级)
        Me.Controls.Add(Me.CBcomlist)
        Me.Controls.Add(Me.CK结束提示)
        Me.Controls.Add(Me.CK结束后离开)
        Me.Controls.Add(Me.ISPList)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "AFISP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "固件升级"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents BN升级 As System.Windows.Forms.Button
    Friend WithEvents CBcomlist As System.Windows.Forms.ComboBox
    Friend WithEvents CK结束提示 As System.Windows.Forms.CheckBox
    Friend WithEvents CK结束后离开 As System.Windows.Forms.CheckBox
    Friend WithEvents ISPList As System.Windows.Forms.ListBox
End Class
