<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFcom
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
        Me.LTcom = New System.Windows.Forms.ListBox()
        Me.BNok = New System.Windows.Forms.Button()
        Me.BNcancel = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LTcom
        '
        Me.LTcom.FormattingEnabled = True
        Me.LTcom.ItemHeight = 15
        Me.LTcom.Location = New System.Drawing.Point(15, 15)
        Me.LTcom.Name = "LTcom"
        Me.LTcom.Size = New System.Drawing.Size(160, 214)
        Me.LTcom.TabIndex = 0
        '
        'BNok
        '
        Me.BNok.Location = New System.Drawing.Point(190, 15)
        Me.BNok.Name = "BNok"
        Me.BNok.Size = New System.Drawing.Size(90, 27)
        Me.BNok.TabIndex = 1
        Me.BNok.Text = "确定"
        Me.BNok.UseVisualStyleBackColor = True
        '
        'BNcancel
        '
        Me.BNcancel.Location = New System.Drawing.Point(190, 50)
        Me.BNcancel.Name = "BNcancel"
        Me.BNcancel.Size = New System.Drawing.Size(90, 27)
        Me.BNcancel.TabIndex = 2
        Me.BNcancel.Text = "退出"
        Me.BNcancel.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(190, 85)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 27)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "刷新"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'AFcom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(295, 245)
        Me.Controls.Add(Me.LTcom)
        Me.Controls.Add(Me.BNok)
        Me.Controls.Add(Me.BNcancel)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AFcom"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "通讯端口"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LTcom As System.Windows.Forms.ListBox
    Friend WithEvents BNok As System.Windows.Forms.Button
    Friend WithEvents BNcancel As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
