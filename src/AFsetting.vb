''' <summary>
''' Settings form whose handlers apply option changes to other forms. On load it places itself
''' beside AF, and it toggles the serial-number writing flag, copies the end-prompt checkboxes into
''' the read and write forms, and rebuilds AF's caption. Each title text box is passed to ZZ.TTA_TC
''' with its matching title value and the alias of the form it belongs to. Most handlers check the
''' shared Forminit flag and ignore changes while it is set, and saving to Setting.ini also waits
''' for it to be clear.
''' </summary>
Public Class AFsetting
    Private Sub AFsetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Places the form 212 pixels right of and 102 below AF's top-left corner, so AF at (100,
        ' 50) puts this form at (312, 152).
        Me.Location = New Point(AF.Location.X + 212, AF.Location.Y + 102)
        AFsetting_setup()
    End Sub

    Private Sub CK序号不可写入_CheckedChanged(sender As Object, e As EventArgs) Handles CK序号不可写入.CheckedChanged
        If Forminit Then Exit Sub
        BLSNwrite = CK序号不可写入.Checked
        ' The serial number box on AF1 is shown only while writing the serial number is allowed.
        AF1.TT序列号.Visible = Not BLSNwrite
    End Sub

    Private Sub CK自动切换频段_CheckedChanged(sender As Object, e As EventArgs) Handles CK自动切换频段.CheckedChanged

    End Sub

    Private Sub CK切换提示_CheckedChanged(sender As Object, e As EventArgs) Handles CK结束提示FR.CheckedChanged

    End Sub

    Private Sub CK结束提示Save_CheckedChanged(sender As Object, e As EventArgs) Handles CK结束提示Save.CheckedChanged

    End Sub

    Private Sub CK结束提示R_CheckedChanged(sender As Object, e As EventArgs) Handles CK结束提示R.CheckedChanged
        If Forminit Then Exit Sub
        ' Forminit is held true during the copy, so handlers that check it, including this one,
        ' ignore any CheckedChanged the copy raises.
        Forminit = True
        AF读频.CK结束提示.Checked = CK结束提示R.Checked
        Forminit = False
    End Sub

    Private Sub CK结束提示W_CheckedChanged(sender As Object, e As EventArgs) Handles CK结束提示W.CheckedChanged
        If Forminit Then Exit Sub
        ' Uses the same guard as the read-prompt handler, here copying the state to the write
        ' form.
        Forminit = True
        AF写频.CK结束提示.Checked = CK结束提示W.Checked
        Forminit = False
    End Sub

    Private Sub CK标题增加频段_CheckedChanged(sender As Object, e As EventArgs) Handles CK标题增加频段.CheckedChanged, CK标题增加版日期.CheckedChanged
        If Forminit Then Exit Sub
        AFTitleinit()
    End Sub
    Sub AFTitleinit()
        ' The caption starts as Modelname, then gains " " + ProgVer + ProgDate, then " " + the
        ' band name, in that order. BandIndex must be a valid index into Bandss.
        Dim DDDD As String = Modelname
        If CK标题增加版日期.Checked Then DDDD += " " + ProgVer + ProgDate
        If CK标题增加频段.Checked Then DDDD += " " + Bandss(BandIndex)
        AF.Text = DDDD
    End Sub

    Private Sub TTA区域_TextChanged(sender As Object, e As EventArgs) Handles TTA区域.TextChanged
        ' Each title box is paired with its own title value and the alias of the form it names.
        ZZ.TTA_TC(TTA区域, E0Title, AFE0区域.TTBalias)
    End Sub

    Private Sub TTA扫描_TextChanged(sender As Object, e As EventArgs) Handles TTA扫描.TextChanged
        ZZ.TTA_TC(TTA扫描, E1Title, AFE1扫描.TTBalias)
    End Sub

    Private Sub TTA联系人_TextChanged(sender As Object, e As EventArgs) Handles TTA联系人.TextChanged
        ZZ.TTA_TC(TTA联系人, E4Title, AFE4联系人.TTBalias)
    End Sub

    Private Sub TTA接收组_TextChanged(sender As Object, e As EventArgs) Handles TTA接收组.TextChanged
        ZZ.TTA_TC(TTA接收组, E5Title, AFE5接收组.TTBalias)
    End Sub

    Private Sub TTA加密_TextChanged(sender As Object, e As EventArgs) Handles TTA加密.TextChanged
        ZZ.TTA_TC(TTA加密, E7title, AFE7加密.TTBalias)
    End Sub

    Private Sub TTA报警_TextChanged(sender As Object, e As EventArgs) Handles TTA报警.TextChanged
        ZZ.TTA_TC(TTA报警, EMtitle, AF5.TTBalias)
    End Sub

    Private Sub TTA数字信道_TextChanged(sender As Object, e As EventArgs) Handles TTA数字信道.TextChanged
        ZZ.TTA_TC(TTA数字信道, CHDTitle, AF6数字信道1.TTBalias)
    End Sub

    Private Sub TTA模拟信道_TextChanged(sender As Object, e As EventArgs) Handles TTA模拟信道.TextChanged
        ZZ.TTA_TC(TTA模拟信道, CHATitle, AFCA.TTBalias)
    End Sub

    Private Sub TTA短信_TextChanged(sender As Object, e As EventArgs) Handles TTA短信.TextChanged
        ZZ.TTA_TC(TTA短信, EMLTitle, AFML.TTBalias)
    End Sub

    ''' <summary>
    ''' Runs after the handlers above: a changed title is kept in Setting.ini (when WorkSetSet).
    ''' </summary>
    Private Sub TTA_TitleKeep(sender As Object, e As EventArgs) Handles TTA区域.TextChanged, TTA扫描.TextChanged, TTA联系人.TextChanged, TTA接收组.TextChanged, TTA加密.TextChanged, TTA报警.TextChanged, TTA数字信道.TextChanged, TTA模拟信道.TextChanged, TTA短信.TextChanged
        ' Skipped while Forminit is set, so loading values into the boxes does not trigger a save.
        If Forminit Then Exit Sub
        SettingINI_save()
    End Sub
End Class
