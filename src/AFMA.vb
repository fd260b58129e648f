Public Class AFMA

    Private Sub AFMA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AFMA_Lang()
    End Sub

    ' MimaCheck is True only when the entry equals the password read from the radio (WTma).
    Private Sub BNok_Click(sender As Object, e As EventArgs) Handles BNok.Click
        MimaCheck = (Trim(TT密码.Text) = WTma)
        TT密码.Text = ""
        Close()
    End Sub

    Private Sub BNcancel_Click(sender As Object, e As EventArgs) Handles BNcancel.Click
        MimaCheck = False
        MimaExit = True
        TT密码.Text = ""
        Close()
    End Sub

End Class
