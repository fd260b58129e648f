' Finds usable serial ports with SerialPort.GetPortNames, probes each by opening it, and spreads
' the result to the port ListBox on AFcom and the port ComboBoxes on AF读频, AF写频 and AFISP.
' Get_PortName3 builds a sorted, duplicate-free list of port numbers in ComListID and keeps those
' that open in Com可用清单. It then hands over to ComListCheck, which picks the current port (the
' saved ComportINI if still present, else the first), saves it and renames AF.SerialPort1. The
' ComList_ routines copy the list and a common index into every control with Forminit held True,
' and Com设置1 applies a user's pick the same way. When no port exists, every ComboBox shows a
' single "None" entry.
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Text 'for system text UTF8
Imports System.Threading  'For Thread.Sleep
Imports System.IO        'for file exists
Imports System.IO.Ports  'Serial Port

Module Uart3

    ''' <summary>
    ''' MP is not used. Only the count from GetPortNames is checked, without probing; on zero the
    ''' lists are reset to "None".
    ''' </summary>
    Public Function CommPoerCfm(MP As Integer) As Boolean '检查端口状态
        GetCommNumnber()
        If ComListn > 0 Then
            Return True
        ElseIf ComListn = 0 Then
            CommNone()
            Return False
        End If
        Return False
    End Function

    ''' <summary>
    ''' Puts one selected "None" item in each ComboBox and empties the AFcom list. One Try covers
    ''' all of them, so a failure skips the remaining controls.
    ''' </summary>
    Sub CommNone() '串口清单状态初始化
        Forminit = True
        Try
            AFcom.LTcom.Items.Clear()
            AF读频.CBcomlist.Items.Clear()
            AF读频.CBcomlist.Items.Add("None")
            AF读频.CBcomlist.SelectedIndex = 0

            AF写频.CBcomlist.Items.Clear()
            AF写频.CBcomlist.Items.Add("None")
            AF写频.CBcomlist.SelectedIndex = 0

            AFISP.CBcomlist.Items.Clear()
            AFISP.CBcomlist.Items.Add("None")
            AFISP.CBcomlist.SelectedIndex = 0
        Catch ex As Exception
        End Try
        Forminit = False
    End Sub
    Sub GetCommNumnber() '串口数目测试
        Dim portNames As Object()
        ComListn = 0
        Try
            portNames = SerialPort.GetPortNames()
            ' GetPortNames returns an empty array when there are no ports; UBound then gives -1
            ' and the count becomes 0.
            ComListn = UBound(portNames) + 1
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' 查找有效串口
    ''' </summary>
    ''' <param name="Disp">文字打印到通訊端設置文本盒</param>
    ''' <remarks></remarks>
    Sub Get_PortName3(Disp As Boolean) '查找和打印可用串口信息
        ' Indexed by port number, so entry n is n when COMn was seen and 0 otherwise.
        Dim ICA(ComMax) As Integer
        Dim Ii As Integer = 0
        Dim CPort As Integer
        Dim i, j As String
        Dim ComplitList As Integer
        Dim PortState As Integer
        Dim portNames As Object()
        ComListn = 0
        Try
            '查找端口
            portNames = SerialPort.GetPortNames()
            ' Raw count from GetPortNames; it is replaced below by the number of distinct valid
            ' port numbers.
            ComListn = UBound(portNames) + 1
            Com可用清单n = ComListn
            If ComListn = 0 Then
                If TVDebug Then DSTFF(TVDebug, True, "查无可用端口!", 0)
                Try
                    AFcom.LTcom.Items.Clear()
                    AF读频.CBcomlist.Items.Clear()
                    AF读频.CBcomlist.Items.Add("None")
                    AF读频.CBcomlist.SelectedIndex = 0

                    AF写频.CBcomlist.Items.Clear()
                    AF写频.CBcomlist.Items.Add("None")
                    AF写频.CBcomlist.SelectedIndex = 0

                    AFISP.CBcomlist.Items.Clear()
                    AFISP.CBcomlist.Items.Add("None")
                    AFISP.CBcomlist.SelectedIndex = 0
                Catch ex As Exception
                End Try
                Return
            End If
            With AF.SerialPort1
                For Ii = 0 To ComMax
                    CList(Ii) = ""
                    ComListR(Ii) = ""
                Next
                Try
                    For Ii = 0 To ComListn - 1
                        i = portNames(Ii).ToString
                        Try
                            If i.Length > 3 Then
                                ' Takes everything after "COM": "COM12" gives "12".
                                j = Mid(i, 4, i.Length - 3)
                                Try
                                    ' Implicit string-to-integer conversion. Text that is not a
                                    ' number throws and leaves CPort 0, which is then skipped.
                                    CPort = j
                                Catch ex As Exception
                                    CPort = 0
                                End Try
                                ' Only numbers 1 to 256 are kept, and writing by number removes
                                ' duplicates.
                                If CPort < 257 And CPort <> 0 Then ICA(CPort) = CPort
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                Catch ex As Exception
                End Try
                CPort = 0
                ' Walks ICA in ascending order, so ComListID comes out numerically sorted: COM10,
                ' COM3, COM3 give ComListID(1)=3, ComListID(2)=10 and a count of 2. The loop stops
                ' once as many ports as GetPortNames reported are found.
                For Ii = 1 To ComMax
                    If ICA(Ii) > 0 Then
                        CPort = CPort + 1
                        ComListID(CPort) = ICA(Ii)
                    End If
                    If CPort = ComListn Then Exit For
                Next
                DSTFF(TVDebug, True, "端口数=" & CStr(CPort), 0)
                ComListn = CPort
            End With
        Catch ex As Exception
        End Try

        '确定有效端口
        If ComListn = 0 Then
            If TVDebug Then DSTFF(TVDebug, True, "查无可用端口!" & CStr(CPort), 0)
            Exit Sub
        Else
            CPort = 0
            j = ""

            For Ii = 1 To ComListn
                ComplitList = ComListID(Ii)
                ' Ports are probed in ComListID order. Probing leaves AF.SerialPort1 renamed,
                ' which Comname_set in ComListCheck undoes.
                PortState = 端口状态检查(ComplitList)
                ' Slot Ii briefly holds the state as text. For a port that opens, the name then
                ' goes to slot CPort, which never passes Ii, so available names pack from slot 1
                ' in order.
                Com可用清单(Ii) = PortState
                If PortState = 0 Then
                    j = j & ComplitList
                    ' The comma depends on the scan position, not on later availability: ports 3,
                    ' 5, 7 with 7 busy print "3,5,".
                    If Ii <> ComListn Then j = j & ","
                    CPort = CPort + 1
                    Com可用清单(CPort) = "COM" & ComplitList.ToString
                End If
            Next
            DSTFF(TVDebug, True, "可用端口 =" & j, 0)
            ' From here Com可用清单n counts available ports, while ComListn still counts all distinct
            ' ones.
            Com可用清单n = CPort
            ComListCheck()
        End If
    End Sub

    '状态变更后清单检查和建表+变更端口状态查检
    Sub ComListCheck() '清单检查 20231023
        Dim BL As Boolean
        Dim i As Integer
        If ComListn = 0 Then AFcom.ShowDialog()
        BL = False
        i = 0
        ' i ends as the 0-based control index of the chosen port: with COM3, COM5 and ComportINI
        ' "COM5", the loop finds i=2 and turns it into 1 before Exit For.
        Select Case Com可用清单n
            Case 0
                Exit Sub '不可建表
            Case 1
                BL = True '仅一个串口，选中
            Case Else
                If ComportINI = "" Then '初始化
                    BL = True
                Else
                    BL = True
                    For i = 1 To Com可用清单n
                        If Com可用清单(i) = ComportINI Then
                            i = i - 1
                            Com可用清单(0) = ComportINI
                            BL = False
                            Exit For
                        End If
                    Next
                End If
        End Select

        ' Taken when only one port exists, when nothing was saved, or when the saved port is gone:
        ' the first available port becomes current and replaces ComportINI.
        If BL = True Then
            Com可用清单(0) = Com可用清单(1)
            ComportINI = Com可用清单(1)
            i = 0
        End If

        Try
            ComList_seta(i)
        Catch ex As Exception
        End Try
        Try
            ' Saving and renaming share one Try, so an exception while saving also skips the
            ' rename.
            SettingINI_save()
            Comname_set(Com可用清单(0))
        Catch ex As Exception
        End Try
        Forminit = False
    End Sub

    ''' <summary>
    ''' 初始化并同步串口端口列表和当前选择的端口，使得所有的ComboBox和ListBox都正确地反映当前设置和状态，从而避免由于不一致的端口设置导致的操作问题
    ''' </summary>
    ''' <remarks></remarks>
    Sub ComList_seta(L As Integer) '设置清单
        Forminit = True
        Try
            With AFcom
                .LTcom.Items.Clear()
                Dim J = Com可用清单n
                If J > 0 Then
                    For ii = 1 To J
                        .LTcom.Items.Add(Com可用清单(ii))
                    Next
                End If
                .LTcom.SelectedIndex = L
            End With

            With AF读频.CBcomlist
                .Items.Clear()
                Dim J = Com可用清单n
                For ii = 1 To J
                    .Items.Add(Com可用清单(ii))
                Next
                .SelectedIndex = L
            End With
            With AF写频.CBcomlist
                .Items.Clear()
                Dim J = Com可用清单n
                For ii = 1 To J
                    .Items.Add(Com可用清单(ii))
                Next
                .SelectedIndex = L
            End With
            With AFISP.CBcomlist
                .Items.Clear()
                Dim J = Com可用清单n
                For ii = 1 To J
                    .Items.Add(Com可用清单(ii))
                Next
                .SelectedIndex = L
            End With
        Catch ex As Exception
            DSTFF(TVDebug, True, "端口建表异常!", 0)
        End Try
        Forminit = False
    End Sub

    'state change in other side
    Sub ComList_seta1(L As Integer) '设置清单
        Forminit = True
        Try
            With AF读频.CBcomlist
                .Items.Clear()
                Dim J = Com可用清单n
                For ii = 1 To J
                    .Items.Add(Com可用清单(ii))
                Next
                .SelectedIndex = L
            End With
            With AF写频.CBcomlist
                .Items.Clear()
                Dim J = Com可用清单n
                For ii = 1 To J
                    .Items.Add(Com可用清单(ii))
                Next
                .SelectedIndex = L
            End With
            With AFISP.CBcomlist
                .Items.Clear()
                Dim J = Com可用清单n
                For ii = 1 To J
                    .Items.Add(Com可用清单(ii))
                Next
                .SelectedIndex = L
            End With
        Catch ex As Exception
            DSTFF(TVDebug, True, "端口建表异常!", 0)
        End Try
        Forminit = False
    End Sub

    ''' <summary>
    ''' Moves all four controls to index L without reloading items. The first out-of-range index
    ''' throws, and the rest are skipped silently.
    ''' </summary>
    Sub ComList_Indec(L As Integer) '串口号列表位置设置
        Forminit = True
        Try
            AFcom.LTcom.SelectedIndex = L
            AF读频.CBcomlist.SelectedIndex = L
            AF写频.CBcomlist.SelectedIndex = L
            AFISP.CBcomlist.SelectedIndex = L
        Catch ex As Exception
        End Try
        Forminit = False
    End Sub
    ''' <summary>
    ''' Closes the shared port before renaming it, since PortName cannot change while open; returns
    ''' False when the name is rejected.
    ''' </summary>
    Function Comname_set(ByVal s As String) As Boolean 'Ex S="COM7"
        With AF.SerialPort1
            Try
                If .IsOpen Then .Close()
                .PortName = s
                Return True
            Catch ex As Exception
            End Try
        End With
        Return False
    End Function
    ''' <summary>
    ''' Applies the ComboBox pick as the current port. If no port is known, the list is empty or it
    ''' holds only "None", the modal port dialog is shown first and the selection is read
    ''' afterwards.
    ''' </summary>
    Sub Com设置1(ByVal CB As ComboBox)
        Dim Ilen As Integer
        Dim S As String
        Dim X As Integer
        Forminit = True

        If ComListn = 0 Then '无
            AFcom.ShowDialog() '显示窗体
        Else
            Try
                Ilen = CB.Items.Count
            Catch ex As Exception
                Ilen = 0
            End Try
            If Ilen = 0 Then '清单为空
                AFcom.ShowDialog() '显示窗体
            Else
                S = CB.SelectedItem
                If UCase(S) = "NONE" And Ilen = 1 Then
                    AFcom.ShowDialog() '显示窗体
                End If
            End If
        End If

        S = CB.SelectedItem
        ' With nothing selected, SelectedItem is Nothing, and VB treats Nothing as equal to "", so
        ' the sub leaves here.
        If S = "" Then Forminit = False : Exit Sub
        X = CB.SelectedIndex
        With AF.SerialPort1
            Try
                If .IsOpen Then .Close()
                .PortName = S
                ComportINI = S
                Com可用清单(0) = S
                SettingINI_save()
                Forminit = True
                ' The same index is applied to every control, which relies on all of them holding
                ' the same list in the same order, as ComList_seta builds them.
                AFcom.LTcom.SelectedIndex = X
                AF读频.CBcomlist.SelectedIndex = X
                AF写频.CBcomlist.SelectedIndex = X
                AFISP.CBcomlist.SelectedIndex = X
            Catch ex As Exception
            End Try
        End With
        Forminit = False
    End Sub
End Module
