Public Class AFcom

    Private Sub AFcom_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AFcom_Lang()
        Get_PortName(ComLS, LTcom)
    End Sub

    ' Update: scans the registry ports again.
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Get_PortName(ComLS, LTcom)
    End Sub

    ' The chosen port is kept (Setting.ini Comport) and selected on the read, write and ISP pages,
    ' which list the same ports in the same order.
    Private Sub BNok_Click(sender As Object, e As EventArgs) Handles BNok.Click
        If LTcom.SelectedIndex >= 0 Then
            Com设置(LTcom.SelectedItem)
            ComList_Indec(LTcom.SelectedIndex)
        End If
        Close()
    End Sub

    Private Sub BNcancel_Click(sender As Object, e As EventArgs) Handles BNcancel.Click
        Close()
    End Sub

End Class
