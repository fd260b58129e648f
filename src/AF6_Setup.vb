' Connects the digital-channel form to the channel data: DGV1string turns fields of a 72-byte
' channel record, starting at 16 + channel × 72 in WW08, into grid cell text, and CH_FQ_LOAD reads
' a frequency from that record and clamps it to the band. The SC handlers run when an editor combo
' changes. Each one maps the grid row DGV1RI to a channel through CHDI, writes the new value into
' CH, then updates the grid cell and hides the row editor. They set Forminit while doing this and
' return at once when it is already set, so the change events raised by their own updates are
' ignored. The last routines switch the visibility and enabled state of editors.
Imports System.Windows.Forms

Module AF6_Setup

    ''' <summary>
    ''' Returns the text for grid column mode of channel L, where J is the byte offset inside the
    ''' record, and also sets the shared P. For example, L = 2 and J = 12 give P = 16 + 144 + 12 =
    ''' 172. Cases 7 to 9 pass the stored index through DCheck with the range 0 to list size minus 1
    ''' before it picks an item.
    ''' </summary>
    Function DGV1string(ByVal mode As Integer, ByVal L As Integer, ByVal J As Integer) As String
        Dim V1 As String = ""
        Dim V2 As Integer

        P = 16 + L * 72 + J
        Select Case mode
            Case 0
                V1 = J
            Case 1
                V1 = CHname(L)
            Case 2
                V1 = CH_FQ_LOAD(WW08, L, J)
            Case 3
                V1 = CH_FQ_LOAD(WW08, L, J)
            Case 4
                ' Bits 0-1 hold the power, 0 for low and anything else for high, as the grid
                ' shows it; the other bits of the byte are flags.
                V2 = If((WW08(P) And 3) <> 0, 1, 0) 'chpower, 1,2, 只取2个数 0,1
                V1 = 功率表(V2)
            Case 5
                V2 = WW08(P) And &HF
                V1 = V2.ToString
            Case 6
                V2 = WW08(P)
                ' Reduces bit 5 to 0 or 1: &H35 And &H20 gives &H20, and dividing by &H20 gives 1.
                V2 = (V2 And &H20) \ &H20
                V1 = V2.ToString
            Case 7 ' 无限制.E4num
                V2 = DCheck(WW08, P, 0, E4num - 1, "0")
                V1 = AF6数字信道1.CB发射联系人.Items(V2)
            Case 8 '
                V2 = DCheck(WW08, P, 0, E5num - 1, "0") 'stlj,1,E5num 只取1个数,E5num-1
                V1 = AF6数字信道1.CB接收组列表.Items(V2)
            Case 9
                V2 = DCheck(WW08, P, 0, E1num - 1, "0") 'stlj,1,E5num 只取1个数,E5num-1
                V1 = E1Namebuf(V2)
        End Select
        Return V1
    End Function

    ''' <summary>
    ''' Reads the value at the record offset for channel L plus J with D4int and clamps it to
    ''' F起始频率..F终止频率 (MHz), logging to TVDebug when it had to clamp. A failed read returns the lower
    ''' bound. The function name holds the raw value and V holds the returned, clamped one.
    ''' </summary>
    Function CH_FQ_LOAD(ByVal D() As Byte, ByVal L As Integer, ByVal J As Integer) As Double
        Dim V As Double
        Dim M As String = ""
        Dim V1 As Double = F起始频率
        Dim V2 As Double = F终止频率
        Try
            P = 16 + L * 72 + J 'd4int(D16,16+ch*72+4)
            CH_FQ_LOAD = D4int(D, P)
            V = CH_FQ_LOAD
            If CH_FQ_LOAD < V1 Then
                V = V1
                M = "频率值 < " & V1 & " MHz"
            End If
            If CH_FQ_LOAD > V2 Then
                V = V2
                M = "频率值 > " & V2 & " MHz"
            End If
        Catch ex As Exception
            M = "频率值转换失败"
            V = V1
        End Try
        If M <> "" Then
            DSTFF(TVDebug, True, M, 0)
        End If
        Return V
    End Function

    Sub CB功率级别SC(ByVal ob As Object)
        If Forminit Then Exit Sub
        ' Index 0 leaves bits 0-1 of byte 33 clear and index 1 sets them to 2. The upper six bits
        ' are kept.
        Dim V1 As Integer = ob.SelectedIndex
        Dim V2 As Integer = CHDI(DGV1RI)
        Dim V As Byte = CH(V2, 33) And &HFC
        If V1 = 1 Then
            V = V Or &H2
        End If
        CH(V2, 33) = V
        With AF6数字信道1
            Forminit = True
            ' The cell text comes from language entries 244 and 245 for indexes 0 and 1.
            .DGV1.Rows(DGV1RI).Cells(4).Value = LangStr(244 + V1)
            .CB功率级别.SelectedIndex = V1
            .LTpower.SelectedIndex = V1
            .LTpower.Visible = False
        End With
        Forminit = False
    End Sub

    Sub CB色码SC(ByVal OB As Object)
        If Forminit Then Exit Sub
        Dim V1 As Integer = OB.SelectedIndex 'STLJ[16+CHn*72+12,1]
        Dim V2 As Integer = CHDI(DGV1RI)
        Forminit = True
        With AF6数字信道1
            ' The low nibble of byte 52 is replaced by the colour code, so the index must stay
            ' within 0 to 15 or it spills into bit 4 and up. The high nibble is kept.
            CH(V2, 52) = (CH(V2, 52) And &HF0) + V1
            .CB色码.SelectedIndex = V1
            .DGV1.Rows(DGV1RI).Cells(5).Value = V1.ToString
            .LTCC.Visible = False
        End With
        Forminit = False
    End Sub

    Sub CB时隙SC()
        If Forminit Then Exit Sub
        Dim V1 As Integer = AF6数字信道1.CB时隙.SelectedIndex
        Dim V2 As Integer = CHDI(DGV1RI)
        Forminit = True
        With AF6数字信道1
            ' Bit 5 of byte 52 is the time slot: index 1 sets &H20, index 0 clears it.
            CH(V2, 52) = (CH(V2, 52) And &HDF) Or (V1 * &H20)
            ' Slot indexes 0 and 1 are shown as 1 and 2.
            .DGV1.Rows(DGV1RI).Cells(6).Value = V1 + 1
            .LTSlot.Visible = False
        End With
        Forminit = False
    End Sub
    Sub DGV1控件visible(ByVal BL As Boolean)

        ' Acts only when the form has tabs and the tab named by language entry 17 passes
        ' TCcheckBL.
        If AF.TC.TabPages.Count > 0 Then
            If TCcheckBL(LangStr(17)) Then
                DGV1控件Hide(BL)
            End If
        End If

    End Sub
    Sub DGV1控件Hide(ByVal BL As Boolean)
        Try
            With AF6数字信道1
                .TextBoxD.Visible = BL
                ' The two frequency editors are only ever hidden here, never shown, while the
                ' other editors follow BL. Hiding also resets FreqPP to 0.
                If .UPDrxfreq.Visible Then .UPDrxfreq.Visible = BL
                If .UPDtxfreq.Visible Then .UPDtxfreq.Visible = BL
                .LTpower.Visible = BL
                .LTCC.Visible = BL
                .LTSlot.Visible = BL
                .LTTxContact.Visible = BL
                .LTRxGroup.Visible = BL
                .LTScan.Visible = BL
            End With
        Catch ex As Exception

        End Try
        If Not BL Then
            FreqPP = 0
        End If
    End Sub

    Sub CB发射联系人SC(ByVal OB As Object)
        If Forminit Then Exit Sub
        Dim V1 As Integer = CHDI(DGV1RI)
        Dim V2 As Integer = OB.SelectedIndex
        Dim V3 As String = OB.SelectedItem
        Dim V11 As Integer
        Dim V4 As Integer
        Try
            V2 = OB.SelectedIndex
            V3 = OB.SelectedItem
        Catch ex As Exception
            V2 = -1
        End Try
        If V2 = -1 Then
            DSTFS(TVDebug, True, "Error:联系人 Selectindex=-1", 0)
            Exit Sub
        End If
        ' Item 0 is the no-contact entry and stores 0. Item n stores n and takes the call type of
        ' the contact at list position n − 1 from E4TY, which selects the LBcall text LangStr(117
        ' + type).
        V4 = 0
        If V2 = 0 Then
            V11 = 0
        Else
            V11 = V2
            V4 = E4TY(E4P(V2 - 1))
        End If
        ' The chosen number is written into the channel record at offset 48 with IntToDD.
        IntToDD(CH, V1, 48, V11)
        With AF6数字信道1
            Try
                Forminit = True
                .CB发射联系人.SelectedIndex = V2
                .DGV1.Rows(DGV1RI).Cells(7).Value = V3
                .LTTxContact.Visible = False

                If V2 = 0 Then
                    .LBcall.Text = ""
                Else
                    LBcallTY = V4
                    .LBcall.Text = LangStr(117 + V4)
                End If
            Catch ex As Exception

            End Try

            ' Errors from resetting the alarm jump channel are ignored, so Forminit is still
            ' cleared below.
            Try
                报警跳转信道_Reset(0)
            Catch ex As Exception

            End Try
        End With
        Forminit = False
    End Sub

    Sub CB接收组列表SC(ByVal OB As Object)
        If Forminit Then Exit Sub
        Dim V2 As Integer = OB.SelectedIndex
        Dim V1 As Integer
        If V2 = -1 Then
            Exit Sub
        Else
            V1 = CHDI(DGV1RI)
            ' Stores the receive group list index at offset 50. An index of -1 (no selection)
            ' returns above and leaves the channel untouched.
            IntToDD(CH, V1, 50, V2)
            Forminit = True

            With AF6数字信道1
                .CB接收组列表.SelectedIndex = V2
                .DGV1.Rows(DGV1RI).Cells(8).Value = .CB接收组列表.SelectedItem
                .LTRxGroup.Visible = False
            End With
        End If
        Forminit = False
    End Sub
    Public Sub AF6加密enable(ByVal bl As Boolean)
        With AF6数字信道1
            .CK随机密钥加密.Enabled = bl
            .CK多密钥解密.Enabled = bl
            ' With WorkENC set, the basic key label and combo keep their state. Otherwise,
            ' disabling also resets the key choice to index 0.
            If Not WorkENC Then
                .LB基本加密密钥.Enabled = bl
                .CB加密密钥.Enabled = bl
                Try
                    If bl = False Then .CB加密密钥.SelectedIndex = 0
                Catch ex As Exception

                End Try
            End If
        End With
    End Sub
    Public Sub AF6混合数字enable(ByVal bl As Boolean)
        With AF6混合数字
            .LB基本加密密钥.Enabled = bl
            .CB基本加密密钥.Enabled = bl
        End With
    End Sub
End Module
