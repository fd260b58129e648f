Public Class AFCAN

    ' Shows the dialog with the page's amount, the current channel's settings and frequencies
    ' (band limits as the page's editors); True when closed with OK.
    Public Function Ask(N As NumericUpDown, RX As NumericUpDown, TX As NumericUpDown) As Boolean
        ' Relabelled after the copy: the page leaves its two-item Tx admit list unrelabelled.
        EditorsCopy(AFCA, Me, True) : AFCAN_Lang()
        UP数量.Maximum = N.Maximum
        UP数量.Value = N.Value
        UP接收频率.Minimum = F起始频率 : UP接收频率.Maximum = F终止频率
        UP发射频率.Minimum = F起始频率 : UP发射频率.Maximum = F终止频率
        UP接收频率.Value = RX.Value
        UP发射频率.Value = TX.Value
        Return ShowDialog() = DialogResult.OK
    End Function

    ' Synchronize keeps Tx equal to Rx; Talkaround is offered only while they differ.
    Private Sub Freq_Changed(sender As Object, e As EventArgs) Handles CK频率同步.CheckedChanged, UP接收频率.ValueChanged, UP发射频率.ValueChanged
        If CK频率同步.Checked Then UP发射频率.Value = UP接收频率.Value
        TalkaroundSet(CK脱网, UP接收频率, UP发射频率)
    End Sub

    ' The amount, less the channels whose frequencies would pass the band's stop frequency.
    Public Function Amount() As Integer
        Dim N As Integer = 0, F As Decimal = Math.Max(UP接收频率.Value, UP发射频率.Value)
        Do While N < UP数量.Value AndAlso F + N * UP频率间隔.Value / 1000 <= F终止频率
            N += 1
        Loop
        Return N
    End Function

    ' New channel K (from 0) of record A gets start + K * interval, as the page's frequency editors store it.
    Public Sub FreqSet(A As Integer, K As Integer)
        FreqToCH(CH, A, 36, UP接收频率.Value + K * UP频率间隔.Value / 1000)
        FreqToCH(CH, A, 40, UP发射频率.Value + K * UP频率间隔.Value / 1000)
    End Sub

End Class
