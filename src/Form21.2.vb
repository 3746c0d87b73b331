Partial Public Class Form21
    Inherits System.Windows.Forms.Form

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
    ''' The point t of the way from p to q.
    ''' </summary>
    Function Naibun(ByVal p As PointF, ByVal q As PointF, ByVal t As Single) As PointF
        Return New PointF(p.X + (q.X - p.X) * t, p.Y + (q.Y - p.Y) * t)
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

    ''' <summary>
    ''' How many lines Gyou2 makes of st at width su (it breaks a line past 27·su px, a full-width
    ''' character being 28 px and two bytes).
    ''' </summary>
    Function Gyousuu(ByVal st As String, ByVal su As Integer) As Integer
        Return -Int(-LenB(st) / (2 * (27 * su \ 28 + 1)))
    End Function

    ''' <summary>
    ''' Lays out a type-2 exercise (miti(16) = 2): the task mon(1) across the top, the n
    ''' sub-questions mon(2..n+1) at x 60 with their labels "(1)".."(n)" put in mon(n+2..2n+1) at
    ''' x 20, and the figure at (750, 50) in 500 px. The answers are mkota(1..n).
    ''' </summary>
    Sub Kumi2(ByVal mon As String(), ByVal n As Integer)
        g.DrawImage(pic, 750, 50, 500, 500)
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, mon(1), 45)
        Dim y0 As Integer = 40 * Gyousuu(mon(1), 45) + 40
        For k As Integer = 1 To n
            Dim y As Integer = y0 + (k - 1) * ((560 - y0) \ n)
            mon(n + 1 + k) = "(" & k.ToString & ")"
            Gyou2(20, y, mon(n + 1 + k), 22)
            Gyou2(60, y, mon(k + 1), 24)
            ' The sub-question's text line is stored as 2000 + its y, its label as the plain y.
            miti(k + 1) = 2000 + y
            miti(n + 1 + k) = y
        Next
        For i As Integer = 1 To 20
            monst(i) = mon(i)
            stkota(i) = mon(i)
        Next
        miti(16) = 2 : miti(17) = 500 : miti(18) = 750 : miti(19) = 50 : miti(20) = 24
        Kotaiti()
        PictureBox1.Image = img
    End Sub

    ''' <summary>
    ''' Lays out a type-3 exercise (miti(16) = 3), a proof with blanks: the task mon(1), the proof
    ''' lines mon(2..13) with blanks "( k )" at x 60, the figure at (790, 50) in 500 px. mon(20) is
    ''' the task without blanks. stkota gets the same lines with each blank filled by mkota(k).
    ''' </summary>
    Sub Kumi3(ByVal mon As String())
        g.DrawImage(pic, 790, 50, 500, 500)
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, mon(1), 45)
        Dim y As Integer = 40 * Gyousuu(mon(1), 45) + 20
        For i As Integer = 2 To 13
            If mon(i) = "" Then Exit For
            Gyou2(60, y, mon(i), 25)
            miti(i) = y
            y += 40 * Gyousuu(mon(i), 25)
        Next
        For i As Integer = 1 To 20
            monst(i) = mon(i)
            If i < 20 Then stkota(i) = mon(i)
            For k As Integer = 1 To 20
                If mkota(k) <> "" And stkota(i) <> "" Then stkota(i) = stkota(i).Replace("( " & k.ToString & " )", mkota(k))
            Next
        Next
        miti(16) = 3 : miti(17) = 500 : miti(18) = 790 : miti(19) = 50 : miti(20) = 25
        Kotaiti()
        PictureBox1.Image = img
    End Sub

    ''' <summary>
    ''' Places the answers "(k) mkota(k)" for 答え one after another, row by row across the 1090 px
    ''' of PictureBox3: itist(k) = row * 1000 + x.
    ''' </summary>
    Sub Kotaiti()
        Dim x, r As Integer
        For k As Integer = 1 To 20
            If mkota(k) = "" Then Continue For
            Dim w As Integer = LenB("(" & k.ToString & ") " & mkota(k)) * 14 + 30
            If (x + w > 1090 And x > 0) Or x >= 1000 Then
                r += 1
                x = 0
            End If
            itist(k) = r * 1000 + x
            x += w
        Next
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        For i As Integer = 1 To 20
            ' itist packs the row (0, 1, 2 at y 0, 50, 100) times 1000 plus x; from 3000 on
            ' nothing is drawn.
            If mkota(i) <> "" And itist(i) < 3000 Then
                Gyou23(itist(i) Mod 1000, (itist(i) \ 1000) * 50, "(" & i.ToString & ") " & mkota(i), 44)
            End If
        Next
        PictureBox3.Image = img3
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        mon1()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        mon2()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        mon3()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        mon4()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        mon5()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        mon6()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        mon7()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        mon8()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        mon9()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        mon10()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        mon11()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        mon12()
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
