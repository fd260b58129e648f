' Rebuilds, refreshes and removes the tab forms hosted in AF.TC. ALL_LoadformOP resets every grid
' row index to 0 and runs each form's setup in a fixed order. Read后界面更新 refreshes only the form
' under the selected tab, which it finds by comparing the tab title with LangStr entries. RRclear
' reallocates the read buffers, and TCremove and TCremove1 map a LangStr index to the form to
' dispose and the tab to drop. TCcheck and TCcheckBL locate a tab by its title.
Option Strict Off
Option Explicit On

Module D_ReadToLoad

    ''' <summary>
    ''' Row indexes start at 0 so each grid opens on its first row. The E1 setup is the only step
    ''' wrapped in a Try, and its result becomes Runcode.
    ''' </summary>
    Public Sub ALL_LoadformOP()
        E4DGV = 0
        EMDGV = 0
        EMLDGV = 0
        E5DGV = 0
        DGV2RI = 0
        DGV1RI = 0
        E0DGV = 0
        E1DGV = 0
        E7DGV = 0
        AFSETTINGm.AFsetting_setup()
        AF1_Setup基本信息.AF1setup()
        AF2_Setup.AF2setup()
        AF4_Setup.AF4setup()
        AFA_Setup.AFAsetup()
        AFE4_Setup.AFE4setup(True, E4DGV)
        E_EM数字告警.AFEMsetup_init()
        E_EM数字告警.AFEMsetup(EMDGV)
        Dmessage.AFmessageDGV_init()  'EML Form
        Dmessage.AFmessagesetup(EMLDGV)
        AF3_Setup.AF3setup()
        AFE5_Setup接收组.AFE5setup(True, E5DGV)
        DCHA模拟信道.AF6DGV2_INIT()
        DCHA模拟信道.AF6CHAsetup(DGV2RI)
        DCHA模拟信道.AFCHabnset()
        DCHD数字信道.AF6DGV1_INIT()
        DCHD数字信道.AF6CHDsetup(DGV1RI)
        DCHD数字信道.AFCHDbnset()
        AFE0_Setup.AFE0setup(True, E0DGV)
        AFE0_Setup.AFE0bnset()
        Try
            ' An exception here leaves Runcode unchanged and still lets the remaining setups run.
            Runcode = D_ReadE1.AFE1setup1(True, E1DGV)
        Catch ex As Exception

        End Try

        D_ReadE1.E1BN控件状态更新(16)
        AFE7_Setup.AFE7setup(E7DGV)
    End Sub

    ''' <summary>
    ''' ReDim without Preserve gives zeroed arrays. Each bound is the highest index, so RR01 has 275
    ''' elements while RR07 has RRmax07. Passing True keeps RR02's current contents.
    ''' </summary>
    Public Sub RRclear(BL As Boolean)
        ReDim RR01(274)
        If BL = False Then ReDim RR02(2186)
        ReDim RR03(50)
        ReDim RR04(10322)
        ReDim RR05(790)
        ReDim RR06(2898)
        ReDim RR07(0 To RRmax07 - 1)
        RWW.WWclear(RR08, 256, 16, 72)
        ReDim RR0A(52)
        ReDim RRFF(618)
        ReDim RR32(50)
        ReDim RRKL(42)
        ReDim RRML(16530)
    End Sub

    Public Sub Read后界面更新()
        ' With no tabs there is no selected tab to read, so the sub returns at once.
        If AF.TC.TabPages.Count = 0 Then Exit Sub
        Forminit = False
        ' Tabs are matched by their localized titles, so a title must equal its LangStr string
        ' exactly or no form is refreshed.
        Dim ST As String = AF.TC.SelectedTab.Text
        If ST = LangStr(11) Then
            AF1_Setup基本信息.AF1setup()
        ElseIf ST = LangStr(12) Then
            AF2_Setup.AF2setup()
        ElseIf ST = LangStr(28) Then
            AF3_Setup.AF3setup()
        ElseIf ST = LangStr(32) Then
            AF4_Setup.AF4setup()
        ElseIf ST = LangStr(13) Then
            AFE0_Setup.AFE0setup(True, E0DGV)
            AFE0_Setup.AFE0bnset()

        ElseIf ST = LangStr(16) Then
            D_ReadE1.AFE1setup1(True, E1DGV)
            D_ReadE1.E1BN控件状态更新(16)
        ElseIf ST = LangStr(17) Then
            DCHD数字信道.AF6DGV1_INIT()
            DCHD数字信道.AF6CHDsetup(DGV1RI)
            DCHD数字信道.AFCHDbnset()
        ElseIf ST = LangStr(18) Then
            ' A row index of -1 is reset to 0 before the grid is filled.
            If DGV2RI = -1 Then DGV2RI = 0
            DCHA模拟信道.AF6DGV2_INIT()
            DCHA模拟信道.AF6CHAsetup(DGV2RI)
            DCHA模拟信道.AFCHabnset()
        ElseIf ST = LangStr(23) Then
            If E4DGV = -1 Then E4DGV = 0
            AFE4_Setup.AFE4setup(True, E4DGV)

        ElseIf ST = LangStr(24) Then
            AFE5_Setup接收组.AFE5setup(True, E5DGV)
        ElseIf ST = LangStr(22) Then
            AFE7_Setup.AFE7setup(E7DGV)
        ElseIf ST = LangStr(45) Then
            AFA_Setup.AFAsetup()
        ElseIf ST = LangStr(466) Then 'EMT
            E_EM数字告警.AFEMsetup_init()
            E_EM数字告警.AFEMsetup(EMDGV)
        ElseIf ST = LangStr(190) Then
            Dmessage.AFmessagesetup(EMLDGV)
        Else

        End If

        Forminit = False
    End Sub
    ''' <summary>
    ''' J is the LangStr index of the tab's title. BL decides whether tab page p is removed as well
    ''' as the form being disposed. Values with no case do nothing.
    ''' </summary>
    Public Sub TCremove1(ByVal p As Integer, ByVal J As Integer, ByVal BL As Boolean)
        Select Case J
            Case 5
                FormRemove1(AFsetting, p, BL)
            Case 11
                FormRemove1(AF1, p, BL)

            Case 12
                FormRemove1(AF2A, p, BL)

            Case 28
                FormRemove1(AF3, p, BL)

            Case 32
                FormRemove1(AF4, p, BL)

            Case 13
                FormRemove1(AFE0区域, p, BL)

            Case 16
                FormRemove1(AFE1扫描, p, BL)

            Case 17
                FormRemove1(AF6数字信道1, p, BL)

            Case 18
                FormRemove1(AFCA, p, BL)

            Case 19
                FormRemove1(AF6混合数字, p, BL)

            Case 20
                FormRemove1(AF6混合模拟, p, BL)

            Case 45
                FormRemove1(AFA, p, BL)

            Case 23
                FormRemove1(AFE4联系人, p, BL)

            Case 24
                FormRemove1(AFE5接收组, p, BL)

            Case 22
                FormRemove1(AFE7加密, p, BL)

            Case 190
                FormRemove1(AFML, p, BL)

            Case 466
                FormRemove1(AF5, p, BL)
            Case 141
                FormRemove1(AF读频, p, BL)
            Case 142
                FormRemove1(AF写频, p, BL)
        End Select
    End Sub
    ''' <summary>
    ''' Uses the same mapping as TCremove1 but always drops tab page p. The first group of cases
    ''' runs inline with no error handling, while the rest go through FormRemove.
    ''' </summary>
    Public Sub TCremove(ByVal p As Integer, ByVal LangJ As Integer)
        Select Case LangJ
            Case 5
                AFsetting.Parent = Nothing
                AFsetting.Dispose()
                AF.TC.TabPages.RemoveAt(p)
            Case 28
                AF3.Parent = Nothing
                AF3.Dispose()
                AF.TC.TabPages.RemoveAt(p)
            Case 11
                AF1.Parent = Nothing
                AF1.Dispose()
                AF.TC.TabPages.RemoveAt(p)
            Case 12
                AF2A.Parent = Nothing
                AF2A.Dispose()
                AF.TC.TabPages.RemoveAt(p)
            Case 32
                AF4.Parent = Nothing
                AF4.Dispose()
                AF.TC.TabPages.RemoveAt(p)
            Case 45
                AFA.Parent = Nothing
                AFA.Dispose()
                AF.TC.TabPages.RemoveAt(p)
            Case 22
                AFE7加密.Parent = Nothing
                AFE7加密.Dispose()
                AF.TC.TabPages.RemoveAt(p)
            Case 23
                AFE4联系人.Parent = Nothing
                AFE4联系人.Dispose()
                AF.TC.TabPages.RemoveAt(p)
            Case 24
                FormRemove(AFE5接收组, p)
            Case 141
                FormRemove(AF读频, p)
            Case 142
                FormRemove(AF写频, p)
            Case 466
                FormRemove(AF5, p)
            Case 13
                FormRemove(AFE0区域, p)
            Case 16
                FormRemove(AFE1扫描, p)
            Case 17
                FormRemove(AF6数字信道1, p)
            Case 18
                FormRemove(AFCA, p)
            Case 19
                FormRemove(AF6混合数字, p)
            Case 20
                FormRemove(AF6混合模拟, p)
            Case 190
                FormRemove(AFML, p)
        End Select
    End Sub

    ''' <summary>
    ''' Raises Forminit so handlers ignore events during disposal. Failures are swallowed, and
    ''' Forminit ends False rather than at its earlier value.
    ''' </summary>
    Public Sub FormRemove(ByVal F As Form, ByVal P As Integer)

        Forminit = True
        Try
            F.Parent = Nothing
            F.Dispose()
            AF.TC.TabPages.RemoveAt(P)
        Catch ex As Exception

        End Try
        Forminit = False
    End Sub
    ''' <summary>
    ''' Has no error handling, so a bad P throws to the caller.
    ''' </summary>
    Public Sub FormRemove1(ByVal F As Form, ByVal P As Integer, ByVal bl As Boolean)
        F.Parent = Nothing
        F.Dispose()
        If bl Then AF.TC.TabPages.RemoveAt(P)
    End Sub
    ''' <summary>
    ''' Refreshes the tab control and pumps pending messages so titles are current. It then returns
    ''' the index of the first tab whose text equals S exactly, or -2 if none does.
    ''' </summary>
    Public Function TCcheck(ByVal S As String) As Integer
        Dim TMPS As String
        Dim K As Integer
        AF.TC.Refresh()
        AF.TC.ResetText()
        Application.DoEvents()
        With AF.TC.TabPages
            K = .Count
            If K > 0 Then
                For I = 0 To K - 1
                    TMPS = .Item(I).Text
                    If TMPS = S Then Return I
                Next
            End If
        End With
        Return -2
    End Function

    ''' <summary>
    ''' Same search as TCcheck, reporting only whether a match exists.
    ''' </summary>
    Function TCcheckBL(ByVal S As String) As Boolean
        Dim TMPS As String
        Dim K As Integer
        AF.TC.Refresh()
        AF.TC.ResetText()
        Application.DoEvents()
        With AF.TC.TabPages
            K = .Count
            If K > 0 Then
                For I = 0 To K - 1
                    TMPS = .Item(I).Text
                    If TMPS = S Then Return True
                Next
            End If
        End With
        Return False
    End Function

End Module
