' Builds two randomized geometry questions: one on isosceles triangles (mon9) and one on a
' congruent-triangle proof between parallel lines (mon10). Each method draws the figure, puts it
' on the form with DrawImage, then fills shared arrays: mon holds the question text, which is
' copied into monst and laid out with gyou2, stkota holds the full statement, and mkota holds the
' answers. Each also fills itist and miti with offsets, and finally assigns img to
' PictureBox1.Image. Both start by calling syoki() and setting monnum (9 or 10), so later code can
' tell which question is on screen.
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    '42二等辺三角形の性質
    Public Sub mon9()
        syoki()
        Button23.Show()

        Dim mon(20) As String
        ' mon10 sets 10 and shows Button24 instead, so monnum and the visible button always match
        ' the question drawn.
        monnum = 9

        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)

        pg.FillRectangle(Brushes.White, 0, 0, pic.Width, pic.Height)

        Dim cen, cen2, xx, yy As Integer
        Dim kakei(10), kakev(10) As Integer

        Dim kakud As Single
        Dim r As Integer

        Dim hak As Integer
        Dim hanx, hany As Integer

        Dim cntr As Integer

        cen = 300
        cen2 = 300
        hak = 50

        kakud = 0.5
        ' Here kakud is a ratio of 0.5, not an angle. kakei(8) is half of base BC: 150 × 55/100 =
        ' 82.5 up to 150 × 150/100 = 225, rounded to an integer. B and C then sit that far either
        ' side of x = 300 on the line y = 450.
        kakei(8) = cen * kakud * rnd.Next(55, 151) / 100
        kakei(1) = cen - kakei(8)
        kakev(1) = cen2 * (1 + kakud)

        kakei(2) = cen + kakei(8)
        kakev(2) = cen2 * (1 + kakud)

        kakei(3) = cen
        ' For a wide base (half above 150) the apex A is placed at a random height between y = 150
        ' and y = 225. Otherwise it stays at y = 150, so the triangle never becomes too flat.
        ' Example: half 225 with rnd 50 gives y = 300 − 75 = 225, a height of 225, so the base
        ' angle is 45°.
        If kakei(8) > 150 Then
            kakev(3) = cen2 * 2 * kakud - cen2 * kakud * rnd.Next(50, 101) / 100
        Else
            kakev(3) = cen2 * (1 - kakud)
        End If


        '角=atan2(-(終座標y - 開始座標y), 終座標x - 開始座標x)
        kakud = Math.Round(Math.Atan2(kakev(1) - kakev(3), kakei(3) - kakei(1)) * 180.0 / Math.PI)
        ' kakud now holds the base angle in whole degrees. D is where the bisector of angle B
        ' meets AC. The bisector rises at tan(θ/2) and AC falls from C at tan θ, so they meet at
        ' dx = 2h·tanθ / (tanθ + tan(θ/2)). At first kakei(5) holds that offset from B.
        kakei(5) = CInt(2 * kakei(8) * Math.Tan(kakud / 180 * Math.PI) / (Math.Tan(kakud / 180 * Math.PI) + Math.Tan(kakud / 2 / 180 * Math.PI)))
        kakev(5) = CInt(kakev(1) - Math.Tan(kakud / 2 / 180 * Math.PI) * kakei(5))
        ' Turns the offset into an absolute x. This must run after kakev(5) is computed, because
        ' kakev(5) uses the offset.
        kakei(5) = kakei(1) + kakei(5)

        pg.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        pg.DrawLine(pen2b, kakei(1), kakev(1), kakei(2), kakev(2))
        pg.DrawLine(pen2b, kakei(3), kakev(3), kakei(1), kakev(1))
        pg.DrawLine(pen2b, kakei(2), kakev(2), kakei(3), kakev(3))

        Dim hb1 As Integer
        hb1 = 50
        ' Whites out a 50-pixel top band, a 55-pixel left band and 50-pixel right and bottom
        ' bands, then writes the given fact AB=AC in the cleared top-left corner.
        pg.FillRectangle(Brushes.White, 0, 0, cen * 2, hb1)
        pg.FillRectangle(Brushes.White, 0, 0, 55, cen2 * 2)
        pg.FillRectangle(Brushes.White, cen * 2 - hb1, 0, hb1, cen2 * 2)
        pg.FillRectangle(Brushes.White, 0, cen * 2 - hb1, cen * 2, hb1)

        pg.DrawString("AB=AC", fntc, Brushes.Black, 0, 0)

        ' Picks one of four variants at random. In 0 the apex angle is given and x is a base
        ' angle. In 1 a base angle is given and x is the apex. In 2 x is the right angle at the
        ' foot of the apex bisector. In 3 x is angle BDC, where BD bisects angle B.
        Select Case rnd.Next(0, 4)
            Case 0

                pg.DrawString("A", fntc, Brushes.Black, kakei(3) - 22, kakev(3) - 50)
                pg.DrawString("B", fntc, Brushes.Black, kakei(1) - 47, kakev(1) - 22)
                pg.DrawString("C", fntc, Brushes.Black, kakei(2) + 2, kakev(2) - 22)

                xx = kakei(1)
                yy = kakev(1)
                r = 25

                ' Angles here run clockwise from the +x axis, so a sweep of −kakud opens upward
                ' from BC toward BA, covering the base angle at B.
                pg.DrawArc(pen2b, xx - r, yy - r, r * 2, r * 2, 0, -kakud)

                ' The label goes 50 pixels from B along half the base angle, so it sits inside the
                ' arc. The −23/−28 offsets shift the text box from its top-left corner.
                hanx = xx + hak * Math.Cos(-kakud / 180 / 2 * Math.PI) - 23
                hany = yy + hak * Math.Sin(-kakud / 180 / 2 * Math.PI) - 28
                pg.DrawString("x", fnte, Brushes.Black, hanx + 2, hany + 2)


                xx = kakei(3)
                yy = kakev(3)
                hanx = xx + hak * Math.Cos(90 / 180 * Math.PI) - 23
                hany = yy + hak * Math.Sin(90 / 180 * Math.PI) - 28

                ' When the apex angle is 45° or less, a bigger radius of 50 is used and the text
                ' is moved lower, so the label is not squeezed between the sides.
                If 180 - 2 * kakud > 45 Then
                    r = 30
                    pg.DrawString((180 - 2 * kakud).ToString + "°", fnt1, Brushes.Black, hanx - 5, hany + 15)
                Else
                    pg.DrawString((180 - 2 * kakud).ToString + "°", fnt1, Brushes.Black, hanx - 5, hany + 55)
                    r = 50
                End If
                ' From A, side AC points down-right at θ clockwise and AB at 180−θ. Starting at
                ' kakud and sweeping 180−2·kakud therefore spans exactly the interior apex angle.
                pg.DrawArc(pen2b, xx - r, yy - r, r * 2, r * 2, kakud, 180 - 2 * kakud)
                ' Case 0 answer: with the apex angle shown as 180−2θ, x is the base angle θ.
                cntr = kakud

            Case 1

                pg.DrawString("A", fntc, Brushes.Black, kakei(3) - 22, kakev(3) - 50)
                pg.DrawString("B", fntc, Brushes.Black, kakei(1) - 47, kakev(1) - 22)
                pg.DrawString("C", fntc, Brushes.Black, kakei(2) + 2, kakev(2) - 22)

                xx = kakei(1)
                yy = kakev(1)
                r = 25

                pg.DrawArc(pen2b, xx - r, yy - r, r * 2, r * 2, 0, -kakud)

                hanx = xx + hak * Math.Cos(-kakud / 180 / 2 * Math.PI) - 23
                hany = yy + hak * Math.Sin(-kakud / 180 / 2 * Math.PI) - 28

                pg.DrawString(kakud.ToString + "°", fnt1, Brushes.Black, hanx, hany + 15)


                xx = kakei(3)
                yy = kakev(3)
                hanx = xx + hak * Math.Cos(90 / 180 * Math.PI) - 23
                hany = yy + hak * Math.Sin(90 / 180 * Math.PI) - 28

                If 180 - 2 * kakud > 45 Then
                    pg.DrawString("x", fnte, Brushes.Black, hanx + 3, hany + 2)
                    r = 30
                Else

                    pg.DrawString("x", fnte, Brushes.Black, hanx + 3, hany + 25)
                    r = 50
                End If
                pg.DrawArc(pen2b, xx - r, yy - r, r * 2, r * 2, kakud, 180 - 2 * kakud)
                ' Case 1 answer: the apex angle, 180 minus two base angles, e.g. θ = 63 gives 54.
                cntr = 180 - 2 * kakud
            Case 2

                pg.DrawString("A", fntc, Brushes.Black, kakei(3) - 22, kakev(3) - 50)
                pg.DrawString("B", fntc, Brushes.Black, kakei(1) - 47, kakev(1) - 22)
                pg.DrawString("C", fntc, Brushes.Black, kakei(2) + 2, kakev(2) - 22)
                ' D is labelled at (cen, y of BC), the midpoint of BC. Because the triangle is
                ' symmetric about x = cen, this is where the apex bisector meets the base.
                pg.DrawString("D", fntc, Brushes.Black, cen - 25 + 2, kakev(2) + 5)


                pg.DrawString("∠BAD=∠CAD", fntc, Brushes.Black, 0, 0 + 40)

                pg.DrawLine(pen2b, kakei(3), kakev(3), cen, kakev(1))

                xx = kakei(1)
                yy = kakev(1)
                r = 25

                pg.DrawArc(pen2b, xx - r, yy - r, r * 2, r * 2, 0, -kakud)

                hanx = xx + hak * Math.Cos(-kakud / 180 / 2 * Math.PI) - 23
                hany = yy + hak * Math.Sin(-kakud / 180 / 2 * Math.PI) - 28

                pg.DrawString(kakud.ToString + "°", fnt1, Brushes.Black, hanx, hany + 15)


                xx = kakei(3)
                yy = kakev(3)
                hanx = xx + hak * Math.Cos(90 / 180 * Math.PI) - 23
                hany = yy + hak * Math.Sin(90 / 180 * Math.PI) - 28

                If 180 - 2 * kakud > 45 Then
                    r = 30
                Else
                    r = 50
                End If
                pg.DrawArc(pen2b, xx - r, yy - r, r * 2, r * 2, kakud, 180 - 2 * kakud)

                xx = cen
                yy = kakev(1)
                r = 25
                ' Two nested quarter arcs from −90° sweeping 90° mark the upper-right corner at D
                ' as a right angle. The answer stored below is 90 for every triangle.
                pg.DrawArc(pen2b, xx - r, yy - r, r * 2, r * 2, -90, 90)
                r = 20
                pg.DrawArc(pen2b, xx - r, yy - r, r * 2, r * 2, -90, 90)

                hanx = xx + hak * Math.Cos(-45 / 180 * Math.PI) - 23
                hany = yy + hak * Math.Sin(-45 / 180 * Math.PI) - 28
                pg.DrawString("x", fnte, Brushes.Black, hanx, hany)

                cntr = 90
            Case 3

                ' Rounds an odd base angle up to an even one, so kakud/2 and the answer 180 −
                ' kakud − kakud/2 are whole numbers. The figure and D were already computed from
                ' the unrounded angle.
                If kakud Mod 2 = 0 Then
                    kakud = kakud
                Else
                    kakud = kakud + 1
                End If

                pg.DrawString("A", fntc, Brushes.Black, kakei(3) - 22, kakev(3) - 50)
                pg.DrawString("B", fntc, Brushes.Black, kakei(1) - 47, kakev(1) - 22)
                pg.DrawString("C", fntc, Brushes.Black, kakei(2) + 2, kakev(2) - 22)
                pg.DrawString("D", fntc, Brushes.Black, kakei(5) + 20, kakev(5) - 20)

                pg.DrawString("∠ABD=∠CBD", fntc, Brushes.Black, 0, 0 + 40)

                pg.DrawLine(pen2b, kakei(1), kakev(1), kakei(5), kakev(5))

                xx = kakei(5)
                yy = kakev(5)
                r = 25
                ' Marks angle BDC at D. Direction D→C lies at kakud clockwise, and sweeping 180 −
                ' kakud − kakud/2 reaches D→B, the angle sum of triangle BDC.
                pg.DrawArc(pen2b, xx - r, yy - r, r * 2, r * 2, kakud, 180 - kakud - kakud / 2)

                hanx = xx + hak * Math.Cos((180 + kakud / 2) / 180 / 2 * Math.PI) - 23
                hany = yy + hak * Math.Sin((180 + kakud / 2) / 180 / 2 * Math.PI) - 28
                pg.DrawString("x", fnte, Brushes.Black, hanx, hany - 10)

                xx = kakei(1)
                yy = kakev(1)
                r = 35

                pg.DrawArc(pen2b, xx - r, yy - r, r * 2, r * 2, 0, -kakud)


                hanx = xx + hak * Math.Cos(-kakud / 180 / 2 * Math.PI) - 23
                hany = yy + hak * Math.Sin(-kakud / 180 / 2 * Math.PI) - 28

                xx = kakei(3)
                yy = kakev(3)
                hanx = xx + hak * Math.Cos(90 / 180 * Math.PI) - 23
                hany = yy + hak * Math.Sin(90 / 180 * Math.PI) - 28

                If 180 - 2 * kakud > 45 Then
                    r = 30
                    pg.DrawString((180 - 2 * kakud).ToString + "°", fnt1, Brushes.Black, hanx - 5, hany + 15)
                Else
                    pg.DrawString((180 - 2 * kakud).ToString + "°", fnt1, Brushes.Black, hanx - 5, hany + 55)
                    r = 50
                End If

                pg.DrawArc(pen2b, xx - r, yy - r, r * 2, r * 2, kakud, 180 - 2 * kakud)
                ' Example: θ = 63 becomes 64, giving 180 − 64 − 32 = 84. The apex label above also
                ' uses the rounded 64 (showing 52°), which keeps the given angles and the answer
                ' consistent.
                cntr = 180 - kakud - kakud / 2
        End Select

        ' mkota(4) holds only the numeric answer for question (4); mkota(1) to mkota(3) are the
        ' fixed word answers below.
        mkota(4) = cntr.ToString + "°"

        ' The texts ask for blanks (ア) to (オ) plus the x question. stkota receives the same
        ' strings, because no part of this question needs a different full-text version.
        mon(1) = "　次の文の(1)～(3)の(ア)～(オ)に適語を入れ，(4)の問いに答えなさい。"
        mon(2) = "　二等辺三角形の( ア )は等しい。"
        mon(3) = "　二等辺三角形の( イ )の二等分線は，( ウ )に２等分する。"
        mon(4) = "　( エ )が等しい三角形は，それらの角を( オ )とする二等辺三角形である。"
        mon(5) = "　∠xの値を求めなさい。"

        stkota(1) = mon(1)
        stkota(2) = mon(2)
        stkota(3) = mon(3)
        stkota(4) = mon(4)
        stkota(5) = mon(5)

        mkota(1) = "ア)底角"
        mkota(2) = "イ)頂角,ウ)底辺を垂直"
        mkota(3) = "エ)２つの角,オ)底角"


        mon(6) = "(1)"
        mon(7) = "(2)"
        mon(8) = "(3)"
        mon(9) = "(4)"

        stkota(6) = "(1)"
        stkota(7) = "(2)"
        stkota(8) = "(3)"
        stkota(9) = "(4)"


        ' The figure is drawn into a 500×500 area at (775, 50). miti(17) to miti(19) below repeat
        ' those numbers.
        g.DrawImage(pic, 775, 50, 500, 500)

        itist(1) = 0
        itist(2) = 400
        itist(3) = 1000
        itist(4) = 1400

        ' Copies every slot 1–20, so slots that mon9 never sets (10–20) are copied as Nothing.
        For ab = 1 To 20
            monst(ab) = mon(ab)
        Next

        gyou2(0, 0, "問", 5)
        gyou2(20, 0, mon(1), 45)
        gyou2(60, 80, mon(2), 23)
        gyou2(60, 200, mon(3), 23)
        gyou2(60, 320, mon(4), 23)
        gyou2(60, 440, mon(5), 23)

        gyou2(20, 80, mon(6), 23)
        gyou2(20, 200, mon(7), 23)
        gyou2(20, 320, mon(8), 23)
        gyou2(20, 440, mon(9), 23)


        ' miti(6) to miti(9) repeat the y positions passed to gyou2 for the labels (1)–(4), and
        ' miti(20) repeats their size of 23.
        miti(1) = 0
        miti(2) = 2080
        miti(3) = 2200
        miti(4) = 2320
        miti(5) = 2440

        miti(6) = 80
        miti(7) = 200
        miti(8) = 320
        miti(9) = 440

        miti(16) = 2
        miti(17) = 500
        miti(18) = 775
        miti(19) = 50
        miti(20) = 23

        ' Runs last, after all drawing and DrawImage calls.
        PictureBox1.Image = img
    End Sub
    '43合同な三角形
    Public Sub mon10()

        syoki()
        Button24.Show()
        monnum = 10

        Dim mon(20) As String

        Dim kakex, kakey As Integer


        g3.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)

        Dim stx(10), sty(10), enx(10), eny(10) As Integer

        Dim kakux, kakuy, naix, naiy, wax, way, naix2, naiy2, wax2, way2, icc As Integer
        Dim kakud, kakud2 As Single
        Dim bb As Single

        Dim aczt(5) As String
        aczt(1) = "A"
        aczt(2) = ""
        aczt(3) = ""
        aczt(4) = ""
        aczt(5) = ""
        ' rnd.Next(0, 3) returns 0–2, so one of the three cases always overwrites the defaults set
        ' just above. The five slots are the upper-left, upper-right, lower-right and lower-left
        ' points, then the crossing point.
        Select Case rnd.Next(0, 3)
            Case 0

                aczt(1) = "A"
                aczt(2) = "B"
                aczt(3) = "C"
                aczt(4) = "D"
                aczt(5) = "O"
            Case 1

                aczt(1) = "A"
                aczt(2) = "B"
                aczt(3) = "D"
                aczt(4) = "E"
                aczt(5) = "C"
            Case 2

                aczt(1) = "A"
                aczt(2) = "C"
                aczt(3) = "D"
                aczt(4) = "B"
                aczt(5) = "O"
        End Select

        Dim hzz, hbb, hak, han As Integer

        hzz = 300
        hbb = 300
        hak = 54
        han = 60

        ' Each transversal passes through the centre (300, 300). Its x at y = 0 is 300 +
        ' 300/tan(angle), and at y = 600 it is mirrored. Example: 135° gives tan = −1, so the line
        ' runs from (0, 0) to (600, 600).
        kakud = rnd.Next(130, 140)
        bb = 0.5
        han = 50

        stx(1) = hzz + hzz / Math.Tan(kakud / 180 * Math.PI)
        enx(1) = hzz - hzz / Math.Tan(kakud / 180 * Math.PI)
        sty(1) = 0
        eny(1) = hbb * 2

        ' With bb = 0.5 these are the transversal's crossings with y = 150 (line l, nai) and y =
        ' 450 (line m, wa). Halving the offset from x = 300 works because the line passes through
        ' the centre.
        naix = hzz + (stx(1) - hzz) * bb
        naiy = hbb - hbb * bb

        wax = hzz - (stx(1) - hzz) * bb
        way = hbb + hbb * bb


        ' A 65–74° second line leans the opposite way to the 130–139° first one, so the two cross
        ' at the centre between l and m, forming the X for the two triangles.
        kakud2 = rnd.Next(65, 75)
        bb = 0.5

        han = 50

        stx(2) = hzz + hzz / Math.Tan(kakud2 / 180 * Math.PI)
        enx(2) = hzz - hzz / Math.Tan(kakud2 / 180 * Math.PI)
        sty(2) = 0
        eny(2) = hbb * 2
        naix2 = hzz + (stx(2) - hzz) * bb
        naiy2 = hbb - hbb * bb

        wax2 = hzz - (stx(2) - hzz) * bb
        way2 = hbb + hbb * bb

        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        ' icc is reused: first as the y of l (150), then as the y of m (450), then as a 50-pixel
        ' margin width.
        icc = hbb * (1 - bb)
        pg.DrawLine(pen2b, 0, icc, hzz * 2, icc)
        icc = hbb * (1 + bb)
        pg.DrawLine(pen2b, 0, icc, hzz * 2, icc)

        pg.DrawLine(pen2b, stx(1), sty(1), enx(1), eny(1))
        pg.DrawLine(pen2b, stx(2), sty(2), enx(2), eny(2))

        icc = 50

        ' The margins are blanked after the lines are drawn, so they clip the long transversals.
        ' Only then are the l and m labels written.
        pg.FillRectangle(Brushes.White, 0, 0, hzz * 2, icc)

        pg.FillRectangle(Brushes.White, 0, 0, 55, hbb * 2)
        pg.FillRectangle(Brushes.White, hzz * 2 - icc, 0, icc, hbb * 2)
        pg.FillRectangle(Brushes.White, 0, hzz * 2 - icc, hzz * 2, icc)

        pg.DrawString("l", fnte, Brushes.Black, 0, hbb * (1 - bb) - 35)
        pg.DrawString("m", fnte, Brushes.Black, 0, hbb * (1 + bb) - 35)

        pg.FillRectangle(Brushes.White, 0, 0, 100, 50)
        pg.DrawString("l //m", fnte, Brushes.Black, 450, 50)


        hak = 30

        ' Every label offset uses the first angle kakud, even for points on the second line. This
        ' only nudges the text near each crossing.
        kakex = naix
        kakey = naiy
        kakux = kakex + hak * Math.Cos(-kakud * 1 / 180 / 2 * Math.PI) - 23
        kakuy = kakey - hak * Math.Sin(kakud / 180 / 2 * Math.PI) - 28

        pg.DrawString(aczt(1), fntc, Brushes.Black, kakux, kakuy + 10)

        kakex = naix2
        kakey = naiy2
        kakux = kakex - hak * Math.Cos(-kakud / 180 / 2 * Math.PI) - 23
        kakuy = kakey - hak * Math.Sin(kakud / 180 / 2 * Math.PI) - 28

        pg.DrawString(aczt(2), fntc, Brushes.Black, kakux, kakuy + 10)

        kakex = wax2
        kakey = way2
        kakux = kakex + hak * Math.Cos(-kakud * 1 / 180 / 2 * Math.PI) - 23
        kakuy = kakey - hak * Math.Sin(kakud / 180 / 2 * Math.PI) - 28

        pg.DrawString(aczt(3), fntc, Brushes.Black, kakux - 20, kakuy + 10)

        kakex = wax
        kakey = way
        kakux = kakex + hak * Math.Cos(-kakud * 1 / 180 / 2 * Math.PI) - 23
        kakuy = kakey - hak * Math.Sin(kakud / 180 / 2 * Math.PI) - 28

        pg.DrawString(aczt(4), fntc, Brushes.Black, kakux + 10, kakuy + 10)

        ' The crossing label is placed at a fixed spot, just right of and above (300, 300), where
        ' both transversals meet.
        pg.DrawString(aczt(5), fntc, Brushes.Black, 310, 280)

        g.DrawImage(pic, 750, 50, 500, 500)

        Dim mm1, mm2 As String

        ' Example for case 0: mm1 = "AB=CD" is the given, and mm2 = "AO=OD" is what the proof must
        ' reach.
        mm1 = CStr(aczt(1) + aczt(2) + "=" + aczt(3) + aczt(4))
        mm2 = CStr(aczt(1) + aczt(5) + "=" + aczt(5) + aczt(4))

        ' mon(1) asks for the blanks (1)–(10) in the proof below. stkota(1) and mon(20) state the
        ' same setup as a plain "prove it" question, and mon(20) reaches monst(20) through the
        ' copy loop.
        mon(1) = "　下図はl//mの2直線に，直線" + aczt(1) + aczt(4) + "と" + aczt(2) + aczt(3) _
            + "が交わり，直線" + aczt(1) + aczt(4) + "と" + aczt(2) + aczt(3) + "の交点を点" + aczt(5) + "とする。" _
            + mm1 + "であるとき，" + mm2 + "を証明したものが下の文である。(　　)に適語を入れなさい。"
        stkota(1) = "　下図はl//mの2直線に，直線" + aczt(1) + aczt(4) + "と" + aczt(2) + aczt(3) _
        + "が交わり，直線" + aczt(1) + aczt(4) + "と" + aczt(2) + aczt(3) + "の交点を点" + aczt(5) + "とする。" _
        + mm1 + "であるとき，" + mm2 + "を証明しなさい。"
        mon(20) = "　下図はl//mの2直線に，直線" + aczt(1) + aczt(4) + "と" + aczt(2) + aczt(3) _
            + "が交わり，直線" + aczt(1) + aczt(4) + "と" + aczt(2) + aczt(3) + "の交点を点" + aczt(5) + "とする。" _
            + mm1 + "であるとき，" + mm2 + "を証明しなさい。"

        mon(2) = "△" + aczt(1) + aczt(2) + aczt(5) + "と( 1 )で，"
        mon(3) = "  仮定から，( 2 )・・・・①"
        mon(4) = "  平行な2直線の( 3 )は等しいから"
        mon(5) = "　∠" + aczt(1) + aczt(2) + aczt(5) + "=( 4 )・・・・・②"
        mon(6) = "　( 5 )=∠" + aczt(3) + aczt(4) + aczt(5) + "・・・・・③"
        mon(7) = "①,②,③より( 6 )がそれぞれ等しいから"
        mon(8) = "　△" + aczt(1) + aczt(2) + aczt(5) + "≡( 7 )"
        mon(9) = "合同な三角形の( 8 )は等しいから"
        mon(10) = "　" + aczt(1) + aczt(5) + "=( 9 )"
        mon(11) = "よって　" + "( 10 )"

        ' stkota(2) to stkota(11) give the finished proof: the side pair is given, and the two
        ' angle pairs are alternate angles between parallels. The triangles are then congruent by
        ' one side and its two end angles, so the corresponding sides match.
        stkota(2) = "△" + aczt(1) + aczt(2) + aczt(5) + "と" + " △" + aczt(4) + aczt(3) + aczt(5) _
    + "で，"
        stkota(3) = "  仮定から，" + aczt(1) + aczt(2) + "=" + aczt(4) + aczt(3) + "・・・・①"
        stkota(4) = "  平行な2直線の錯角は等しいから"
        stkota(5) = "　∠" + aczt(1) + aczt(2) + aczt(5) + "= ∠" + aczt(4) + aczt(3) + aczt(5) + "・・・・・②"
        stkota(6) = "  ∠" + aczt(2) + aczt(1) + aczt(5) + "=∠" + aczt(3) + aczt(4) + aczt(5) + "・・・・・③"
        stkota(7) = "①,②,③より1組の辺とその両端の角がそれぞれ等しいから"
        stkota(8) = "　△" + aczt(1) + aczt(2) + aczt(5) + "≡" + "△" + aczt(4) + aczt(3) + aczt(5)
        stkota(9) = "合同な三角形の対応する辺は等しいから"
        stkota(10) = "　" + aczt(1) + aczt(5) + "=" + aczt(4) + aczt(5)
        stkota(11) = "よって　" + aczt(1) + aczt(5) + "=" + aczt(5) + aczt(4)

        gyou2(0, 0, "問", 5)
        gyou2(20, 0, mon(1), 45)

        gyou2(60, 100, mon(2), 44)
        gyou2(60, 140, mon(3), 44)
        gyou2(60, 180, mon(4), 44)
        gyou2(60, 220, mon(5), 44)
        gyou2(60, 260, mon(6), 44)
        gyou2(60, 300, mon(7), 44)
        gyou2(60, 340, mon(8), 44)
        gyou2(60, 380, mon(9), 44)
        gyou2(60, 420, mon(10), 44)
        gyou2(60, 460, mon(11), 44)

        ' mkota(n) is the answer for blank (n), built from the same letters as the figure, so it
        ' stays correct for each of the three label sets.
        mkota(1) = "△" + aczt(4) + aczt(3) + aczt(5)
        mkota(2) = aczt(1) + aczt(2) + "=" + aczt(4) + aczt(3)
        mkota(3) = "錯角"
        mkota(4) = "∠" + aczt(4) + aczt(3) + aczt(5)
        mkota(5) = "∠" + aczt(2) + aczt(1) + aczt(5)
        mkota(6) = "1組の辺とその両端の角"
        mkota(7) = "△" + aczt(4) + aczt(3) + aczt(5)
        mkota(8) = "対応する辺"
        mkota(9) = aczt(4) + aczt(5)
        mkota(10) = aczt(1) + aczt(5) + "=" + aczt(5) + aczt(4)

        itist(1) = 0
        itist(2) = 250
        itist(3) = 500
        itist(4) = 750
        itist(5) = 1000
        itist(6) = 1250

        itist(7) = 2000
        itist(8) = 2250
        itist(9) = 2500
        itist(10) = 2750


        For ab = 1 To 20
            monst(ab) = mon(ab)
        Next

        ' miti(2) to miti(11) repeat the y positions given to gyou2 for mon(2) to mon(11).
        miti(1) = 0
        miti(2) = 100
        miti(3) = 140
        miti(4) = 180
        miti(5) = 220
        miti(6) = 260
        miti(7) = 300
        miti(8) = 340
        miti(9) = 380
        miti(10) = 420
        miti(11) = 460

        ' As in mon9, 750, 50 and 500 repeat the DrawImage position and size used for this figure.
        miti(16) = 3
        miti(17) = 500
        miti(18) = 750
        miti(19) = 50
        miti(20) = 35

        PictureBox1.Image = img
    End Sub
End Class
