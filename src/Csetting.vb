' Loads and saves the program's Setting.ini as "key = value" lines held in the shared SetLang
' buffer, with Setnum as its line count. SettingINI writes a default file when none exists, then
' reads it and splits each line at its first "=". It matches the lowercased key and copies the
' value into shared globals and form controls. After the loop it sets the language menu state and
' the band frequency range. SettingINI_save and Setting重建 write the current globals back into
' SetLang in a fixed order, overwriting what was loaded, and selecting a model menu item saves at
' once.
Option Explicit On
Option Infer Off

Imports System.IO


Module Csetting
  Public Langss As String = "English"
  Public LangCode, LangCodeOld As Integer
  Public LangFlag As Boolean
  Public TVDebug As Boolean = False
  ''' <summary>
  ''' OPENMenuitem_click writes the model name into entry 10 of rows 0 to 2.
  ''' </summary>
  Public LS(3, 2000) As String
  ''' <summary>
  ''' This is the line buffer shared by loading and saving, with indices 0 to 1000; only the first
  ''' Setnum entries are read back.
  ''' </summary>
  Public SetLang(1000) As String
  Public SetINI(1000) As String
  Public DebugeVisible As Boolean = False
  Public DEbugWrite As String
  Public Setnum As Short
  Public Version As String = "1.0.0.0"
  Public UpDataLoad As String
  Public Filepath As String
  ''' <summary>
  ''' This is cleared at the start of every load and set again only when a comport line passes the
  ''' COMn check.
  ''' </summary>
  Public ComportINI As String = ""

  '' 讀 ini 的設定檔
  Public Sub SettingINI()
    Dim q As Integer
    Dim file As String = Application.StartupPath & "\Setting.ini"
    Dim flag, Parameter, value1, valueL, valueL0, value, ysadd As String
    ' Dir returns an empty string for a missing file, and VB treats that as equal to Nothing, so a
    ' missing file gets defaults written first.
    If Dir(file) = Nothing Then
      Setting重建(SetLang, Setnum)
    End If
    Try
      ' Any exception from FileLoad is only recorded in Runcode, and parsing still goes on over
      ' whatever SetLang and Setnum hold.
      Runcode = FileLoad(file, SetLang, Setnum)
    Catch ex As Exception
      Runcode = False
    End Try

    ComportINI = ""
    ' This is cleared so that after the loop an empty Langss shows that no language was taken from
    ' the file.
    Langss = ""


    'Code ini中有沒有說明頻段
    For q = 0 To Setnum - 1
      ysadd = SetLang(q)
      value1 = ysadd
      ' A blank line jumps straight to the next iteration.
      If (value1 = "") Then GoTo found
      valueL0 = value1
      valueL = value1.ToLower '轉換小寫

      Dim Equalsign As Integer
      ' InStr is 1-based and returns 0 when there is no "=", so lines like "[Run]" are skipped.
      Equalsign = InStr(valueL, "=") '取得"="的位置

      If (Equalsign > 0) Then

        ' For example, "Language = Korean" gives Equalsign 10, Parameter "language" and value
        ' "korean".
        Parameter = Trim(Mid(valueL, 1, Equalsign - 1)) '取得"="的左邊內容
        value = Trim(Mid(valueL, Equalsign + 1, valueL.Length - Equalsign)) '取得"="的右邊內容(小寫)

        valueL0 = Trim(Mid(valueL0, Equalsign + 1, valueL.Length - Equalsign)) '取得"="的右邊內容()
        ' Unlike value, ysadd keeps the original case and any leading spaces, so "Alias_Zone=
        ' Area" gives " Area" as the title.
        ysadd = Mid(ysadd, Equalsign + 1, valueL.Length - Equalsign) '取得"="的右邊內容

        Select Case Parameter

          Case "alias_zone"
            If ysadd <> "" Then
              E0Title = ysadd
            End If
          Case "alias_scan"
            If ysadd <> "" Then
              E1Title = ysadd
            End If

          Case "alias_contacts"
            If ysadd <> "" Then
              E4Title = ysadd
            End If

          Case "alias_rxgroup"
            If ysadd <> "" Then
              E5Title = ysadd
            End If

          Case "alias_encryption"
            If ysadd <> "" Then
              E7title = ysadd
            End If

          Case "alias_emergency"
            If ysadd <> "" Then
              EMtitle = ysadd
            End If

          Case "alias_digitalchannel"
            If ysadd <> "" Then
              CHDTitle = ysadd
            End If

          Case "alias_analogchannel"
            If ysadd <> "" Then
              CHATitle = ysadd
            End If

          Case "alias_message"
            If ysadd <> "" Then
              EMLTitle = ysadd
            End If

          ' These keys are recognised but ignored when reading.
          Case "modeldf"

          Case "model"

          Case "language" '是否有語系設定
            Select Case value.ToLower
              Case "chinese"
                LangCode = 0
                Langss = "Chinese"

              Case "english"
                LangCode = 1
                Langss = "English"

              Case "korean"
                LangCode = 2
                Langss = "Korean"

              ' An unknown language falls back to code 1 but leaves Langss unchanged, so the
              ' language menu may still be hidden below.
              Case Else
                LangCode = 1

            End Select
            LangCheck(LangCode)

          Case "debuge", "debug"
            ' Any debug key makes the save write DEbugWrite back; a value not listed below leaves
            ' DEbugWrite unchanged.
            DebugeVisible = True
            Select Case value

              Case "true", "1"
                TVDebug = True
                DEbugWrite = "debug=true"
                ' Debug forces Chinese, but a later language line in the file overrides this
                ' because lines are processed in order.
                LangCode = 0
                Langss = "Chinese"
                AF.ToolRunMess.Visible = True

              Case "false", "0", ""
                TVDebug = False
                DEbugWrite = "debug=false"
                AF.ToolRunMess.Visible = False
            End Select

          Case "updataload"
            UpDataLoad = Trim(value)
            AFISP.TextBox1.Text = Trim(value)

          Case "version"
            ' value was lowercased earlier, so the stored version is the uppercased form of that
            ' lowercased text.
            Version = UCase(value)

          Case "path"
            ' The path is stored lowercased.
            Filepath = value

          Case "comport"
            If value.Length > 3 Then
              ' For example, "comport = com3" gives "com" plus Val("3") = 3 > 0, so ComportINI
              ' becomes "COM3"; "com0" and "comx" are rejected.
              If Mid(value, 1, 3).ToUpper = "COM" And Val(Mid(value, 4, value.Length - 3)) > 0 Then

                ComportINI = value.ToUpper
                Com可用清单(0) = ComportINI

              End If
            Else
            End If

          Case "band", "bandindex"
            ' An empty value and anything other than "0", "1" or "2" both end as BandIndex 1.
            If value = "" Then
              value = "1"
            End If
            If value <> "" Then
              Select Case value
                Case "0"
                  BandIndex = 0
                Case "1"
                  BandIndex = 1
                Case "2"
                  BandIndex = 2
                Case Else
                  BandIndex = 1
              End Select
            Else
              BandIndex = 1
            End If

        End Select
      End If
found:

    Next
    ' This is empty only if no line named a known language and no debug line turned debug on.
    If Langss = "" Then
      LangCode = 1
      LangShow(False)
    Else
      LangShow(True)
    End If

    ' This is applied again with the final LangCode, since later lines may have changed it.
    LangCheck(LangCode)
    ' The start and stop frequencies follow BandIndex, while the DF value is indexed by
    ' BandIndexDF, multiplied by 1000000 and packed into DFFreqByte from offset 0.
    F起始频率 = BandStart(BandIndex)
    F终止频率 = BandStop(BandIndex)
    IntToD4(DFFreqByte, 0, DFFreq(BandIndexDF) * (1000000))
  End Sub

  ''' <summary>
  ''' This shows or hides the language menu entries together.
  ''' </summary>
  Public Sub LangShow(ByVal BL As Boolean)

    AF.Toolchinese.Visible = BL
    AF.ToolEnglish.Visible = BL
    AF.LEnglish.Visible = BL
    AF.LChinese.Visible = BL
    AF.ToolStripSeparator4.Visible = BL
  End Sub

  Public Sub OPENMenuitem_click(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The clicked menu item's text becomes the model name shown in the tree, in the status label
    ' and in LS.
    Modelname = sender.text
    CPSname = Modelname
    LS(0, 10) = Modelname
    LS(1, 10) = Modelname
    LS(2, 10) = Modelname
    AF.TreeView1.Nodes(0).Text = Modelname
    AF1.TTMcuMode.Text = Modelname
    SetLang(0) = "ModelDF= " & Modelname
    SettingINI_save()
  End Sub

  ''' <summary>
  ''' Code 1 is English, 2 is Korean and any other value, including 0, is Chinese.
  ''' </summary>
  Public Sub LangCheck(N As Integer)
    With AF
      Select Case N
        Case 1
          .LChinese.Checked = False
          .LEnglish.Checked = True
          .L韩文.Checked = False
        Case 2
          .L韩文.Checked = True
          .LEnglish.Checked = False
          .LChinese.Checked = False
        Case Else
          .LEnglish.Checked = False
          .L韩文.Checked = False
          .LChinese.Checked = True

      End Select
    End With


  End Sub

  ''' <summary>
  ''' This builds default lines and writes them; it resets Version and writes alias lines only when
  ''' WorkSetSet is set.
  ''' </summary>
  Public Sub Setting重建(ByRef SetLines As String(), ByRef N As Integer)

    Dim num As Integer
    Version = "1.0.0.0"

    num = 0
    SetLines(num) = "[Run]"
    num = num + 1
    SetLines(num) = "Model= " & Modelname

    If Langss <> "" Then
      num = num + 1
      SetLines(num) = "Language = " & Langss
    End If
    num = num + 1
    SetLines(num) = "UpDataLoad ="
    num = num + 1
    SetLines(num) = "Version = " & Version
    num = num + 1
    SetLines(num) = "Path ="

    num = num + 1
    SetLines(num) = "Comport ="

    num = num + 1
    SetLines(num) = ("BandIndex = " & BandIndexDF)

    If WorkSetSet = True Then
      num = num + 1
      SetLines(num) = ("Alias_Zone=" & E0Title)
      num = num + 1
      SetLines(num) = ("Alias_Scan=" & E1Title)
      num = num + 1
      SetLines(num) = ("Alias_Contacts=" & E4Title)
      num = num + 1
      SetLines(num) = ("Alias_RxGroup=" & E5Title)
      num = num + 1
      SetLines(num) = ("Alias_Encryption=" & E7title)
      num = num + 1
      SetLines(num) = ("Alias_Emergency=" & EMtitle)
      num = num + 1
      SetLines(num) = ("Alias_DigitalChannel=" & CHDTitle)
      num = num + 1
      SetLines(num) = ("Alias_AnalogChannel=" & CHATitle)
      num = num + 1
      SetLines(num) = ("Alias_Message=" & EMLTitle)
    End If


    ' N is a count, one past the last index; without a language or aliases, num ends at 6
    ' (BandIndex), so N is 7.
    N = num + 1
    FileSave11(Application.StartupPath & "\Setting.ini", SetLines, N, False)

  End Sub


  '' 存設定檔
  Public Sub SettingINI_save()
    ' NF is the index of the last line written.
    Dim NF As UInteger = 0
    Dim N1 As Integer


    SetLang(NF) = "[Run]"
    NF = NF + 1
    SetLang(NF) = "Model= " & Modelname

    If Langss <> "" Then
      NF = NF + 1
      SetLang(NF) = "Language = " & Langss
    End If

    If DebugeVisible = True Then
      NF = NF + 1
      SetLang(NF) = DEbugWrite

    End If

    NF = NF + 1
    SetLang(NF) = "UpDataLoad = " & UpDataLoad

    NF = NF + 1
    SetLang(NF) = "Version = " & Version

    NF = NF + 1
    SetLang(NF) = "Path = " & Filepath

    NF = NF + 1
    SetLang(NF) = "Comport = " & ComportINI

    ' SetlangTXT takes an Integer ByRef, so the UInteger index is passed through N1 and copied
    ' back.
    N1 = NF
    SetlangTXT(N1, "BandIndex=", BandIndex)
    NF = N1

    If WorkSetSet = True Then
      N1 = NF
      SetlangTXT(N1, "Alias_Zone=", E0Title)
      NF = N1

      N1 = NF
      SetlangTXT(N1, "Alias_Scan=", E1Title)
      NF = N1

      N1 = NF
      SetlangTXT(N1, "Alias_Contacts=", E4Title)
      NF = N1

      N1 = NF
      SetlangTXT(N1, "Alias_RxGroup=", E5Title)
      NF = N1

      N1 = NF
      SetlangTXT(N1, "Alias_Encryption=", E7title)
      NF = N1

      N1 = NF
      SetlangTXT(N1, "Alias_Emergency=", EMtitle)
      NF = N1

      N1 = NF
      SetlangTXT(N1, "Alias_DigitalChannel=", CHDTitle)
      NF = N1

      N1 = NF
      SetlangTXT(N1, "Alias_AnalogChannel=", CHATitle)
      NF = N1

      N1 = NF
      SetlangTXT(N1, "Alias_Message=", EMLTitle)
      NF = N1
    End If

    N1 = NF
    ' This appends an empty line, which loading skips.
    SetlangTXT(N1, "", "")
    NF = N1

    ' Setnum is the index of that trailing empty line, so it counts every line except the blank
    ' one, while NF + 1 lines are saved.
    Setnum = NF

    Dim file As String = Application.StartupPath & "\Setting.ini"
    FileSave11(file, SetLang, NF + 1, True)
  End Sub

  ''' <summary>
  ''' This increments P before writing, so afterwards P points at the line just written.
  ''' </summary>
  Public Sub SetlangTXT(ByRef P As Integer, S1 As String, S2 As String)
    P = P + 1
    SetLang(P) = S1 & S2
  End Sub
End Module
