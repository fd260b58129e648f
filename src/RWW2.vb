''' <summary>
''' Turns the in-memory configuration blocks into text lines through SSww1. Each line is tagged by
''' block and item and covers an inclusive byte range, and L counts lines across all calls.
''' WW01回存写频日期 first stamps the write date, versions and dates into WW01 so they are saved with it.
''' WWxxToFILE then walks the fixed blocks and the variable lists in a fixed order. Each list writer
''' takes its record count from a module-wide counter and steps through fixed-stride records; some
''' lists emit an empty-range placeholder line when they have no records.
''' </summary>
Module RWW2
    Public Sub WW01回存写频日期()
        Dim strs As String, n As Integer
        strs = Z_SUB.WriteDate_Get
        ' Each character of the write-date string goes to one byte from &H40 upward, as its Asc
        ' code.
        For n = 0 To Len(strs) - 1
            P = &H40 + n
            SC.WW01(P) = Asc(Mid(strs, n + 1, 1))
        Next
        ZZ_name.别名回存WW(SC.WW01, &HA0, Adim.Modelname)
        ZZ_name.UpdataNameD(SC.WW01, &H60, Trim(Adim.ProgVerDF))
        ' These are set after the version write, so the two bytes end as &HFF whatever UpdataNameD
        ' left there.
        SC.WW01(&H68) = &HFF
        SC.WW01(&H69) = &HFF
        DFFile.STRtoD(SC.WW01, &H6A, Trim(Adim.ProgDateDF), 22, 255)
        ' The placeholder is replaced by the default both in Adim and in WW01, so later readers of
        ' Adim.MCUversionR see the default too.
        If Adim.MCUversionR = "-.-.-.-" Then Adim.MCUversionR = Adim.MCUversionDF
        ZZ_name.UpdataNameD(SC.WW01, &HC0, Trim(Adim.MCUversionR))
        If Adim.MCUdateR = "----/--/--" Then Adim.MCUdateR = Adim.MCUDateDF
        DFFile.STRtoD(SC.WW01, &HD0, Trim(Adim.MCUdateR), 16, 255)
    End Sub


    Public Function WWxxToFILE(ByRef L As Integer) As Boolean
        L = 0
        ' ErrQuit never changes, so each checked failure below returns False at once.
        Dim DispA As Boolean = True, ErrQuit As Boolean = True
        Runcode = True

        Try
            wdat(L) = "Model=" + Modelname
            ' Each call gives a tag and an inclusive start and end offset within WW01. The WW01
            ' ranges run from &H10 to &H10F, and &HDA to &HDF are the only bytes left out.
            SSww1(WW01, "010001 ", &H10, &H2F, L, DispA)
            SSww1(WW01, "010002 ", &H30, &H35, L, DispA)
            SSww1(WW01, "010003 ", &H36, &H36, L, DispA)
            SSww1(WW01, "010VHF ", &H37, &H3A, L, DispA)
            SSww1(WW01, "010004 ", &H3B, &H3C, L, DispA)
            SSww1(WW01, "010005 ", &H3D, &H3F, L, DispA)
            SSww1(WW01, "010006 ", &H40, &H4F, L, DispA)
            SSww1(WW01, "01APPN ", &H50, &H5F, L, DispA) 'Application name
            SSww1(WW01, "010007 ", &H60, &H7F, L, DispA)
            SSww1(WW01, "010008 ", &H80, &H9F, L, DispA)
            SSww1(WW01, "010009 ", &HA0, &HBF, L, DispA)
            'MCU version
            SSww1(WW01, "01McuV ", &HC0, &HCF, L, DispA) '-.-.-.- Pad Space
            'MCU date
            SSww1(WW01, "01McuD ", &HD0, &HD9, L, DispA) 'Year/Month/Day
            'SN
            SSww1(WW01, "01SN   ", &HE0, &HFF, L, DispA)
            SSww1(WW01, "010012 ", &H100, &H109, L, DispA) '上次通讯时间...
            SSww1(WW01, "010Mac ", &H10A, &H10F, L, DispA)
            ADDEmptyLine(L, DispA)
            '...加空行...
        Catch ex As Exception    '...如有错误,...
            '...则显示出错的内容...
            DSTFS(TVDebug, True, "010000 NG " + ex.Message)
            If ErrQuit Then       '...并将返回值 = FALSE...
                Return False      '...并退出函数命令.
            End If
        End Try

        Try
            ' The WW02 items cover &H10 to &H8F with no gaps, the last being 020700 at &H8C. The
            ' E7 records start right after, at &H90.
            SSww1(WW02, "020000 ", &H10, &H17, L, DispA)
            SSww1(WW02, "020100 ", &H18, &H2B, L, DispA)
            SSww1(WW02, "02CODE ", &H2C, &H3B, L, DispA)
            SSww1(WW02, "02C100 ", &H3C, &H43, L, DispA)
            SSww1(WW02, "02C200 ", &H44, &H4B, L, DispA)
            SSww1(WW02, "020200 ", &H4C, &H53, L, DispA)
            SSww1(WW02, "020300 ", &H54, &H5D, L, DispA)
            SSww1(WW02, "020301 ", &H5E, &H63, L, DispA)
            SSww1(WW02, "020400 ", &H64, &H67, L, DispA)
            SSww1(WW02, "02 KEY ", &H68, &H8B, L, DispA)
            ADDEmptyLine(L, DispA)
        Catch ex As Exception    '...如有错误,...
            '...则显示出错的内容...
            DSTFS(TVDebug, True, "020000 NG " + ex.Message)
            If ErrQuit Then       '...并将返回值 = FALSE...
                Return False      '...并退出函数命令.
            End If
        End Try

        ' This call sits outside any Try, so an exception here leaves the function instead of
        ' returning False.
        SSww1(WW02, "020700 ", &H8C, &H8F, L, DispA)
        Try
            ' The list writers return False on their own errors. This Catch covers anything else,
            ' and ErrQuit then stops the export.
            Runcode = SSww列表E71(L, DispA)
        Catch
            Runcode = False
        End Try
        If ErrQuit And Not Runcode Then Return False
        ADDEmptyLine(L, DispA)

        Try
            SSww1(WW03, "030000 ", &H10, &H2F, L, DispA)
            ADDEmptyLine(L, DispA)
        Catch ex As Exception    '...如有错误,...
            DSTFS(TVDebug, True, "030000 NG  " + ex.Message)
            If ErrQuit Then       '...并将返回值 = FALSE...
                Return False      '...并退出函数命令.
            End If
        End Try

        Try
            Runcode = SSww列表E41(L, DispA)
        Catch
            Runcode = False
        End Try
        If ErrQuit And Not Runcode Then Return False
        ADDEmptyLine(L, DispA)

        Try
            Runcode = SSww列表E51(L, DispA)
        Catch
            Runcode = False
        End Try
        If ErrQuit And Not Runcode Then Return False
        ADDEmptyLine(L, DispA)

        Try
            Runcode = SSww列表EM1(L, DispA)
        Catch
            Runcode = False
        End Try
        If ErrQuit And Not Runcode Then Return False
        ADDEmptyLine(L, DispA)

        ' On success Runcode is left as the EM list set it, which had to be True to get here.
        Try
            SSww1(WW05, "050000 ", &H310, &H313, L, DispA)
        Catch
            Runcode = False
        End Try
        If ErrQuit And Not Runcode Then Return False
        ADDEmptyLine(L, DispA)

        Try
            Runcode = SSww列表CH1(L, DispA)
        Catch
            Runcode = False
        End Try
        If ErrQuit And Not Runcode Then Return False
        ADDEmptyLine(L, DispA)

        Try
            Runcode = SSww列表E01(L, DispA)
        Catch
            Runcode = False
        End Try
        If ErrQuit And Not Runcode Then Return False
        ADDEmptyLine(L, DispA)

        Try
            Runcode = SSww列表E11(L, DispA)
        Catch
            Runcode = False
        End Try
        If ErrQuit And Not Runcode Then Return False
        ADDEmptyLine(L, DispA)

        Try
            SSww1(WW0A, "0A0000 ", &H10, &H31, L, DispA)
        Catch ex As Exception
            DSTFF(TVDebug, Runcode, "WW0A 存档异常")
            Runcode = False
        End Try
        If ErrQuit And Not Runcode Then Return False
        ADDEmptyLine(L, DispA)

        Try
            SSww1(WWKL, "KL0001 ", &H10, &H13, L, DispA)
            SSww1(WWKL, "KL0002 ", &H14, &H17, L, DispA)
            SSww1(WWKL, "KL0003 ", &H18, &H1B, L, DispA)
            SSww1(WWKL, "KL0004 ", &H1C, &H1F, L, DispA)
            SSww1(WWKL, "KL0005 ", &H20, &H23, L, DispA)
            SSww1(WWKL, "KL0006 ", &H24, &H27, L, DispA)
        Catch ex As Exception
            ' A KL failure is only logged; Runcode is then replaced by the ML list's result.
            Runcode = False
            DSTFF(TVDebug, Runcode, "一键通 KL 存档异常")
        End Try

        ADDEmptyLine(L, DispA)
        Try
            Runcode = SSww列表ML1(L, DispA)
            ADDEmptyLine(L, DispA)
        Catch
            Runcode = False
            If ErrQuit Then       '...并将返回值 = FALSE...
                Return False      '...并退出函数命令.
            End If
        End Try

        ADDEmptyLine(L, DispA)
        Return Runcode
    End Function

    Public Function SSww列表E71(ByRef zzz As Integer, Disp As Boolean) As Boolean
        Dim Buff As String, i As Integer
        Try
            For i = 0 To E7num - 1
                ' Records in WW02 are &H44 bytes long, starting at &H90. Record i = 2 spans &H118
                ' to &H15B and is tagged with HEXss(3).
                Buff = "02E7" + Z_SUB.HEXss(i + 1) + " "
                P = &H90 + i * &H44
                SSww1(WW02, Buff, P, P + &H44 - 1, zzz, Disp)
            Next
        Catch
            Return False
        End Try
        Return True
    End Function

    Public Function SSww列表E41(ByRef zzz As Integer, Disp As Boolean) As Boolean
        Dim Buff As String, i As Integer
        Try
            ' An empty list still gets a line without data, since the reader needs every block.
            If E4num + E5num = 0 Then SSww1(WW04, "04E400 ", 16, 15, zzz, Disp)
            For i = 0 To E4num - 1
                Buff = "04E4" + Z_SUB.HEXss(i + 1) + " "
                ' E4 records are 40 bytes long, starting at offset 16. E5 records share WW04 from
                ' offset 8016, which leaves room for 200 E4 records (8000 / 40).
                P = 16 + i * &H28
                SSww1(WW04, Buff, P, P + (&H28) - 1, zzz, Disp)
            Next
        Catch
            Return False
        End Try
        Return True
    End Function
    Public Function SSww列表E51(ByRef zzz As Integer, Disp As Boolean) As Boolean
        Dim Buff As String, i As Integer
        Try
            For i = 0 To E5num - 1
                Buff = "04E5" + Z_SUB.HEXss(i + 1) + " "
                P = 8016 + i * &H48
                SSww1(WW04, Buff, P, P + &H48 - 1, zzz, Disp)
            Next
        Catch
            Return False
        End Try
        Return True
    End Function

    Public Function SSww列表EM1(ByRef zzz As Integer, Disp As Boolean) As Boolean
        Dim Buff As String, i As Integer
        Try
            For i = 0 To EMnum - 1
                Buff = "05EM" + Z_SUB.HEXss(i + 1) + " "
                P = 16 + i * &H30
                SSww1(WW05, Buff, P, P + &H30 - 1, zzz, Disp)
            Next
        Catch
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Unlike the counted lists, this scans all 256 slots and judges each by its own data. The Try
    ''' is per slot, so the failing tag is logged.
    ''' </summary>
    Public Function SSww列表CH1(ByRef ZZZ As Integer, Disp As Boolean) As Boolean
        ' P is local here and shadows the module-wide P that the other writers set.
        Dim Buff As Object, i As Integer, n As Integer, P As Integer, Dx As Integer
        ' The placeholder depends on the CHDn and CHAn counts, although the loop itself ignores
        ' them.
        If CHDn + CHAn = 0 Then SSww1(WW08, "08CH00 ", 16, 15, ZZZ, Disp)
        For i = 0 To 255
            ' The last slot, i = 255, gets the tag 08C100 instead of a numbered CH tag.
            If i = &HFF Then
                Buff = "08C100 "
            Else
                Buff = "08CH" + Z_SUB.HEXss(i + 1) + " "
            End If
            ' Slots are 72 bytes long, starting at 16, so i = 255 spans 18376 to 18447; the word
            ' at offset 66 is the check for unused data.
            P = 16 + i * &H48
            n = P + &H48 - 1
            '判断调档是否为无用信息
            '66 16bit
            Dx = Z_SUB.Dint(WW08, P + 66)
            If Dx = &HFFFF Or Dx = 0 Then
                '     数据调出来是内存无用信息
                Continue For
            End If

            Try
                SSww1(WW08, Buff, P, n, ZZZ, Disp)
            Catch ex As Exception
                DSTFS(TVDebug, True, Buff & " NG " & ex.Message)
                Return False
            End Try
        Next
        Return True
    End Function




    Public Function SSww列表E01(ByRef zzz As Integer, Disp As Boolean) As Boolean
        Dim Buff As String, i As Integer
        Try
            If E0num = 0 Then SSww1(WW07, "07E000 ", 16, 15, zzz, Disp)
            For i = 0 To E0num - 1
                Buff = "07E0" + Z_SUB.HEXss(i + 1) + " "

                ' Stride E0n is the record size ROLDtoE0 reads, and E0num is the count it
                ' produced.
                P = 16 + i * E0n
                SSww1(Adim.WW07, Buff, P, P + E0n - 1, zzz, Disp)
            Next
        Catch
            Return False
        End Try
        Return True
    End Function

    Public Function SSww列表E11(ByRef zzz As Integer, Disp As Boolean) As Boolean
        Dim Buff As String, i As Integer
        Try
            If E1num = 0 Then SSww1(WW06, "06E100 ", 16, 15, zzz, Disp)
            For i = 0 To E1num - 1
                Buff = "06E1" + Z_SUB.HEXss(i + 1) + " "
                ' &H5A matches the 90-byte stride RoldtoE1 reads, and E1num counts the records it
                ' accepted.
                P = 16 + i * (&H5A)
                SSww1(WW06, Buff, P, P + &H5A - 1, zzz, Disp)
            Next
        Catch
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' ML records sit every &amp;H204 bytes from offset 16, but only the used part of each is
    ''' written.
    ''' </summary>
    Public Function SSww列表ML1(ByRef zzz As Integer, Disp As Boolean) As Boolean
        Dim len1, i As Integer, str1 As String
        Try
            If EMLnum = 0 Then SSww1(WWML, "ML0000 ", 16, 15, zzz, Disp)
            For i = 0 To EMLnum - 1
                str1 = "ML00" + Z_SUB.HEXss(i + 1) + " "
                P = 16 + i * &H204
                ' The word at P + 2 counts two-byte units, and the end offset is P + 3 + 2 ×
                ' count. For example, a count of 10 at P = 16 writes bytes 16 to 39: a 4-byte
                ' header plus 20 bytes.
                len1 = Z_SUB.Dint(WWML, P + 2)
                len1 = len1 * 2 + P + 3
                SSww1(WWML, str1, P, len1, zzz, Disp)
            Next
        Catch
            Return False
        End Try
        Return True
    End Function

End Module
