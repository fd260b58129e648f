<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFE0区域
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
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TTBalias = New System.Windows.Forms.ToolStripTextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Column0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVM = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BNup = New System.Windows.Forms.Button()
        Me.BNdown = New System.Windows.Forms.Button()
        Me.BNIns = New System.Windows.Forms.Button()
        Me.BNMove = New System.Windows.Forms.Button()
        Me.DGVU = New System.Windows.Forms.DataGridView()
        Me.ColumnU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BNAdd = New System.Windows.Forms.Button()
        Me.BNdel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTBalias})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(900, 25)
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
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column0, Me.Column1})
        Me.DGV.Location = New System.Drawing.Point(12, 40)
        Me.DGV.Name = "DGV"
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(300, 450)
        Me.DGV.TabIndex = 1
        '
        'Column0
        '
        Me.Column0.HeaderText = "No."
        Me.Column0.Name = "Column0"
        Me.Column0.ReadOnly = True
        Me.Column0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column0.Width = 50
        '
        'Column1
        '
        Me.Column1.HeaderText = "列表别名"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 200
        '
        'DGVM
        '
        Me.DGVM.AllowUserToAddRows = False
        Me.DGVM.AllowUserToDeleteRows = False
        Me.DGVM.AllowUserToResizeRows = False
        Me.DGVM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column3})
        Me.DGVM.Location = New System.Drawing.Point(330, 40)
        Me.DGVM.Name = "DGVM"
        Me.DGVM.ReadOnly = True
        Me.DGVM.RowTemplate.Height = 23
        Me.DGVM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVM.Size = New System.Drawing.Size(250, 450)
        Me.DGVM.TabIndex = 4
        '
        'Column2
        '
        Me.Column2.HeaderText = "No."
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 50
        '
        'Column3
        '
        Me.Column3.HeaderText = "成员"
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 150
        '
        'BNup
        '
        Me.BNup.Location = New System.Drawing.Point(590, 150)
        Me.BNup.Name = "BNup"
        Me.BNup.Size = New System.Drawing.Size(50, 27)
        Me.BNup.TabIndex = 5
        Me.BNup.Text = "▲"
        Me.BNup.UseVisualStyleBackColor = True
        '
        'BNdown
        '
        Me.BNdown.Location = New System.Drawing.Point(590, 190)
        Me.BNdown.Name = "BNdown"
        Me.BNdown.Size = New System.Drawing.Size(50, 27)
        Me.BNdown.TabIndex = 6
        Me.BNdown.Text = "▼"
        Me.BNdown.UseVisualStyleBackColor = True
        '
        'BNIns
        '
        Me.BNIns.Location = New System.Drawing.Point(590, 250)
        Me.BNIns.Name = "BNIns"
        Me.BNIns.Size = New System.Drawing.Size(50, 27)
        Me.BNIns.TabIndex = 7
        Me.BNIns.Text = "<<"
        Me.BNIns.UseVisualStyleBackColor = True
        '
        'BNMove
        '
        Me.BNMove.Location = New System.Drawing.Point(590, 290)
        Me.BNMove.Name = "BNMove"
        Me.BNMove.Size = New System.Drawing.Size(50, 27)
        Me.BNMove.TabIndex = 8
        Me.BNMove.Text = ">>"
        Me.BNMove.UseVisualStyleBackColor = True
        '
        'DGVU
        '
        Me.DGVU.AllowUserToAddRows = False
        Me.DGVU.AllowUserToDeleteRows = False
        Me.DGVU.AllowUserToResizeRows = False
        Me.DGVU.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVU.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnU})
        Me.DGVU.Location = New System.Drawing.Point(650, 40)
        Me.DGVU.Name = "DGVU"
        Me.DGVU.ReadOnly = True
        Me.DGVU.RowTemplate.Height = 23
        Me.DGVU.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVU.Size = New System.Drawing.Size(230, 450)
        Me.DGVU.TabIndex = 9
        '
        'ColumnU
        '
        Me.ColumnU.HeaderText = "可用信道"
        Me.ColumnU.Name = "ColumnU"
        Me.ColumnU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnU.Width = 180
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
        'AFE0区域
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 540)
        Me.Controls.Add(Me.BNdel)
        Me.Controls.Add(Me.BNAdd)
        Me.Controls.Add(Me.DGVU)
        Me.Controls.Add(Me.BNMove)
        Me.Controls.Add(Me.BNIns)
        Me.Controls.Add(Me.BNdown)
        Me.Controls.Add(Me.BNup)
        Me.Controls.Add(Me.DGVM)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AFE0区域"
        Me.Text = "AFE0区域"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TTBalias As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Column0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVM As System.Windows.Forms.DataGridView
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BNup As System.Windows.Forms.Button
    Friend WithEvents BNdown As System.Windows.Forms.Button
    Friend WithEvents BNIns As System.Windows.Forms.Button
    Friend WithEvents BNMove As System.Windows.Forms.Button
    Friend WithEvents DGVU As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BNAdd As System.Windows.Forms.Button
    Friend WithEvents BNdel As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
