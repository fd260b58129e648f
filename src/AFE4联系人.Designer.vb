<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFE4联系人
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TTBalias = New System.Windows.Forms.ToolStripTextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ColumnNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BNAdd = New System.Windows.Forms.Button()
        Me.BNdel = New System.Windows.Forms.Button()
        Me.UPADDn = New System.Windows.Forms.NumericUpDown()
        Me.BNaddn = New System.Windows.Forms.Button()
        Me.BN关闭 = New System.Windows.Forms.Button()
        Me.LTY3 = New System.Windows.Forms.ListBox()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UPADDn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTBalias})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(760, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TTBalias
        '
        Me.TTBalias.Name = "TTBalias"
        Me.TTBalias.Size = New System.Drawing.Size(200, 25)
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnNo, Me.ColumnName, Me.ColumnID, Me.ColumnTY})
        Me.DGV.Location = New System.Drawing.Point(12, 40)
        Me.DGV.Name = "DGV"
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(720, 450)
        Me.DGV.TabIndex = 1
        '
        'ColumnNo
        '
        Me.ColumnNo.HeaderText = "No."
        Me.ColumnNo.Name = "ColumnNo"
        Me.ColumnNo.ReadOnly = True
        Me.ColumnNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnNo.Width = 50
        '
        'ColumnName
        '
        Me.ColumnName.HeaderText = "联系人别名"
        Me.ColumnName.Name = "ColumnName"
        Me.ColumnName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnName.Width = 200
        '
        'ColumnID
        '
        Me.ColumnID.HeaderText = "联系人ID"
        Me.ColumnID.Name = "ColumnID"
        Me.ColumnID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnID.Width = 150
        '
        'ColumnTY
        '
        Me.ColumnTY.HeaderText = "呼叫类型"
        Me.ColumnTY.Name = "ColumnTY"
        Me.ColumnTY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnTY.Width = 150
        '
        'BNAdd
        '
        Me.BNAdd.Location = New System.Drawing.Point(12, 500)
        Me.BNAdd.Name = "BNAdd"
        Me.BNAdd.Size = New System.Drawing.Size(90, 27)
        Me.BNAdd.TabIndex = 2
        Me.BNAdd.Text = "新增"
        Me.BNAdd.UseVisualStyleBackColor = True
        '
        'BNdel
        '
        Me.BNdel.Location = New System.Drawing.Point(110, 500)
        Me.BNdel.Name = "BNdel"
        Me.BNdel.Size = New System.Drawing.Size(90, 27)
        Me.BNdel.TabIndex = 3
        Me.BNdel.Text = "删除"
        Me.BNdel.UseVisualStyleBackColor = True
        '
        'UPADDn
        '
        Me.UPADDn.Location = New System.Drawing.Point(230, 503)
        Me.UPADDn.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.UPADDn.Name = "UPADDn"
        Me.UPADDn.Size = New System.Drawing.Size(80, 23)
        Me.UPADDn.TabIndex = 4
        '
        'BNaddn
        '
        Me.BNaddn.Location = New System.Drawing.Point(315, 500)
        Me.BNaddn.Name = "BNaddn"
        Me.BNaddn.Size = New System.Drawing.Size(90, 27)
        Me.BNaddn.TabIndex = 5
        Me.BNaddn.Text = "+N"
        Me.BNaddn.UseVisualStyleBackColor = True
        '
        'BN关闭
        '
        Me.BN关闭.Location = New System.Drawing.Point(642, 500)
        Me.BN关闭.Name = "BN关闭"
        Me.BN关闭.Size = New System.Drawing.Size(90, 27)
        Me.BN关闭.TabIndex = 7
        Me.BN关闭.Text = "关闭"
        Me.BN关闭.UseVisualStyleBackColor = True
        '
        'LTY3
        '
        Me.LTY3.FormattingEnabled = True
        Me.LTY3.ItemHeight = 15
        Me.LTY3.Location = New System.Drawing.Point(500, 80)
        Me.LTY3.Name = "LTY3"
        Me.LTY3.Size = New System.Drawing.Size(120, 46)
        Me.LTY3.TabIndex = 6
        Me.LTY3.Visible = False
        '
        'AFE4联系人
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 540)
        Me.Controls.Add(Me.LTY3)
        Me.Controls.Add(Me.BN关闭)
        Me.Controls.Add(Me.BNaddn)
        Me.Controls.Add(Me.UPADDn)
        Me.Controls.Add(Me.BNdel)
        Me.Controls.Add(Me.BNAdd)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AFE4联系人"
        Me.Text = "AFE4联系人"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UPADDn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TTBalias As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BNAdd As System.Windows.Forms.Button
    Friend WithEvents BNdel As System.Windows.Forms.Button
    Friend WithEvents UPADDn As System.Windows.Forms.NumericUpDown
    Friend WithEvents BNaddn As System.Windows.Forms.Button
    Friend WithEvents BN关闭 As System.Windows.Forms.Button
    Friend WithEvents LTY3 As System.Windows.Forms.ListBox
End Class
