''' <summary>
''' Paints a framed caption box: the caption text is drawn in Titlecolor near the top left, and a
''' border in colour BC and width BS runs around the control through the vertical middle of the
''' caption, with a gap where the text sits. OnPaint lets the base class paint first, then clears to
''' BackColor and redraws everything itself.
''' </summary>
Public Class UGbox
#Region "属性"

    Public Property Titlecolor As Color = Color.Black

    Public Property BC As Color = Color.Black

    Public Property BS As Integer = 1

#End Region

    ''' <summary> 绘制带标题颜色、边框颜色和边框宽度的分组框 </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics

        ' Keeping the right and bottom lines two pixels in from the edges keeps them inside the
        ' client area.
        Dim L = Me.Width - 2
        Dim H = Me.Height - 2
        Dim size As System.Drawing.SizeF = g.MeasureString(Me.Text, Me.Font)
        Dim hh As Single = size.Height / 2  '文字的一半高度
        Dim ww As Single = size.Width       '文字宽度
        Dim Pen As System.Drawing.Pen = New System.Drawing.Pen(Me.BC, CSng(Me.BS))
        Dim Brush As New System.Drawing.SolidBrush(Me.Titlecolor)
        Try
            g.Clear(Me.BackColor)
            e.Graphics.DrawString(Me.Text, Me.Font, Brush, 7, 0)
            g.DrawLine(Pen, 1, hh, 6, hh)           '上横线
            ' The caption starts at x=7, so a 40-pixel caption leaves the top line as segments 1–6
            ' and 48–L, with one free pixel on each side of the text.
            g.DrawLine(Pen, ww + 8, hh, L, hh)      '上横线
            g.DrawLine(Pen, 1, hh, 1, H)            '左侧
            g.DrawLine(Pen, 1, H, L, H)             '下横线
            g.DrawLine(Pen, L, hh, L, H)            '右侧
        Catch ex As Exception
        End Try
        Pen.Dispose()
        Brush.Dispose()
    End Sub

End Class
