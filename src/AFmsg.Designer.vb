<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFmsg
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
        Me.LBmsg = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BNyes = New System.Windows.Forms.Button()
        Me.BNno = New System.Windows.Forms.Button()
        Me.BNcancel = New System.Windows.Forms.Button()
        Me.BNyes4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LBmsg
        '
        Me.LBmsg.Location = New System.Drawing.Point(20, 20)
        Me.LBmsg.Name = "LBmsg"
        Me.LBmsg.Size = New System.Drawing.Size(380, 110)
        Me.LBmsg.TabIndex = 0
        Me.LBmsg.Text = "LBmsg"
        Me.LBmsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(320, 145)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 27)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "确定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BNyes
        '
        Me.BNyes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.BNyes.Location = New System.Drawing.Point(140, 145)
        Me.BNyes.Name = "BNyes"
        Me.BNyes.Size = New System.Drawing.Size(80, 27)
        Me.BNyes.TabIndex = 2
        Me.BNyes.Text = "是"
        Me.BNyes.UseVisualStyleBackColor = True
        Me.BNyes.Visible = False
        '
        'BNno
        '
        Me.BNno.DialogResult = System.Windows.Forms.DialogResult.No
        Me.BNno.Location = New System.Drawing.Point(230, 145)
        Me.BNno.Name = "BNno"
        Me.BNno.Size = New System.Drawing.Size(80, 27)
        Me.BNno.TabIndex = 3
        Me.BNno.Text = "否"
        Me.BNno.UseVisualStyleBackColor = True
        Me.BNno.Visible = False
        '
        'BNcancel
        '
        Me.BNcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BNcancel.Location = New System.Drawing.Point(320, 145)
        Me.BNcancel.Name = "BNcancel"
        Me.BNcancel.Size = New System.Drawing.Size(80, 27)
        Me.BNcancel.TabIndex = 4
        Me.BNcancel.Text = "取消"
        Me.BNcancel.UseVisualStyleBackColor = True
        Me.BNcancel.Visible = False
        '
        'BNyes4
        '
        Me.BNyes4.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.BNyes4.Location = New System.Drawing.Point(50, 145)
        Me.BNyes4.Name = "BNyes4"
        Me.BNyes4.Size = New System.Drawing.Size(80, 27)
        Me.BNyes4.TabIndex = 5
        Me.BNyes4.Text = "是"
        Me.BNyes4.UseVisualStyleBackColor = True
        Me.BNyes4.Visible = False
        '
        'AFmsg
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 185)
        Me.Controls.Add(Me.BNyes4)
        Me.Controls.Add(Me.BNcancel)
        Me.Controls.Add(Me.BNno)
        Me.Controls.Add(Me.BNyes)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LBmsg)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AFmsg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "提示"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LBmsg As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BNyes As System.Windows.Forms.Button
    Friend WithEvents BNno As System.Windows.Forms.Button
    Friend WithEvents BNcancel As System.Windows.Forms.Button
    Friend WithEvents BNyes4 As System.Windows.Forms.Button
End Class
