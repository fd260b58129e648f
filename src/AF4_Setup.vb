''' <summary>
''' Fills the AF4 form's tone controls from WW02 and WW0A. When WW02 byte 100 holds &amp;HCD, the
''' all-tones-off box is checked, the tone panel is disabled, and the call-permit index is read from
''' byte 101 instead of byte 100. Bytes 22 to 42 of WW0A then set a volume combo and one checkbox
''' each.
''' </summary>
Module AF4_Setup
    Public Function AF4setup() As Boolean
        Dim XT As Object
        Dim i As Byte

        With AF4
            Forminit = True

            i = WW02(100)
            If i <> &HCD Then
                .Panel2.Enabled = True
                .CK关闭所有提示音.Checked = False
                ' Bits 2 and 3 give the call-permit index, so &H0B gives (11 And 12) / 4 = 2.
                XT = (i And 12) / 4
            Else
                .Panel2.Enabled = False
                .CK关闭所有提示音.Checked = True
                '新增加卡设置的时候删除音量等级
                WW02(101) = WW02(101) And &HC
                XT = (WW02(101) And &HC) / 4

            End If

            .CB通话允许提示音.SelectedIndex = XT
            Try

                ' Stored levels 1 to 10 map to indexes 0 to 9; if setting the index throws, index
                ' 4 is shown and level 5 written back to byte 22.
                i = DCheck(WW0A, 22, 1, 10, 5)
                .CB固定提示音音量等级.SelectedIndex = i - 1

            Catch ex As Exception
                .CB固定提示音音量等级.SelectedIndex = 4
                WW0A(22) = 5
            End Try


            '遥毙
            .CK遥毙.Checked = DcheckBL(WW0A, 23, 0, 1, "")

            '激活
            .CK激活.Checked = DcheckBL(WW0A, 24, 0, 1, "")
            '错误操作警告
            .CK错误操作警告.Checked = DcheckBL(WW0A, 25, 0, 1, "")
            '遇忙禁发
            .CK遇忙禁发.Checked = DcheckBL(WW0A, 26, 0, 1, "")
            '通话超时
            .CK通话超时.Checked = DcheckBL(WW0A, 27, 0, 1, "")
            '通话超时预提醒
            .CK通话超时预提醒.Checked = DcheckBL(WW0A, 28, 0, 1, "")
            '呼出
            .CK呼出.Checked = DcheckBL(WW0A, 29, 0, 1, "")
            '单呼
            .CK单呼.Checked = DcheckBL(WW0A, 30, 0, 1, "")
            '组呼
            .CK组呼.Checked = DcheckBL(WW0A, 31, 0, 1, "")
            '全呼
            .CK全呼.Checked = DcheckBL(WW0A, 32, 0, 1, "")
            '低电提醒
            .CK低电提醒.Checked = DcheckBL(WW0A, 33, 0, 1, "")

            '空信道提示音
            .CK空信道.Checked = DcheckBL(WW0A, 34, 0, 1, "")
            '扫描列表为空
            .CK扫描列表为空.Checked = DcheckBL(WW0A, 35, 0, 1, "")
            '联系人列表为空
            .CK联系人列表为空.Checked = DcheckBL(WW0A, 36, 0, 1, "")
            '报警停留
            .CK报警停留.Checked = DcheckBL(WW0A, 37, 0, 1, "")
            '开机
            .CK开机.Checked = DcheckBL(WW0A, 38, 0, 1, "")
            '报警提示音
            .CK报警提示音.Checked = DcheckBL(WW0A, 39, 0, 1, "")
            '呼叫提示
            .CK呼叫提示.Checked = DcheckBL(WW0A, 40, 0, 1, "")
            '优先信道提示音。新增优先信道工作时提示音提示
            .CK优先信道提示音.Checked = DcheckBL(WW0A, 41, 0, 1, "")
            '发送失败提示音
            .CK发送失败提示音.Checked = DcheckBL(WW0A, 42, 0, 1, "")

        End With
        Forminit = False
        Return Runcode
    End Function
End Module
