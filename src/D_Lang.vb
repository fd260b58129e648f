''' <summary>
''' Refreshes the visible text of the application's forms, menus, tree nodes, grid headers and list
''' entries for the current LangCode. Nearly every string comes through LangStr, which passes
''' LangCode and a numeric index to LS. Each form has its own routine. It writes captions first,
''' then replaces list and combo-box entries by position, and only when the collection already holds
''' enough entries. Several routines also relabel grid cells from raw bytes in CH, WWKL or E4TY,
''' with Forminit raised while they do so. AF_Lang sets LangNone, which the channel routines and
''' DGVnoneCheck later write into cells, so it has to run before them for those cells to show the
''' current language.
''' </summary>
Module D_Lang

    ''' <summary>
    ''' Every table lookup in this module goes through here except a few direct LS calls. The index
    ''' p picks the string and the module-level LangCode picks the language, so LangStr(5) is the
    ''' same as LS(LangCode, 5).
    ''' </summary>
    Function LangStr(ByVal p As Integer) As String
        Return LS(LangCode, p)
    End Function

    ''' <summary>
    ''' Updates the main form, its menus and tree, the About box and the settings form. It also sets
    ''' LangNone and CHname(0), which other routines read later, so running it first keeps their
    ''' output in the current language.
    ''' </summary>
    Sub AF_Lang()
        With AF
            ' Index 600 is the none text. KeyLangSet maps key code 0 to this same entry, and the
            ' channel routines write LangNone into empty grid cells.
            LangNone = LangStr(600)
            Lang当前信道 = LangStr(361) '"当前信道"
            ' Slot 0 of CHname holds the current-channel label, not the name of a stored channel.
            CHname(0) = Lang当前信道
            .ModelMenuitem.Text = "Model"
            .FileMenu.Text = LangStr(1) '"文件"
            .Setting.Text = LangStr(5) '设置
            .TSM设置.Text = LangStr(5)
            .MenuProg.Text = LangStr(4) '"程序"
            .ToolMenu.Text = LangStr(9) '"工具" 
            .HelpMenu.Text = LangStr(6) '"帮助" 
            .HELPToolStripMenuItem.Text = LangStr(7) '"帮助主题" 
            ' The About item reuses the Help string (index 6) with two dots appended.
            .MenuItemAbout.Text = LangStr(6) & ".."
            .ToolStripTextBox1.Text = LangStr(92) '"新建"
            .OpenToolStripMenuItem.Text = LangStr(93) '"打开"
            .SaveToolStripMenuItem.Text = LangStr(94) '"保存"
            .ToolStripCOM.Text = LangStr(99) '"串口设置"

            .LChinese.Text = LangStr(96) '"中文"
            .LEnglish.Text = LangStr(97) '"English(&E)"

            .L韩文.Text = LangStr(98) '"韩文"

            .TMband.Text = LangStr(193) '自动显示频段

            .ISPMenu.Text = LangStr(133) '"设置"
            .ClockMenu.Text = LangStr(430) '自动校准时间
            .R读频.Text = LangStr(141) '读取
            .W写频.Text = LangStr(142) '写入
            AFcom.Text = LangStr(99) '"串口设置..."
            .CloseOTHERMenuItem.Text = LangStr(46) '"关闭其它窗口" 
            .Close4ToolStripMenuItem.Text = LangStr(432) '关闭全部窗口

            .NewToolStrip.Text = LangStr(92) '新建操作
            .OpenToolStripButton.Text = LangStr(93) '读取配置
            .SaveToolStripButton.Text = LangStr(94) '保存配置
            .ToolStrip读频.Text = LangStr(141) '读取
            .ToolStrip写频.Text = LangStr(142) '写入
        End With
        AFISP.Text = LangStr(133) '升级

        ' Tree nodes are addressed by fixed position, so every child index used below must already
        ' exist in the tree or the Nodes lookup fails.
        With AF.TreeView1
            ' When ModelType is 1, the root node keeps its existing text instead of taking
            ' Modelname.
            If ModelType <> 1 Then .Nodes(0).Text = Modelname
            .Nodes(0).Nodes(0).Text = LangStr(11) '序列号
            .Nodes(0).Nodes(1).Text = LangStr(12) '基本设置
            .Nodes(0).Nodes(1).Nodes(0).Text = LangStr(12) '"基本设置"
            .Nodes(0).Nodes(1).Nodes(1).Text = LangStr(32) '提示音设置
            .Nodes(0).Nodes(1).Nodes(2).Text = LangStr(28) '按键设置
            .Nodes(0).Nodes(2).Text = LangStr(13) '"扫描"
            .Nodes(0).Nodes(3).Text = LangStr(16) '区域
            .Nodes(0).Nodes(4).Text = LangStr(14) '信道
            .Nodes(0).Nodes(4).Nodes(0).Text = LangStr(18) '模拟信道
            .Nodes(0).Nodes(4).Nodes(1).Text = LangStr(17) '数字信道
            .Nodes(0).Nodes(5).Text = LangStr(15) '联系人
            .Nodes(0).Nodes(5).Nodes(0).Text = LangStr(29) '"呼叫联系人备份"
            .Nodes(0).Nodes(5).Nodes(1).Text = LangStr(23) '"联系人"
            .Nodes(0).Nodes(5).Nodes(2).Text = LangStr(24) '"接收组列表"
            .Nodes(0).Nodes(5).Nodes(3).Text = LangStr(22) '加密
            .Nodes(0).Nodes(5).Nodes(4).Text = LangStr(168) '短信
            ' For ModelType 9 the sixth contact child is left untouched.
            If ModelType <> 9 Then .Nodes(0).Nodes(5).Nodes(5).Text = LangStr(466) '告警
        End With


        With AFAbout
            .Text = LangStr(6) '关于
            .LB版本.Text = ProgVerDF & "  " & ProgDateDF
            ' The company label has no table index. Only LangCode 0 and 1 set it, and any other
            ' code leaves the previous text.
            Select Case LangCode
                Case 0
                    .LBCO.Text = "示例通讯器材厂"
                Case 1
                    .LBCO.Text = "Sample Radio Works"
            End Select

        End With

        With AFsetting
            .Text = LangStr(5)
            .CK序号不可写入.Text = LangStr(419) '写频时记录写频序号
            .CK自动切换机型.Text = LangStr(416) '自动切换机型
            .UG自动切换机型.Text = LangStr(416)

            .CK自动切换频段.Text = LangStr(418) '自动切换频段

            .UG结束提示.Text = LangStr(186) '"结束提示"
            ' These end-prompt check boxes reuse the captions of the actions they follow: band
            ' switch, save, read and write.
            .CK结束提示FR.Text = LangStr(418) '自动切换频段
            .CK结束提示Save.Text = LangStr(427) '保存配置
            .CK结束提示R.Text = LangStr(141) '读取
            .CK结束提示W.Text = LangStr(142) '写入

            .UG标题.Text = LangStr(434) '在标题上显示
            .CK标题增加频段.Text = LangStr(193) '自动显示频段"
            .CK标题增加版日期.Text = LangStr(433) '时间


            .UGAlias.Text = LangStr(368) '别名
            .LB区域.Text = LangStr(306) '区域
            .LB扫描.Text = LangStr(182) '扫描
            .LB联系人.Text = LangStr(23) '"联系人"
            .LB接收组.Text = LangStr(24) '"接收组列表"
            .LB加密.Text = LangStr(181) '加密
            .LB报警.Text = LangStr(25) '报警系统
            .LB数字信道.Text = LangStr(17) '数字信道
            .LB模拟信道.Text = LangStr(18) '模拟信道
            .LB短信.Text = LangStr(164) '短信
        End With
    End Sub

    ''' <summary>
    ''' Labels the device information panel. Label2 and LB硬件 both receive the hardware string, index
    ''' 64.
    ''' </summary>
    Sub AF1_Lang()
        With AF1
            .GB1.Text = LangStr(11) '"集中通信设备信息"
            .LB序列号.Text = LangStr(62) '"序列号:"
            .LB机型名称.Text = LangStr(61) '"机型名称"
            .LB频率范围.Text = LangStr(91) '频率范围
            .LB固件.Text = LangStr(63) '"固件:"
            .Label2.Text = LangStr(64) '"硬件: "
            .LB最后编程日期.Text = LangStr(65) '"最后编程日期:"
            .LBCPS软件版本.Text = LangStr(66) '"CPS软件版本:"
            .LB对讲机类型.Text = LangStr(67) '"对讲机类型:"
            .LB数据文件名.Text = LangStr(49) '数据文件名
            .LB硬件.Text = LangStr(64) '硬件

        End With

    End Sub
    ''' <summary>
    ''' Renames the general settings captions and the entries of its combo boxes. Each list is
    ''' rewritten only when it already has enough entries, so shorter lists keep their current text.
    ''' </summary>
    Sub AF2_Lang()
        With AF2A
            .UG读写频密码.Text = LangStr(68) '"读写密码"
            .CK读写频密码.Text = LangStr(68) '"读写密码"
            .LB确认密码.Text = LangStr(69) '确认密码
            .UG倒放.Text = LangStr(72) '"倒放"
            .CK倒放.Text = LangStr(72) '"倒放"

            .LB倒放预警时间.Text = LangStr(74) '"预警时间"
            .LB倒放延时.Text = LangStr(73) '"倒放延时"
            .LB倒放启动角度.Text = LangStr(75) '"启动角度"
            .UG单独工作.Text = LangStr(76) '"单独工作"
            .CK单独工作.Text = LangStr(76) '"单独工作" 
            .CK单独工作预警提示音.Text = LangStr(77) '"预警提示音"
            .LB单独工作响应时间.Text = LangStr(78) '" 响应时间"
            .LB单独工作预警时间.Text = LangStr(79) '" 预警时间"
            .UG麦克风增益.Text = LangStr(80) '"麦克风增益"
            .LB内置麦克风增益.Text = LangStr(81) '"内置麦克风增益" 
            .LB模拟麦克风增益.Text = LangStr(82) '"外置麦克风增益"
            .LBMIC自动增益.Text = LangStr(499) 'MIC自动增益
            ' If the auto-gain list has fewer than two entries, the out-of-range assignment throws
            ' and the empty Catch ignores it, so the rest of the routine still runs.
            Try 'V9机型可能没有自动增益选项
                .CBMIC自动增益.Items.Item(0) = LangStr(157) '"强"
                .CBMIC自动增益.Items.Item(1) = LangStr(158) '"弱"
            Catch ex As Exception
            End Try
            If .CB内置麦克风增益.Items.Count >= 3 Then
                .CB内置麦克风增益.Items.Item(0) = LangStr(83) '"低"
                .CB内置麦克风增益.Items.Item(1) = LangStr(84) '"中"
                .CB内置麦克风增益.Items.Item(2) = LangStr(85) '"高"
            End If
            .UG声音.Text = LangStr(86) '"声音"
            .LB静噪电平级别.Text = LangStr(87) '静噪电平级别
            .LB语音播报.Text = LangStr(88) '"语音播报"

            If .CB语音播报.Items.Count >= 3 Then
                .CB语音播报.Items.Item(0) = LangStr(157)
                .CB语音播报.Items.Item(1) = LangStr(97) '"English(&E)"
                .CB语音播报.Items.Item(2) = LangStr(96) '"中文(&C)"
            End If
            .LB最大音量.Text = LangStr(89) '"最大音量"
            .LB最小音量.Text = LangStr(90) '"最小音量"
            .UG电池省电.Text = LangStr(34) '"电池省电"
            .LB省电模式.Text = LangStr(71) '"省电模式" 
            ' Only entry 0 is renamed; entry 1 keeps whatever text the list already had.
            If .CB省电模式.Items.Count >= 2 Then .CB省电模式.Items.Item(0) = LangStr(131) '"开"
            .LB省电比例.Text = LangStr(38) '省电比例
            .lb延时时间.Text = LangStr(39) '延时时间

            .LB更新密码请按Enter.Text = LangStr(522) '更新密码请按Enter

            .UG灵敏度.Text = LangStr(490) '灵敏度
            .CKHighsensitivity.Text = LangStr(491) '高灵敏度模式
            ' The channel-mode caption and its three entries are set only when ModelTtype is 7.
            ' Any other value leaves them as they are.
            If ModelTtype = 7 Then
                .LB信道模式.Text = LangStr(497) '信道模式
                If .CB信道模式.Items.Count >= 3 Then
                    .CB信道模式.Items.Item(0) = LangStr(495) '"模拟"
                    .CB信道模式.Items.Item(1) = LangStr(494) '"数字"
                    .CB信道模式.Items.Item(2) = LangStr(496) '"自动切换"
                End If
            End If
            .LB灵敏度.Text = LangStr(490) '灵敏度
            If .CB灵敏度.Items.Count >= 2 Then
                .CB灵敏度.Items.Item(0) = LangStr(492) '高灵敏度
                .CB灵敏度.Items.Item(1) = LangStr(493) '低灵敏度
            End If
            .LB短消息格式.Text = LangStr(192) '短消息格式
            ' The vocoder caption has no table index. LangCode 1 gets the English word and every
            ' other code gets the Chinese one.
            Dim TEMP As String = "声码器"
            If LangCode = 1 Then TEMP = "Vocoder"
            .LBVcode.Text = TEMP
            .UGVcode.Text = TEMP

        End With
    End Sub

    ''' <summary>
    ''' Localizes the key-assignment form. Each key combo box is filled from its code table through
    ''' KeyLangSet, then captions and grid headers are set. Finally, if the grid has six rows, the
    ''' quick-key rows are relabelled from the key bytes in WWKL.
    ''' </summary>
    Sub Lang_AF3按键()
        Dim i As Integer '序号
        Dim k As Integer
        Dim N1 As String
        Dim M As Object
        With AF3
            ' Each SC table lists, position by position, the function code shown at that entry of
            ' the combo box.
            KeyLangSet(.CB短按SK1, SC.BSK1S)
            KeyLangSet(.CB长按SK1, SC.BSK1L)
            KeyLangSet(.CB短按SK2, SC.BSK2S)
            KeyLangSet(.CB长按SK2, SC.BSK2L)
            KeyLangSet(.CBTKL, SC.BTKL)
            KeyLangSet(.CBTKS, SC.BTKS)


            .UGBTK.Text = LangStr(156) '附加按钮
            .LB长按时间.Text = LangStr(150) '"长按时间"
            .LBSK1.Text = LangStr(152) 'S为单独设置的按键
            .LBSK2.Text = LangStr(153) 'S为单独设置的按键
            .LB短按SK1.Text = LangStr(155) '"短按"
            .LB短按SK2.Text = LangStr(155)
            .LB短按TK.Text = LangStr(155)
            .LB长按SK1.Text = LangStr(154) '"长按"
            .LB长按SK2.Text = LangStr(154)
            .LB长按TK.Text = LangStr(154)

            .UGbox1.Text = LangStr(152) '"按键1"
            .UGbox2.Text = LangStr(153) '"按键2"
            ' UGBTK was already set above; this later assignment, index 159, is the text that
            ' remains.
            .UGBTK.Text = LangStr(159) 'PTT按键

            .UGboxKEY.Text = LangStr(169) '"快捷键"

            .Column序号.HeaderText = ""
            .Column模式.HeaderText = LangStr(161) '"模式"
            .Column呼叫.HeaderText = LangStr(162) '"呼叫"
            .Column呼叫类型.HeaderText = LangStr(163) '"呼叫类型"
            .Column短信.HeaderText = LangStr(164) '"短信"
            Forminit = True
            ' In a single-line If, both statements after Then run only when the list has exactly
            ' two items.
            If .LT模式.Items.Count = 2 Then .LT模式.Items.Item(0) = LangStr(246) : .LT模式.Items.Item(1) = LangStr(165) '"单位呼叫"
            If .LT呼叫类型.Items.Count = 2 Then .LT呼叫类型.Items.Item(0) = LangStr(167) : .LT呼叫类型.Items.Item(1) = LangStr(168) '"个呼" "组呼"

        End With
        Forminit = True
        With AF3.LT呼叫类型1
            ' Entries 2 to 6 take strings 407 to 411. These are the same numbers the row loop
            ' below computes as 405 + M.
            If .Items.Count = 7 Then
                .Items.Item(0) = LangStr(167) '"组呼" 
                .Items.Item(1) = LangStr(168)
                .Items.Item(2) = LangStr(407)
                .Items.Item(3) = LangStr(408)
                .Items.Item(4) = LangStr(409)
                .Items.Item(5) = LangStr(410)
                .Items.Item(6) = LangStr(411)
            End If
        End With
        With AF3.DGV
            Dim M1 As Integer = .Rows.Count
            ' Rows are rewritten only when the grid holds exactly six. Each row reads one
            ' four-byte record in WWKL, starting at offset 16.
            If M1 = 6 Then
                For i = 0 To M1 - 1
                    ' Row i's record starts at 16 + 4 × i, so row 0 reads offset 16 and row 5
                    ' reads offset 36. The first byte is the mode, and the byte two places later
                    ' is the call type.
                    P = 16 + i * 4      '键值表偏移处
                    k = WWKL(P)
                    ' Mode 0 shows string 246 and any other value shows 165. Only mode 1 also
                    ' rewrites the call-type cell in column 3.
                    If k = 0 Then N1 = LangStr(246) Else N1 = LangStr(165)
                    .Rows(i).Cells(1).Value = N1
                    If k = 1 Then
                        M = WWKL(P + 2)
                        ' Call types 0 and 1 map to 167 and 168, and 2 to 6 map to 405 + M, so M =
                        ' 4 gives 409. Any other value empties the cell.
                        Select Case M
                            Case 0
                                N1 = LangStr(167)
                            Case 1
                                N1 = LangStr(168)
                            Case 2 To 6
                                N1 = LangStr(405 + M)
                            Case Else
                                N1 = ""
                        End Select
                        .Rows(i).Cells(3).Value = N1
                    End If
                Next
            End If

        End With
        ' Forminit stays True from before the mode lists are edited until every grid row has been
        ' written.
        Forminit = False

    End Sub


    ''' <summary>
    ''' Replaces entry i of CBX with the string at 600 + D(i). A table byte of 0 therefore shows the
    ''' none text, and a byte of 12 shows string 612. The combo box must already hold its entries,
    ''' since only existing positions are replaced.
    ''' </summary>
    Sub KeyLangSet(CBX As ComboBox, D As Byte())
        Dim M As Integer '表的范围
        Dim N As Integer '已有的个数
        Dim S As String
        M = UBound(D)
        Try
            N = CBX.Items.Count
            Dim K As Integer
            For i As Integer = 0 To UBound(D)
                If i = 19 Then S = ""
                ' Indexes greater than the item count are skipped. An index equal to the count
                ' raises when assigned, and the Catch outside the loop then stops all remaining
                ' positions.
                If N < i Then Continue For
                K = D(i)
                S = LS(LangCode, 600 + K)
                CBX.Items.Item(i) = S
            Next
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Labels the tone settings form. The four talk-permit tone entries are renamed last, and only
    ''' when that list has at least four; otherwise the routine returns right after the captions.
    ''' </summary>
    Sub AF4_Lang()
        With AF4
            .UGB提示音.Text = LangStr(32) '提示音
            .CK关闭所有提示音.Text = LangStr(100)
            .CK低电告警音.Text = LangStr(101)
            .CK信道空闲指示提示音.Text = LangStr(102)
            .LB通话允许提示音.Text = LangStr(103)

            .UGB音量设置.Text = LangStr(108)
            .LB固定提示音音量等级.Text = LangStr(109)

            .UGB单音.Text = LangStr(130)
            .CK遥毙.Text = LangStr(110)
            .CK激活.Text = LangStr(111)
            .CK错误操作警告.Text = LangStr(112)

            .CK遇忙禁发.Text = LangStr(113)
            .CK通话超时.Text = LangStr(114)
            .CK通话超时预提醒.Text = LangStr(115)
            .CK呼出.Text = LangStr(116)
            .CK单呼.Text = LangStr(117)
            .CK组呼.Text = LangStr(118)
            .CK全呼.Text = LangStr(119)
            .CK低电提醒.Text = LangStr(120)
            .CK空信道.Text = LangStr(121)
            .CK扫描列表为空.Text = LangStr(122)
            .CK联系人列表为空.Text = LangStr(123)
            .CK报警停留.Text = LangStr(124)
            .CK开机.Text = LangStr(125)
            .CK报警提示音.Text = LangStr(126)
            .CK呼叫提示.Text = LangStr(127)
            .CK优先信道提示音.Text = LangStr(128)
            .CK发送失败提示音.Text = LangStr(129)


        End With
        With AF4.CB通话允许提示音
            ' Exiting here skips only the entry renames, because every caption has already been
            ' set.
            If .Items.Count < 4 Then Exit Sub
            With .Items
                .Item(0) = LangStr(104)
                .Item(1) = LangStr(105)
                .Item(2) = LangStr(106)
                .Item(3) = LangStr(107)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Localizes the digital channel form and resets the first entry of each reference list to the
    ''' none text. It then relabels the power cell and the empty reference cells of every grid row
    ''' from the channel bytes in CH.
    ''' </summary>
    Sub AF数字信道_Lang()
        ' Nothing is changed while Forminit is True. The routines in this module raise it during
        ' their own grid and list rewrites.
        If Forminit Then Exit Sub
        Dim RX As Integer, T0 As Integer, i As Integer, chn As Integer
        Dim TEMP1 As Byte

        With AF6数字信道1
            .Column0.HeaderText = LangStr(269) '"序号"
            .ColumnAlias.HeaderText = LangStr(270) '"别名"
            .ColumnRxFreq.HeaderText = LangStr(271) '"接收频率"
            .ColumnTxFreq.HeaderText = LangStr(267) '"发射频率"
            .ColumnPower.HeaderText = LangStr(272) '"功率"
            .ColumnCC.HeaderText = LangStr(273) '"色码"

            .ColumnSlot.HeaderText = LangStr(207) '"时隙"
            .ColumnTxContact.HeaderText = LangStr(230) '"发射联系人"
            .ColumnRxGroup.HeaderText = LangStr(275) '"接收组"
            .ColumnScan.HeaderText = LangStr(208) ' "扫描列表"
            .BNAdd.Text = LangStr(307) '添加
            .BNdel.Text = LangStr(308) '删除
            .LB信道编号.Text = LangStr(201) '"信道编号"
            .LB信道别名.Text = LangStr(202) '"信道别名"
            .LB色码.Text = LangStr(203) '"色码"
            .CK只接收.Text = LangStr(205) '"只接收"
            .CK脱网.Text = LangStr(206) '"脱网" 
            .LB时隙.Text = LangStr(259) '"时隙" 
            .CK直通双时隙.Text = LangStr(204)

            .LB定时前导首选项.Text = LangStr(291) '定时前导首选项
            ' The timing-preference entries are renamed only when the list has exactly three
            ' items.
            If .CB定时前导首选项.Items.Count = 3 Then
                .CB定时前导首选项.Items.Item(0) = LangStr(248) ',"允许定时前导,必须时传呼终端为“正常”"
                .CB定时前导首选项.Items.Item(1) = LangStr(249) ',"禁止定时前导,但未传呼终端情况下传输信道音频正常"
                .CB定时前导首选项.Items.Item(2) = LangStr(250) ',"禁止定时前导,在未传呼终端下传输二进制零"
            End If
            .LB扫描列表.Text = LangStr(208) '"扫描列表"
            .CK自动开始扫描.Text = LangStr(209) '"自动开始扫描"

            .CK单独工作.Text = LangStr(211) '"单独工作"
            .GB接收.Text = LangStr(215) '"接收"
            .LB接收频率.Text = LangStr(216) '"接收频率"
            .LB接收组列表.Text = LangStr(217) '" 接收组列表"

            .CK紧急呼叫指示.Text = LangStr(218) '"紧急呼叫指示"
            .CK紧急警报指示.Text = LangStr(219) '"紧急警报指示"
            .CK紧急警报回复.Text = LangStr(220) '"紧急警报回复"
            .UG加密.Text = LangStr(221) '“加密”
            .CK加密.Text = LangStr(222) '"加密" 
            .LB基本加密密钥.Text = LangStr(223) ' "密钥"
            .CK随机密钥加密.Text = LangStr(282) '"随机密钥加密"
            .CK多密钥解密.Text = LangStr(283) '"多密钥解密"

            .GB发射.Text = LangStr(227) '"发射"
            .LB发射频率.Text = LangStr(228) '"发射频率"
            .LB发射联系人.Text = LangStr(230) '"发射联系人"

            .LB发射允许条件.Text = LangStr(229) '"发射允许条件"
            .LB功率级别.Text = LangStr(231) '"功率级别"
            .LB紧急报警系统.Text = LangStr(232) '"紧急报警系统"

            .LB呼入接收过程发射时限.Text = LangStr(238) '"呼入接收过程发射时限"

            .CK个呼确认.Text = LangStr(240) '"个呼确认"

            .CB超时禁发时间.Items(0) = LangStr(241) '"无"
            .LB超时禁发时间.Text = LangStr(234) '"超时禁发时间"
            .LB预告警时间.Text = LangStr(235) '预告警时间
            .LB再按键时间.Text = LangStr(236) '再按键时间


            If .CB发射允许条件.Items.Count >= 3 Then
                .CB发射允许条件.Items.Item(0) = LangStr(241) '"无"
                .CB发射允许条件.Items.Item(1) = LangStr(242) '"信道为空闲信道"
                .CB发射允许条件.Items.Item(2) = LangStr(243) '"适合正确的色码"
            End If

            If .CB功率级别.Items.Count >= 2 Then
                .CB功率级别.Items.Item(0) = LangStr(244) '"低功率"
                .CB功率级别.Items.Item(1) = LangStr(245) '"高功率"
            End If
            If .LTpower.Items.Count >= 2 Then
                .LTpower.Items.Item(0) = LangStr(244) '"低功率"
                .LTpower.Items.Item(1) = LangStr(245) '"高功率"
            End If

            If .CB呼入时发射时限.Items.Count >= 2 Then
                .CB呼入时发射时限.Items(0) = LangStr(241) '"无" 
                .CB呼入时发射时限.Items(1) = LangStr(247) '"紧急"
            End If

            .CK频率同步.Text = LangStr(284) '频率同步
            .LB偏移.Text = LangStr(286) '偏移
            .BNcopyR.Text = LangStr(287) '同步接收
            .BNcopyT.Text = LangStr(288) '同步发射
        End With
        功率表(0) = LangStr(244)
        功率表(1) = LangStr(245)
        时隙表(0) = "Slot1"
        时隙表(1) = "Slot2"
        ' The global-settings caption is set only for LangCode 0 and 1; other codes keep the
        ' existing text.
        Select Case LangCode
            Case 0
                AF6数字信道1.GBGS.Text = "全局设置"
            Case 1
                AF6数字信道1.GBGS.Text = "Global Setting"
        End Select
        With AF6数字信道1
            .LB紧急报警系统.Text = LangStr(232) '"紧急报警系统"
            ' This list's first entry uses index 1900, the same none string LTnone and OBnone use,
            ' rather than LangNone at 600.
            .CB紧急报警系统.Items(0) = LangStr(1900) '"无"
            .UG加密.Text = LangStr(221) '"加密"
            .CK加密.Text = LangStr(222) '"加密"
            .CK短消息确认.Text = LangStr(191) '"短消息确认" 
            .LB短消息格式.Text = LangStr(192) '"短消息格式"

        End With
        ' Each call replaces only item 0, the none choice at the head of the list, and does
        ' nothing to an empty list.
        LTnone(AF6数字信道1.LTTxContact)
        LTnone(AF6数字信道1.LTRxGroup)
        LTnone(AF6数字信道1.LTScan)

        ' The same three list boxes are renamed again here, now inside the Try. An exception in
        ' any call here skips the rest of the block and is ignored.
        Try
            LTnone(AF6数字信道1.LTTxContact)
            LTnone(AF6数字信道1.LTRxGroup)
            LTnone(AF6数字信道1.LTScan)

            OBnone(AF6数字信道1.CB扫描列表)
            OBnone(AF6数字信道1.CB发射联系人)
            OBnone(AF6数字信道1.CB接收组列表)
            OBnone(AF6数字信道1.CB紧急报警系统)

            OBnone(AF6数字信道1.CB加密密钥)
        Catch ex As Exception
        End Try

        With AF6数字信道1.DGV1
            Dim lie As Integer
            lie = .Rows.Count
            ' An empty grid ends the routine before Forminit is raised, so the flag keeps the
            ' value the caller left.
            If lie <= 0 Then Exit Sub
            Forminit = True
            For i = 0 To lie - 1
                ' CHDI maps grid row i to the channel number chn used as the first index into CH.
                chn = CHDI(i)
                T0 = 16 + (chn - 1) * 72
                TEMP1 = CH(chn, 33)
                ' Only the two low bits of byte 33 decide the label. 0 gives low power and 1 to 3
                ' give high power; for example, &H05 And 3 is 1, so the cell shows string 245.
                If (TEMP1 And 3) = 0 Then
                    .Item(4, i).Value = LangStr(244)
                Else
                    .Item(4, i).Value = LangStr(245)
                End If

                RX = CH(chn, 48)
                ' A zero at byte 48 sets cell 7 to LangNone and clears LBcall. Otherwise LBcall
                ' shows string 117 + LBcallTY. LBcall is one shared label written on every row, so
                ' the last row decides its final text.
                If RX = 0 Then
                    AF6数字信道1.LBcall.Text = ""
                    .Item(7, i).Value = LangNone '"无"
                Else
                    AF6数字信道1.LBcall.Text = LangStr(117 + LBcallTY)
                End If

                ' Cells 8 and 9 are changed only when their source value is zero. Non-zero values
                ' keep the text already in the cell.
                RX = DDint(CH, chn, 50)
                If RX = 0 Then .Item(8, i).Value = LangNone

                ' &H3A is byte offset 58 of the channel record.
                TEMP1 = CH(chn, &H3A)
                If TEMP1 = 0 Then .Item(9, i).Value = LangNone
            Next
            Forminit = False
        End With
    End Sub


    Sub AFCHMA_Lang()


    End Sub

    ''' <summary>
    ''' Localizes the mixed channel form. Unlike the digital and analog routines, it reads no
    ''' channel bytes and touches no grid, only captions and three lists, each rewritten only when
    ''' long enough.
    ''' </summary>
    Sub AFCHMD_Lang()


        With AF6混合数字
            .LB信道编号.Text = LangStr(201) '"信道编号"
            .LB信道别名.Text = LangStr(202) '"信道别名"
            .LB色码.Text = LangStr(203) '"色码"
            .CK只接收.Text = LangStr(205) '"只接收"
            .CK脱网.Text = LangStr(206) '"脱网"
            .LB扫描列表.Text = LangStr(208) '"扫描列表"
            .CK自动开始扫描.Text = LangStr(209) '"自动开始扫描"
            .CK单独工作.Text = LangStr(211) '"单独工作"
            .LB接收频率.Text = LangStr(216) '"接收频率"
            .LB发射频率.Text = LangStr(228) '"发射频率"
            .GB发射.Text = LangStr(227) '"发射"
            .GB接收.Text = LangStr(215) '"接收"

            .LB数字发射允许条件.Text = LangStr(229) '"发射允许条件"
            .LB模拟发射允许条件.Text = LangStr(229) '"发射允许条件"
            .LB发射联系人.Text = LangStr(230) '"发射联系人"
            .LB接收组列表.Text = LangStr(217) '" 接收组列表"

            .CK个呼确认.Text = LangStr(240) '"个呼确认"
            .CK加密.Text = LangStr(222) '"加密" 
            .LB基本加密密钥.Text = LangStr(223) ' "密钥"

            .LB功率级别.Text = LangStr(231) '"功率级别"
            .LB紧急报警系统.Text = LangStr(232) '"紧急报警系统"

            .LB超时禁发时间.Text = LangStr(234) '"超时禁发时间"
            .LB预告警时间.Text = LangStr(235) '预告警时间
            .LB再按键时间.Text = LangStr(236) '再按键时间
            .LB复位时间.Text = LangStr(237) '"复位时间"

            .LB亚音解码.Text = LangStr(263) '"亚音解码"
            .LB亚音编码.Text = LangStr(264) '"亚音编码"
            .LB偏移.Text = LangStr(286) '偏移
            .LB信道间隔.Text = LangStr(253) '"信道间隔"
        End With


        If AF6混合数字.CB功率级别.Items.Count >= 2 Then
            AF6混合数字.CB功率级别.Items.Item(0) = LangStr(244) '"低功率"
            AF6混合数字.CB功率级别.Items.Item(1) = LangStr(245) '"高功率"
        End If

        With AF6混合数字.CB数字发射允许条件.Items
            If .Count >= 3 Then
                .Item(0) = LangStr(241) '"无"
                .Item(1) = LangStr(242) '"信道为空闲信道"
                .Item(2) = LangStr(243) '"适合正确的色码" 
            End If
        End With

        With AF6混合数字.CB模拟发射允许条件.Items
            If .Count >= 3 Then
                .Item(0) = LangStr(241) '"无"
                .Item(1) = LangStr(242) '"信道为空闲信道"
                .Item(2) = LangStr(243) '"适合正确的色码" 
            End If
        End With

    End Sub


    ''' <summary>
    ''' Localizes the analog channel form, then walks its grid. It sets the power and yes/no cells
    ''' from byte 33 of each channel, and turns a stored none word from either language into
    ''' LangNone. The power pass also writes back into CH, so calling this routine can change
    ''' channel data.
    ''' </summary>
    Sub AFCHA_Lang()
        Dim TEMP As Object, TEMP2 As Object, RX As Integer, i As Integer
        Dim S As String
        With AFCA

            .Label2.Text = LangStr(149)

            .ColumnNo.HeaderText = LangStr(269) '"序号"
            .ColumnaAlias.HeaderText = LangStr(270) '"别名"
            .ColumnRxFreq.HeaderText = LangStr(271) '"接收频率"
            .ColumnTxFreq.HeaderText = LangStr(267) '"发射频率"
            .ColumnRxTone.HeaderText = LangStr(256) '"接收亚音"
            .ColumnTxTone.HeaderText = LangStr(258) '"发射亚音"
            .ColumnPower.HeaderText = LangStr(272) '"功率"
            .ColumnRxOnly.HeaderText = LangStr(205) '"只接收"
            .ColumnScan.HeaderText = LangStr(208) ' "扫描列表"


            .LB信道编号.Text = LangStr(201) '"信道编号"
            .LB信道别名.Text = LangStr(202) '"信道别名"
            .LB信道间隔.Text = LangStr(253) '"信道间隔"
            .LB扫描漫游列表.Text = LangStr(208) '"扫描列表"
            .CB扫描列表A.Items(0) = LangStr(1900) '"无"
            .CK自动开始扫描.Text = LangStr(209) '"自动开始扫描"
            .GroupBox1.Text = LangStr(297) '"亚音频"
            .LB亚音频尾音消除.Text = LangStr(265) '"亚音频尾音消除"
            .CK尾音消除.Text = LangStr(266) '"尾音消除"
            .CK只接收.Text = LangStr(205) '"只接收"
            If .LTrxonly.Items.Count >= 2 Then
                .LTrxonly.Items(0) = LangStr(514) '"否"
                .LTrxonly.Items(1) = LangStr(513) '"是"
            End If
            .CK频率同步.Text = LangStr(284) '频率同步
            .Ck亚音同步.Text = LangStr(285) '亚音同步
            .LB偏移.Text = LangStr(286) '偏移
            .BNcopyR.Text = LangStr(287) '同步接收
            .BNcopyT.Text = LangStr(288) '同步发射
            .CK脱网.Text = LangStr(206) '"脱网" 
            .CK耳语.Text = LangStr(212) '"耳语"
            .LB接收频率.Text = LangStr(216) '"接收频率"
            ' This caption receives string 230 here and is overwritten with 228 a few lines below;
            ' only the later value remains.
            .LB发射频率.Text = LangStr(230) '发射频率
            .LB亚音解码.Text = LangStr(263) '"亚音解码"
            .LB亚音编码.Text = LangStr(264) '"亚音编码"
            .LB接收静噪模式.Text = LangStr(262) '"接收静噪模式"
            If .CB接收静噪模式.Items.Count >= 2 Then
                .CB接收静噪模式.Items(0) = LangStr(277) '"亚音频读码"
                .CB接收静噪模式.Items(1) = LangStr(278) '"亚音频读码+尾音"
            End If

            .LB发射频率.Text = LangStr(228) '"发射频率"
            .LB发射允许条件.Text = LangStr(229) '"发射允许条件"
            ' A failing assignment to the permit list is ignored, and the routine carries on with
            ' the power settings.
            Try 'V9机型作调整
                If .CB发射允许条件.Items.Count >= 3 Then
                    .CB发射允许条件.Items(0) = LangStr(241) '"无"
                    .CB发射允许条件.Items(1) = LangStr(242) '"信道为空闲信道"
                    .CB发射允许条件.Items(2) = LangStr(281) '"信道为空闲信道+亚音"
                End If
            Catch ex As Exception
            End Try

            .LB功率级别.Text = LangStr(231) '"功率级别"
            If .CB功率级别A.Items.Count >= 2 Then
                .CB功率级别A.Items(0) = LangStr(244) '"低功率"
                .CB功率级别A.Items(1) = LangStr(245) '"高功率"
            End If

            If .LTpower.Items.Count >= 2 Then
                .LTpower.Items(0) = LangStr(244) '"低功率"
                .LTpower.Items(1) = LangStr(245) '"高功率"
            End If
            .LB紧急报警系统.Text = LangStr(232) '"紧急报警系统"

            .CB紧急报警系统.Items(0) = LangStr(1900) '"无"
            .CB超时禁发时间.Items(0) = LangStr(241) '"无"
            .LB超时禁发时间.Text = LangStr(234) '"超时禁发时间"
            .LB预告警时间.Text = LangStr(235) '预告警时间
            .LB再按键时间.Text = LangStr(236) '再按键时间
            .LB复位时间.Text = LangStr(237) '复位时间
            .GB1.Text = LangStr(215) '"接收"
            .GB2.Text = LangStr(227) '" 发射"
            .BNadd.Text = LangStr(307) '添加
            .BNdel.Text = LangStr(308) '删除
            ' Forminit is raised before the first-entry replacements. It stays raised even if one
            ' of them throws, until it is cleared after the Select below.
            Try
                Forminit = True
                .LTScan.Items(0) = LangNone
                .CB亚音解码.Items(0) = LangNone
                .CB亚音编码.Items(0) = LangNone
                .LTRxtone.Items(0) = LangNone
                .LTTxtone.Items(0) = LangNone
            Catch ex As Exception

            End Try
        End With
        Select Case LangCode
            Case 0
                AFCA.GBGS.Text = "全局设置"
            Case 1
                AFCA.GBGS.Text = "Global Setting"
        End Select

        Forminit = False



        Dim LIEs As Integer
        With AFCA.DGV
            LIEs = .Rows.Count
            If LIEs <= 0 Then Exit Sub
            For i = 0 To LIEs - 1
                ' CHAI maps grid row i to the channel number used as the first index into CH.
                RX = CHAI(i)
                TEMP = CH(RX, 33) And 3
                S = LangStr(244)
                If TEMP > 0 Then
                    S = LangStr(245)
                    ' A high-power value other than 2 is rewritten as 2 in the stored byte. And
                    ' 252 clears the two low bits before Or 2 sets them, so &H41 becomes &H42.
                    ' Zero is never rewritten.
                    If TEMP <> 2 Then CH(RX, 33) = CH(RX, 33) And 252 Or 2
                End If
                .Item(4, i).Value = S
                Try
                    ' Cells 8, 6 and 7 are checked in that order. An exception ends the checks for
                    ' this row only.
                    DGVnoneCheck(8, i)
                    DGVnoneCheck(6, i)
                    DGVnoneCheck(7, i)

                Catch ex As Exception

                End Try

                TEMP = CH(RX, 33)
                ' Bit 6 (value 64) chooses yes or no. For example, &H42 And 64 gives 64,
                ' integer-divided by 64 gives 1, so the cell shows string 513.
                TEMP2 = (TEMP And 64) \ 64
                S = LangStr(514) '"否"
                If TEMP2 = 1 Then S = LangStr(513) '"是"
                .Item(5, i).Value = S
            Next

        End With
        Forminit = False

    End Sub
    ''' <summary>
    ''' Replaces cell (J, L) of AFCA.DGV with LangNone when it holds the Chinese or English none
    ''' word, so a cell filled under the other language switches over. Any other text stays, and
    ''' errors such as an out-of-range cell are swallowed.
    ''' </summary>
    Sub DGVnoneCheck(J As Integer, L As Integer) '在数据网检查



        Dim Ts As Object
        With AFCA

            Try
                Ts = .DGV.Item(J, L).Value
                If Ts = "无" OrElse Ts = "None" Then
                    .DGV.Item(J, L).Value = LangNone
                End If
            Catch ex As Exception
            End Try


        End With

    End Sub

    Sub AFML_Lang()
        With AFML
            .BNAdd.Text = LangStr(307) '添加
            .BNdel.Text = LangStr(308) '删除
            .Column1.HeaderText = LangStr(168) '"短信"
        End With
        Exit Sub

    End Sub

    ''' <summary>
    ''' The insert and move buttons get tooltips, from strings 369 and 370, instead of captions.
    ''' </summary>
    Sub AFE0_Lang()
        With AFE0区域
            .BNAdd.Text = LangStr(307) '添加
            .BNdel.Text = LangStr(308) '删除
            .Column1.HeaderText = LangStr(368) '"别名" 
            .Column3.HeaderText = LangStr(351) '"序号"
            .ColumnU.HeaderText = LangStr(363) '"更新"


            .ToolTip1.SetToolTip(.BNIns, LangStr(369)) '"添加新的项随后移动(需要选择行)"
            .ToolTip1.SetToolTip(.BNMove, LangStr(370))
        End With
        Exit Sub

    End Sub
    ''' <summary>
    ''' Localizes the scan list form. Priority labels that show none text in either language, or
    ''' nothing at all, are switched to the current none text, while labels holding a channel name
    ''' are kept.
    ''' </summary>
    Sub AFE1_Lang()
        Dim temp As String
        With AFE1扫描
            .GB1.Text = LangStr(16)
            .BNAdd.Text = LangStr(307) '添加
            .BNdel.Text = LangStr(308) '删除
            .Column1.HeaderText = LangStr(368) '"别名" 
            .Column3.HeaderText = LangStr(351) '"序号"
            .ColumnU.HeaderText = LangStr(363) '"更新"

            .GB优先信道.Text = LangStr(354) '"优先信道"
            .LBRevertChannel.Text = LangStr(357) '"回复信道"
            .LBDesignatedChannel.Text = LangStr(358) '"指定信道"
            .LBHangTime.Text = LangStr(359) '"停留时间"
            .LBPrioritySweepTimers.Text = LangStr(360) '"优先扫描"
            .CKTalkBack.Text = LangStr(364) '"通话回讲"
            .CKNuisanceDelete.Text = LangStr(365) '"干扰删除"
            .CKScanLED.Text = LangStr(366) '"扫描指示灯"
            ' The priority buttons and labels append the number 1 or 2 to strings 279 and 296.
            .BNPriority1.Text = LangStr(279) & 1 '"优先信道"
            .BNPriority2.Text = LangStr(279) & 2 '"优先信道"
            .LBPriority1.Text = LangStr(296) & 1 '"优先信道"
            .LBPriority2.Text = LangStr(296) & 2 '"优先信道"
            .ToolTip1.SetToolTip(.BNIns, LangStr(369)) '"添加新的项随后移动(需要选择行)"
            .ToolTip1.SetToolTip(.BNMove, LangStr(370))
            temp = .LBPCH1.Text
            ' LS is called with fixed codes 0 and 1 so the check matches the none text of both
            ' languages regardless of LangCode.
            If temp = LS(0, 600) Or temp = LS(1, 600) Or temp = "" Then .LBPCH1.Text = LangStr(600) '无
            temp = .LBPCH2.Text
            If temp = LS(0, 600) Or temp = LS(1, 600) Or temp = "" Then .LBPCH2.Text = LangStr(600) '无
            ' Row 0 of DGVM holds the current-channel entry, so only its label cell is renamed.
            If .DGVM.Rows.Count > 0 Then .DGVM.Rows(0).Cells(1).Value = LangStr(361) '当前信道
        End With
        With AFE1扫描.CB回复信道
            ' With fewer than three entries the revert-channel choices are left unrenamed.
            If .Items.Count < 3 Then Exit Sub
            With .Items
                .Item(0) = LangStr(361) '"当前信道"
                .Item(1) = LangStr(358) '指定信道
                .Item(2) = LangStr(362) '最后信道
            End With

        End With


    End Sub

    ''' <summary>
    ''' Fills the shared 呼叫类型 table with strings 117 to 119, sets captions, then relabels the type
    ''' cell of each contact row with Forminit raised.
    ''' </summary>
    Sub AFE4_Lang() '联系人
        呼叫类型(0) = LangStr(117) '"单呼 
        呼叫类型(1) = LangStr(118) ' "组呼  
        呼叫类型(2) = LangStr(119) '"全呼 
        Dim P As Object
        Dim LV As Integer
        With AFE4联系人
            .BNAdd.Text = LangStr(307) '添加
            .BNdel.Text = LangStr(308) '删除
            .BN关闭.Text = LangStr(44) '关闭
            .ColumnName.HeaderText = LangStr(380) '"联系人别名"
            .ColumnID.HeaderText = LangStr(381) '"联系人id"
            .ColumnTY.HeaderText = LangStr(382) '"类型"
            Forminit = True
            LV = .DGV.Rows.Count
            If LV > 0 Then
                For i As Integer = 0 To LV - 1
                    ' E4P maps grid row i to a contact index, and E4TY gives that contact's call
                    ' type. The cell shows string 117 + type, so type 1 shows 118.
                    P = E4P(i)
                    .DGV.Rows(i).Cells(3).Value = LangStr(117 + E4TY(P))
                Next
            End If
            Forminit = False
        End With


    End Sub
    Sub AFE5_Lang()
        With AFE5接收组
            .GB接收组列表.Text = LangStr(24)
            .BNAdd.Text = LangStr(307) '添加
            .BNDel.Text = LangStr(308) '删除

            .Column1.HeaderText = LangStr(368) '"别名" 
            .ColumnM.HeaderText = LangStr(351) '"序号"
            .ColumnU.HeaderText = LangStr(294) '"更新"
            .ColumnID.HeaderText = LangStr(381) '"联系人id"
            .CK无成员删除列表.Text = LangStr(386) '无成员时删除列表

        End With
    End Sub

    ''' <summary>
    ''' The key-fill caption and its tooltip have no table entries and are set only for LangCode 0
    ''' and 1.
    ''' </summary>
    Sub AFE7_Lang()
        With AFE7加密
            .BNAdd.Text = LangStr(307) '添加
            .BNDel.Text = LangStr(308) '删除
            .BN关闭.Text = LangStr(44) '"退出"
            .Column1.HeaderText = LangStr(390) '"加密别名"
            .Column2.HeaderText = LangStr(391) '"序号"
            .Column3.HeaderText = LangStr(392) '"保密密钥长度"
            .Column4.HeaderText = LangStr(393) '"保密密钥值"
            .Column5.HeaderText = LangStr(394) '"保密密钥Hz"
            .CK语音加密.Text = LangStr(395) '"语音加密",

            Select Case LangCode
                Case 0
                    .Label2.Text = "密钥填补"
                    .ToolTip1.SetToolTip(.Label2, "密钥长度不足时填补'F'")
                Case 1
                    .Label2.Text = "Key Fill"
                    .ToolTip1.SetToolTip(.Label2, "Fill in 'F' when the key length is not enough.")

            End Select

        End With
    End Sub

    Sub Lang_AFADMR基本设置()
        With AFA
            .LB本机别名.Text = LangStr(415) '"本机别名" 
            .LB本机ID数字.Text = LangStr(401) '"本机id" 
            .LB组呼保持时间.Text = LangStr(402) '"组呼保持时间"
            .LB个呼保持时间.Text = LangStr(403) '"个呼保持时间"
            .LB优先信道保持时间.Text = LangStr(404) '"优先信道保持时间"
            .LB远程监听持续时间.Text = LangStr(405) '"远程监听持续时间"
            .LB遥死解码源ID.Text = LangStr(406) '"遥死解码源ID"
            .CK遥晕激活解码.Text = LangStr(414) '"遥晕 激活解码"
            .CK呼叫提示解码.Text = LangStr(408) '"呼叫提示解码"
            .CK远程监听解码.Text = LangStr(409) '"远程监听解码"
            .CK遥毙解码.Text = LangStr(410) '"遥毙解码"
            .CK对讲机检查解码.Text = LangStr(411) '"对讲机检查解码"
            .UGB数字解码.Text = LangStr(412) '"数字解码"
            .LB头帧.Text = LangStr(413) '"头帧"

        End With
    End Sub

    ''' <summary>
    ''' Each list is renamed only when long enough: five alarm types, one jump-channel entry and
    ''' three alarm modes.
    ''' </summary>
    Sub Lang_AF5数字告警()
        With AF5
            .BNAdd.Text = LangStr(307) '添加
            .BNDel.Text = LangStr(308) '删除
            .Column1.HeaderText = LangStr(450) '"报警系统名称"
            .LB报警系统列名.Text = LangStr(450) '"报警系统名称"
            .LB报警类型.Text = LangStr(451) '"报警类型"
            .LB报警跳转信道.Text = LangStr(452) '报警跳转信道
            .LB报警模式.Text = LangStr(453) '报警模式
            .LB礼貌发射次数.Text = LangStr(454) '礼貌发射次数
            .LB不礼貌发射次数.Text = LangStr(455) '不礼貌发射次数
            .LB热麦克持续时间.Text = LangStr(456) '热麦克持续时间
            .LB接收持续时间.Text = LangStr(457) '接收持续时间

            If .CB报警类型.Items.Count >= 5 Then
                .CB报警类型.Items(0) = LangStr(458) '模拟拨号
                .CB报警类型.Items(1) = LangStr(459) '数字DTMF拨号
                .CB报警类型.Items(2) = LangStr(460) 'CONTACTID
                .CB报警类型.Items(3) = LangStr(461) '100bps数字编码
                .CB报警类型.Items(4) = LangStr(462) '188+3
            End If

            If .CB报警跳转信道.Items.Count >= 1 Then .CB报警跳转信道.Items(0) = LangStr(361) '当前信道
            If .CB报警模式.Items.Count >= 3 Then
                .CB报警模式.Items(0) = LangStr(463) '激活
                .CB报警模式.Items(1) = LangStr(464) '免激活
                .CB报警模式.Items(2) = LangStr(465) '自适应
            End If
        End With
    End Sub

    Sub Lang_AFmsg()
        With AFmsg
            .Button1.Text = LangStr(512) '确定
            .BNyes.Text = LangStr(513) '"是"
            .BNno.Text = LangStr(514) '"否"
            .BNcancel.Text = LangStr(515) '"取消"
            .BNyes4.Text = LangStr(513) '"是"
        End With
    End Sub

    ''' <summary>
    ''' The band-check caption has no table index and, as in the write dialog, is set only for
    ''' LangCode 0 and 1.
    ''' </summary>
    Sub Lang_AF读频()
        With AF读频
            .Text = LangStr(141) '"读取" 
            .BNok.Text = LangStr(171) '"确定"
            .BNcancel.Text = LangStr(173) '"取消"
            .CK读取前保存数据.Text = LangStr(176) '"读取前保存数据"
            .CK结束后离开.Text = LangStr(175) '"结束后离开"
            .CK结束提示.Text = LangStr(186) '"结束提示" 
            Select Case LangCode
                Case 0
                    .CK频段检查.Text = "频段检查"
                Case 1
                    .CK频段检查.Text = "Band Check"

            End Select
        End With
    End Sub

    Sub Lang_AF写频()
        With AF写频
            .Text = LangStr(142) '"写入"

            .BNok.Text = LangStr(145) '"写入" 
            .BNcancel.Text = LangStr(146) '取消
            .CK结束后离开.Text = LangStr(175) '"结束后离开"
            .CK结束提示.Text = LangStr(186) '"结束提示"
            .CKID自动增1.Text = LangStr(143) ' "序号"
            .LB本机ID.Text = LangStr(144)
            .CK时钟同步.Text = LangStr(147) '"时钟同步"
            .BNCodedone.Text = LangStr(171) '"确定" 
            .LB密码.Text = LangStr(69) '密码 

            Select Case LangCode
                Case 0
                    .CK频段检查.Text = "频段检查"
                Case 1
                    .CK频段检查.Text = "Band Check"

            End Select
        End With

    End Sub
    ''' <summary>
    ''' Sets the same three captions as AFISP_lang, which additionally sets the window title.
    ''' </summary>
    Sub Lang_ISP()
        With AFISP
            .BN升级.Text = LangStr(134) '"升级" 
            .CK结束提示.Text = LangStr(186) '"结束提示"
            .CK结束后离开.Text = LangStr(175) '"结束后离开"
        End With
    End Sub
    Sub AFcom_Lang()
        With AFcom
            .Text = LangStr(99) '"串口设置..."
            .BNok.Text = LangStr(512) '"确定" 
            .BNcancel.Text = LangStr(146) '"取消" 
            .Button1.Text = LangStr(295) '自动搜索
        End With
    End Sub

    Sub AFISP_lang()
        With AFISP
            .Text = LangStr(133) '升级
            .BN升级.Text = LangStr(134) '"升级" 
            .CK结束后离开.Text = LangStr(175) '"结束后离开"
            .CK结束提示.Text = LangStr(186) '"结束提示"
        End With
    End Sub
    Sub AFMA_Lang()
        With AFMA
            .Text = LangStr(69) '密码
            .LB密码.Text = LangStr(69) '密码 
            .BNok.Text = LangStr(512) '"确定"  
            .BNcancel.Text = LangStr(146) '"取消" 
        End With
    End Sub

    ''' <summary>
    ''' Puts the none text (string 1900) into the first item of a list box that has any items; an
    ''' empty list is left as is.
    ''' </summary>
    Sub LTnone(ob As ListBox)
        If ob.Items.Count > 0 Then ob.Items(0) = LangStr(1900)
    End Sub


    ''' <summary>
    ''' Does the same as LTnone for any object. ob is late-bound, so this works with any control
    ''' exposing Items with Count and Item, and an object without them raises a runtime error that
    ''' the caller must catch.
    ''' </summary>
    Sub OBnone(ob As Object)
        If ob.Items.Count > 0 Then ob.Items.Item(0) = LangStr(1900)
    End Sub

End Module
