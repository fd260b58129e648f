<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFE1扫描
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
        Me.BNAdd = New System.Windows.Forms.Button()
        Me.BNdel = New System.Windows.Forms.Button()
        Me.DGVM = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BNUP = New System.Windows.Forms.Button()
        Me.BNDown = New System.Windows.Forms.Button()
        Me.BNIns = New System.Windows.Forms.Button()
        Me.BNMove = New System.Windows.Forms.Button()
        Me.DGVU = New System.Windows.Forms.DataGridView()
        Me.ColumnU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.LBRevertChannel = New System.Windows.Forms.Label()
        Me.CB回复信道 = New System.Windows.Forms.ComboBox()
        Me.LBDesignatedChannel = New System.Windows.Forms.Label()
        Me.CB指定信道 = New System.Windows.Forms.ComboBox()
        Me.LBHangTime = New System.Windows.Forms.Label()
        Me.CBHangTime = New System.Windows.Forms.ComboBox()
        Me.LBPrioritySweepTimers = New System.Windows.Forms.Label()
        Me.CBSweepTimers = New System.Windows.Forms.ComboBox()
        Me.CKTalkBack = New System.Windows.Forms.CheckBox()
        Me.CKNuisanceDelete = New System.Windows.Forms.CheckBox()
        Me.CKScanLED = New System.Windows.Forms.CheckBox()
        Me.GB优先信道 = New System.Windows.Forms.GroupBox()
        Me.LBPriority1 = New System.Windows.Forms.Label()
        Me.LBPCH1 = New System.Windows.Forms.Label()
        Me.BNPriority1 = New System.Windows.Forms.Button()
        Me.LBPriority2 = New System.Windows.Forms.Label()
        Me.LBPCH2 = New System.Windows.Forms.Label()
        Me.BNPriority2 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.GB优先信道.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTBalias})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1020, 25)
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
        Me.DGV.Size = New System.Drawing.Size(220, 450)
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
        Me.Column1.Width = 120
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
        'DGVM
        '
        Me.DGVM.AllowUserToAddRows = False
        Me.DGVM.AllowUserToDeleteRows = False
        Me.DGVM.AllowUserToResizeRows = False
        Me.DGVM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column3})
        Me.DGVM.Location = New System.Drawing.Point(245, 40)
        Me.DGVM.Name = "DGVM"
        Me.DGVM.ReadOnly = True
        Me.DGVM.RowTemplate.Height = 23
        Me.DGVM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVM.Size = New System.Drawing.Size(200, 450)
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
        Me.Column3.Width = 110
        '
        'BNUP
        '
        Me.BNUP.Location = New System.Drawing.Point(455, 150)
        Me.BNUP.Name = "BNUP"
        Me.BNUP.Size = New System.Drawing.Size(50, 27)
        Me.BNUP.TabIndex = 5
        Me.BNUP.Text = "▲"
        Me.BNUP.UseVisualStyleBackColor = True
        '
        'BNDown
        '
        Me.BNDown.Location = New System.Drawing.Point(455, 190)
        Me.BNDown.Name = "BNDown"
        Me.BNDown.Size = New System.Drawing.Size(50, 27)
        Me.BNDown.TabIndex = 6
        Me.BNDown.Text = "▼"
        Me.BNDown.UseVisualStyleBackColor = True
        '
        'BNIns
        '
        Me.BNIns.Location = New System.Drawing.Point(455, 250)
        Me.BNIns.Name = "BNIns"
        Me.BNIns.Size = New System.Drawing.Size(50, 27)
        Me.BNIns.TabIndex = 7
        Me.BNIns.Text = "<<"
        Me.BNIns.UseVisualStyleBackColor = True
        '
        'BNMove
        '
        Me.BNMove.Location = New System.Drawing.Point(455, 290)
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
        Me.DGVU.Location = New System.Drawing.Point(515, 40)
        Me.DGVU.Name = "DGVU"
        Me.DGVU.ReadOnly = True
        Me.DGVU.RowTemplate.Height = 23
        Me.DGVU.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVU.Size = New System.Drawing.Size(180, 450)
        Me.DGVU.TabIndex = 9
        '
        'ColumnU
        '
        Me.ColumnU.HeaderText = "可用信道"
        Me.ColumnU.Name = "ColumnU"
        Me.ColumnU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnU.Width = 130
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.CKScanLED)
        Me.GB1.Controls.Add(Me.CKNuisanceDelete)
        Me.GB1.Controls.Add(Me.CKTalkBack)
        Me.GB1.Controls.Add(Me.CBSweepTimers)
        Me.GB1.Controls.Add(Me.LBPrioritySweepTimers)
        Me.GB1.Controls.Add(Me.CBHangTime)
        Me.GB1.Controls.Add(Me.LBHangTime)
        Me.GB1.Controls.Add(Me.CB指定信道)
        Me.GB1.Controls.Add(Me.LBDesignatedChannel)
        Me.GB1.Controls.Add(Me.CB回复信道)
        Me.GB1.Controls.Add(Me.LBRevertChannel)
        Me.GB1.Location = New System.Drawing.Point(705, 35)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(305, 250)
        Me.GB1.TabIndex = 10
        Me.GB1.TabStop = False
        Me.GB1.Text = "扫描列表"
        '
        'LBRevertChannel
        '
        Me.LBRevertChannel.AutoSize = True
        Me.LBRevertChannel.Location = New System.Drawing.Point(15, 30)
        Me.LBRevertChannel.Name = "LBRevertChannel"
        Me.LBRevertChannel.Size = New System.Drawing.Size(32, 15)
        Me.LBRevertChannel.TabIndex = 0
        Me.LBRevertChannel.Text = "回复信道"
        '
        'CB回复信道
        '
        Me.CB回复信道.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB回复信道.FormattingEnabled = True
        Me.CB回复信道.Items.AddRange(New Object() {"当前信道", "指定信道", "最后活动信道"})
        Me.CB回复信道.Location = New System.Drawing.Point(130, 26)
        Me.CB回复信道.Name = "CB回复信道"
        Me.CB回复信道.Size = New System.Drawing.Size(165, 23)
        Me.CB回复信道.TabIndex = 1
        '
        'LBDesignatedChannel
        '
        Me.LBDesignatedChannel.AutoSize = True
        Me.LBDesignatedChannel.Location = New System.Drawing.Point(15, 65)
        Me.LBDesignatedChannel.Name = "LBDesignatedChannel"
        Me.LBDesignatedChannel.Size = New System.Drawing.Size(32, 15)
        Me.LBDesignatedChannel.TabIndex = 2
        Me.LBDesignatedChannel.Text = "指定信道"
        '
        'CB指定信道
        '
        Me.CB指定信道.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB指定信道.FormattingEnabled = True
        Me.CB指定信道.Location = New System.Drawing.Point(130, 61)
        Me.CB指定信道.Name = "CB指定信道"
        Me.CB指定信道.Size = New System.Drawing.Size(165, 23)
        Me.CB指定信道.TabIndex = 3
        '
        'LBHangTime
        '
        Me.LBHangTime.AutoSize = True
        Me.LBHangTime.Location = New System.Drawing.Point(15, 100)
        Me.LBHangTime.Name = "LBHangTime"
        Me.LBHangTime.Size = New System.Drawing.Size(56, 15)
        Me.LBHangTime.TabIndex = 4
        Me.LBHangTime.Text = "停留时间(秒)"
        '
        'CBHangTime
        '
        Me.CBHangTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBHangTime.FormattingEnabled = True
        Me.CBHangTime.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.CBHangTime.Location = New System.Drawing.Point(130, 96)
        Me.CBHangTime.Name = "CBHangTime"
        Me.CBHangTime.Size = New System.Drawing.Size(80, 23)
        Me.CBHangTime.TabIndex = 5
        '
        'LBPrioritySweepTimers
        '
        Me.LBPrioritySweepTimers.AutoSize = True
        Me.LBPrioritySweepTimers.Location = New System.Drawing.Point(15, 135)
        Me.LBPrioritySweepTimers.Name = "LBPrioritySweepTimers"
        Me.LBPrioritySweepTimers.Size = New System.Drawing.Size(56, 15)
        Me.LBPrioritySweepTimers.TabIndex = 6
        Me.LBPrioritySweepTimers.Text = "回扫时间(秒)"
        '
        'CBSweepTimers
        '
        Me.CBSweepTimers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBSweepTimers.FormattingEnabled = True
        Me.CBSweepTimers.Items.AddRange(New Object() {"2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.CBSweepTimers.Location = New System.Drawing.Point(130, 131)
        Me.CBSweepTimers.Name = "CBSweepTimers"
        Me.CBSweepTimers.Size = New System.Drawing.Size(80, 23)
        Me.CBSweepTimers.TabIndex = 7
        '
        'CKTalkBack
        '
        Me.CKTalkBack.AutoSize = True
        Me.CKTalkBack.Location = New System.Drawing.Point(15, 170)
        Me.CKTalkBack.Name = "CKTalkBack"
        Me.CKTalkBack.Size = New System.Drawing.Size(46, 19)
        Me.CKTalkBack.TabIndex = 8
        Me.CKTalkBack.Text = "回讲"
        Me.CKTalkBack.UseVisualStyleBackColor = True
        '
        'CKNuisanceDelete
        '
        Me.CKNuisanceDelete.AutoSize = True
        Me.CKNuisanceDelete.Location = New System.Drawing.Point(15, 195)
        Me.CKNuisanceDelete.Name = "CKNuisanceDelete"
        Me.CKNuisanceDelete.Size = New System.Drawing.Size(78, 19)
        Me.CKNuisanceDelete.TabIndex = 9
        Me.CKNuisanceDelete.Text = "闲杂信道删除"
        Me.CKNuisanceDelete.UseVisualStyleBackColor = True
        '
        'CKScanLED
        '
        Me.CKScanLED.AutoSize = True
        Me.CKScanLED.Location = New System.Drawing.Point(15, 220)
        Me.CKScanLED.Name = "CKScanLED"
        Me.CKScanLED.Size = New System.Drawing.Size(70, 19)
        Me.CKScanLED.TabIndex = 10
        Me.CKScanLED.Text = "扫描指示灯"
        Me.CKScanLED.UseVisualStyleBackColor = True
        '
        'GB优先信道
        '
        Me.GB优先信道.Controls.Add(Me.BNPriority2)
        Me.GB优先信道.Controls.Add(Me.LBPCH2)
        Me.GB优先信道.Controls.Add(Me.LBPriority2)
        Me.GB优先信道.Controls.Add(Me.BNPriority1)
        Me.GB优先信道.Controls.Add(Me.LBPCH1)
        Me.GB优先信道.Controls.Add(Me.LBPriority1)
        Me.GB优先信道.Location = New System.Drawing.Point(705, 295)
        Me.GB优先信道.Name = "GB优先信道"
        Me.GB优先信道.Size = New System.Drawing.Size(305, 195)
        Me.GB优先信道.TabIndex = 11
        Me.GB优先信道.TabStop = False
        Me.GB优先信道.Text = "优先信道参数"
        '
        'LBPriority1
        '
        Me.LBPriority1.AutoSize = True
        Me.LBPriority1.Location = New System.Drawing.Point(15, 30)
        Me.LBPriority1.Name = "LBPriority1"
        Me.LBPriority1.Size = New System.Drawing.Size(48, 15)
        Me.LBPriority1.TabIndex = 0
        Me.LBPriority1.Text = "优先信道 1"
        '
        'LBPCH1
        '
        Me.LBPCH1.Location = New System.Drawing.Point(15, 55)
        Me.LBPCH1.Name = "LBPCH1"
        Me.LBPCH1.Size = New System.Drawing.Size(280, 18)
        Me.LBPCH1.TabIndex = 1
        Me.LBPCH1.Text = "无"
        '
        'BNPriority1
        '
        Me.BNPriority1.Location = New System.Drawing.Point(15, 78)
        Me.BNPriority1.Name = "BNPriority1"
        Me.BNPriority1.Size = New System.Drawing.Size(200, 27)
        Me.BNPriority1.TabIndex = 2
        Me.BNPriority1.Text = "设置或清除优先信道1"
        Me.BNPriority1.UseVisualStyleBackColor = True
        '
        'LBPriority2
        '
        Me.LBPriority2.AutoSize = True
        Me.LBPriority2.Location = New System.Drawing.Point(15, 115)
        Me.LBPriority2.Name = "LBPriority2"
        Me.LBPriority2.Size = New System.Drawing.Size(48, 15)
        Me.LBPriority2.TabIndex = 3
        Me.LBPriority2.Text = "优先信道 2"
        '
        'LBPCH2
        '
        Me.LBPCH2.Location = New System.Drawing.Point(15, 140)
        Me.LBPCH2.Name = "LBPCH2"
        Me.LBPCH2.Size = New System.Drawing.Size(280, 18)
        Me.LBPCH2.TabIndex = 4
        Me.LBPCH2.Text = "无"
        '
        'BNPriority2
        '
        Me.BNPriority2.Location = New System.Drawing.Point(15, 163)
        Me.BNPriority2.Name = "BNPriority2"
        Me.BNPriority2.Size = New System.Drawing.Size(200, 27)
        Me.BNPriority2.TabIndex = 5
        Me.BNPriority2.Text = "设置或清除优先信道2"
        Me.BNPriority2.UseVisualStyleBackColor = True
        '
        'AFE1扫描
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 540)
        Me.Controls.Add(Me.GB优先信道)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.DGVU)
        Me.Controls.Add(Me.BNMove)
        Me.Controls.Add(Me.BNIns)
        Me.Controls.Add(Me.BNDown)
        Me.Controls.Add(Me.BNUP)
        Me.Controls.Add(Me.DGVM)
        Me.Controls.Add(Me.BNdel)
        Me.Controls.Add(Me.BNAdd)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AFE1扫描"
        Me.Text = "AFE1扫描"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GB优先信道.ResumeLayout(False)
        Me.GB优先信道.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TTBalias As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Column0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BNAdd As System.Windows.Forms.Button
    Friend WithEvents BNdel As System.Windows.Forms.Button
    Friend WithEvents DGVM As System.Windows.Forms.DataGridView
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BNUP As System.Windows.Forms.Button
    Friend WithEvents BNDown As System.Windows.Forms.Button
    Friend WithEvents BNIns As System.Windows.Forms.Button
    Friend WithEvents BNMove As System.Windows.Forms.Button
    Friend WithEvents DGVU As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents LBRevertChannel As System.Windows.Forms.Label
    Friend WithEvents CB回复信道 As System.Windows.Forms.ComboBox
    Friend WithEvents LBDesignatedChannel As System.Windows.Forms.Label
    Friend WithEvents CB指定信道 As System.Windows.Forms.ComboBox
    Friend WithEvents LBHangTime As System.Windows.Forms.Label
    Friend WithEvents CBHangTime As System.Windows.Forms.ComboBox
    Friend WithEvents LBPrioritySweepTimers As System.Windows.Forms.Label
    Friend WithEvents CBSweepTimers As System.Windows.Forms.ComboBox
    Friend WithEvents CKTalkBack As System.Windows.Forms.CheckBox
    Friend WithEvents CKNuisanceDelete As System.Windows.Forms.CheckBox
    Friend WithEvents CKScanLED As System.Windows.Forms.CheckBox
    Friend WithEvents GB优先信道 As System.Windows.Forms.GroupBox
    Friend WithEvents LBPriority1 As System.Windows.Forms.Label
    Friend WithEvents LBPCH1 As System.Windows.Forms.Label
    Friend WithEvents BNPriority1 As System.Windows.Forms.Button
    Friend WithEvents LBPriority2 As System.Windows.Forms.Label
    Friend WithEvents LBPCH2 As System.Windows.Forms.Label
    Friend WithEvents BNPriority2 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
