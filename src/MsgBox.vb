Module MsgBox
    ''' <summary>
    ''' Shows Msg in the modal box AFmsg with Title as its caption and waits until it is closed.
    ''' No caller reads an answer, so every Code (213, 600, 601, 625) shows only the OK button
    ''' (Button1, which closes the box; the other buttons stay hidden).
    ''' </summary>
    Public Sub FormMsgBox(ByVal Title As String, ByVal Code As Integer, ByVal Msg As String)
        With AFmsg
            .Text = Title
            .LBmsg.Text = Msg
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Same box as FormMsgBox.
    ''' </summary>
    Public Sub FormMsgBox1(ByVal Title As String, ByVal Code As Integer, ByVal Msg As String)
        FormMsgBox(Title, Code, Msg)
    End Sub
End Module
