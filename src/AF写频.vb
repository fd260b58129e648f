Public Class AF写频

    Private Sub AF写频_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Lang_AF写频()
        CBcomlistINIT(CBcomlist, True)
    End Sub

    Private Sub CBcomlist_DropDown(sender As Object, e As EventArgs) Handles CBcomlist.DropDown
        ComlistDropDown(CBcomlist)
    End Sub

    Private Sub CBcomlist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBcomlist.SelectedIndexChanged
        If Forminit Then Exit Sub
        Com设置1(CBcomlist)
    End Sub

    ' Shows the radio's password in LB密码.
    Private Sub BNCodedone_Click(sender As Object, e As EventArgs) Handles BNCodedone.Click
        Dim BL As Boolean
        MiMa_Check(BNCodedone, LB密码, 3, BL, Twait, Tout)
    End Sub

    Private Sub BNok_Click(sender As Object, e As EventArgs) Handles BNok.Click
        If Readmode Or Writemode Then Exit Sub
        If MemberCheck0() Then Exit Sub
        WWList.Items.Clear()
        WriteCancel = False
        Writemode = True
        Dim M As Integer
        Try
            M = RadioWrite()
        Finally
            DSTFF(True, True, LangStr(If(M = 506, 506, 507)), 0)
            ComCloseD(False)
            Writemode = False
        End Try
        If M = 506 Then
            If CK结束提示.Checked Then FormMsgBox(LangStr(500), 213, LangStr(506))
            If CK结束后离开.Checked Then PageClose()
        ElseIf M > 0 Then
            FormMsgBox(LangStr(500), 213, LangStr(M))
        End If
    End Sub

    ' Exit stops a write between blocks; otherwise it closes the page.
    Private Sub BNcancel_Click(sender As Object, e As EventArgs) Handles BNcancel.Click
        If Writemode Then
            WriteCancel = True
        Else
            PageClose()
        End If
    End Sub

    ''' <summary>
    ''' Packs the pages' data and writes every block. Returns the text to show: 506 when done, 0
    ''' when a check already showed its own message.
    ''' </summary>
    Private Function RadioWrite() As Integer
        DSTFF(True, True, LangStr(142) & " " & Com可用清单(0), 0)
        ModelnameR = ""
        If HandConnect(True, False, True) = False Then Return If(ModelnameR = "", 529, 549)
        If CK频段检查.Checked Then
            If BandCheck(True, 0) = False Then Return 0
        End If
        If Mimacheck2(False, New Label, 3, Twait, Tout) = False Then Return 507
        If MiMa_enter(WTma) = False Then Return 523
        If CKID自动增1.Checked Then 本机IDset1(UP本机ID数字.Value)
        If CK时钟同步.Checked Then
            ' Colok同步 opens and closes the port itself and clears Writemode.
            ComCloseD(False)
            Colok同步()
            Writemode = True
            If ComOpenD(Com可用清单(0), TVDebug) = False Then Return 508
        End If
        If DataToWrite() = False Then Return 507
        Dim WW()() As Byte = {WW01, WW02, WW03, WW04, WW05, WW06, WW07, WW08, WW32, WW0A, WWFF, WWKL, WWML}
        Dim ID As Integer
        For Each D In WW
            If WriteCancel Then Return 548
            ID = D(14) + D(15) * 256
            For n = 1 To 3
                Try
                    Runcode = SC1.SendW(D, Twait, Tout, 19, "5F 5F 0D 00 00 26 00 23 02 00 44 11 01 00 00", "ID " & ID & "<", TVDebug, 0)
                Catch ex As Exception
                    Runcode = False
                End Try
                If Runcode Then Exit For
            Next
            DSTFF(True, True, "ID " & ID & If(Runcode, " OK", " fail"), 0)
            If Runcode = False Then Return 507
        Next
        ' The next radio gets the next ID.
        If CKID自动增1.Checked AndAlso UP本机ID数字.Value < UP本机ID数字.Maximum Then UP本机ID数字.Value += 1
        Return 506
    End Function

    ' Closes this page's tab as the main window's Close does.
    Private Sub PageClose()
        AF.TCclose(TCcheck(LangStr(142)))
    End Sub

End Class
