<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFMA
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
        Me.LB密码 = New System.Windows.Forms.Label()
        Me.TT密码 = New System.Windows.Forms.TextBox()
        Me.BNok = New System.Windows.Forms.Button()
        Me.BNcancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LB密码
        '
        Me.LB密码.AutoSize = True
        Me.LB密码.Location = New System.Drawing.Point(15, 20)
        Me.LB密码.Name = "LB密码"
        Me.LB密码.Size = New System.Drawing.Size(60, 15)
        Me.LB密码.TabIndex = 0
        Me.LB密码.Text = "密码"
        '
        'TT密码
        '
        Me.TT密码.Location = New System.Drawing.Point(80, 17)
        Me.TT密码.MaxLength = 8
        Me.TT密码.Name = "TT密码"
        Me.TT密码.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TT密码.Size = New System.Drawing.Size(190, 23)
        Me.TT密码.TabIndex = 1
        '
        'BNok
        '
        Me.BNok.Location = New System.Drawing.Point(80, 55)
        Me.BNok.Name = "BNok"
        Me.BNok.Size = New System.Drawing.Size(90, 27)
        Me.BNok.TabIndex = 2
        Me.BNok.Text = "确定"
        Me.BNok.UseVisualStyleBackColor = True
        '
        'BNcancel
        '
        Me.BNcancel.Location = New System.Drawing.Point(180, 55)
        Me.BNcancel.Name = "BNcancel"
        Me.BNcancel.Size = New System.Drawing.Size(90, 27)
        Me.BNcancel.TabIndex = 3
        Me.BNcancel.Text = "退出"
        Me.BNcancel.UseVisualStyleBackColor = True
        '
        'AFMA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 100)
        Me.Controls.Add(Me.LB密码)
        Me.Controls.Add(Me.TT密码)
        Me.Controls.Add(Me.BNok)
        Me.Controls.Add(Me.BNcancel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AFMA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "密码"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LB密码 As System.Windows.Forms.Label
    Friend WithEvents TT密码 As System.Windows.Forms.TextBox
    Friend WithEvents BNok As System.Windows.Forms.Button
    Friend WithEvents BNcancel As System.Windows.Forms.Button
End Class
