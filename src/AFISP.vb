''' <summary>
''' Chooses a serial port and probes the radio on it. Loading fills the port list, a selection
''' applies the port, and the upgrade button runs the connection handshake and reports the result.
''' </summary>
Public Class AFISP

    Private Sub AFISP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AFISP_lang()
        CBcomlistINIT(CBcomlist, True)
    End Sub

    Private Sub CBcomlist_DropDown(sender As Object, e As EventArgs) Handles CBcomlist.DropDown
        ComlistDropDown(CBcomlist)
    End Sub

    Private Sub CBcomlist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBcomlist.SelectedIndexChanged
        If Forminit Then Exit Sub
        Com设置1(CBcomlist)
    End Sub

    ' Finds the port the radio answers on and selects it; src holds no firmware transfer.
    Private Sub BN升级_Click(sender As Object, e As EventArgs) Handles BN升级.Click
        ' ISPmode blocks a second click while a probe runs, and it is cleared when the probe ends.
        If ISPmode Then Exit Sub
        ISPList.Items.Clear()
        ISPmode = True
        ISPFF(True, LangStr(538), 0)
        Dim OK As Boolean = HandConnectISP(True, True, 3)
        If OK Then
            ' On success, the first port in Com可用清单 is shown with the model name and MCU version
            ' read back.
            ISPFF(True, Com可用清单(0) & " " & ModelnameR & " " & Trim(MCUversionR), 0)
        Else
            ISPFF(True, LangStr(530), 0)
        End If
        ISPmode = False
        If OK = False Then FormMsgBox(LangStr(500), 213, LangStr(530))
    End Sub

End Class
