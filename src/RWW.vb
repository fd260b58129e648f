''' <summary>
''' Saves edited settings into byte blocks by calling the save routines in a fixed order, stopping
''' at the first one that reports failure; it also fills repeated fixed-size records in a buffer
''' with 0xFF.
''' </summary>
Module RWW

    '这个是用于向块中存入数据
    '   成功返回true，失败返回false
    Public Function DataToWrite() As Boolean

        Try
            Call RWW2.WW01回存写频日期()

            Call ZZ_name.别名回存WW(SC.WW01, 160, Adim.Modelname)
            Call RWW0.回存WW02_E7()
            Call RWW0.回存WW04()
            ' From here on, a False result ends the run and leaves the later blocks unwritten.
            Adim.Runcode = RWW0.回存WW04E5()
            If Adim.Runcode = False Then Return False
            Adim.Runcode = RWW0.回存WW05()
            If Adim.Runcode = False Then Return False
            Adim.Runcode = RWW0.回存WW06_扫描()
            If Adim.Runcode = False Then Return False
            Adim.Runcode = RWW0.回存WW07_区域()
            If Adim.Runcode = False Then Return False
            Adim.Runcode = RWW0.回存W08_信道()
            If Adim.Runcode = False Then Return False
            Adim.Runcode = RWW0.回存WWML_短信()
            Return Adim.Runcode

        Catch ex As Exception
            ' An exception from any step also gives False.
            Return False
        End Try

    End Function
    '1清空块，即写一个范围内的0xff
    Public Sub WWclear(WWxx() As Byte, Max As Integer, JJJ As Integer, NNN As Integer) ' 数组，数量，地址偏移，长度
        Dim i, j As Integer
        For i = 0 To Max - 1
            ' Record i starts at JJJ + i*NNN; for example, JJJ=16, NNN=32 and i=2 gives 80.
            Adim.P = JJJ + i * NNN
            For j = 0 To NNN - 1
                WWxx(Adim.P + j) = 255
            Next
        Next
    End Sub

End Module
