Public Class AF读频

    Private Sub AF读频_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Lang_AF读频()
        CBcomlistINIT(CBcomlist, True)
    End Sub

    Private Sub CBcomlist_DropDown(sender As Object, e As EventArgs) Handles CBcomlist.DropDown
        ComlistDropDown(CBcomlist)
    End Sub

    Private Sub CBcomlist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBcomlist.SelectedIndexChanged
        If Forminit Then Exit Sub
        Com设置1(CBcomlist)
    End Sub

    Private Sub BNok_Click(sender As Object, e As EventArgs) Handles BNok.Click
        If Readmode Or Writemode Then Exit Sub
        If CK读取前保存数据.Checked Then SaveFileDialogSave()
        RRList.Items.Clear()
        ReadCancel = False
        Readmode = True
        Dim M As Integer
        Try
            M = RadioRead()
        Finally
            DSTFF(True, True, LangStr(If(M = 504, 504, 505)), 0)
            ComCloseD(False)
            Readmode = False
        End Try
        If M = 504 Then
            If CK结束提示.Checked Then FormMsgBox(LangStr(500), 213, LangStr(504))
            If CK结束后离开.Checked Then PageClose()
        ElseIf M > 0 Then
            FormMsgBox(LangStr(500), 213, LangStr(M))
        End If
    End Sub

    ' Cancel stops a read between blocks; otherwise it closes the page.
    Private Sub BNcancel_Click(sender As Object, e As EventArgs) Handles BNcancel.Click
        If Readmode Then
            ReadCancel = True
        Else
            PageClose()
        End If
    End Sub

    ''' <summary>
    ''' Reads every block into its RR array, then shows the data on every page. Returns the text
    ''' to show: 504 when done, 0 when a check already showed its own message.
    ''' </summary>
    Private Function RadioRead() As Integer
        DSTFF(True, True, LangStr(141) & " " & Com可用清单(0), 0)
        ModelnameR = ""
        If HandConnect(True, False, True) = False Then Return If(ModelnameR = "", 529, 549)
        If CK频段检查.Checked Then
            If BandCheck(True, 0) = False Then Return 0
        End If
        ' Block 02 holds the password; RRclear(True) keeps it for the copy below.
        If Mimacheck2(False, New Label, 3, Twait, Tout) = False Then Return 505
        If MiMa_enter(WTma) = False Then Return 552
        RRclear(True)
        Dim RR()() As Byte = {RR01, RR03, RR04, RR05, RR06, RR07, RR08, RRFF, RR32, RR0A, RRKL, RRML}
        Dim ID() As Integer = {1, 3, 4, 5, 6, 7, 8, 255, 50, 10, 256, 257}
        Dim K() As Integer = {1, 3, 4, 5, 6, 7, 8, 12, 13, 10, 11, 9}
        For i = 0 To ID.Length - 1
            If ReadCancel Then Return 505
            IntToD(SCID_READ, 14, ID(i))
            For n = 1 To 3
                Try
                    Runcode = Send22B(SCID_READ, Twait, Tout, RRmaxList(K(i)), IDRS(K(i)), "ID " & K(i) & ">", TVDebug, RR(i))
                Catch ex As Exception
                    Runcode = False
                End Try
                If Runcode Then Exit For
            Next
            SCID_READ(15) = 0
            DSTFF(True, True, "ID " & ID(i) & If(Runcode, " OK", " fail"), 0)
            If Runcode = False Then Return 505
        Next
        If 读频RR转WW数组() = False Then Return 505
        If WW转列表数组() = False Then Return 505
        ALL_LoadformOP()
        Return 504
    End Function

    ' Closes this page's tab as the main window's Close does.
    Private Sub PageClose()
        AF.TCclose(TCcheck(LangStr(141)))
    End Sub

End Class
