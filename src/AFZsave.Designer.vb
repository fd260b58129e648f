<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFZsave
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
        Me.RRList = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'RRList
        '
        Me.RRList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RRList.FormattingEnabled = True
        Me.RRList.HorizontalScrollbar = True
        Me.RRList.IntegralHeight = False
        Me.RRList.ItemHeight = 15
        Me.RRList.Location = New System.Drawing.Point(0, 0)
        Me.RRList.Name = "RRList"
        Me.RRList.Size = New System.Drawing.Size(700, 450)
        Me.RRList.TabIndex = 0
        '
        'AFZsave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 450)
        Me.Controls.Add(Me.RRList)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "AFZsave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RunMess"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RRList As System.Windows.Forms.ListBox
End Class
