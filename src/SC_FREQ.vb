' Keeps the frequency spinners on two channel forms inside a band's limits, and copies one
' spinner's value plus an offset into another. Forminit is raised while several controls change
' and lowered once they are done.
Imports System.Windows.Forms

Module SC_FREQ

    Public Sub BNCopyset(ByVal UP As NumericUpDown, ByVal UP1 As NumericUpDown, ByVal FD As NumericUpDown)
        Dim xxx As Double = UP.Value
        Try
            xxx = xxx + FD.Value
            ' The sum is clamped to the global start and stop frequencies, so UP=400 and FD=5 with
            ' a stop of 400 gives 400.
            If xxx < F起始频率 Then xxx = F起始频率
            If xxx > F终止频率 Then xxx = F终止频率
            Forminit = False
            UP1.Value = xxx
        Catch ex As Exception
        End Try
        Forminit = False
    End Sub

    ''' <summary>
    ''' The arguments come maximum first, then minimum.
    ''' </summary>
    Public Sub Freqrange(ByVal Fmax As Double, ByVal Fmin As Double)
        Forminit = True
        With AF6数字信道1
            .UP接收频率.Minimum = Fmin
            .UP发射频率.Minimum = Fmin
            .UPDtxfreq.Minimum = Fmin
            .UPDrxfreq.Minimum = Fmin
            CHFreqStart = Fmin
            .UP接收频率.Maximum = Fmax
            .UP发射频率.Maximum = Fmax
            .UPDtxfreq.Maximum = Fmax
            .UPDrxfreq.Maximum = Fmax
            CHFreqStop = Fmax
        End With
        With AFCA
            .UP接收频率.Minimum = Fmin
            .UP发射频率.Minimum = Fmin
            .UPDTxfreq.Minimum = Fmin
            .UPDrxfreq.Minimum = Fmin
            CHFreqStart = Fmin
            .UP接收频率.Maximum = Fmax
            .UP发射频率.Maximum = Fmax
            .UPDTxfreq.Maximum = Fmax
            .UPDrxfreq.Maximum = Fmax
            CHFreqStop = Fmax
        End With
        Forminit = False
    End Sub
End Module
