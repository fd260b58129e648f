Public Class AF2A
    ' Each handler stores the control back into the byte AF2setup read it from.

    Public Sub New()
        ' InitializeComponent raises the time inputs up to their minimums; Forminit keeps the
        ' handlers from storing those over the data when the page is made again.
        Dim F As Boolean = Forminit
        Forminit = True
        InitializeComponent()
        Forminit = F
    End Sub

    Private Sub CK读写频密码_CheckedChanged(sender As Object, e As EventArgs) Handles CK读写频密码.CheckedChanged
        If Forminit Then Exit Sub
        TT读写密码.Enabled = CK读写频密码.Checked
        ' Byte 24 = 2 turns the password on; CodeClear turns it off and zeroes the digits.
        If CK读写频密码.Checked Then WW02(24) = 2 Else CodeClear()
    End Sub

    Private Sub TT读写密码_KeyDown(sender As Object, e As KeyEventArgs) Handles TT读写密码.KeyDown
        ' The password is set with Enter (text 522); up to 8 digits in bytes 44 to 51, zero filled.
        ' Only the digits are kept, as AF2setup and the radio read only digits.
        If Forminit Or e.KeyCode <> Keys.Enter Then Exit Sub
        TT读写密码.Text = New String(TT读写密码.Text.Where(Function(c) c >= "0"c And c <= "9"c).ToArray())
        STRtoD(WW02, 44, TT读写密码.Text, 8, 0)
        WW02(24) = 2
    End Sub

    Private Sub CK倒放_CheckedChanged(sender As Object, e As EventArgs) Handles CK倒放.CheckedChanged
        CKsetV(WW0A, 18, CK倒放.Checked)
    End Sub

    Private Sub UP倒放预警时间_ValueChanged(sender As Object, e As EventArgs) Handles UP倒放预警时间.ValueChanged
        If Forminit Then Exit Sub
        WW0A(19) = UP倒放预警时间.Value
    End Sub

    Private Sub UP倒放延时_ValueChanged(sender As Object, e As EventArgs) Handles UP倒放延时.ValueChanged
        If Forminit Then Exit Sub
        WW0A(20) = UP倒放延时.Value
    End Sub

    Private Sub CB倒放启动角度_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB倒放启动角度.SelectedIndexChanged
        If Forminit Then Exit Sub
        ' Index 0 is 10 degrees, each step 5 more.
        WW0A(21) = (CB倒放启动角度.SelectedIndex + 2) * 5
    End Sub

    Private Sub CK单独工作_CheckedChanged(sender As Object, e As EventArgs) Handles CK单独工作.CheckedChanged
        If Forminit Then Exit Sub
        Dim ff As Boolean = CK单独工作.Checked
        CKsetD(WW05, 784, 0, ff)
        CK单独工作预警提示音.Enabled = ff
        UP单独工作响应时间.Enabled = ff
        UP单独工作预警时间.Enabled = ff
        LB单独工作响应时间.Enabled = ff
        LB单独工作预警时间.Enabled = ff
    End Sub

    Private Sub CK单独工作预警提示音_CheckedChanged(sender As Object, e As EventArgs) Handles CK单独工作预警提示音.CheckedChanged
        CKsetD(WW05, 784, 2, CK单独工作预警提示音.Checked)
    End Sub

    Private Sub UP单独工作响应时间_ValueChanged(sender As Object, e As EventArgs) Handles UP单独工作响应时间.ValueChanged
        If Forminit Then Exit Sub
        WW05(785) = UP单独工作响应时间.Value
    End Sub

    Private Sub UP单独工作预警时间_ValueChanged(sender As Object, e As EventArgs) Handles UP单独工作预警时间.ValueChanged
        If Forminit Then Exit Sub
        WW05(786) = UP单独工作预警时间.Value
    End Sub

    Private Sub CB内置麦克风增益_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB内置麦克风增益.SelectedIndexChanged
        If Forminit Then Exit Sub
        ' Low, middle and high are stored as 0, 6 and 12.
        WW02(17) = CB内置麦克风增益.SelectedIndex * 6
    End Sub

    Private Sub UP模拟麦克风增益_ValueChanged(sender As Object, e As EventArgs) Handles UP模拟麦克风增益.ValueChanged
        If Forminit Then Exit Sub
        ' -42..20 is stored as 0..62.
        WW02(19) = UP模拟麦克风增益.Value + 42
    End Sub

    Private Sub CBMIC自动增益_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBMIC自动增益.SelectedIndexChanged
        CKsetD(WW02, 18, 0, CBMIC自动增益.SelectedIndex = 1)
    End Sub

    Private Sub CB静噪电平级别_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB静噪电平级别.SelectedIndexChanged
        If Forminit Then Exit Sub
        WW02(84) = CB静噪电平级别.SelectedIndex
    End Sub

    Private Sub CB语音播报_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB语音播报.SelectedIndexChanged
        If Forminit Then Exit Sub
        WW02(95) = CB语音播报.SelectedIndex
    End Sub

    Private Sub UP最大音量_ValueChanged(sender As Object, e As EventArgs) Handles UP最大音量.ValueChanged
        If Forminit Then Exit Sub
        WW02(76) = UP最大音量.Value
    End Sub

    Private Sub UP最小音量_ValueChanged(sender As Object, e As EventArgs) Handles UP最小音量.ValueChanged
        If Forminit Then Exit Sub
        WW02(77) = UP最小音量.Value
    End Sub

    Private Sub CB省电模式_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB省电模式.SelectedIndexChanged
        If Forminit Then Exit Sub
        Dim j As Integer = CB省电模式.SelectedIndex
        ' The mode is the low nibble of byte 94; mode 0 turns the ratio and delay off.
        WW02(94) = (WW02(94) And &HF0) Or j
        CB省电比例.Enabled = j <> 0
        CB延时时间.Enabled = j <> 0
        If j = 0 Then CB省电比例.SelectedIndex = 0
    End Sub

    Private Sub CB延时时间_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB延时时间.SelectedIndexChanged
        If Forminit Then Exit Sub
        ' The delay index is the high nibble of byte 94.
        WW02(94) = (WW02(94) And &HF) Or (CB延时时间.SelectedIndex * &H10)
    End Sub

    Private Sub CB灵敏度_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB灵敏度.SelectedIndexChanged
        CKsetD(WW02, 93, 0, CB灵敏度.SelectedIndex = 1)
    End Sub

    Private Sub CB信道模式_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB信道模式.SelectedIndexChanged
        If Forminit Then Exit Sub
        WW02(92) = CB信道模式.SelectedIndex
    End Sub

    Private Sub CB短消息格式_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB短消息格式.SelectedIndexChanged
        If Forminit Then Exit Sub
        ' Bits 0-1 of byte 34 of the first digital channel.
        CH(CHDI(0), 34) = (CH(CHDI(0), 34) And 252) Or CB短消息格式.SelectedIndex
    End Sub

    Private Sub CBVcode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBVcode.SelectedIndexChanged
        CKsetD(WW02, 16, 0, CBVcode.SelectedIndex = 1)
    End Sub
End Class
