' Builds one random angle question. Four points are placed so that segments 1–4 and 2–3 cross at a
' fifth point, and the angles at the four outer vertices and at the crossing are taken as whole
' degrees. The figure, its arcs, its labels and the question text are then drawn. One of three
' random cases decides which angles are printed as numbers and which two become the unknowns x and
' y, whose values go into mkota as answers. At the end the shared arrays monst, stkota, miti and
' itist are filled, so code that reads them sees this question only after mon4 returns.
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls syoki first, then clears and draws through g3, g and pg, and sets monnum to 4.
    ''' </summary>
    Public Sub mon4()
        syoki()
        Button19.Show()


        Dim mons(20) As String
        monnum = 4
        g3.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
        PictureBox3.Image = img3

        Dim px, py As Integer
        Dim t(10) As Integer
        Dim v(10) As Integer
        Dim ax, bx, cx, dx, un As Single
        Dim japan, dorodoro As Integer

        Dim un1, v1 As Integer
        ' un1 and v1 (300) fix the scale of the figure, and un (0.55) is the factor used in every
        ' coordinate formula below.
        un1 = 300
        v1 = 300
        Dim r1 As Integer
        r1 = 50
        un = 0.55
        ' With k = rnd.Next(40, 60), which gives 40..59, t(1) = 105 - 165·k/100, so it runs from
        ' 39 down to about 8. v(1) = 465, and points 1 and 2 share that bottom line.
        t(1) = un1 * (un - 0.2) - un1 * un * rnd.Next(40, 60) / 100
        v(1) = v1 * (1 + un)

        ' Same k range: t(2) = 315 - 165·k/100, from 249 down to about 218, so point 2 always lies
        ' right of point 1.
        t(2) = un1 * (un + 0.5) - un1 * un * rnd.Next(40, 60) / 100
        v(2) = v1 * (1 + un)

        ' t(3) = 49.5 - 165·k/100 with k 0..59, so it can go as low as about -48. The zure shift
        ' fixes negative values later. v(3) = 135 minus up to about 10.
        t(3) = un1 * un * 0.30000000000000004 - un1 * un * rnd.Next(0, 60) / 100
        v(3) = v1 - v1 * un - un * rnd.Next(0, 20)

        ' t(4) runs from 280.5 up to about 378 and v(4) from 135 down to about 103. Point 3 is
        ' upper left and point 4 upper right, so segments 1–4 and 2–3 cross.
        t(4) = un1 * un * 1.7 + un1 * un * rnd.Next(0, 60) / 100
        v(4) = v1 - v1 * un - un * rnd.Next(0, 60)

        t(5) = ((t(4) - t(1)) * (t(3) - t(2)) * (v(2) - v(1)) + t(1) * (t(3) - t(2)) * (v(4) - v(1)) - t(2) * (t(4) - t(1)) * (v(3) - v(2))) / ((t(3) - t(2)) * (v(4) - v(1)) - (t(4) - t(1)) * (v(3) - v(2)))
        v(5) = ((v(4) - v(1)) * t(5)) / (t(4) - t(1)) - ((v(4) - v(1)) * t(1)) / (t(4) - t(1)) + v(1)

        Dim ma, mi, zure As Integer
        ' ma and mi bound the x range of the four outer points. Point 5 lies between them.
        ma = Math.Max(t(1), t(2))
        ma = Math.Max(ma, t(3))
        ma = Math.Max(ma, t(4))
        mi = Math.Min(t(1), t(2))
        mi = Math.Min(mi, t(3))
        mi = Math.Min(mi, t(4))
        ' Shifts every x so that the middle of that range lands on x = 300. For example, mi = -20
        ' and ma = 360 give a middle of 170, so zure = 130.
        zure = -((ma + mi) / 2 - un1)

        ' Screen y grows downward, so v(a) - v(b) is an upward distance. ax is the rise of 1–4
        ' seen from 1. bx is the rise of 2–3 seen from 2 looking left. cx is the direction from 3
        ' down to 1. dx is the rise of 2–4 seen from 2. Rounding to whole degrees keeps every
        ' label an integer and makes the printed A+B and C+D both equal y exactly.
        ax = Math.Round((Math.Atan2(v(1) - v(4), t(4) - t(1))) * 180 / Math.PI)
        bx = Math.Round((Math.Atan2(v(2) - v(3), t(2) - t(3))) * 180 / Math.PI)
        cx = Math.Round((Math.Atan2(v(1) - v(3), t(1) - t(3))) * 180 / Math.PI)
        dx = Math.Round((Math.Atan2(v(2) - v(4), t(4) - t(2))) * 180 / Math.PI)

        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        ' 1–3 and 2–4 close two triangles, 1-3-5 and 2-4-5, which meet at their vertically
        ' opposite angles at point 5.
        pg.DrawLine(pen2b, t(1) + zure, v(1), t(3) + zure, v(3))
        pg.DrawLine(pen2b, t(1) + zure, v(1), t(4) + zure, v(4))
        pg.DrawLine(pen2b, t(2) + zure, v(2), t(3) + zure, v(3))
        pg.DrawLine(pen2b, t(2) + zure, v(2), t(4) + zure, v(4))

        Dim hosin As Integer
        hosin = 50

        ' White strips 50 px at the top, right and bottom and 55 px at the left cut off line ends
        ' that stray into the margins. They come before the arcs and labels, so those are not cut.
        pg.FillRectangle(Brushes.White, 0, 0, un1 * 2, hosin)
        pg.FillRectangle(Brushes.White, 0, 0, 55, v1 * 2)
        pg.FillRectangle(Brushes.White, un1 * 2 - hosin, 0, hosin, v1 * 2)
        pg.FillRectangle(Brushes.White, 0, un1 * 2 - hosin, un1 * 2, hosin)

        ' The prompt asks the student to fill blanks in "an exterior angle of a triangle equals
        ' the sum of the two (interior angles) not adjacent to it", find ∠x and ∠y, and state the
        ' relation among ∠A to ∠D.
        mons(1) = "　下の文の(ア)と(イ)に適語を入れ，(1)～(3)の問いに答えなさい。"
        mons(2) = "　三角形の( ア )は，それと隣り合わない2つの( イ )に等しい。"
        mons(3) = "　∠xの角度を求めなさい。"
        mons(4) = "　∠yの角度を求めなさい。"
        mons(5) = "　∠A,∠B,∠C,∠Dの間に成り立つ式を答えなさい。"
        stkota(1) = "　下の文の(ア)と(イ)に適語を入れ，(1)～(3)の問いに答えなさい。"
        stkota(2) = "　三角形の( ア )は，それと隣り合わない2つの( イ )に等しい。"
        stkota(3) = "　∠xの角度を求めなさい。"
        stkota(4) = "　∠yの角度を求めなさい。"
        stkota(5) = "　∠A,∠B,∠C,∠Dの間に成り立つ式を答えなさい。"
        ' mkota(1) and mkota(4) are the same in every case. The relation holds because both
        ' triangles share the angle at point 5.
        mkota(1) = "ア)外角,　イ)内角の和"
        mkota(4) = "∠A+∠B=∠C+∠D"

        Dim w As Integer
        Dim h As Integer
        Dim r2 As Integer

        ' Picks 0, 1 or 2. Every case draws the same arcs at all five points and differs only in
        ' which become x and y: case 0 puts x at D and y at the crossing, case 1 puts x at A and y
        ' at D, case 2 puts x at C and y at A. B is always given.
        Select Case rnd.Next(0, 3)
            Case 0

                w = t(1) + zure
                h = v(1)
                r2 = 30
                ' GDI+ arc angles run clockwise from +x, so this arc starts on direction 1→3
                ' (180+cx) and ends on 1→4 (360-ax). The number sits 50 px out along the bisector
                ' (540-ax+cx)/2 and the letter 20 px the other way. For example, ax = 40 and cx =
                ' 100 give a sweep of 40° and a bisector at 300°.
                pg.DrawArc(pen2b, w - r2, h - r2, r2 * 2, r2 * 2, 180 + cx, 180 - ax - cx)
                px = w + r1 * Math.Cos((540 - ax + cx) / 180 / 2 * Math.PI) - 23
                py = h + r1 * Math.Sin((540 - ax + cx) / 180 / 2 * Math.PI) - 28
                pg.DrawString((180 - ax - cx).ToString & "°", fnt1, Brushes.Black, px + 3, py)
                px = w - 20 * Math.Cos((540 - ax + cx) / 180 / 2 * Math.PI) - 23
                py = h - 20 * Math.Sin((540 - ax + cx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("B", fntc, Brushes.Black, px + 10, py + 10)

                w = t(2) + zure
                h = v(2)
                r2 = 30
                ' Angle C spans from 2→3 (180+bx) to 2→4 (dx). The second arc at radius 25 marks
                ' it as a double arc.
                pg.DrawArc(pen2b, w - r2, h - r2, r2 * 2, r2 * 2, 180 + bx, 180 - bx - dx)
                r2 = 25
                pg.DrawArc(pen2b, w - r2, h - r2, r2 * 2, r2 * 2, 180 + bx, 180 - bx - dx)
                px = w + r1 * Math.Cos((540 - dx + bx) / 180 / 2 * Math.PI) - 23
                py = h + r1 * Math.Sin((540 - dx + bx) / 180 / 2 * Math.PI) - 28
                pg.DrawString((180 - bx - dx).ToString & "°", fnt1, Brushes.Black, px - 3, py)
                px = w - 20 * Math.Cos((540 - dx + bx) / 180 / 2 * Math.PI) - 23
                py = h - 20 * Math.Sin((540 - dx + bx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("C", fntc, Brushes.Black, px + 10, py + 10)

                w = t(3) + zure
                h = v(3)
                r2 = 65
                ' Angle A opens downward from direction 3→2 (bx) to 3→1 (cx). Its label sits 100
                ' px out because A is narrow.
                pg.DrawArc(pen3b, w - r2, h - r2, r2 * 2, r2 * 2, bx, cx - bx)
                px = w + (r1 + 50) * Math.Cos((cx + bx) / 180 / 2 * Math.PI) - 23
                py = h + (r1 + 50) * Math.Sin((cx + bx) / 180 / 2 * Math.PI) - 28
                pg.DrawString((cx - bx).ToString & "°", fnt1, Brushes.Black, px - 3, py + 12)
                px = w - 10 * Math.Cos((cx + bx) / 180 / 2 * Math.PI) - 23
                py = h - 10 * Math.Sin((cx + bx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("A", fntc, Brushes.Black, px, py)

                w = t(4) + zure
                h = v(4)
                r2 = 60
                ' Angle D runs from 4→2 (180-dx) to 4→1 (180-ax) and is drawn twice, at radii 60
                ' and 65 with different pens.
                pg.DrawArc(pen4b, w - r2, h - r2, r2 * 2, r2 * 2, 180 - dx, dx - ax)
                r2 = 65
                pg.DrawArc(pen1b, w - r2, h - r2, r2 * 2, r2 * 2, 180 - dx, dx - ax)
                px = w + (r1 + 50) * Math.Cos((360 - ax - dx) / 180 / 2 * Math.PI) - 23
                py = h + (r1 + 50) * Math.Sin((360 - ax - dx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("x", fnte, Brushes.Black, px + 10, py - 13)
                px = w - 10 * Math.Cos((360 - ax - dx) / 180 / 2 * Math.PI) - 23
                py = h - 10 * Math.Sin((360 - ax - dx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("D", fntc, Brushes.Black, px, py)

                w = t(5) + zure
                h = v(5)
                r2 = 30
                ' Marks the upper vertical angle at point 5, from 5→3 (180+bx) to 5→4 (360-ax), of
                ' size 180-ax-bx.
                pg.DrawArc(pen2b, w - r2, h - r2, r2 * 2, r2 * 2, 180 + bx, 180 - bx - ax)
                px = w + r1 * Math.Cos((540 + bx - ax) / 180 / 2 * Math.PI) - 23
                py = h + r1 * Math.Sin((540 + bx - ax) / 180 / 2 * Math.PI) - 28
                pg.DrawString("y", fnte, Brushes.Black, px + 5, py - 18)

                ' japan carries the answer for x and dorodoro the answer for y. 180-ax-bx equals
                ' both A+B and C+D.
                japan = dx - ax
                dorodoro = 180 - ax - bx


            Case 1

                w = t(1) + zure
                h = v(1)
                r2 = 30
                pg.DrawArc(pen2b, w - r2, h - r2, r2 * 2, r2 * 2, 180 + cx, 180 - ax - cx)
                px = w + r1 * Math.Cos((540 - ax + cx) / 180 / 2 * Math.PI) - 23
                py = h + r1 * Math.Sin((540 - ax + cx) / 180 / 2 * Math.PI) - 28
                pg.DrawString((180 - ax - cx).ToString & "°", fnt1, Brushes.Black, px + 3, py)
                px = w - 20 * Math.Cos((540 - ax + cx) / 180 / 2 * Math.PI) - 23
                py = h - 20 * Math.Sin((540 - ax + cx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("B", fntc, Brushes.Black, px + 10, py + 10)

                w = t(2) + zure
                h = v(2)
                r2 = 30
                pg.DrawArc(pen2b, w - r2, h - r2, r2 * 2, r2 * 2, 180 + bx, 180 - bx - dx)
                r2 = 25
                pg.DrawArc(pen2b, w - r2, h - r2, r2 * 2, r2 * 2, 180 + bx, 180 - bx - dx)
                px = w + r1 * Math.Cos((540 - dx + bx) / 180 / 2 * Math.PI) - 23
                py = h + r1 * Math.Sin((540 - dx + bx) / 180 / 2 * Math.PI) - 28
                pg.DrawString((180 - bx - dx).ToString & "°", fnt1, Brushes.Black, px - 3, py)
                px = w - 20 * Math.Cos((540 - dx + bx) / 180 / 2 * Math.PI) - 23
                py = h - 20 * Math.Sin((540 - dx + bx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("C", fntc, Brushes.Black, px + 10, py + 10)

                w = t(3) + zure
                h = v(3)
                r2 = 65
                pg.DrawArc(pen3b, w - r2, h - r2, r2 * 2, r2 * 2, bx, cx - bx)
                px = w + (r1 + 50) * Math.Cos((cx + bx) / 180 / 2 * Math.PI) - 23
                py = h + (r1 + 50) * Math.Sin((cx + bx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("x", fnte, Brushes.Black, px + 2, py - 10)
                px = w - 10 * Math.Cos((cx + bx) / 180 / 2 * Math.PI) - 23
                py = h - 10 * Math.Sin((cx + bx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("A", fntc, Brushes.Black, px, py)

                w = t(4) + zure
                h = v(4)
                r2 = 60
                pg.DrawArc(pen4b, w - r2, h - r2, r2 * 2, r2 * 2, 180 - dx, dx - ax)
                r2 = 65
                pg.DrawArc(pen1b, w - r2, h - r2, r2 * 2, r2 * 2, 180 - dx, dx - ax)
                px = w + (r1 + 50) * Math.Cos((360 - ax - dx) / 180 / 2 * Math.PI) - 23
                py = h + (r1 + 50) * Math.Sin((360 - ax - dx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("y", fnte, Brushes.Black, px + 8, py - 10)
                px = w - 10 * Math.Cos((360 - ax - dx) / 180 / 2 * Math.PI) - 23
                py = h - 10 * Math.Sin((360 - ax - dx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("D", fntc, Brushes.Black, px, py)

                w = t(5) + zure
                h = v(5)
                r2 = 30
                pg.DrawArc(pen2b, w - r2, h - r2, r2 * 2, r2 * 2, 180 + bx, 180 - bx - ax)
                px = w + r1 * Math.Cos((540 + bx - ax) / 180 / 2 * Math.PI) - 23
                py = h + r1 * Math.Sin((540 + bx - ax) / 180 / 2 * Math.PI) - 28
                pg.DrawString((180 - ax - bx).ToString & "°", fnt1, Brushes.Black, px - 3, py + 5)

                ' Here x is angle A and y is angle D.
                japan = cx - bx
                dorodoro = dx - ax

            Case 2
                w = t(1) + zure
                h = v(1)
                r2 = 30
                pg.DrawArc(pen2b, w - r2, h - r2, r2 * 2, r2 * 2, 180 + cx, 180 - ax - cx)
                px = w + r1 * Math.Cos((540 - ax + cx) / 180 / 2 * Math.PI) - 23
                py = h + r1 * Math.Sin((540 - ax + cx) / 180 / 2 * Math.PI) - 28
                pg.DrawString((180 - ax - cx).ToString & "°", fnt1, Brushes.Black, px + 3, py)
                px = w - 20 * Math.Cos((540 - ax + cx) / 180 / 2 * Math.PI) - 23
                py = h - 20 * Math.Sin((540 - ax + cx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("B", fntc, Brushes.Black, px + 10, py + 10)

                w = t(2) + zure
                h = v(2)
                r2 = 30
                pg.DrawArc(pen2b, w - r2, h - r2, r2 * 2, r2 * 2, 180 + bx, 180 - bx - dx)
                r2 = 25
                pg.DrawArc(pen2b, w - r2, h - r2, r2 * 2, r2 * 2, 180 + bx, 180 - bx - dx)
                px = w + r1 * Math.Cos((540 - dx + bx) / 180 / 2 * Math.PI) - 23
                py = h + r1 * Math.Sin((540 - dx + bx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("x", fnte, Brushes.Black, px + 5, py - 5)
                px = w - 20 * Math.Cos((540 - dx + bx) / 180 / 2 * Math.PI) - 23
                py = h - 20 * Math.Sin((540 - dx + bx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("C", fntc, Brushes.Black, px + 10, py + 10)

                w = t(3) + zure
                h = v(3)
                r2 = 65
                pg.DrawArc(pen3b, w - r2, h - r2, r2 * 2, r2 * 2, bx, cx - bx)
                px = w + (r1 + 50) * Math.Cos((cx + bx) / 180 / 2 * Math.PI) - 23
                py = h + (r1 + 50) * Math.Sin((cx + bx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("y", fnte, Brushes.Black, px, py - 10)
                px = w - 10 * Math.Cos((cx + bx) / 180 / 2 * Math.PI) - 23
                py = h - 10 * Math.Sin((cx + bx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("A", fntc, Brushes.Black, px, py)

                w = t(4) + zure
                h = v(4)
                r2 = 60
                pg.DrawArc(pen4b, w - r2, h - r2, r2 * 2, r2 * 2, 180 - dx, dx - ax)
                r2 = 65
                pg.DrawArc(pen1b, w - r2, h - r2, r2 * 2, r2 * 2, 180 - dx, dx - ax)
                px = w + (r1 + 50) * Math.Cos((360 - ax - dx) / 180 / 2 * Math.PI) - 23
                py = h + (r1 + 50) * Math.Sin((360 - ax - dx) / 180 / 2 * Math.PI) - 28
                pg.DrawString((dx - ax).ToString & "°", fnt1, Brushes.Black, px - 3, py + 13)
                px = w - 10 * Math.Cos((360 - ax - dx) / 180 / 2 * Math.PI) - 23
                py = h - 10 * Math.Sin((360 - ax - dx) / 180 / 2 * Math.PI) - 28
                pg.DrawString("D", fntc, Brushes.Black, px, py)

                w = t(5) + zure
                h = v(5)
                r2 = 30
                pg.DrawArc(pen2b, w - r2, h - r2, r2 * 2, r2 * 2, 180 + bx, 180 - bx - ax)
                px = w + r1 * Math.Cos((540 + bx - ax) / 180 / 2 * Math.PI) - 23
                py = h + r1 * Math.Sin((540 + bx - ax) / 180 / 2 * Math.PI) - 28
                pg.DrawString((180 - ax - bx).ToString & "°", fnt1, Brushes.Black, px - 3, py + 5)

                ' Here x is angle C and y is angle A.
                japan = 180 - bx - dx
                dorodoro = cx - bx

        End Select

        ' Answers are stored after the Select, so whichever case ran fills mkota(2) with x and
        ' mkota(3) with y.
        mkota(2) = japan.ToString & "°"
        mkota(3) = dorodoro.ToString & "°"


        ' Copies pic into a 550×550 area at (750, 50). miti(17..19) repeat these numbers below.
        g.DrawImage(pic, 750, 50, 550, 550)

        gyou2(0, 0, "問", 5)
        gyou2(20, 0, mons(1), 45)
        ' The second argument steps through 100, 220, 340 and 460 for the four sub-questions.
        ' miti(6..9) repeat these values and miti(2..5) hold them plus 2000.
        gyou2(60, 100, mons(2), 22)
        gyou2(60, 220, mons(3), 22)
        gyou2(60, 340, mons(4), 22)
        gyou2(60, 460, mons(5), 22)

        mons(6) = "(1)"
        mons(7) = "(2)"
        mons(8) = "(3)"
        mons(9) = "(4)"
        stkota(6) = "(1)"
        stkota(7) = "(2)"
        stkota(8) = "(3)"
        stkota(9) = "(4)"
        gyou2(20, 100, mons(6), 22)
        gyou2(20, 220, mons(7), 22)
        gyou2(20, 340, mons(8), 22)
        gyou2(20, 460, mons(9), 22)


        itist(1) = 0
        itist(2) = 400
        itist(3) = 600
        itist(4) = 1000
        itist(5) = 1300
        itist(6) = 1600
        itist(7) = 2000
        itist(8) = 2300

        ' mons(10..20) are never assigned in this method, so monst(10..20) receive Nothing. Index
        ' 0 is not copied.
        For i1 = 1 To 20

            monst(i1) = mons(i1)

        Next i1

        miti(1) = 0
        miti(2) = 2100
        miti(3) = 2220
        miti(4) = 2340
        miti(5) = 2460
        miti(6) = 100
        miti(7) = 220
        miti(8) = 340
        miti(9) = 460
        ' miti(20) repeats the 22 passed to gyou2 for every sub-question line.
        miti(16) = 2
        miti(17) = 550
        miti(18) = 750
        miti(19) = 50
        miti(20) = 22

        ' Assigned after all drawing through g is done.
        PictureBox1.Image = img


    End Sub
End Class
