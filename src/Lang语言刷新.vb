''' <summary>
''' Switches the interface language and relabels controls in that language. LLang刷新 stores the old
''' and new language codes, calls LangCheck and saves settings. It then relabels either only the
''' handlers matching each open tab's caption, through Lang刷新, or everything, through Lang全部刷新.
''' </summary>
Module Lang语言刷新
    Public Sub LLang刷新(LL As Integer, 相同不刷新 As Boolean, 刷新模式 As Integer)
        If Forminit Then Exit Sub
        AF6_Setup.DGV1控件visible(False)
        ' DGV1控件visible(False) has already run before this early exit, so re-choosing the current
        ' language still hides that grid.
        If 相同不刷新 Then
            If LL = LangCode Then Exit Sub
        End If

        ' The previous code is kept before LangCode is overwritten.
        LangCodeOld = LangCode
        LangCode = LL
        LangCheck(LL)
        SettingINI_save()
        Select Case 刷新模式
            Case 0
                ' Mode 0 relabels only pages currently present in the tab control; any mode other
                ' than 0 or 1 just saves settings.
                For ii = 0 To AF.TC.TabPages.Count - 1
                    Lang刷新(AF.TC.TabPages(ii).Text)
                Next
            Case 1 : Lang全部刷新()
        End Select
        ' Both flags are cleared after either refresh mode.
        Working = False
        Forminit = False

    End Sub

    Public Sub Lang全部刷新()
        AF_Lang()
        AFMA_Lang()
        LangContextForm()
        AF1_Lang()
        AF2_Lang()
        Lang_AF3按键()
        AF4_Lang()
        AF数字信道_Lang()
        AFCHA_Lang()
        AFCDN_Lang()
        AFCAN_Lang()
        AFCHMD_Lang()
        AFCHMA_Lang()
        AFE0_Lang()
        AFE1_Lang()
        AFE4_Lang()
        AFE5_Lang()
        AFE7_Lang()
        Lang_AF5数字告警()
        Lang_AFADMR基本设置()
        Lang_AF读频()
        Lang_AF写频()
        ' Tab captions are rewritten after the page handlers, and they become the captions that
        ' mode 0 later matches.
        LangTC()
        AFML_Lang()
        Lang_AFmsg()
        Lang_ISP()

    End Sub
    Public Sub LangTC()
        Dim 页数, 语言序号 As Integer
        Dim 文本 As String
        With AF.TC
            页数 = .TabPages.Count
            If 页数 = 0 Then Exit Sub
            For ii = 0 To 页数 - 1
                语言序号 = TCTabPages语言index(ii)
                文本 = LangStr(语言序号)
                .TabPages(ii).Text = 文本
            Next
        End With
    End Sub

    Public Sub LangContextForm()
        With AF.ContextForm

            .Text = ""
            .Items(0).Text = LangStr(44)
            .Items(1).Text = LangStr(46)
        End With
    End Sub

    Public Sub Lang刷新(m As String) '
        Select Case m
            ' A caption can match a case that makes no call.
            Case "基本信息"

            Case LS(0, 502), LS(1, 502) '按键
                Lang_AF3按键()

            Case LS(0, 503), LS(1, 503) 'GPS
                AF4_Lang()

            Case "DMR基本设置"

            Case LS(0, 504), LS(1, 504), "数字信道"
                AF数字信道_Lang()


            Case LS(0, 505), LS(1, 505), "模拟信道"

            Case LS(0, 506), LS(0, 506), "混合数字"

            Case LS(0, 507), LS(0, 507), "混合模拟"

            Case LS(0, 508), LS(1, 508), "区域"
                AFE0_Lang()
            Case LS(0, 509), LS(1, 509), "扫描列表"
                AFE1_Lang()

            Case LS(0, 511), LS(1, 511), "联系人列表"
                AFE4_Lang()

            Case LS(0, 512), LS(1, 512), "接收组列表"
                AFE5_Lang()
            Case LS(0, 510), LS(1, 510), "加密列表"
                AFE7_Lang()
            Case Else
                '其他菜单不要重新建立，以免数据丢失
        End Select
    End Sub

End Module
