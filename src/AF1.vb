Public Class AF1
    Private Sub AF1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shows the current band; Forminit keeps the band switch below from running.
        Forminit = True
        CB频率范围.SelectedIndex = BandIndex
        Forminit = False
    End Sub

    Private Sub TT序列号_TextChanged(sender As Object, e As EventArgs) Handles TT序列号.TextChanged
        If Forminit Or BLSNwrite Then Exit Sub
        ' The serial is read back from WW01 224 as UTF-16 (AF1setup).
        别名回存WW(WW01, 224, TT序列号.Text)
    End Sub

    Private Sub CB频率范围_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB频率范围.SelectedIndexChanged
        ' BandSwitch sets BandIndex before it selects the band here, so BandChange switches only
        ' when the user picks another band.
        If Forminit Then Exit Sub
        AF.BandChange(CB频率范围.SelectedIndex)
    End Sub
End Class
