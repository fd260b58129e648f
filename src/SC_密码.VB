Imports System.Drawing

Module SC_密码
    Public MimaExit As Boolean
    Public Readmode, Writemode, WriteCancel, ReadCancel, ISPmode As Boolean, WTma As String

    Public Function MiMa_enter(ByVal WTma As String) As Boolean
        Dim py As Byte
        py = RR02(23)
        If WTma = "" Then
            py = &H8F
            RR02(23) = py
        End If
        MimaCheck = True
        If py = 2 Then
            MimaCheck = False
            AFMA.ShowDialog() ' 密码框
            If MimaCheck = False Then
            End If
        End If
        Return MimaCheck
    End Function


    Public Function MiMa_Check(ByVal BN As Button, ByVal LB As Label, ByVal N As Integer, ByRef BL As Boolean, ByVal Tw As Integer, ByVal Tou As Integer) As Boolean
        BN.BackColor = Color.Transparent
        If Working Then Return True
        Working = True
        BL = True
        Try
            Runcode = Mimacheck2(True, LB, N, Tw, Tou)
        Catch ex As Exception
            Runcode = False
        End Try
        If Runcode = False Then BN.BackColor = Color.Yellow
        Call ComCloseD(False)
        Working = False
        BL = False
        Return Runcode
    End Function


    Public Function Mimacheck2(ByVal OC As Boolean, ByVal LB As Label, ByVal N As Integer, ByVal Tw As Integer, ByVal Tou As Integer) As Boolean
        If OC Then
            If ComOpenDS("", True) = False Then Return False
        End If

        SCID_READ(14) = 2
        For i = 1 To N
            Try
                Runcode = Send22A(SCID_READ, Tw, Tou, RRmaxList(2), IDRS(2), "ID " & 2 & ">", TVDebug, RR02)
            Catch ex As Exception
                Runcode = False
            End Try
            If Runcode Then Exit For
        Next

        If Runcode = False Then
            DSTFF(TVDebug, True, "读取密码失败", 0)
            Return False
        End If

        WTma = Trim(Dstring(RR02, 43, 50))
        RRss = Array_string(RR02, 43, 50)
        Dim txt1 As String
        If WTma = "" Then
            txt1 = "无密码 ," & RRss
        Else
            txt1 = WTma & " ," & RRss
        End If
        LB.Text = txt1
        DSTFF(TVDebug, True, txt1, 0)
        Dim pypy = RR02(23)
        Select Case pypy
            Case 2
                DSTFF(TVDebug, True, "密码已开启", 0)
            Case Else
                DSTFF(TVDebug, True, "密码未开启", 0)
        End Select
        If WTma = "" Then
            pypy = &H8F
            RR02(23) = pypy
        End If
        Return True
    End Function

End Module
