Module RWW0
    ''' <summary>
    ''' List arrays back into the WW blocks, in display order (xP), for DataToWrite. Keys,
    ''' contacts, RX groups, channels and messages go through the SSww列表* writers of File_Save;
    ''' the text lines they also put into WDAT use a scratch counter here and are not used (the
    ''' file writer WWxxToFILE starts again at WDAT(0)). Records past the list count are set to FF,
    ''' so a deleted entry does not stay in the block.
    ''' </summary>
    Public Function 回存WW02_E7() As Boolean
        Dim L As Integer = 0
        Return SSww列表E7(L, False)
    End Function

    Public Function 回存WW04() As Boolean
        Dim L As Integer = 0
        WWclear(WW04, 200 - E4num, 16 + E4num * 40, 40)
        Return SSww列表E4(L, False)
    End Function

    Public Function 回存WW04E5() As Boolean
        Dim L As Integer = 0
        WWclear(WW04, 32 - E5num, 8016 + E5num * 72, 72)
        Return SSww列表E5(WW04, E5Namebuf, E5num, 8016, 72, E5M, E5Mn, L, False)
    End Function

    ''' <summary>
    ''' Emergency systems: 48-byte records from 16; DATwrite1 packs with it too.
    ''' </summary>
    Public Function 回存WW05() As Boolean
        Dim JJJ, P As Integer
        Try
            For A1 As Integer = 0 To EMnum - 1
                JJJ = EMP(A1)
                P = 16 + A1 * 48
                别名回存WW(WW05, P + 0, EMNamebuf(JJJ))
                For I As Integer = 32 To 47
                    WW05(P + I) = DataEM(JJJ, I)
                Next
                WW05(P + 45) = A1 + 1
                If WorkSort Then WW05(P + 47) = A1 + 1
            Next
            WWclear(WW05, 16 - EMnum, 16 + EMnum * 48, 48)
        Catch ex As Exception
            DSTFS(TVDebug, True, "05EM NG " & ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Scan lists: 90-byte records from 16; DATwrite1 packs with it too.
    ''' </summary>
    Public Function 回存WW06_扫描() As Boolean
        Dim JJJ, K, P As Integer
        Try
            For A1 As Integer = 0 To E1num - 1
                JJJ = E1P(A1)
                P = 16 + A1 * 90
                For I As Integer = 32 To 53
                    WW06(P + I) = Scan(JJJ, I)
                Next
                WW06(P + 53) = &HFF
                别名回存WW(WW06, P + 0, E1Namebuf(JJJ))
                IntToD(WW06, P + 54, A1 + 1)
                If WorkSort Then WW06(P + 53) = A1 + 1
                K = E1Mn(JJJ)
                IntToD(WW06, P + 56, K)
                For B1 As Integer = 0 To K - 1
                    IntToD(WW06, P + 58 + B1 * 2, E1M(JJJ, B1))
                Next
                If K < 16 Then
                    For B1 As Integer = K * 2 To 31
                        WW06(P + 58 + B1) = &HFF
                    Next
                End If
            Next
            WWclear(WW06, 32 - E1num, 16 + E1num * 90, 90)
        Catch ex As Exception
            DSTFS(TVDebug, True, "06E1 NG " & ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Zones: E0n-byte records from 16; DATwrite1 packs with it too.
    ''' </summary>
    Public Function 回存WW07_区域() As Boolean
        Dim JJJ, K, P As Integer
        Try
            For A1 As Integer = 0 To E0num - 1
                JJJ = E0P(A1)
                P = 16 + A1 * E0n
                别名回存WW(WW07, P + 0, E0Namebuf(JJJ))
                IntToD(WW07, P + 32, A1 + 1)
                If WorkSort Then IntToD(WW07, P + 30, A1 + 1)
                K = E0Mn(JJJ)
                IntToD(WW07, P + 34, K)
                For B1 As Integer = 0 To K - 1
                    IntToD(WW07, P + 36 + B1 * 2, E0M(JJJ, B1))
                Next
                If K < 16 Then
                    For B1 As Integer = K * 2 To 31
                        WW07(P + 36 + B1) = &HFF
                    Next
                End If
            Next
            WWclear(WW07, 16 - E0num, 16 + E0num * E0n, E0n)
        Catch ex As Exception
            DSTFS(TVDebug, True, "07E0 NG " & ex.Message)
            Return False
        End Try
        Return True
    End Function

    Public Function 回存W08_信道() As Boolean
        Dim L As Integer = 0
        Return SSww列表CH(L, False)
    End Function

    Public Function 回存WWML_短信() As Boolean
        Dim L As Integer = 0
        WWclear(WWML, 32 - EMLnum, 16 + EMLnum * 516, 516)
        Return SSww列表ML(L, False)
    End Function
End Module
