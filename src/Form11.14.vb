' Form11 builds two randomized geometry proof questions and wires the form's question buttons to
' their builder routines. mon11 and mon12 each draw two parallel lines l and m cut by two slanted
' lines that cross between them. They label five points with one of three letter sets and fill
' form-level arrays: the question lines with numbered blanks (monsta copied to monst), the full
' proof (stkota), one answer per blank (mkota), answer layout codes (itist), and positions and a
' mode (miti). Button7_Click reads mkota, stkota, itist and miti(16) to draw the answers, so a
' builder must run before it.
Partial Public Class Form11
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the question where the segments from points 1 and 4 to the crossing point 5 are given
    ''' equal, and the proof of segment 1-2 = segment 3-4 goes through congruence by one side and
    ''' its two end angles. It redraws the figure and replaces all shared question and answer arrays
    ''' on every call.
    ''' </summary>
    Sub mon11()
        syoki()
        Button24.Show()
        Dim monsta(20) As String
        monnum = 11
        ' Paints the surface g3 white across PictureBox3's full size, before any new answers are
        ' drawn.
        g3.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
        Dim x, y As Integer
        Dim cx1(10) As Integer, cy1(10) As Integer, cx2(10) As Integer, cy2(10) As Integer
        Dim q0x1, q0y1, q0x2, q0y2, p1x1, p1y1, p1x2, p1y2 As Integer
        Dim t, ss, s As Single
        Dim s2 As Integer, x2 As Integer, y2 As Integer, z2 As Integer
        Dim o As Integer
        Dim tensuu(5) As String
        'A,B,C,D,O
        tensuu(1) = "A"
        ' These defaults are replaced whenever rnd.Next returns 0, 1 or 2, because each of the
        ' three Case branches assigns all five labels.
        tensuu(2) = ""
        tensuu(3) = ""
        tensuu(4) = ""
        tensuu(5) = ""
        ' Index 5 is always the crossing of the two slanted lines, and indices 1-4 sit on l and m.
        ' Case 1 names the crossing C and the outer points A, B, D, E, and every text below is
        ' built only from tensuu, so it adapts.
        Select Case rnd.Next(0, 3)
            Case 0
                tensuu(1) = "A"
                tensuu(2) = "B"
                tensuu(3) = "C"
                tensuu(4) = "D"
                tensuu(5) = "O"
            Case 1
                tensuu(1) = "A"
                tensuu(2) = "B"
                tensuu(3) = "D"
                tensuu(4) = "E"
                tensuu(5) = "C"
            Case 2
                tensuu(1) = "A"
                tensuu(2) = "C"
                tensuu(3) = "D"
                tensuu(4) = "B"
                tensuu(5) = "O"
        End Select
        'define
        x = 300
        ' (x, y) = (300, 300) is the centre of a 600-by-600 figure, and s = 0.5 places l at
        ' y*(1-s) = 150 and m at y*(1+s) = 450.
        y = 300
        s2 = 54
        x2 = 60
        ' t is the first slanted line's angle in degrees, taken from rnd.Next(130, 140), so the
        ' line leans the other way from the second line (65-75).
        t = rnd.Next(130, 140)
        s = 0.5
        x2 = 50
        '2直線座標
        '直線1
        cx1(1) = x + x / Math.Tan(t / 180 * Math.PI)
        ' The line runs through the centre from the top edge (y = 0) to the bottom edge (y = 600).
        ' For t = 130, tan is about -1.19 and 300 / tan is about -252, so cx1 = 48 and cx2 = 552
        ' after rounding to Integer.
        cx2(1) = x - x / Math.Tan(t / 180 * Math.PI)
        cy1(1) = 0
        cy2(1) = y * 2
        ' Scaling the half-line by s gives where the line meets l and m. For t = 130: p1 = (300 +
        ' (48 - 300) * 0.5, 150) = (174, 150) on l, and (426, 450) on m.
        p1x1 = x + (cx1(1) - x) * s
        p1y1 = y - y * s
        p1x2 = x - (cx1(1) - x) * s
        p1y2 = y + y * s

        ' The second slanted line uses its own angle ss but the same centre, so both lines cross
        ' exactly at (300, 300), which is the point labelled tensuu(5).
        ss = rnd.Next(65, 75)
        s = 0.5
        x2 = 50

        cx1(2) = x + x / Math.Tan(ss / 180 * Math.PI)
        cx2(2) = x - x / Math.Tan(ss / 180 * Math.PI)
        cy1(2) = 0
        cy2(2) = y * 2
        ' For ss = 65: tan is about 2.14, so cx1(2) = 440 and cx2(2) = 160. That gives q0 = (370,
        ' 150) on l and (230, 450) on m.
        q0x1 = x + (cx1(2) - x) * s
        q0y1 = y - y * s
        q0x2 = x - (cx1(2) - x) * s
        q0y2 = y + y * s


        ' Everything from here to the letters draws on pg in the 600-by-600 coordinate space
        ' computed above.
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        y2 = y * (1 - s)
        pg.DrawLine(pen2b, 0, y2, x * 2, y2)
        y2 = y * (1 + s)
        pg.DrawLine(pen2b, 0, y2, x * 2, y2)
        ' Both slanted lines are drawn edge to edge, and the white strips below trim their ends at
        ' the margins.
        pg.DrawLine(pen2b, cx1(1), cy1(1), cx2(1), cy2(1))
        pg.DrawLine(pen2b, cx1(2), cy1(2), cx2(2), cy2(2))

        z2 = 50
        ' These four fills blank a 50-pixel top strip, a 55-pixel left strip, a 50-pixel right
        ' strip from x = 550, and the bottom strip. x * 2 - z2 = 550 there, the bottom 50 pixels
        ' of the 600 square. The letters l and m are drawn afterwards so the masks do not erase
        ' them.
        pg.FillRectangle(Brushes.White, 0, 0, x * 2, z2)
        pg.FillRectangle(Brushes.White, 0, 0, 55, y * 2)
        pg.FillRectangle(Brushes.White, x * 2 - z2, 0, z2, y * 2)
        pg.FillRectangle(Brushes.White, 0, x * 2 - z2, x * 2, z2)
        pg.DrawString("l", fnte, Brushes.Black, 0, y * (1 - s) - 35)
        pg.DrawString("m", fnte, Brushes.Black, 0, y * (1 + s) - 35)
        pg.FillRectangle(Brushes.White, 0, 0, 100, 50)
        pg.DrawString("l //m", fnte, Brushes.Black, 450, 50)
        ' o is the radius in pixels used to push each point's letter away from its intersection.
        o = 30
        x = p1x1
        y = p1y1
        ' The offset uses half of t. For t = 130, o*cos(65°) is about 12.7 and o*sin(65°) is about
        ' 27.2, so the letter for A at (174, 150) lands at x2 = 164, y2 = 95, and is drawn at
        ' (164, 105).
        x2 = x + o * Math.Cos(-1 * t / 180 / 2 * Math.PI) - 23
        y2 = y - o * Math.Sin(t / 180 / 2 * Math.PI) - 28
        pg.DrawString(tensuu(1), fntc, Brushes.Black, x2, y2 + 10)


        x = q0x1
        y = q0y1
        ' This label subtracts the cosine offset and still uses t, not ss. For t = 130 and q0 =
        ' (370, 150), x2 = 334.
        x2 = x - o * Math.Cos(-t / 180 / 2 * Math.PI) - 23
        y2 = y - o * Math.Sin(t / 180 / 2 * Math.PI) - 28
        pg.DrawString(tensuu(2), fntc, Brushes.Black, x2, y2 + 10)

        x = q0x2
        y = q0y2
        x2 = x + o * Math.Cos(-1 * t / 180 / 2 * Math.PI) - 23
        y2 = y - o * Math.Sin(t / 180 / 2 * Math.PI) - 28
        ' The extra -20 here and +10 for the next label shift the letters at m sideways beyond the
        ' shared offset.
        pg.DrawString(tensuu(3), fntc, Brushes.Black, x2 - 20, y2 + 10)

        x = p1x2
        y = p1y2
        x2 = x + o * Math.Cos(-1 * t / 180 / 2 * Math.PI) - 23
        y2 = y - o * Math.Sin(t / 180 / 2 * Math.PI) - 28
        pg.DrawString(tensuu(4), fntc, Brushes.Black, x2 + 10, y2 + 10)

        ' The crossing letter is at a fixed spot just right of and above (300, 300), and does not
        ' depend on t or ss.
        pg.DrawString(tensuu(5), fntc, Brushes.Black, 310, 280)

        ' Copies the bitmap pic into a 500-by-500 box at (750, 50) on g, which scales the
        ' 600-pixel figure down.
        g.DrawImage(pic, 750, 50, 500, 500)

        ' s0 is the given equality and s1 the one to prove; both are spliced into the question
        ' text and reused in the answers.
        Dim s0 As String = tensuu(1) & tensuu(5) & "=" & tensuu(4) & tensuu(5)
        Dim s1 As String = tensuu(1) & tensuu(2) & "=" & tensuu(3) & tensuu(4)

        ' monsta(1) is the fill-in-the-blank wording, and monsta(20) below is the same setup
        ' asking for the whole proof.
        monsta(1) = "　下図はl//mの2直線に，直線" & tensuu(1) & tensuu(4) & "と" & tensuu(2) & tensuu(3) & "が交わり，直線" & tensuu(1) & tensuu(4) & "と" & tensuu(2) & tensuu(3) & "の交点を点" & tensuu(5) & "とする。" & s0 & "であるとき，" & s1 & "を証明したものが下の文である。(　　)に適語を入れなさい。"
        monsta(20) = "　下図はl//mの2直線に，直線" & tensuu(1) & tensuu(4) & "と" & tensuu(2) & tensuu(3) & "が交わり，直線" & tensuu(1) & tensuu(4) & "と" & tensuu(2) & tensuu(3) & "の交点を点" & tensuu(5) & "とする。" & s0 & "であるとき，" & s1 & "を証明しなさい。"

        stkota(1) = "　下図はl//mの2直線に，直線" & tensuu(1) & tensuu(4) & "と" & tensuu(2) & tensuu(3) & "が交わり，直線" & tensuu(1) & tensuu(4) & "と" & tensuu(2) & tensuu(3) & "の交点を点" & tensuu(5) & "とする。" & s0 & "であるとき，" & s1 & "を証明したものが下の文である。(　　)に適語を入れなさい。"
        monsta(2) = "△" & tensuu(1) & tensuu(2) & tensuu(5) & "と( 1 )で，"
        monsta(3) = "  仮定から，( 2 )・・・・①"
        monsta(4) = "  平行な2直線の( 3 )は等しいから"
        monsta(5) = "　∠" & tensuu(2) & tensuu(1) & tensuu(5) & "=( 4 )・・・・・②"
        monsta(6) = "  ( 5 )は等しいから，∠" & tensuu(1) & tensuu(5) & tensuu(2) & "=∠" & tensuu(4) & tensuu(5) & tensuu(3) & "・・③"
        monsta(7) = "①,②,③より( 6 )がそれぞれ等しいから"
        monsta(8) = "　△" & tensuu(1) & tensuu(2) & tensuu(5) & "≡( 7 )"
        monsta(9) = "合同な三角形の( 8 )は等しいから"
        monsta(10) = "　" & tensuu(1) & tensuu(2) & "=( 9 )"
        monsta(11) = "よって　( 10 )"

        ' stkota(2..11) is the complete proof line for line matching monsta(2..11), with each
        ' blank (n) replaced by mkota(n).
        stkota(2) = "△" & tensuu(1) & tensuu(2) & tensuu(5) & "と△" & tensuu(4) & tensuu(3) & tensuu(5) & "で，"
        stkota(3) = "  仮定から，" & tensuu(1) & tensuu(5) & " = " & tensuu(4) & tensuu(5) & "・・・・①"
        stkota(4) = "  平行な2直線の錯角は等しいから"
        stkota(5) = "　∠" & tensuu(2) & tensuu(1) & tensuu(5) & "=∠" & tensuu(3) & tensuu(4) & tensuu(5) & "・・・・・②"
        stkota(6) = "  対頂角は等しいから，∠" & tensuu(1) & tensuu(5) & tensuu(2) & "=∠" & tensuu(4) & tensuu(5) & tensuu(3) & "・・③"
        stkota(7) = "①,②,③より，1組の辺とその両端の角がそれぞれ等しいから"
        stkota(8) = "　△" & tensuu(1) & tensuu(2) & tensuu(5) & "≡△" & tensuu(4) & tensuu(3) & tensuu(5)
        stkota(9) = "合同な三角形の対応する辺は等しいから"
        stkota(10) = "　" & tensuu(1) & tensuu(2) & "=" & tensuu(4) & tensuu(3)
        stkota(11) = "よって　" & tensuu(1) & tensuu(2) & "=" & tensuu(3) & tensuu(4)

        ' mkota(n) is the answer to blank (n). Blanks (1) and (7) both name the second triangle,
        ' with its vertices in the order matching the first triangle.
        mkota(1) = "△" & tensuu(4) & tensuu(3) & tensuu(5)
        mkota(2) = tensuu(1) & tensuu(5) & "=" & tensuu(4) & tensuu(5)
        mkota(3) = "錯角"
        mkota(4) = "∠" & tensuu(3) & tensuu(4) & tensuu(5)
        mkota(5) = "対頂角"
        mkota(6) = "1組の辺とその両端の角"
        mkota(7) = "△" & tensuu(4) & tensuu(3) & tensuu(5)
        mkota(8) = "対応する辺"
        mkota(9) = tensuu(4) & tensuu(3)
        mkota(10) = tensuu(1) & tensuu(2) & "=" & tensuu(3) & tensuu(4)

        ' Places the heading, the question and the ten proof lines. The proof lines sit at x = 60
        ' with y stepping by 40 from 100 to 460, the same y values stored in miti(2..11).
        gyou2(0, 0, "問", 5)
        gyou2(20, 0, monsta(1), 45)
        gyou2(60, 100, monsta(2), 44)
        gyou2(60, 140, monsta(3), 44)
        gyou2(60, 180, monsta(4), 44)
        gyou2(60, 220, monsta(5), 44)
        gyou2(60, 260, monsta(6), 44)
        gyou2(60, 300, monsta(7), 44)
        gyou2(60, 340, monsta(8), 44)
        gyou2(60, 380, monsta(9), 44)
        gyou2(60, 420, monsta(10), 44)
        gyou2(60, 460, monsta(11), 44)

        ' Each itist value encodes row * 1000 + x for answer (f), which Button7_Click decodes. For
        ' example, 1250 goes to x = 250 on the second row, and 2000 goes to x = 0 on the third
        ' row.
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


        ' monsta is a fresh local array, so monst(12..19) receive Nothing and monst(20) gets the
        ' prove-it wording.
        For f = 1 To 20
            monst(f) = monsta(f)
        Next

        miti(1) = 0
        miti(2) = 0 + 100
        miti(3) = 0 + 140
        miti(4) = 0 + 180
        miti(5) = 0 + 220
        miti(6) = 0 + 260
        miti(7) = 0 + 300
        miti(8) = 0 + 340
        miti(9) = 0 + 380
        miti(10) = 0 + 420
        miti(11) = 0 + 460
        ' miti(16) = 3 makes Button7_Click take its Case 3 branch, which lists the mkota answers.
        miti(16) = 3
        miti(17) = 500
        miti(18) = 750
        miti(19) = 50

        miti(20) = 35

        ' Shows img in PictureBox1 only after every drawing call above has run.
        PictureBox1.Image = img

    End Sub
    ''' <summary>
    ''' Same figure, labels and layout as mon11. The given is now segment 2-5 = segment 3-5, so the
    ''' angle pair in step ② becomes the angles at points 2 and 3.
    ''' </summary>
    Sub mon12()
        syoki()
        Button24.Show()
        Dim monsta(20) As String
        monnum = 10
        g3.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
        Dim x, y As Integer
        Dim cx1(10) As Integer, cy1(10) As Integer, cx2(10) As Integer, cy2(10) As Integer
        Dim q0x1, q0y1, q0x2, q0y2, p1x1, p1y1, p1x2, p1y2 As Integer
        Dim t, ss, s As Single
        Dim s2 As Integer, x2 As Integer, y2 As Integer, z2 As Integer
        Dim o As Integer
        Dim tensuu(5) As String
        'A,B,C,D,O
        tensuu(1) = "A"
        tensuu(2) = ""
        tensuu(3) = ""
        tensuu(4) = ""
        tensuu(5) = ""
        Select Case rnd.Next(0, 3)
            Case 0
                tensuu(1) = "A"
                tensuu(2) = "B"
                tensuu(3) = "C"
                tensuu(4) = "D"
                tensuu(5) = "O"
            Case 1
                tensuu(1) = "A"
                tensuu(2) = "B"
                tensuu(3) = "D"
                tensuu(4) = "E"
                tensuu(5) = "C"
            Case 2
                tensuu(1) = "A"
                tensuu(2) = "C"
                tensuu(3) = "D"
                tensuu(4) = "B"
                tensuu(5) = "O"
        End Select
        'define
        x = 300
        y = 300
        s2 = 54
        x2 = 60
        t = rnd.Next(130, 140)
        s = 0.5
        x2 = 50
        '2直線座標
        '直線1
        cx1(1) = x + x / Math.Tan(t / 180 * Math.PI)
        cx2(1) = x - x / Math.Tan(t / 180 * Math.PI)
        cy1(1) = 0
        cy2(1) = y * 2
        p1x1 = x + (cx1(1) - x) * s
        p1y1 = y - y * s
        p1x2 = x - (cx1(1) - x) * s
        p1y2 = y + y * s

        ss = rnd.Next(65, 75)
        s = 0.5
        x2 = 50

        cx1(2) = x + x / Math.Tan(ss / 180 * Math.PI)
        cx2(2) = x - x / Math.Tan(ss / 180 * Math.PI)
        cy1(2) = 0
        cy2(2) = y * 2
        q0x1 = x + (cx1(2) - x) * s
        q0y1 = y - y * s
        q0x2 = x - (cx1(2) - x) * s
        q0y2 = y + y * s


        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        y2 = y * (1 - s)
        pg.DrawLine(pen2b, 0, y2, x * 2, y2)
        y2 = y * (1 + s)
        pg.DrawLine(pen2b, 0, y2, x * 2, y2)
        pg.DrawLine(pen2b, cx1(1), cy1(1), cx2(1), cy2(1))
        pg.DrawLine(pen2b, cx1(2), cy1(2), cx2(2), cy2(2))

        z2 = 50
        pg.FillRectangle(Brushes.White, 0, 0, x * 2, z2)
        pg.FillRectangle(Brushes.White, 0, 0, 55, y * 2)
        pg.FillRectangle(Brushes.White, x * 2 - z2, 0, z2, y * 2)
        pg.FillRectangle(Brushes.White, 0, x * 2 - z2, x * 2, z2)
        pg.DrawString("l", fnte, Brushes.Black, 0, y * (1 - s) - 35)
        pg.DrawString("m", fnte, Brushes.Black, 0, y * (1 + s) - 35)
        pg.FillRectangle(Brushes.White, 0, 0, 100, 50)
        pg.DrawString("l //m", fnte, Brushes.Black, 450, 50)
        o = 30
        x = p1x1
        y = p1y1
        x2 = x + o * Math.Cos(-1 * t / 180 / 2 * Math.PI) - 23
        y2 = y - o * Math.Sin(t / 180 / 2 * Math.PI) - 28
        pg.DrawString(tensuu(1), fntc, Brushes.Black, x2, y2 + 10)


        x = q0x1
        y = q0y1
        x2 = x - o * Math.Cos(-t / 180 / 2 * Math.PI) - 23
        y2 = y - o * Math.Sin(t / 180 / 2 * Math.PI) - 28
        pg.DrawString(tensuu(2), fntc, Brushes.Black, x2, y2 + 10)

        x = q0x2
        y = q0y2
        x2 = x + o * Math.Cos(-1 * t / 180 / 2 * Math.PI) - 23
        y2 = y - o * Math.Sin(t / 180 / 2 * Math.PI) - 28
        pg.DrawString(tensuu(3), fntc, Brushes.Black, x2 - 20, y2 + 10)

        x = p1x2
        y = p1y2
        x2 = x + o * Math.Cos(-1 * t / 180 / 2 * Math.PI) - 23
        y2 = y - o * Math.Sin(t / 180 / 2 * Math.PI) - 28
        pg.DrawString(tensuu(4), fntc, Brushes.Black, x2 + 10, y2 + 10)

        pg.DrawString(tensuu(5), fntc, Brushes.Black, 310, 280)

        g.DrawImage(pic, 750, 50, 500, 500)

        ' The given is the pair of segments on the second slanted line, while the goal s1 stays
        ' 1-2 = 3-4.
        Dim s0 As String = tensuu(2) & tensuu(5) & "=" & tensuu(3) & tensuu(5)
        Dim s1 As String = tensuu(1) & tensuu(2) & "=" & tensuu(3) & tensuu(4)

        monsta(1) = "　下図はl//mの2直線に，直線" & tensuu(1) & tensuu(4) & "と" & tensuu(2) & tensuu(3) & "が交わり，直線" & tensuu(1) & tensuu(4) & "と" & tensuu(2) & tensuu(3) & "の交点を点" & tensuu(5) & "とする。" & s0 & "であるとき，" & s1 & "を証明したものが下の文である。(　　)に適語を入れなさい。"
        monsta(20) = "　下図はl//mの2直線に，直線" & tensuu(1) & tensuu(4) & "と" & tensuu(2) & tensuu(3) & "が交わり，直線" & tensuu(1) & tensuu(4) & "と" & tensuu(2) & tensuu(3) & "の交点を点" & tensuu(5) & "とする。" & s0 & "であるとき，" & s1 & "を証明しなさい。"

        stkota(1) = "　下図はl//mの2直線に，直線" & tensuu(1) & tensuu(4) & "と" & tensuu(2) & tensuu(3) & "が交わり，直線" & tensuu(1) & tensuu(4) & "と" & tensuu(2) & tensuu(3) & "の交点を点" & tensuu(5) & "とする。" & s0 & "であるとき，" & s1 & "を証明したものが下の文である。(　　)に適語を入れなさい。"
        monsta(2) = "△" & tensuu(1) & tensuu(2) & tensuu(5) & "と( 1 )で，"
        monsta(3) = "  仮定から，( 2 )・・・・①"
        monsta(4) = "  平行な2直線の( 3 )は等しいから"
        ' Blank (4) is now the angle at point 3 (mkota(4)), pairing with the angle at point 2
        ' across the parallels.
        monsta(5) = "　∠" & tensuu(1) & tensuu(2) & tensuu(5) & "=( 4 )・・・・・②"
        monsta(6) = "  ( 5 )は等しいから，∠" & tensuu(1) & tensuu(5) & tensuu(2) & "=∠" & tensuu(4) & tensuu(5) & tensuu(3) & "・・③"
        monsta(7) = "①,②,③より( 6 )がそれぞれ等しいから"
        monsta(8) = "　△" & tensuu(1) & tensuu(2) & tensuu(5) & "≡( 7 )"
        monsta(9) = "合同な三角形の( 8 )は等しいから"
        monsta(10) = "　" & tensuu(1) & tensuu(2) & "=( 9 )"
        monsta(11) = "よって　( 10 )"

        stkota(2) = "△" & tensuu(1) & tensuu(2) & tensuu(5) & "と△" & tensuu(4) & tensuu(3) & tensuu(5) & "で，"
        stkota(3) = "  仮定から，" & tensuu(2) & tensuu(5) & "=" & tensuu(3) & tensuu(5) & "・・・・①"
        stkota(4) = "  平行な2直線の錯角は等しいから"
        stkota(5) = "　∠" & tensuu(1) & tensuu(2) & tensuu(5) & "=∠" & tensuu(4) & tensuu(3) & tensuu(5) & "・・・・・②"
        stkota(6) = "  対頂角は等しいから，∠" & tensuu(1) & tensuu(5) & tensuu(2) & "=∠" & tensuu(4) & tensuu(5) & tensuu(3) & "・・③"
        stkota(7) = "①,②,③より，1組の辺とその両端の角がそれぞれ等しいから"
        stkota(8) = "　△" & tensuu(1) & tensuu(2) & tensuu(5) & "≡△" & tensuu(4) & tensuu(3) & tensuu(5)
        stkota(9) = "合同な三角形の対応する辺は等しいから"
        stkota(10) = "　" & tensuu(1) & tensuu(2) & "=" & tensuu(4) & tensuu(3)
        stkota(11) = "よって　" & tensuu(1) & tensuu(2) & "=" & tensuu(3) & tensuu(4)


        mkota(1) = "△" & tensuu(4) & tensuu(3) & tensuu(5)
        mkota(2) = tensuu(2) & tensuu(5) & "=" & tensuu(3) & tensuu(5)
        mkota(3) = "錯角"
        mkota(4) = "∠" & tensuu(4) & tensuu(3) & tensuu(5)
        mkota(5) = "対頂角"
        mkota(6) = "1組の辺とその両端の角"
        mkota(7) = "△" & tensuu(4) & tensuu(3) & tensuu(5)
        mkota(8) = "対応する辺"
        mkota(9) = tensuu(4) & tensuu(3)
        mkota(10) = tensuu(1) & tensuu(2) & "=" & tensuu(3) & tensuu(4)

        gyou2(0, 0, "問", 5)
        gyou2(20, 0, monsta(1), 45)
        gyou2(60, 100, monsta(2), 44)
        gyou2(60, 140, monsta(3), 44)
        gyou2(60, 180, monsta(4), 44)
        gyou2(60, 220, monsta(5), 44)
        gyou2(60, 260, monsta(6), 44)
        gyou2(60, 300, monsta(7), 44)
        gyou2(60, 340, monsta(8), 44)
        gyou2(60, 380, monsta(9), 44)
        gyou2(60, 420, monsta(10), 44)
        gyou2(60, 460, monsta(11), 44)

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


        For f = 1 To 20
            monst(f) = monsta(f)
        Next

        miti(1) = 0
        miti(2) = 0 + 100
        miti(3) = 0 + 140
        miti(4) = 0 + 180
        miti(5) = 0 + 220
        miti(6) = 0 + 260
        miti(7) = 0 + 300
        miti(8) = 0 + 340
        miti(9) = 0 + 380
        miti(10) = 0 + 420
        miti(11) = 0 + 460
        miti(16) = 3
        miti(17) = 500
        miti(18) = 750
        miti(19) = 50

        miti(20) = 35

        PictureBox1.Image = img

    End Sub

    ''' <summary>
    ''' Each handler runs one builder routine. The pairing does not follow the button numbers, so
    ''' check the Handles clause before moving a question to another button.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        mon1()
    End Sub
    ''' <summary>
    ''' Draws the current question's answers onto the answer area, using whatever the last builder
    ''' routine left in mkota, stkota, itist and miti(16).
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        Dim i As Integer
        ' Cases 2 and 3 draw the same list, and any other mode draws parts of the full proof
        ' instead.
        Select Case miti(16)
            Case 2
                For f = 1 To 10
                    If mkota(f) <> "" Then
                        i = itist(f)
                        ' Decodes itist(f) into x and a row 50 pixels tall. Values of 3000 or more
                        ' match no Case and are not drawn, and negative values fall into the first
                        ' row.
                        Select Case i
                            Case Is < 1000
                                gyou23(itist(f), 0, "(" & f.ToString & ") " & mkota(f), 44)
                            Case 1000 To 1999
                                gyou23(itist(f) - 1000, 50, "(" & f.ToString & ") " & mkota(f), 44)
                            Case 2000 To 2999
                                gyou23(itist(f) - 2000, 100, "(" & f.ToString & ") " & mkota(f), 44)
                        End Select

                    End If
                Next
            Case 3
                For f = 1 To 10
                    If mkota(f) <> "" Then
                        i = itist(f)
                        Select Case i
                            Case Is < 1000
                                gyou23(itist(f), 0, "(" & f.ToString & ") " & mkota(f), 44)
                            Case 1000 To 1999
                                gyou23(itist(f) - 1000, 50, "(" & f.ToString & ") " & mkota(f), 44)
                            Case 2000 To 2999
                                gyou23(itist(f) - 2000, 100, "(" & f.ToString & ") " & mkota(f), 44)
                        End Select

                    End If
                Next
            Case Else
                For f = 2 To 4
                    If stkota(f) <> "" Then
                        gyou23(itist(f), (f - 2) * 40, stkota(f), 25)
                    End If
                Next

                For f = 5 To 7
                    If stkota(f) <> "" Then
                        gyou23(itist(f) + 400, (f - 5) * 40, stkota(f), 25)
                    End If
                Next
                ' Adds only blank (1)'s answer as a labelled final line at (750, 90).
                gyou23(750, 0 + 90, "     答え" & mkota(1), 20)
        End Select

        ' Shows img3 in PictureBox3 once all answer text has been drawn.
        PictureBox3.Image = img3
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        mon2()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        mon3()
    End Sub

    ''' <summary>
    ''' Button6 runs mon4 and Button4 runs mon6, so these two are swapped relative to their numbers.
    ''' </summary>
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

    ''' <summary>
    ''' Button14 runs mon11 and Button13 runs mon12.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        mon11()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        mon12()
    End Sub
End Class
