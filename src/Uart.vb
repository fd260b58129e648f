' Keeps the serial-port lists shared by the forms and drives the single port AF.SerialPort1. Port
' numbers come either from the registry device map (Get_PortName) or from the scan in Uart3. Each
' candidate is probed by opening and closing it in 端口状态检查, and the surviving names go into Com可用清单
' from slot 1, with the current port in slot 0. The Init routines copy that array into a ListBox
' or ComboBox and select the entry matching ComportINI, with Forminit set True around the control
' updates. The open and close helpers close the port before renaming it and report through DSTFF.
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Text 'for system text UTF8
Imports System.Threading  'For Thread.Sleep
Imports System.IO        'for file exists
Imports System.IO.Ports  'Serial Port
Imports Valredex.Csetting

Module Uart
    ''' <summary>
    ''' Arrays sized with ComMax have slots 0 to 257. Get_PortName3, ComList_set, ComListLTInit and
    ''' ComListCBInit fill Com可用清单 from slot 1 and keep the current port in slot 0.
    ''' </summary>
    Public Const ComMax = 257
    ''' <summary>
    ''' Byte buffer with 500001 slots, indices 0 to 500000, because VB array bounds are inclusive.
    ''' </summary>
    Public REC() As Byte = New Byte(500000) {}
    Public WWn As Integer
    Public RRn As Integer
    Public RRn1 As Integer
    Public RRn2 As Integer
    Public WWss As String
    Public RRss As String
    Public RRss1 As String
    Public R读取间隔 As Integer = 5
    Public TT1 As Integer
    Public TT2 As Integer
    Public RR() As Byte
    Public ComportNow As String
    Public ComListn As Integer '端口数目    
    Public Com可用清单n As Integer
    Public CList(ComMax) As String
    Public ComListID(ComMax) As Integer
    ''' <summary>
    ''' Slot 0 holds the current port name, and slots 1 to Com可用清单n hold the available names such as
    ''' "COM3"; Com可用清单n counts only those slots.
    ''' </summary>
    Public Com可用清单(ComMax) As String
    Public ComListR(ComMax) As String
    ''' <summary>
    ''' Get_PortName fills this with bare port numbers as text, e.g. "5" rather than "COM5".
    ''' </summary>
    Public ComLS As New List(Of String) '存放清单信息，用户变更清单内容   

    ''' <summary>
    ''' Reads the registry device map and keeps entries whose value name contains SERIAL or VCP. It
    ''' probes each port and keeps those that opened; LS receives number strings, which
    ''' ComListLTInit prefixes with COM.
    ''' </summary>
    Sub Get_PortName(ByRef LS As List(Of String), LT As ListBox) '查找和打印可用串口信息
        Dim i, j As String
        Dim keyName As String
        Dim CM As Object
        Dim bl As Boolean
        Dim CA As Integer
        Dim S() As String '存放端口信息，用户变更清单内容
        Dim R As RegistryKey
        Dim ICA As Integer
        LS.Clear()
        R = Registry.LocalMachine.OpenSubKey("HARDWARE\DEVICEMAP\SERIALCOMM", False)
        If R Is Nothing Then
            GoTo CloseKey
        End If
        S = R.GetValueNames
        For Each keyName In S
            i = UCase(keyName)
            bl = False
            If i.Contains("SERIAL") Then bl = True
            If i.Contains("VCP") Then bl = True
            If bl Then
                CM = R.GetValue(keyName)
                ' The value data is a name like "COM12". Dropping the first three characters
                ' leaves "12", which must parse as an integer before the port is probed.
                j = R.GetValue(i).Substring(3)
                If Integer.TryParse(j, ICA) Then
                    Try
                        ' A port that fails to open is left out, so a port another program holds
                        ' does not appear. Probing leaves AF.SerialPort1 named after the last port
                        ' tried.
                        CA = 端口状态检查(ICA)
                        If CA = 0 Then LS.Add(j)
                    Catch ex As Exception
                    End Try
                End If
            End If
        Next
' Reached both after the loop and when the key is missing; in the latter case LS stays empty and
' both counts become 0.
CloseKey:
        If R IsNot Nothing Then R.Close()
        ComListn = LS.Count
        Com可用清单n = LS.Count
        ' Sort compares strings, so "10" comes before "2": ports 2, 10, 3 list as 10, 2, 3.
        If ComListn > 1 Then LS.Sort()
        ComListLTInit(LT, LS, Com可用清单)
    End Sub
    ''' <summary>
    ''' Fills D from slot 1 with "COMn" names in list order and selects the entry equal to
    ''' ComportINI, else the first, which then also goes in slot 0. Forminit is True while the items change and False again on both
    ''' paths.
    ''' </summary>
    Sub ComListLTInit(CB As ListBox, LS As List(Of String), ByRef D() As String) '初始化通信端口号
        Dim ICount As Integer
        Dim i As Integer
        Dim J As Integer
        Dim S As String
        J = LS.Count
        ' Clears slots 1 to 257 and leaves slot 0, the current port, untouched.
        Array.Clear(D, 1, ComMax)
        Forminit = True
        CB.Items.Clear()
        If J = 0 Then
            Forminit = False
        Else
            ICount = 0
            For i = 0 To LS.Count - 1
                S = "COM" & LS(i)
                CB.Items.Add(S)
                D(i + 1) = S
                ' ICount stays 0 unless a name equals ComportINI, so an unmatched saved port
                ' selects the first entry. Slot 0 is written only when ComportINI is empty.
                If ComportINI = "" Then
                Else
                    If ComportINI = S Then
                        ICount = i
                    End If
                End If
            Next
            ' With no port kept yet, the first listed is the current one.
            If ComportINI = "" Then D(0) = D(1)
            Try
                CB.SelectedIndex = ICount
            Catch ex As Exception
            End Try
            Forminit = False
        End If
    End Sub

    ''' <summary>
    ''' ComboBox counterpart of ComListLTInit: it fills D from slot 1 with COM names and selects the
    ''' ComportINI match, or else the first, but never writes slot 0 of D.
    ''' </summary>
    Sub ComListCBInit(CB As ComboBox, LS As List(Of String), ByRef D() As String) '初始化通信端口号
        Dim ICount As Integer
        Dim i As Integer
        Dim J As Integer
        Dim S As String
        Forminit = True
        Array.Clear(D, 1, ComMax)
        CB.Items.Clear()
        J = LS.Count
        If J = 0 Then
            Forminit = False
            Exit Sub
        End If
        ' -1 marks no match until the loop ends; it becomes 0 below whenever the list has entries.
        ICount = -1
        For i = 0 To LS.Count - 1
            S = "COM" & LS(i)
            CB.Items.Add(S)
            D(i + 1) = S
            If ComportINI = "" Then
            Else
                If ComportINI = S Then
                    ICount = i
                End If
            End If
        Next
        Try
            If ICount = -1 And J > 0 Then ICount = 0
            ' Forminit is cleared before the selection is made, so anything reacting to the
            ' selection change sees it False, whereas ComListLTInit selects while it is still
            ' True.
            Forminit = False
            CB.SelectedIndex = ICount
        Catch ex As Exception
        End Try
        Forminit = False
    End Sub

    ''' <summary>
    ''' Scans the registry only when no port count is held yet, so a later call reuses ComLS. With
    ''' BL True and still no port, the port dialog is shown modally before the ComboBox is filled.
    ''' </summary>
    Sub CBcomlistINIT(CB As ComboBox, BL As Boolean)
        If ComListn = 0 Then
            Try
                Get_PortName(ComLS, AFcom.LTcom)
                If ComListn = 0 And BL Then AFcom.ShowDialog()
            Catch ex As Exception
            End Try
        End If
        ComListCBInit(CB, ComLS, Com可用清单)
    End Sub

    ''' <summary>
    ''' Rescans on every drop-down so that ports plugged in since the last scan appear; when none
    ''' are found, the port dialog opens.
    ''' </summary>
    Sub ComlistDropDown(CB As ComboBox) 'COM清单选择栏（串口清单更新）
        Try
            Get_PortName(ComLS, AFcom.LTcom)
            ComListCBInit(CB, ComLS, Com可用清单)
        Catch ex As Exception
        End Try
        If ComListn > 0 Then
        Else
            Try
                AFcom.ShowDialog()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' S is not used. It reruns the full scan in Get_PortName3, copies the result to every list and
    ''' returns True whatever the scan found.
    ''' </summary>
    Function Com端口初始化(S As String) As Boolean 'Ex S="COM5"
        Get_PortName3(True)
        ComList_set()
        Return True
    End Function
    ''' <summary>
    ''' 检查端口状态，0 空闲，1 不可用
    ''' 检查端口号对应的串口设备是否可用，并尝试打开和关闭端口，同时捕获异常和释放资源，以避免可能的端口冲突或设备锁定问题
    ''' </summary>
    ''' <param name="Port">需要检查的串口端口号</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function 端口状态检查(Port As Integer) As Integer
        ' Probes with the shared AF.SerialPort1, so any open connection on it is closed first.
        ' After the call its PortName is the probed port rather than the previous one.
        With AF.SerialPort1
            Try
                If .IsOpen Then .Close()
                ' PortName can only be changed on a closed port, which is why the close comes
                ' first.
                .PortName = "COM" & Port.ToString '设置端口号
                Sleep(5)
                .Open()
                Sleep(5)
                .Close()
                端口状态检查 = 0 '可用
            Catch ex As Exception
                ' Any failure in renaming, opening or closing, such as a port already in use,
                ' lands here and yields 1.
                GoTo Errorhandeler
            End Try
            Exit Function
Errorhandeler:
        End With
        端口状态检查 = 1 '不可用
    End Function
    ''' <summary>
    ''' 设置当前的串口端口号，并更新可用端口列表和配置文件中的串口设置
    ''' </summary>
    ''' <param name="S">用户选择的串口端口号，以字符串形式表示，例如 "COM1"</param>
    ''' <remarks></remarks>
    Sub Com设置(ByVal S As String)
        ' Stores S as the current port in ComportINI, slot 0 and the settings file; an exception
        ' at any step skips the later ones.
        Forminit = True
        With AF.SerialPort1
            Try
                If .IsOpen Then .Close()
                ComportINI = S
                .PortName = S
                Com可用清单(0) = S
                SettingINI_save()
            Catch ex As Exception
            End Try
        End With
        Forminit = False
    End Sub
    ''' <summary>
    ''' 初始化并同步串口端口列表和当前选择的端口，使得所有的ComboBox和ListBox都正确地反映当前设置和状态，从而避免由于不一致的端口设置导致的操作问题
    ''' </summary>
    ''' <remarks></remarks>
    Sub ComList_set()
        ' CA starts at 0, so with no ComportINI match the first entry of each list is selected.
        Dim CA As Integer
        Dim i, ii As Integer
        Dim J As Integer
        With AFcom.LTcom
            .Items.Clear()
            J = Com可用清单n
            If J > 0 Then '避免异常
                For i = 1 To J
                    .Items.Add(Com可用清单(i))
                    ' The array is 1-based and the controls are 0-based: with slots COM3, COM5,
                    ' COM7 and ComportINI "COM5", CA becomes 1.
                    If Com可用清单(i) = ComportINI Then CA = i - 1
                Next
            End If
            If CA <> -1 Then
                Try
                    .SelectedIndex = CA
                    With AF.SerialPort1
                        If .IsOpen Then .Close()
                        ' Points the shared port back at ComportINI, undoing the rename that
                        ' 端口状态检查 leaves behind during a scan.
                        .PortName = ComportINI
                        Com可用清单(0) = ComportINI
                    End With
                Catch ex As Exception
                End Try
            End If
        End With
        ' The three ComboBoxes get the same items and index as LTcom. Each has its own Try, so one
        ' failing does not stop the others; Forminit is not changed in this sub.
        With AF读频.CBcomlist
            .Items.Clear()
            J = Com可用清单n
            For ii = 1 To J
                .Items.Add(Com可用清单(ii))
            Next
            Try
                .SelectedIndex = CA
            Catch ex As Exception
            End Try
        End With
        With AF写频.CBcomlist
            .Items.Clear()
            J = Com可用清单n
            For ii = 1 To J
                .Items.Add(Com可用清单(ii))
            Next
            Try
                .SelectedIndex = CA
            Catch ex As Exception
            End Try
        End With
        With AFISP.CBcomlist
            .Items.Clear()
            J = Com可用清单n
            For ii = 1 To J
                .Items.Add(Com可用清单(ii))
            Next
            Try
                .SelectedIndex = CA
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' 安全地关闭COM口，并记录操作的结果和时间，以便在调试时进行跟踪和诊断
    ''' </summary>
    ''' <param name="Disp">文字打印到通訊端設置文本盒</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function ComCloseD(Disp As Boolean) As Boolean
        ' The tick count taken here is passed to DSTFF with both messages.
        Adim.Tnow9 = My.Computer.Clock.TickCount
        With AF.SerialPort1
            Try
                If .IsOpen Then .Close()
                ' The success line is printed only when TVDebug and Disp are both set; the failure
                ' line below is printed regardless of Disp.
                If TVDebug AndAlso Disp Then DSTFF(TVDebug, True, .PortName & " close", Tnow9)
                ' Also returns True when the port was already closed.
                Return True
            Catch ex As Exception
            End Try
            DSTFF(TVDebug, True, .PortName & " close fail!", Tnow9)
        End With
        Return False
    End Function
    ''' <summary>
    ''' Opens port S on AF.SerialPort1, closing whatever was open first. Returns False when naming
    ''' or opening fails, for example when the port is busy or missing.
    ''' </summary>
    Function ComOpen(S As String) As Boolean
        With AF.SerialPort1
            Try
                If .IsOpen Then .Close()
                .PortName = S
                .Open()
                DSTFF(TVDebug, True, .PortName & " Open", 0)
                Return True
            Catch ex As Exception
            End Try
            DSTFF(TVDebug, True, .PortName & " close fail!", 0)
        End With
        Return False
    End Function

    ''' <summary>
    ''' Works like ComOpen, except that BL is handed to DSTFF as its second argument for both
    ''' messages and the messages use S.
    ''' </summary>
    Function ComOpenD(S As String, BL As Boolean) As Boolean
        With AF.SerialPort1
            Try
                If .IsOpen Then .Close()
                .PortName = S
                .Open()
                DSTFF(TVDebug, BL, S & " Open", 0)
                Return True
            Catch ex As Exception
            End Try
            DSTFF(TVDebug, BL, S & " Open fail!", 0)
        End With
        Return False
    End Function
    ''' <summary>
    ''' 设置黑白盒   
    ''' </summary>
    ''' <param name="S"></param>
    ''' <param name="BL"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function ComOpenDS(S As String, BL As Boolean) As Boolean
        With AF.SerialPort1
            Try
                If .IsOpen Then .Close()
                ' An empty S reopens the port under its current PortName, and S takes that name so
                ' the message shows the real port.
                If S = "" Then
                    S = .PortName
                Else
                    .PortName = S
                End If
                .Open()
                DSTFF(TVDebug, BL, S & " Open", 0)
                Return True
            Catch ex As Exception
            End Try
            DSTFF(TVDebug, BL, S & " Open fail!", 0)
        End With
        Return False
    End Function
End Module
