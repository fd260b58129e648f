''' <summary>
''' Stores the tone page's controls into the settings bytes. The all-off box swaps byte 100 with a
''' saved copy in byte 101. The talk-permit list edits bits 2-3 of byte 100, and the volume level
''' goes to WW0A byte 22. Each tone checkbox writes its own WW0A byte.
''' </summary>
Public Class AF4
    Private Sub CK关闭所有提示音_CheckedChanged(sender As Object, e As EventArgs) Handles CK关闭所有提示音.CheckedChanged
        If Forminit Then Exit Sub
        ' &HCD in byte 100 turns all tones off; byte 101 keeps the talk-permit bits meanwhile
        ' (AF4setup reads them from there).
        If CK关闭所有提示音.Checked Then
            ' Only bits 2-3 (&HC) are saved; for example, byte 100 = &H0E leaves &H0C in byte 101
            ' before byte 100 becomes &HCD.
            WW02(101) = WW02(100) And &HC
            WW02(100) = &HCD
        Else
            ' Byte 100 is rebuilt from the saved talk-permit bits alone, so its other bits come
            ' back as zero.
            WW02(100) = WW02(101) And &HC
        End If
        Panel2.Enabled = Not CK关闭所有提示音.Checked
    End Sub

    Private Sub CB通话允许提示音_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB通话允许提示音.SelectedIndexChanged
        If Forminit Then Exit Sub
        ' Bits 2-3 of byte 100.
        WW02(100) = (WW02(100) And &HF3) Or (CB通话允许提示音.SelectedIndex * 4)
    End Sub

    Private Sub CB固定提示音音量等级_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB固定提示音音量等级.SelectedIndexChanged
        If Forminit Then Exit Sub
        ' Levels 1 to 10 at indexes 0 to 9.
        WW0A(22) = CB固定提示音音量等级.SelectedIndex + 1
    End Sub

    Private Sub CK_CheckedChanged(sender As Object, e As EventArgs) Handles CK遥毙.CheckedChanged, CK激活.CheckedChanged, CK错误操作警告.CheckedChanged, CK遇忙禁发.CheckedChanged, CK通话超时.CheckedChanged, CK通话超时预提醒.CheckedChanged, CK呼出.CheckedChanged, CK单呼.CheckedChanged, CK组呼.CheckedChanged, CK全呼.CheckedChanged, CK低电提醒.CheckedChanged, CK空信道.CheckedChanged, CK扫描列表为空.CheckedChanged, CK联系人列表为空.CheckedChanged, CK报警停留.CheckedChanged, CK开机.CheckedChanged, CK报警提示音.CheckedChanged, CK呼叫提示.CheckedChanged, CK优先信道提示音.CheckedChanged, CK发送失败提示音.CheckedChanged
        ' One WW0A byte per tone, 23 to 42, in AF4setup's order.
        Dim CKs() As CheckBox = {CK遥毙, CK激活, CK错误操作警告, CK遇忙禁发, CK通话超时, CK通话超时预提醒, CK呼出, CK单呼, CK组呼, CK全呼,
            CK低电提醒, CK空信道, CK扫描列表为空, CK联系人列表为空, CK报警停留, CK开机, CK报警提示音, CK呼叫提示, CK优先信道提示音, CK发送失败提示音}
        ' The sender's position k in CKs picks byte 23 + k; for example, CK呼出 at position 6 writes
        ' byte 29.
        CKsetV(WW0A, 23 + Array.IndexOf(CKs, sender), sender.Checked)
    End Sub
End Class
