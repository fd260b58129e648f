<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFAbout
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
        Me.LB版本 = New System.Windows.Forms.Label()
        Me.LBCO = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LB版本
        '
        Me.LB版本.AutoSize = True
        Me.LB版本.Location = New System.Drawing.Point(30, 30)
        Me.LB版本.Name = "LB版本"
        Me.LB版本.Size = New System.Drawing.Size(100, 15)
        Me.LB版本.TabIndex = 0
        Me.LB版本.Text = "V1.0  2024-01-01"
        '
        'LBCO
        '
        Me.LBCO.AutoSize = True
        Me.LBCO.Location = New System.Drawing.Point(30, 65)
        Me.LBCO.Name = "LBCO"
        Me.LBCO.Size = New System.Drawing.Size(130, 15)
        Me.LBCO.TabIndex = 1
        Me.LBCO.Text = "Sample Radio Works"
        '
        'AFAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 110)
        Me.Controls.Add(Me.LBCO)
        Me.Controls.Add(Me.LB版本)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AFAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "关于"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LB版本 As System.Windows.Forms.Label
    Friend WithEvents LBCO As System.Windows.Forms.Label
End Class
