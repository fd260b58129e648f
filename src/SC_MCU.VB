Imports System.Drawing

Module SC_MCU

    Public MCUrrn As Integer

    Public Function MCUDatess(ByVal D() As Byte) As String
        Return HEXss(D(44)) & HEXss(D(45)) & "-" & HEXss(D(46)) & "-" & HEXss(D(47))
    End Function



    Public Function MCUGET1(ByVal OP As Boolean, ByVal NN As Integer, ByVal cl As Boolean, ByRef Runng As String) As Boolean
        Dim Runcode As Boolean
        Dim y As String = ("5F 5F 2E 00 00 26 00 32 02 00 07 00 22 00 00 00")
        Dim str = ""
        Dim SS As String
        ModelnameR = ""
        MCUversionR = ""
        If OP = True Then
            SS = Com可用清单(0)
            If SS = "" Then Return False
            If ComOpenD(SS, TVDebug) = False Then
                Runng = LangStr(529) 'MSG "串口打开错误"
                Return False
            End If
        End If

        For i = 1 To NN
            ModelnameR = ""
            str = ""
            Try
                Runcode = Send22A(SCMCUget, 30, 200, 52, y, "MCU GET ", TVDebug, RRMU)
            Catch ex As Exception
                Runcode = False
            End Try
            MCUrrn = RRn
            If Runcode = True And RRn = 52 Then
                ModelnameR = Trim(Dstringall(RRMU, 16, 27))
                MCUversionR = Trim(Dstringall(RRMU, 28, 43))
                MCUDate = MCUDatess(RRMU)
                DSTFF(TVDebug, True, "MCU Name=" & ModelnameR, 0)
                DSTFF(TVDebug, True, "版本 =" & MCUversionR, 0)
                DSTFF(TVDebug, True, "Date =" & MCUDate, 0)
                UpdataNameD(WW01, 192, Trim(MCUversionR))
                STRtoD(WW01, 208, Trim(MCUDate), 16, 255)
                If ModelnameR = MCUname Then
                    AF1.LLB固件.Text = Trim(MCUversionR)
                    AF1.LLB固件日期.Text = MCUDate
                End If
                Exit For
            Else
                str = str & Dstringall(RRMU, 0, RRn - 1)
                DSTFF(TVDebug, True, "[" & i & "] <" & str, 0)
            End If
        Next
        If cl = True Then ComCloseD(False)

        Return Runcode
    End Function

    Public Function MCUGet(ByVal op As Boolean, ByVal nn As Integer, ByVal cl As Boolean, ByVal BN As Button, ByRef Xmode As Boolean,
                           ByVal LBB As Label) As Boolean
        BN.BackColor = Color.Transparent
        Xmode = True
        Try
            Runcode = MCUcheck(op, nn, cl)
        Catch ex As Exception
            Runcode = False
        End Try

        Try
            LBB.Text = ModelnameR & "  " & MCUversionR & "  " & MCUdateR
            If Runcode Then
                LBB.ForeColor = Color.Blue
            Else
                LBB.ForeColor = Color.Red
            End If
            DSTFF(TVDebug, True, "Model=" & ModelnameR & "," & RRss, 0)
            If cl Then ComCloseD(True)
        Catch ex As Exception
        End Try
        Xmode = False
        Return Runcode
    End Function


    Public Function MCUcheck(ByVal OP As Boolean, ByVal NN As Integer, ByVal cl As Boolean) As Boolean
        Dim y As String = ("5F 5F 2E 00 00 26 00 32 02 00 07 00 22 00 00 00")
        Dim str = ""
        Dim SS As String
        ModelnameR = ""
        MCUversionR = ""
        If OP = True Then
            SS = Com可用清单(0)
            If SS = "" Then Return False
            If ComOpenD(SS, TVDebug) = False Then Return False
        End If


        For i = 1 To NN
            ModelnameR = ""
            str = ""
            Try
                Runcode = Send22A(SCMCUget, 30, 200, 52, y, "MCU GET ", TVDebug, RRMU)
            Catch ex As Exception
                Runcode = False
            End Try
            MCUrrn = RRn
            If Runcode Then
                If RRn = 52 Then
                    ModelnameR = Trim(Dstringall(RRMU, 16, 27))
                    MCUversionR = Trim(Dstringall(RRMU, 28, 43))
                    MCUdateR = MCUDatess(RRMU)
                    DSTFF(TVDebug, True, "Model=" & ModelnameR, 0)
                    DSTFF(TVDebug, True, "版本 =" & MCUversionR, 0)
                    DSTFF(TVDebug, True, "Date =" & MCUdateR, 0)
                    If cl Then ComCloseD(False)
                    Select Case ModelnameR
                        Case MCUname
                            AF1.LLB固件日期.Text = MCUdateR
                            Return True
                        Case Else
                            DSTFF(TVDebug, True, "机型不符合", 0)
                            Return False
                    End Select
                Else
                    str = str & Dstringall(RRMU, 0, RRn - 1)
                    DSTFF(TVDebug, True, "<" & str, 0)
                End If
            End If
            Sleep(100)
        Next
        DSTFF(TVDebug, True, "机型检查失败", 0)
        If cl Then ComCloseD(False)
        Return False
    End Function
End Module
