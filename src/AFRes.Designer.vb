<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFRes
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
        Me.ResText = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'ResText
        '
        Me.ResText.Location = New System.Drawing.Point(12, 12)
        Me.ResText.MaxLength = 0
        Me.ResText.Multiline = True
        Me.ResText.Name = "ResText"
        Me.ResText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ResText.Size = New System.Drawing.Size(260, 230)
        Me.ResText.TabIndex = 0
        Me.ResText.WordWrap = False
        '
        'AFRes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 254)
        Me.Controls.Add(Me.ResText)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AFRes"
        Me.ShowInTaskbar = False
        Me.Text = "AFRes"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ResText As System.Windows.Forms.TextBox
End Class
