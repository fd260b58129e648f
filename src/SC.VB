Imports System.Windows.Forms


Module SC握手

    Public Function HandConnectISP(ByVal CL As Boolean, ByVal CAutocheck As Boolean, ByVal tryn As Integer) As Boolean
        Dim SS As String = Com可用清单(0)
        Dim str As String
        Dim y As String = ("5F 5F 2E 00 00 26 00 32 02 00 07 00 22 00 00 00")
        For P = 1 To tryn
            For PP = 0 To ComListn
                str = Com可用清单(PP)
                If PP > 0 And str = SS Then Continue For
                If ComOpenD(str, TVDebug) = False Then
                    If CAutocheck = False Then Exit For
                End If

                Try
                    Runcode = Send22A(SCMCUget, 30, 200, 52, y, "MCU GET ", TVDebug, RRMU)
                Catch ex As Exception
                    Runcode = False
                End Try
                If Runcode Then
                    ModelnameR = Trim(Dstringall(RRMU, 16, 27))
                    MCUversionR = Dstringall(RRMU, 28, 43)
                    Dim DATES = (HEXss(RRMU(44)) & HEXss(RRMU(45)) & "." & HEXss(RRMU(46)) & "." & HEXss(RRMU(47)))
                    DSTFF(TVDebug, True, "Model=" & ModelnameR, 0)
                    DSTFF(TVDebug, True, "版本 =" & MCUversionR, 0)
                    DSTFF(TVDebug, True, "Date =" & DATES, 0)
                    If PP > 0 Then
                        Com可用清单(0) = str
                        ComportINI = str
                        Forminit = True
                        Try
                            AFISP.CBcomlist.SelectedItem = str
                            AF读频.CBcomlist.SelectedItem = str
                            AF写频.CBcomlist.SelectedItem = str
                        Catch ex As Exception
                        End Try
                        Forminit = False
                        SettingINI_save()
                    End If
                    GoTo END1del
                Else
                    If CAutocheck = False Then
                        Runcode = False
                        Exit For
                    End If
                End If
            Next
        Next
END1del:
        If CL Then ComCloseD(False)
        Return Runcode
    End Function


    '  ID =52 (MCU 7)HANDSHAKE ID  DMO
    Public Function HandConnect(ByVal CKmodel As Boolean, ByVal CL As Boolean, ByVal CAutocheck As Boolean) As Boolean
        Dim Comopen As String = Com可用清单(0)
        If HandModelcheck1(Comopen, CKmodel, CL) Then Return True
        If CAutocheck Then
            Get_PortName(ComLS, AFcom.LTcom)
            Dim comP As String
            For p = Com可用清单n To 1 Step -1
                comP = Com可用清单(p)
                If comP = "" Or Comopen = comP Then Continue For
                If HandModelcheck1(comP, CKmodel, CL) = True Then Return True
                ComCloseD(False)
            Next
        Else
            Return False
        End If

        Return False
    End Function


    Public Function HandModelcheck1(ByVal SS As String, ByVal CKmodel As Boolean, ByVal CL As Boolean) As Boolean
        Dim y As String = ("5F 5F 2E 00 00 26 00 32 02 00 07 00 22 00 00 00")

        If ComOpenD(SS, TVDebug) = False Then Return False
        Dim GETON As Boolean
        For i = 1 To 3
            Try
                GETON = Send20(SCMCUget, 50, 500, 5, 52, y, "MCU GET ", True, RRMU)
            Catch ex As Exception
            End Try
            If GETON Then
                ModelnameR = DstringModel(RRMU, 16, 24)
                RRss = Array_string(RRMU, 16, 24)
                DSTFF(TVDebug, True, SS & ",Model=" & ModelnameR & "," & RRss, 0)
                MCUversionR = Dstringmcu(RRMU, 28, 41)
                MCUupdata = (HEXss(RRMU(44)) & HEXss(RRMU(45)) & "." & HEXss(RRMU(46)) & "." & HEXss(RRMU(47)))
                DSTFF(TVDebug, True, SS & ",MCU Version=" & MCUversionR, 0)
                DSTFF(TVDebug, True, SS & ",MCU Updata Date=" & MCUupdata, 0)
                Dim KK = True
                If CKmodel Then
                    Select Case ModelTtype
                        Case 4
                            If InStr(ModelnameR.ToUpper, MCUname.ToUpper) Then
                                KK = True
                            Else
                                KK = False
                            End If
                        Case Else
                            If InStr(ModelnameR.ToUpper, Modelname.ToUpper) Then
                                KK = True
                            Else
                                KK = False
                                If InStr(ModelnameR.ToUpper, MCUname) > 0 Then KK = True
                            End If
                    End Select ' Model
                End If

                If KK Then
                    Com可用清单(0) = SS
                    ComportINI = SS
                    SettingINI_save()
                    If CL Then
                        ComCloseD(False)
                    End If
                    Return True
                Else
                    Exit For
                End If
            Else
                Sleep(80)
            End If
        Next
        ComCloseD(False)
        Return False
    End Function

End Module
