Partial Public Class Form21
    Inherits Kumi

    ''' <summary>
    ''' Draws parallelogram ABCD on a cleared pic: B at the lower left, BC w px along the bottom,
    ''' BA l px at kaku° above BC, centred on (300, 340), with its labels; with taikaku also the
    ''' diagonals and their crossing O. Returns A, B, C, D, O in p(0)..p(4).
    ''' </summary>
    Function Sikaku(ByVal w As Single, ByVal l As Single, ByVal kaku As Single, ByVal taikaku As Boolean) As PointF()
        Dim dx As Single = l * Math.Cos(kaku * Math.PI / 180), dy As Single = l * Math.Sin(kaku * Math.PI / 180)
        Dim bx As Single = 300 - (w + dx) / 2, by As Single = 340 + dy / 2
        Dim p As PointF() = {New PointF(bx + dx, by - dy), New PointF(bx, by), New PointF(bx + w, by), New PointF(bx + w + dx, by - dy), New PointF(300, 340)}
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        Zukei(pg, {p(0), p(1), p(2), p(3)}, "ABCD", fntc)
        If taikaku Then
            pg.DrawLine(pen2b, p(0), p(2))
            pg.DrawLine(pen2b, p(1), p(3))
            ' O goes into the wedge BOC, which no exercise marks.
            Kakudo(pg, p(4), p(1), p(2), 0, "O", fntc)
        End If
        Return p
    End Function

    ''' <summary>
    ''' Marks ABCD in p(0..3): with hen a tick on each side (all four equal), with kado a
    ''' right-angle mark at each corner.
    ''' </summary>
    Sub Sirusi(ByVal p As PointF(), ByVal hen As Boolean, ByVal kado As Boolean)
        For i As Integer = 0 To 3
            If hen Then Touhen(pg, p(i), p((i + 1) Mod 4), 1)
            If kado Then Tyokkaku(pg, p(i), p((i + 1) Mod 4), p((i + 3) Mod 4))
        Next
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Form24.Close()
        Form24.Show()
    End Sub

    ''' <summary>
    ''' The hint windows are default instances: they close with this form.
    ''' </summary>
    Private Sub Form21_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Form25.Close()
        Form26.Close()
        Form27.Close()
        Form28.Close()
        Form29.Close()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Form27.Close()
        Form27.Show()
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Form26.Close()
        Form26.Show()
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Form28.Close()
        Form28.Show()
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Form29.Close()
        Form29.Show()
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Form25.Close()
        Form25.Show()
        Form26.Close()
        Form26.Show()
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Form26.Close()
        Form26.Show()
        Form28.Close()
        Form28.Show()
        Form29.Close()
        Form29.Show()
    End Sub
End Class
