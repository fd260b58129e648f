Public Class AFA
    Public Sub New()
        ' InitializeComponent raises both IDs up to their minimum 1; Forminit keeps the handlers
        ' from storing that over the data when the page is made again.
        Dim F As Boolean = Forminit
        Forminit = True
        InitializeComponent()
        Forminit = F
    End Sub

    Private Sub TT本机别名_TextChanged(sender As Object, e As EventArgs) Handles TT本机别名.TextChanged
        If Forminit Then Exit Sub
        别名回存WW(WW01, 16, TT本机别名.Text)
    End Sub

    Private Sub UP本机ID数字_ValueChanged(sender As Object, e As EventArgs) Handles UP本机ID数字.ValueChanged
        If Forminit Then Exit Sub
        本机IDset(UP本机ID数字)
        ID本机 = UP本机ID数字.Value
        ' The write page shows the same ID.
        Forminit = True
        AF写频.UP本机ID数字.Value = ID本机
        Forminit = False
    End Sub

    Private Sub UP遥毙解码源ID_ValueChanged(sender As Object, e As EventArgs) Handles UP遥毙解码源ID.ValueChanged
        If Forminit Then Exit Sub
        ' Bytes 44 to 47 hold the ID as decimal digit pairs, lowest pair first, like the radio ID.
        Dim V As Integer = UP遥毙解码源ID.Value
        For k As Integer = 0 To 3
            WW03(44 + k) = Val("&H" & (V Mod 100))
            V \= 100
        Next
    End Sub

    Private Sub CB头帧_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB头帧.SelectedIndexChanged
        If Forminit Then Exit Sub
        WW03(35) = CB头帧.SelectedIndex + 1
    End Sub

    Private Sub CB组呼保持时间_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB组呼保持时间.SelectedIndexChanged
        If Forminit Then Exit Sub
        WW03(37) = CB组呼保持时间.SelectedIndex
    End Sub

    Private Sub CB个呼保持时间_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB个呼保持时间.SelectedIndexChanged
        If Forminit Then Exit Sub
        WW03(38) = CB个呼保持时间.SelectedIndex
    End Sub

    Private Sub CB优先信道保持时间_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB优先信道保持时间.SelectedIndexChanged
        If Forminit Then Exit Sub
        WW03(43) = CB优先信道保持时间.SelectedIndex
    End Sub

    Private Sub CB远程监听持续时间_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB远程监听持续时间.SelectedIndexChanged
        If Forminit Then Exit Sub
        WW03(41) = CB远程监听持续时间.SelectedIndex + 1
    End Sub

    ' Decode flags in byte 40: bit 0 call alert, bit 1 radio check, bit 2 stun, bit 3 remote monitor.
    Private Sub CK遥晕激活解码_CheckedChanged(sender As Object, e As EventArgs) Handles CK遥晕激活解码.CheckedChanged
        CKsetD(WW03, 40, 2, CK遥晕激活解码.Checked)
    End Sub

    Private Sub CK呼叫提示解码_CheckedChanged(sender As Object, e As EventArgs) Handles CK呼叫提示解码.CheckedChanged
        CKsetD(WW03, 40, 0, CK呼叫提示解码.Checked)
    End Sub

    Private Sub CK远程监听解码_CheckedChanged(sender As Object, e As EventArgs) Handles CK远程监听解码.CheckedChanged
        CKsetD(WW03, 40, 3, CK远程监听解码.Checked)
    End Sub

    Private Sub CK对讲机检查解码_CheckedChanged(sender As Object, e As EventArgs) Handles CK对讲机检查解码.CheckedChanged
        CKsetD(WW03, 40, 1, CK对讲机检查解码.Checked)
    End Sub

    Private Sub CK遥毙解码_CheckedChanged(sender As Object, e As EventArgs) Handles CK遥毙解码.CheckedChanged
        If Forminit Then Exit Sub
        ' Kill decode is on only when byte 42 is exactly &HF9; the default data holds 0 for off.
        WW03(42) = If(CK遥毙解码.Checked, &HF9, 0)
    End Sub
End Class
