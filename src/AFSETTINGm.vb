Option Strict Off
Option Explicit On

Module AFSETTINGm
    '-----------点击Read button-----------------------
    Public Sub AFsetting_setup()
        ' Copies the section titles into the settings form, so the titles must be set before this
        ' runs.
        ' Forminit keeps the boxes' handlers from saving Setting.ini for titles already kept.
        Dim FI As Boolean = Forminit
        Forminit = True
        With AFsetting
            .TTA区域.Text = E0Title
            .TTA扫描.Text = E1Title
            .TTA联系人.Text = E4Title
            .TTA接收组.Text = E5Title
            .TTA加密.Text = E7title
            .TTA报警.Text = EMtitle
            .TTA数字信道.Text = CHDTitle
            .TTA模拟信道.Text = CHATitle
            .TTA短信.Text = EMLTitle
        End With
        Forminit = FI
    End Sub

End Module
