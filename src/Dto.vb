Module Dto
    ''' <summary>
    ''' Block records to list arrays, called by RR转列表数组. Each one hands D, JJ (start of record
    ''' 0), LNP (offset of the list number) and wn (its width, 1 or 2 bytes) to the existing
    ''' converter. Disp switches the failure log.
    ''' </summary>
    Public Function DtoE0(D() As Byte, JJ As Integer, LNP As Integer, wn As Integer) As Boolean
        ' The caller does not assign the result, so Runcode carries it as well.
        Runcode = ROLDtoE0(D, JJ, LNP, wn)
        Return Runcode
    End Function

    Public Function DtoE1(D() As Byte, JJ As Integer, LNP As Integer, wn As Integer) As Boolean
        Return RoldtoE1(D, JJ, LNP, wn)
    End Function

    ''' <summary>
    ''' Contacts: 200 records of 40 bytes, ordered by the sort byte 37. DataE4 gets the records,
    ''' then E4IDTY建立 fills E4ID, E4TY and E4KP. The checks are those of DataTo成员数组E4.
    ''' </summary>
    Public Function DtoE4(D() As Byte, JJ As Integer, LNP As Integer, wn As Integer, Disp As Boolean) As Boolean
        Dim Q, n As Integer
        Runng = ""
        E4num = 0
        EindexClear(E4P, E4z, 200)
        Runcode = True
        DatatoDDE1(D, DataE4, 200, JJ, 40, LNP, wn, E4num, "联系人", E4Namebuf, E4P, E4z, 37)
        If Runcode = False Then GoTo 100
        E4IDTY建立()
        n = 0
        For k = 0 To E4num - 1
            Q = E4P(k)
            If E4TY(Q) > 2 Then
                Runng = "类型异常:第" & Q & "列 =" & E4TY(Q)
                GoTo 100
            End If
            If E4TY(Q) = 2 Then n += 1
            If n > 1 Then
                Runng = "全呼笔数重复:第" & Q & "列 "
                GoTo 100
            End If
            If E4ID(Q) = 0 Then
                Runng = "ID >16776415:第" & Q & "列 "
                GoTo 100
            End If
        Next
        Return True
100:
        DSTFF(Disp, False, "联系人 " & Runng, 0)
        Return False
    End Function

    ''' <summary>
    ''' RX groups. DataTo成员数组E5 reads WW04 from 8016 and numbers the groups by position. At both
    ''' callers RRtoWW1 has just copied RR04 into WW04, so it reads the same bytes as D from JJ.
    ''' </summary>
    Public Function DtoE5(D() As Byte, JJ As Integer, LNP As Integer, wn As Integer, Disp As Boolean) As Boolean
        If DataTo成员数组E5() Then Return True
        DSTFF(Disp, False, "接收组 " & Runng, 0)
        Return False
    End Function

    ''' <summary>
    ''' Encryption keys: 30 records of 68 bytes, the same steps as WW转列表数组. DatatoDDE7 only ever
    ''' clears Runcode, so it is set first.
    ''' </summary>
    Public Function DtoE7(D() As Byte, JJ As Integer, LNP As Integer, wn As Integer, Disp As Boolean) As Boolean
        E7num = 0
        EindexClear(E7P, E7Z, 30)
        Runcode = True
        DatatoDDE7(D, DataE7, 30, JJ, 68, LNP, wn, E7num, "加密", E7Namebuf)
        E7密钥List_init()  '变为加密列表
        If Runcode = False Then DSTFF(Disp, False, "加密 列号异常", 0)
        Return Runcode
    End Function

    ''' <summary>
    ''' Emergency systems: 16 records of 48 bytes, ordered by byte 47.
    ''' </summary>
    Public Function DtoEM(D() As Byte, JJ As Integer, LNP As Integer, wn As Integer, Disp As Boolean) As Boolean
        EindexClear(EMP, EMz, 16)
        EMnum = 0
        Runcode = True
        DatatoDDEM(D, DataEM, 16, JJ, 48, LNP, wn, EMnum, "数字告警", EMNamebuf)
        If Runcode = False Then DSTFF(Disp, False, "数字告警 列号异常", 0)
        Return Runcode
    End Function

    ''' <summary>
    ''' Messages: 32 records of 516 bytes, the number in bytes 0-1.
    ''' </summary>
    Public Function DtoML(D() As Byte, JJ As Integer, LNP As Integer, wn As Integer, Disp As Boolean) As Boolean
        EindexClear(EMLP, EMLz, 32)
        EMLnum = 0
        Runcode = True
        DatatoDDML(D, DataML, 32, JJ, 516, LNP, wn, EMLnum, "Message list", EMLNamebuf)
        If Runcode = False Then DSTFF(Disp, False, "Message list 列号异常", 0)
        Return Runcode
    End Function

    ''' <summary>
    ''' Channels. DataToCH1 reads 256 records of 72 bytes from 16 with the number at 70-71, which
    ''' is what both callers pass (16 + JJ with JJ = 0, LNP 70, wn 2).
    ''' </summary>
    Public Function DtoCH(D() As Byte, JJ As Integer, LNP As Integer, wn As Integer, Disp As Boolean) As Boolean
        DataToCH1(D, CH)
        Return True
    End Function
End Module
