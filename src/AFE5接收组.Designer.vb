<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFE5接收组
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
        Me.GB接收组列表 = New System.Windows.Forms.GroupBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Column0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BNAdd = New System.Windows.Forms.Button()
        Me.BNDel = New System.Windows.Forms.Button()
        Me.DGVM = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BNup = New System.Windows.Forms.Button()
        Me.BNdown = New System.Windows.Forms.Button()
        Me.BNIns = New System.Windows.Forms.Button()
        Me.BNMove = New System.Windows.Forms.Button()
        Me.DGVU = New System.Windows.Forms.DataGridView()
        Me.ColumnU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CK无成员删除列表 = New System.Windows.Forms.CheckBox()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.GB接收组列表.SuspendLayout()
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
        'GB接收组列表
        '
        Me.GB接收组列表.Controls.Add(Me.BNDel)
        Me.GB接收组列表.Controls.Add(Me.BNAdd)
        Me.GB接收组列表.Controls.Add(Me.DGV)
        Me.GB接收组列表.Location = New System.Drawing.Point(12, 35)
        Me.GB接收组列表.Name = "GB接收组列表"
        Me.GB接收组列表.Size = New System.Drawing.Size(290, 490)
        Me.GB接收组列表.TabIndex = 1
        Me.GB接收组列表.TabStop = False
        Me.GB接收组列表.Text = "接收组列表"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column0, Me.Column1})
        Me.DGV.Location = New System.Drawing.Point(10, 22)
        Me.DGV.Name = "DGV"
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(270, 420)
        Me.DGV.TabIndex = 0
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
        Me.Column1.Width = 170
        '
        'BNAdd
        '
        Me.BNAdd.Location = New System.Drawing.Point(10, 452)
        Me.BNAdd.Name = "BNAdd"
        Me.BNAdd.Size = New System.Drawing.Size(90, 27)
        Me.BNAdd.TabIndex = 1
        Me.BNAdd.Text = "新增"
        Me.BNAdd.UseVisualStyleBackColor = True
        '
        'BNDel
        '
        Me.BNDel.Location = New System.Drawing.Point(108, 452)
        Me.BNDel.Name = "BNDel"
        Me.BNDel.Size = New System.Drawing.Size(90, 27)
        Me.BNDel.TabIndex = 2
        Me.BNDel.Text = "删除"
        Me.BNDel.UseVisualStyleBackColor = True
        '
        'DGVM
        '
        Me.DGVM.AllowUserToAddRows = False
        Me.DGVM.AllowUserToDeleteRows = False
        Me.DGVM.AllowUserToResizeRows = False
        Me.DGVM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.ColumnM, Me.ColumnID})
        Me.DGVM.Location = New System.Drawing.Point(315, 40)
        Me.DGVM.Name = "DGVM"
        Me.DGVM.ReadOnly = True
        Me.DGVM.RowTemplate.Height = 23
        Me.DGVM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVM.Size = New System.Drawing.Size(260, 450)
        Me.DGVM.TabIndex = 2
        '
        'Column2
        '
        Me.Column2.HeaderText = "No."
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 50
        '
        'ColumnM
        '
        Me.ColumnM.HeaderText = "成员"
        Me.ColumnM.Name = "ColumnM"
        Me.ColumnM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnM.Width = 160
        '
        'ColumnID
        '
        Me.ColumnID.HeaderText = "联系人ID"
        Me.ColumnID.Name = "ColumnID"
        Me.ColumnID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnID.Visible = False
        Me.ColumnID.Width = 100
        '
        'BNup
        '
        Me.BNup.Location = New System.Drawing.Point(585, 150)
        Me.BNup.Name = "BNup"
        Me.BNup.Size = New System.Drawing.Size(50, 27)
        Me.BNup.TabIndex = 3
        Me.BNup.Text = "▲"
        Me.BNup.UseVisualStyleBackColor = True
        '
        'BNdown
        '
        Me.BNdown.Location = New System.Drawing.Point(585, 190)
        Me.BNdown.Name = "BNdown"
        Me.BNdown.Size = New System.Drawing.Size(50, 27)
        Me.BNdown.TabIndex = 4
        Me.BNdown.Text = "▼"
        Me.BNdown.UseVisualStyleBackColor = True
        '
        'BNIns
        '
        Me.BNIns.Location = New System.Drawing.Point(585, 250)
        Me.BNIns.Name = "BNIns"
        Me.BNIns.Size = New System.Drawing.Size(50, 27)
        Me.BNIns.TabIndex = 5
        Me.BNIns.Text = "<<"
        Me.BNIns.UseVisualStyleBackColor = True
        '
        'BNMove
        '
        Me.BNMove.Location = New System.Drawing.Point(585, 290)
        Me.BNMove.Name = "BNMove"
        Me.BNMove.Size = New System.Drawing.Size(50, 27)
        Me.BNMove.TabIndex = 6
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
        Me.DGVU.Location = New System.Drawing.Point(645, 40)
        Me.DGVU.Name = "DGVU"
        Me.DGVU.ReadOnly = True
        Me.DGVU.RowTemplate.Height = 23
        Me.DGVU.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVU.Size = New System.Drawing.Size(240, 450)
        Me.DGVU.TabIndex = 7
        '
        'ColumnU
        '
        Me.ColumnU.HeaderText = "可用联系人"
        Me.ColumnU.Name = "ColumnU"
        Me.ColumnU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnU.Width = 190
        '
        'CK无成员删除列表
        '
        Me.CK无成员删除列表.AutoSize = True
        Me.CK无成员删除列表.Location = New System.Drawing.Point(315, 500)
        Me.CK无成员删除列表.Name = "CK无成员删除列表"
        Me.CK无成员删除列表.Size = New System.Drawing.Size(86, 19)
        Me.CK无成员删除列表.TabIndex = 8
        Me.CK无成员删除列表.Text = "无成员删除列表"
        Me.CK无成员删除列表.UseVisualStyleBackColor = True
        '
        'AFE5接收组
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 540)
        Me.Controls.Add(Me.CK无成员删除列表)
        Me.Controls.Add(Me.DGVU)
        Me.Controls.Add(Me.BNMove)
        Me.Controls.Add(Me.BNIns)
        Me.Controls.Add(Me.BNdown)
        Me.Controls.Add(Me.BNup)
        Me.Controls.Add(Me.DGVM)
        Me.Controls.Add(Me.GB接收组列表)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AFE5接收组"
        Me.Text = "AFE5接收组"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GB接收组列表.ResumeLayout(False)
        Me.GB接收组列表.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TTBalias As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents GB接收组列表 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Column0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BNAdd As System.Windows.Forms.Button
    Friend WithEvents BNDel As System.Windows.Forms.Button
    Friend WithEvents DGVM As System.Windows.Forms.DataGridView
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BNup As System.Windows.Forms.Button
    Friend WithEvents BNdown As System.Windows.Forms.Button
    Friend WithEvents BNIns As System.Windows.Forms.Button
    Friend WithEvents BNMove As System.Windows.Forms.Button
    Friend WithEvents DGVU As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CK无成员删除列表 As System.Windows.Forms.CheckBox
End Class
