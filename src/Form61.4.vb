' Provides integer screen-coordinate geometry helpers and uses some of them to build a square-pair
' congruence exercise. The helpers find a perpendicular foot (optionally drawing right-angle
' marks), draw a corner mark at a vertex, intersect two circles, rotate a point about a center,
' offset a point perpendicularly, and find a bisector point. Each exercise routine calls Syoki to
' blank the picture areas and reset the shared arrays. It then draws square ABCD fixed, draws
' square CEFG rotated about C through Cenkaiten, and writes the problem rows with Gyou2. It fills
' monst with the question lines, mkota with blank answers, stkota with full proof lines, and itist
' and miti with numeric tables. Helper results come back in Integer arrays used from index 1 with
' index 0 unused, so fractional coordinates are rounded on assignment. The three variants differ
' only in rotation range, label offsets, the angle relation in mkota(7) and stkota(8), and mon3
' setting monnum to 2 instead of 1.
Partial Public Class Form61
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns in se(1),se(2) the foot of the perpendicular from C(cx,cy) onto line AB. kaku
    ''' selects extra drawing: 0 draws nothing, 1 draws segment C–foot with pen2b, and 2 and 3 also
    ''' add a 20-px right-angle mark on opposite sides of that segment. Any other kaku draws
    ''' nothing.
    ''' </summary>
    Public Function Twoone(ByVal ax As Integer, ByVal ay As Integer, ByVal bx As Integer, ByVal by As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal kaku As Integer) As Integer()
        Dim x0, y0, a As Integer
        Dim se(2) As Integer
        Dim ang As Single

        ' a is the squared length of AB and is the denominator below, so A and B must differ.
        a = (ay - by) ^ 2 + (ax - bx) ^ 2
        ' Numerator of the projection foot x = bx + dx·((C−B)·d)/|d|² with d = A−B, expanded over
        ' the common denominator a. Example: A(0,0), B(10,10), C(10,0) gives a=200,
        ' x0=−1000+1000+1000=1000, se(1)=5.
        x0 = (cy - by) * (ay - by) * (ax - bx) + (ay - by) ^ 2 * bx + (ax - bx) ^ 2 * cx
        se(1) = x0 / a
        ' y is read from AB's slope at x = se(1), so ax must differ from bx. Continuing the
        ' example: (−10)(5−10)/(−10)+10 = 5, foot (5,5).
        se(2) = (ay - by) * (se(1) - bx) / (ax - bx) + by
        Select Case kaku
            Case 0
            Case 1
                pg.DrawLine(pen2b, cx, cy, se(1), se(2))
            Case 2
                pg.DrawLine(pen2b, cx, cy, se(1), se(2))
                ' ang is the direction from the foot toward C, in degrees.
                ang = (Math.Atan2(cy - se(2), cx - se(1)) / Math.PI * 180)
                Dim h As Integer
                Dim hosu1x, hosu1y As Integer
                Dim hosu2x, hosu2y As Integer
                Dim hosu3x, hosu3y As Integer
                h = 20
                ' hosu1 is 20 px toward C, hosu2 is 20 px at ang+90, and hosu3 is at ang+45 with
                ' length 20·1.41 ≈ 20√2, the square's far corner; the two pen1b lines draw its
                ' outer sides. Example: foot (100,100), C(100,200) gives ang 90, hosu1 (100,120),
                ' hosu2 (80,100), hosu3 (80,120).
                hosu1x = se(1) + h * Math.Cos(ang / 180 * Math.PI)
                hosu1y = se(2) + h * Math.Sin(ang / 180 * Math.PI)
                hosu2x = h * Math.Cos((90 + ang) / 180 * Math.PI)
                hosu2y = h * Math.Sin((90 + ang) / 180 * Math.PI)
                hosu2x = se(1) + hosu2x
                hosu2y = se(2) + hosu2y
                hosu3x = h * 1.41 * Math.Cos((ang + 45) / 180 * Math.PI)
                hosu3y = h * 1.41 * Math.Sin((ang + 45) / 180 * Math.PI)
                hosu3x = se(1) + hosu3x
                hosu3y = se(2) + hosu3y
                pg.DrawLine(pen1b, hosu1x, hosu1y, hosu3x, hosu3y)
                pg.DrawLine(pen1b, hosu2x, hosu2y, hosu3x, hosu3y)
            Case 3
                pg.DrawLine(pen2b, cx, cy, se(1), se(2))
                ang = (Math.Atan2(cy - se(2), cx - se(1)) / Math.PI * 180)
                Dim h As Integer
                Dim hosu1x, hosu1y As Integer
                Dim hosu2x, hosu2y As Integer
                Dim hosu3x, hosu3y As Integer
                h = 20
                hosu1x = se(1) + h * Math.Cos(ang / 180 * Math.PI)
                hosu1y = se(2) + h * Math.Sin(ang / 180 * Math.PI)
                ' Mirror of case 2 using −90 and −45, so the mark sits on the other side of the
                ' C–foot segment.
                hosu2x = h * Math.Cos((-90 + ang) / 180 * Math.PI)
                hosu2y = h * Math.Sin((-90 + ang) / 180 * Math.PI)
                hosu2x = se(1) + hosu2x
                hosu2y = se(2) + hosu2y
                hosu3x = h * 1.41 * Math.Cos((ang - 45) / 180 * Math.PI)
                hosu3y = h * 1.41 * Math.Sin((ang - 45) / 180 * Math.PI)
                hosu3x = se(1) + hosu3x
                hosu3y = se(2) + hosu3y
                pg.DrawLine(pen1b, hosu1x, hosu1y, hosu3x, hosu3y)
                pg.DrawLine(pen1b, hosu2x, hosu2y, hosu3x, hosu3y)
        End Select
        Return se
    End Function

    ''' <summary>
    ''' Draws a corner mark at vertex (fx2,fy2) between the rays toward points 1 and 3. It takes the
    ''' points 20 px along each ray plus their parallelogram fourth corner, giving a square only
    ''' when the angle is right.
    ''' </summary>
    Public Sub Rkaku3(ByVal fx1 As Integer, ByVal fy1 As Integer, ByVal fx2 As Integer, ByVal fy2 As Integer, ByVal fx3 As Integer, ByVal fy3 As Integer)
        Dim h As Integer
        Dim tana, tanc As Integer
        Dim ang1, ang2 As Integer
        Dim hosu1x, hosu1y As Integer
        Dim hosu2x, hosu2y As Integer
        Dim hosu3x, hosu3y As Integer
        Dim hosu4x, hosu4y As Integer

        h = 20
        ' tana and tanc are Integers, so both directions are rounded to whole degrees before Cos
        ' and Sin.
        tana = Math.Atan2(fy1 - fy2, fx1 - fx2) * 180 / Math.PI
        tanc = Math.Atan2(fy3 - fy2, fx3 - fx2) * 180 / Math.PI
        hosu1x = fx2 + h * Math.Cos(tana / 180 * Math.PI)
        hosu1y = fy2 + h * Math.Sin(tana / 180 * Math.PI)
        hosu2x = fx2 + h * Math.Cos(tanc / 180 * Math.PI)
        hosu2y = fy2 + h * Math.Sin(tanc / 180 * Math.PI)
        ' hosu3 = hosu1 + (hosu2 − vertex), the corner opposite the vertex.
        hosu3x = hosu1x + (hosu2x - fx2)
        hosu3y = hosu1y + (hosu2y - fy2)
        pg.DrawLine(pen1b, hosu1x, hosu1y, hosu3x, hosu3y)
        pg.DrawLine(pen1b, hosu2x, hosu2y, hosu3x, hosu3y)
    End Sub

    ''' <summary>
    ''' Intersects circle (x0,y0,r0) with circle (x1,y1,r1), returning one point in se(1),se(2) and
    ''' the other in se(3),se(4). Subtracting the two circle equations gives the straight line
    ''' through both points, and each branch solves that line against the first circle. Centers must
    ''' differ and the circles must meet or touch, since Math.Sqrt of a negative gives NaN.
    ''' </summary>
    Public Function Enkouten(ByVal x0 As Integer, ByVal y0 As Integer, r0 As Integer, x1 As Integer, y1 As Integer, r1 As Integer) As Integer()
        Dim a, b, c, d, se1x, se1y, se2x, se2y As Single
        Dim se(4) As Integer

        ' Equal x makes that line horizontal: y = (r0²−r1²+y1²−y0²)/(2(y1−y0)), stored rounded in
        ' se(2) and se(4). a is then reused as y−y0 and x = x0 ± √(r0²−a²). Example: (0,0,5) and
        ' (0,8,5) give y=4, b=3, points (3,4) and (−3,4).
        If x0 = x1 Then
            a = r0 * r0 - r1 * r1 + y1 * y1 - y0 * y0
            se(2) = a / 2 / (y1 - y0)
            se(4) = se(2)
            a = a / 2 / (y1 - y0) - y0
            b = r0 * r0 - a * a
            b = Math.Sqrt(b)
            se(1) = x0 + b
            se(3) = x0 - b
        Else
            ' Equal y mirrors the previous branch with x and y swapped.
            If y0 = y1 Then
                a = r0 * r0 - r1 * r1 + x1 * x1 - x0 * x0
                se(1) = a / 2 / (x1 - x0)
                se(3) = se(1)
                a = a / 2 / (x1 - x0) - x0
                b = r0 * r0 - a * a
                b = Math.Sqrt(b)
                se(2) = y0 + b
                se(4) = y0 - b
            Else
                ' The line is x = a − b·y. Substituting into the first circle with c = a − x0
                ' gives (b²+1)y² − 2(bc+y0)y + c² + y0² − r0² = 0, and d becomes the square root
                ' of its discriminant.
                a = (r0 * r0 - r1 * r1 + x1 * x1 - x0 * x0 + y1 * y1 - y0 * y0) / 2 / (x1 - x0)
                b = (y1 - y0) / (x1 - x0)
                c = a - x0
                d = 4 * (b * c + y0) * (b * c + y0) - 4 * (b * b + 1) * (c * c + y0 * y0 - r0 * r0)
                d = Math.Sqrt(d)
                se1y = (2 * (b * c + y0) + d) / 2 / (b * b + 1)
                se(2) = se1y
                ' x is computed from the already-rounded y in se(2), so it inherits that rounding.
                se(1) = a - b * se(2)
                se2y = (2 * (b * c + y0) - d) / 2 / (b * b + 1)
                se(4) = se2y
                se(3) = a - b * se(4)
            End If
        End If
        Return se
    End Function

    ''' <summary>
    ''' Rotates (xx,yy) about (cx,cy) by an degrees using the rotation matrix. With y growing
    ''' downward on a Graphics surface, positive an turns clockwise on screen. Example: center
    ''' (300,300), point (450,300), an 90 gives (300,450).
    ''' </summary>
    Public Function Cenkaiten(ByVal cx As Integer, ByVal cy As Integer, xx As Integer, yy As Integer, an As Single) As Integer()
        Dim rad As Single
        Dim sax, say, tmpx, tmpy As Integer
        Dim se(2) As Integer

        rad = an / 180 * Math.PI
        tmpx = xx - cx
        tmpy = yy - cy
        sax = cx + tmpx * Math.Cos(rad) - tmpy * Math.Sin(rad)
        say = cy + tmpx * Math.Sin(rad) + tmpy * Math.Cos(rad)
        se(1) = sax
        se(2) = say
        Return se
    End Function

    ''' <summary>
    ''' Returns the two points 200 px from (x0,y0) on the line through it perpendicular to the
    ''' direction toward (x1,y1): se(1),se(2) at +90° and se(3),se(4) at −90°. x2 and y2 are not
    ''' read. Example: (x1,y1)=(100,0), (x0,y0)=(0,0) gives (0,200) and (0,−200).
    ''' </summary>
    Public Function UeJuji(ByVal x1 As Integer, ByVal y1 As Integer, x2 As Integer, y2 As Integer, x0 As Integer, y0 As Integer) As Integer()
        Dim ang As Single
        Dim r As Integer
        Dim se1x, se1y, se2x, se2y As Integer
        Dim se(4) As Integer

        r = 200
        ang = (Math.Atan2(y1 - y0, x1 - x0) * 180 / Math.PI)
        ' Shifting into 0–360 leaves the later Cos and Sin values unchanged.
        If ang < 0 Then ang = 360 + ang

        se1x = x0 + r * Math.Cos((ang + 90) / 180 * Math.PI)
        se1y = y0 + r * Math.Sin((ang + 90) / 180 * Math.PI)
        se2x = x0 + r * Math.Cos((ang - 90) / 180 * Math.PI)
        se2y = y0 + r * Math.Sin((ang - 90) / 180 * Math.PI)

        se(1) = se1x
        se(2) = se1y
        se(3) = se2x
        se(4) = se2y
        Return se
    End Function

    ''' <summary>
    ''' Returns a point on the bisector of the angle at (x0,y0) between the rays to (x1,y1) and
    ''' (x2,y2). The point lies 15 px beyond the longer arm, with r1 and r2 rounded to Integer.
    ''' </summary>
    Public Function Nitoubunsen(ByVal x1 As Integer, ByVal y1 As Integer, x0 As Integer, y0 As Integer, x2 As Integer, y2 As Integer) As Integer()
        Dim ang1, ang2, ang As Single
        Dim r1, r2, r, sax, say, tmp As Integer
        Dim se(2) As Integer

        r1 = Math.Sqrt((x1 - x0) * (x1 - x0) + (y1 - y0) * (y1 - y0))
        r2 = Math.Sqrt((x2 - x0) * (x2 - x0) + (y2 - y0) * (y2 - y0))
        If r1 < r2 Then
            r = r2 + 15
        Else
            r = r1 + 15
        End If

        ang1 = (Math.Atan2(y1 - y0, x1 - x0) * 180 / Math.PI)
        If ang1 < 0 Then ang1 = 360 + ang1

        ang2 = (Math.Atan2(y2 - y0, x2 - x0) * 180 / Math.PI)
        If ang2 < 0 Then ang2 = 360 + ang2

        ' tmp is an Integer, so the difference is rounded. The plain mean of two directions in
        ' 0–360 bisects the smaller angle only when they differ by at most 180; otherwise it
        ' points into the reflex side and +180 flips it. Example: 350 and 10 give tmp −340 and ang
        ' 360, i.e. 0°; 30 and 90 give 60.
        tmp = ang2 - ang1
        Select Case tmp
            Case < -180
                ang = (ang1 + ang2) / 2 + 180
            Case -180 To 0
                ang = (ang1 + ang2) / 2
            Case 1 To 180
                ang = (ang1 + ang2) / 2
            Case > 180
                ang = (ang1 + ang2) / 2 + 180
        End Select

        sax = x0 + r * Math.Cos(ang / 180 * Math.PI)
        say = y0 + r * Math.Sin(ang / 180 * Math.PI)
        se(1) = sax
        se(2) = say
        Return se
    End Function
    ''' <summary>
    ''' Resets shared state before an exercise. It paints both picture areas white through g and g3
    ''' and reassigns their images. It sets monst, mkota and stkota entries 1–20 to "", zeroes itist
    ''' and miti 1–20, and hides Button9 and Buttons 17–20.
    ''' </summary>
    Public Sub Syoki()
        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = img
        g3.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
        PictureBox3.Image = img3
        For i As Integer = 1 To 20
            monst(i) = ""
        Next
        For i As Integer = 1 To 20
            mkota(i) = ""
            stkota(i) = ""
        Next
        For i As Integer = 1 To 20
            itist(i) = 0
            miti(i) = 0
        Next

        Button9.Hide()
        Button17.Hide()
        Button18.Hide()
        Button19.Hide()
        Button20.Hide()
    End Sub
    ''' <summary>
    ''' Builds the variant where CEFG turns clockwise by 20–45°, so G lies right of CD, ∠BCG = 90° +
    ''' ∠DCG, and ∠DCE = 90° + kaku.
    ''' </summary>
    Public Sub mon1()
        Dim mt(20) As String
        Dim X(10), Y(10) As Integer
        Dim fx0, fy0 As Integer
        Dim se(2) As Integer
        Dim kaku As Single

        ' Syoki must run first because it hides Button9 and clears the arrays filled below.
        Syoki()
        Button9.Show()
        monnum = 1

        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        ' fy0 = −200 lifts the figure to B(100,300), C(300,300), A(100,100), D(300,100), a square
        ' of side 200 with A and D on top because screen y grows downward.
        fx0 = 0
        fy0 = -200
        X(1) = 100 + fx0
        Y(1) = 500 + fy0
        X(2) = 300 + fx0
        Y(2) = Y(1)
        X(3) = 100 + fx0
        Y(3) = 300 + fy0
        X(4) = X(2)
        Y(4) = Y(3)
        pg.DrawLine(pen2b, X(1), Y(1), X(2), Y(2))
        pg.DrawLine(pen2b, X(1), Y(1), X(3), Y(3))
        pg.DrawLine(pen2b, X(4), Y(4), X(2), Y(2))
        pg.DrawLine(pen2b, X(4), Y(4), X(3), Y(3))

        pg.DrawString("A", fntc, Brushes.Black, X(3) - 20, Y(3) - 40)
        pg.DrawString("D", fntc, Brushes.Black, X(4) - 20, Y(4) - 40)

        ' rnd.Next(4,10) yields 4 to 9, so kaku is a multiple of 5 from 20 to 45 degrees.
        kaku = rnd.Next(4, 10) * 5
        ' CEFG starts unrotated with side 150: E(450,300), F(450,150), G(300,150). Each vertex is
        ' then turned about C by the same kaku, so the shape stays a square.
        X(5) = X(2) + 150
        Y(5) = Y(2)
        se = Cenkaiten(X(2), Y(2), X(5), Y(5), kaku)
        X(5) = se(1)
        Y(5) = se(2)
        X(6) = X(2) + 150
        Y(6) = Y(3) + 50
        se = Cenkaiten(X(2), Y(2), X(6), Y(6), kaku)
        X(6) = se(1)
        Y(6) = se(2)
        X(7) = X(2)
        Y(7) = Y(3) + 50
        se = Cenkaiten(X(2), Y(2), X(7), Y(7), kaku)
        X(7) = se(1)
        Y(7) = se(2)
        pg.DrawLine(pen2b, X(2), Y(2), X(5), Y(5))
        pg.DrawLine(pen2b, X(5), Y(5), X(6), Y(6))
        pg.DrawLine(pen2b, X(6), Y(6), X(7), Y(7))
        pg.DrawLine(pen2b, X(2), Y(2), X(7), Y(7))
        ' BG and DE are the third sides of the two triangles being compared.
        pg.DrawLine(pen2b, X(1), Y(1), X(7), Y(7))
        pg.DrawLine(pen2b, X(4), Y(4), X(5), Y(5))

        pg.DrawString("E", fntc, Brushes.Black, X(5), Y(5))
        pg.DrawString("F", fntc, Brushes.Black, X(6) + 5, Y(6) - 20)
        pg.DrawString("G", fntc, Brushes.Black, X(7) - 25, Y(7) - 40)
        pg.DrawString("C", fntc, Brushes.Black, X(2) - 20, Y(2) + 5)
        pg.DrawString("B", fntc, Brushes.Black, X(1) - 20, Y(1) + 5)

        ' With B at screen direction 180°, D at −90°, G at −90°+kaku and E at kaku, this relation
        ' holds. Example: kaku 30 gives ∠DCG 30 and ∠BCG = ∠DCE = 120.
        mkota(7) = "90°+∠DCG"
        stkota(8) = "よって，∠BCG=90°+∠DCG=∠DCE・・③"

        ' mt holds the question with numbered blanks (1)–(10), and mt(20) holds the same question
        ' without blanks. stkota holds the complete proof lines, and mkota holds the answer for
        ' each blank by number.
        mt(1) = "　正方形ABCDと正方形CEFGが点Cを共有しているとき，△BCG≡△DCEを証明したものである。(　  )に適語を入れなさい。"
        mt(20) = "　正方形ABCDと正方形CEFGが点Cを共有しているとき，△BCG≡△DCEを証明しなさい。"
        stkota(1) = "　正方形ABCDと正方形CEFGが点Cを共有しているとき，△BCG≡△DCEを証明したものである。(　  )に適語を入れなさい。"
        mt(2) = "△BCGと( 1 )で，"
        mt(3) = "正方形の( 2 )は等しいから"
        mt(4) = "　CB=( 3 )・・・・①"
        mt(5) = "　( 4 )・・・・②"
        mt(6) = "また，正方形の( 5 )は等しいから，"
        mt(7) = "正方形の１つの内角は( 6 )°"
        mt(8) = "よって，∠BCG=( 7 )=( 8 )・・③"
        mt(9) = "①,②,③より，( 9 )がそれぞれ等しいので"
        mt(10) = "　( 10 )"
        stkota(2) = "△BCGと△DCEで，"
        stkota(3) = "正方形の４つの辺は等しいから"
        stkota(4) = "　CB=CD・・・・①"
        stkota(5) = "　CG=CE・・・・②"
        stkota(6) = "また，正方形の４つの角は等しいから，"
        stkota(7) = "正方形の１つの内角は90°"
        stkota(9) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいので"
        stkota(10) = "　△BCG≡△DCE"

        mkota(1) = "△DCE"
        mkota(2) = "４つの辺"
        mkota(3) = "CD"
        mkota(4) = "CG=CE"
        mkota(5) = "４つの角"
        mkota(6) = "90"
        mkota(8) = "∠DCE"
        mkota(9) = "２組の辺とその間の角"
        mkota(10) = "△BCG≡△DCE"

        ' pic is drawn scaled into a 500×500 box at (800,50) on the g surface.
        g.DrawImage(pic, 800, 50, 500, 500)

        ' Rows are placed at y 0, 100, 140 … 420, the same values stored in miti(1)–miti(10).
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, mt(1), 46)
        Gyou2(60, 100, mt(2), 35)
        Gyou2(60, 140, mt(3), 35)
        Gyou2(60, 180, mt(4), 35)
        Gyou2(60, 220, mt(5), 35)
        Gyou2(60, 260, mt(6), 35)
        Gyou2(60, 300, mt(7), 35)
        Gyou2(60, 340, mt(8), 35)
        Gyou2(60, 380, mt(9), 35)
        Gyou2(60, 420, mt(10), 35)

        ' Fixed table rising by 200 through itist(9), then by 400 and 200.
        itist(1) = 0
        itist(2) = 200
        itist(3) = 400
        itist(4) = 600
        itist(5) = 800
        itist(6) = 1000
        itist(7) = 1200
        itist(8) = 1400
        itist(9) = 1600
        itist(10) = 2000
        itist(11) = 2400
        itist(12) = 2600

        ' All 20 entries are copied, and mt(11)–mt(19) are never assigned, so monst(11)–monst(19)
        ' become Nothing instead of the "" Syoki wrote.
        For i As Integer = 1 To 20
            monst(i) = mt(i)
        Next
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
        miti(12) = 500
        ' miti(18), miti(19) and miti(20) equal the pic x 800, pic y 50 and the last Gyou2
        ' argument 35. miti(11) and miti(12) extend the 40-px row spacing.
        miti(16) = 3
        miti(17) = 500
        miti(18) = 800
        miti(19) = 50
        miti(20) = 35
        PictureBox1.Image = img
    End Sub
    ''' <summary>
    ''' Builds the variant where CEFG turns clockwise by 105–135°, so E lands below-left of C and G
    ''' right of C. monnum stays 1 as in mon1.
    ''' </summary>
    Public Sub mon2()
        Dim mt(20) As String
        Dim X(10), Y(10) As Integer
        Dim fx0, fy0 As Integer
        Dim se(2) As Integer
        Dim kaku As Single

        Syoki()
        Button9.Show()
        monnum = 1

        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        fx0 = 0
        fy0 = -200
        X(1) = 100 + fx0
        Y(1) = 500 + fy0
        X(2) = 300 + fx0
        Y(2) = Y(1)
        X(3) = 100 + fx0
        Y(3) = 300 + fy0
        X(4) = X(2)
        Y(4) = Y(3)
        pg.DrawLine(pen2b, X(1), Y(1), X(2), Y(2))
        pg.DrawLine(pen2b, X(1), Y(1), X(3), Y(3))
        pg.DrawLine(pen2b, X(4), Y(4), X(2), Y(2))
        pg.DrawLine(pen2b, X(4), Y(4), X(3), Y(3))

        pg.DrawString("A", fntc, Brushes.Black, X(3) - 20, Y(3) - 40)
        pg.DrawString("D", fntc, Brushes.Black, X(4) - 20, Y(4) - 40)

        ' rnd.Next(1,8) yields 1 to 7, so kaku runs from 105 to 135.
        kaku = rnd.Next(1, 8) * 5 + 100
        X(5) = X(2) + 150
        Y(5) = Y(2)
        se = Cenkaiten(X(2), Y(2), X(5), Y(5), kaku)
        X(5) = se(1)
        Y(5) = se(2)
        X(6) = X(2) + 150
        Y(6) = Y(3) + 50
        se = Cenkaiten(X(2), Y(2), X(6), Y(6), kaku)
        X(6) = se(1)
        Y(6) = se(2)
        X(7) = X(2)
        Y(7) = Y(3) + 50
        se = Cenkaiten(X(2), Y(2), X(7), Y(7), kaku)
        X(7) = se(1)
        Y(7) = se(2)
        pg.DrawLine(pen2b, X(2), Y(2), X(5), Y(5))
        pg.DrawLine(pen2b, X(5), Y(5), X(6), Y(6))
        pg.DrawLine(pen2b, X(6), Y(6), X(7), Y(7))
        pg.DrawLine(pen2b, X(2), Y(2), X(7), Y(7))
        pg.DrawLine(pen2b, X(1), Y(1), X(7), Y(7))
        pg.DrawLine(pen2b, X(4), Y(4), X(5), Y(5))

        ' Label offsets differ from mon1 to fit where the rotated vertices land.
        pg.DrawString("E", fntc, Brushes.Black, X(5) - 40, Y(5) - 20)
        pg.DrawString("F", fntc, Brushes.Black, X(6) - 15, Y(6) + 5)
        pg.DrawString("G", fntc, Brushes.Black, X(7) + 5, Y(7) - 25)
        pg.DrawString("C", fntc, Brushes.Black, X(2) + 5, Y(2) - 40)
        pg.DrawString("B", fntc, Brushes.Black, X(1) - 20, Y(1) + 5)

        ' With E at kaku and G at kaku−90, ∠BCE = 180 − kaku and ∠BCG = 270 − kaku = 90° + ∠BCE.
        ' Example: kaku 120 gives ∠BCE 60 and ∠BCG 150.
        mkota(7) = "90°+∠BCE"
        stkota(8) = "よって，∠BCG=90°+∠BCE=∠DCE・・③"

        mt(1) = "　正方形ABCDと正方形CEFGが点Cを共有しているとき，△BCG≡△DCEを証明したものである。(　  )に適語を入れなさい。"
        mt(20) = "　正方形ABCDと正方形CEFGが点Cを共有しているとき，△BCG≡△DCEを証明しなさい。"
        stkota(1) = "　正方形ABCDと正方形CEFGが点Cを共有しているとき，△BCG≡△DCEを証明したものである。(　  )に適語を入れなさい。"
        mt(2) = "△BCGと( 1 )で，"
        mt(3) = "正方形の( 2 )は等しいから"
        mt(4) = "　CB=( 3 )・・・・①"
        mt(5) = "　( 4 )・・・・②"
        mt(6) = "また，正方形の( 5 )は等しいから，"
        mt(7) = "正方形の１つの内角は( 6 )°"
        mt(8) = "よって，∠BCG=( 7 )=( 8 )・・③"
        mt(9) = "①,②,③より，( 9 )がそれぞれ等しいので"
        mt(10) = "　( 10 )"
        stkota(2) = "△BCGと△DCEで，"
        stkota(3) = "正方形の４つの辺は等しいから"
        stkota(4) = "　CB=CD・・・・①"
        stkota(5) = "　CG=CE・・・・②"
        stkota(6) = "また，正方形の４つの角は等しいから，"
        stkota(7) = "正方形の１つの内角は90°"
        stkota(9) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいので"
        stkota(10) = "　△BCG≡△DCE"

        mkota(1) = "△DCE"
        mkota(2) = "４つの辺"
        mkota(3) = "CD"
        mkota(4) = "CG=CE"
        mkota(5) = "４つの角"
        mkota(6) = "90"
        mkota(8) = "∠DCE"
        mkota(9) = "２組の辺とその間の角"
        mkota(10) = "△BCG≡△DCE"

        g.DrawImage(pic, 800, 50, 500, 500)

        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, mt(1), 46)
        Gyou2(60, 100, mt(2), 35)
        Gyou2(60, 140, mt(3), 35)
        Gyou2(60, 180, mt(4), 35)
        Gyou2(60, 220, mt(5), 35)
        Gyou2(60, 260, mt(6), 35)
        Gyou2(60, 300, mt(7), 35)
        Gyou2(60, 340, mt(8), 35)
        Gyou2(60, 380, mt(9), 35)
        Gyou2(60, 420, mt(10), 35)

        itist(1) = 0
        itist(2) = 200
        itist(3) = 400
        itist(4) = 600
        itist(5) = 800
        itist(6) = 1000
        itist(7) = 1200
        itist(8) = 1400
        itist(9) = 1600
        itist(10) = 2000
        itist(11) = 2400
        itist(12) = 2600

        For i As Integer = 1 To 20
            monst(i) = mt(i)
        Next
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
        miti(12) = 500
        miti(16) = 3
        miti(17) = 500
        miti(18) = 800
        miti(19) = 50
        miti(20) = 35
        PictureBox1.Image = img
    End Sub
    ''' <summary>
    ''' Builds the variant where CEFG turns counterclockwise by 5–35°, putting G left of CD. monnum
    ''' is 2 here.
    ''' </summary>
    Public Sub mon3()
        Dim mt(20) As String
        Dim X(10), Y(10) As Integer
        Dim fx0, fy0 As Integer
        Dim se(2) As Integer
        Dim kaku As Single

        Syoki()
        Button9.Show()
        monnum = 2

        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        fx0 = 0
        fy0 = -200
        X(1) = 100 + fx0
        Y(1) = 500 + fy0
        X(2) = 300 + fx0
        Y(2) = Y(1)
        X(3) = 100 + fx0
        Y(3) = 300 + fy0
        X(4) = X(2)
        Y(4) = Y(3)
        pg.DrawLine(pen2b, X(1), Y(1), X(2), Y(2))
        pg.DrawLine(pen2b, X(1), Y(1), X(3), Y(3))
        pg.DrawLine(pen2b, X(4), Y(4), X(2), Y(2))
        pg.DrawLine(pen2b, X(4), Y(4), X(3), Y(3))

        pg.DrawString("A", fntc, Brushes.Black, X(3) - 20, Y(3) - 40)
        pg.DrawString("D", fntc, Brushes.Black, X(4) - 20, Y(4) - 40)

        ' kaku runs from −5 to −35, and Cenkaiten turns negative angles counterclockwise on
        ' screen.
        kaku = -1 * rnd.Next(1, 8) * 5
        X(5) = X(2) + 150
        Y(5) = Y(2)
        se = Cenkaiten(X(2), Y(2), X(5), Y(5), kaku)
        X(5) = se(1)
        Y(5) = se(2)
        X(6) = X(2) + 150
        Y(6) = Y(3) + 50
        se = Cenkaiten(X(2), Y(2), X(6), Y(6), kaku)
        X(6) = se(1)
        Y(6) = se(2)
        X(7) = X(2)
        Y(7) = Y(3) + 50
        se = Cenkaiten(X(2), Y(2), X(7), Y(7), kaku)
        X(7) = se(1)
        Y(7) = se(2)
        pg.DrawLine(pen2b, X(2), Y(2), X(5), Y(5))
        pg.DrawLine(pen2b, X(5), Y(5), X(6), Y(6))
        pg.DrawLine(pen2b, X(6), Y(6), X(7), Y(7))
        pg.DrawLine(pen2b, X(2), Y(2), X(7), Y(7))
        pg.DrawLine(pen2b, X(1), Y(1), X(7), Y(7))
        pg.DrawLine(pen2b, X(4), Y(4), X(5), Y(5))

        pg.DrawString("E", fntc, Brushes.Black, X(5) + 5, Y(5) - 20)
        pg.DrawString("F", fntc, Brushes.Black, X(6) - 15, Y(6) - 45)
        pg.DrawString("G", fntc, Brushes.Black, X(7) - 25, Y(7) - 45)
        pg.DrawString("C", fntc, Brushes.Black, X(2) - 20, Y(2) + 5)
        pg.DrawString("B", fntc, Brushes.Black, X(1) - 20, Y(1) + 5)

        ' G now leans from CD toward B, so ∠DCG = −kaku and ∠BCG = 90° − ∠DCG. Example: kaku −20
        ' gives ∠DCG 20, ∠BCG 70, and E rising 20° so ∠DCE is also 70.
        mkota(7) = "90°-∠DCG"
        stkota(8) = "よって，∠BCG=90°-∠DCG=∠DCE・・③"

        mt(1) = "　正方形ABCDと正方形CEFGが点Cを共有しているとき，△BCG≡△DCEを証明したものである。(　  )に適語を入れなさい。"
        mt(20) = "　正方形ABCDと正方形CEFGが点Cを共有しているとき，△BCG≡△DCEを証明しなさい。"
        stkota(1) = "　正方形ABCDと正方形CEFGが点Cを共有しているとき，△BCG≡△DCEを証明したものである。(　  )に適語を入れなさい。"
        mt(2) = "△BCGと( 1 )で，"
        mt(3) = "正方形の( 2 )は等しいから"
        mt(4) = "　CB=( 3 )・・・・①"
        mt(5) = "　( 4 )・・・・②"
        mt(6) = "また，正方形の( 5 )は等しいから，"
        mt(7) = "正方形の１つの内角は( 6 )°"
        mt(8) = "よって，∠BCG=( 7 )=( 8 )・・③"
        mt(9) = "①,②,③より，( 9 )がそれぞれ等しいので"
        mt(10) = "　( 10 )"
        stkota(2) = "△BCGと△DCEで，"
        stkota(3) = "正方形の４つの辺は等しいから"
        stkota(4) = "　CB=CD・・・・①"
        stkota(5) = "　CG=CE・・・・②"
        stkota(6) = "また，正方形の４つの角は等しいから，"
        stkota(7) = "正方形の１つの内角は90°"
        stkota(9) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいので"
        stkota(10) = "　△BCG≡△DCE"

        mkota(1) = "△DCE"
        mkota(2) = "４つの辺"
        mkota(3) = "CD"
        mkota(4) = "CG=CE"
        mkota(5) = "４つの角"
        mkota(6) = "90"
        mkota(8) = "∠DCE"
        mkota(9) = "２組の辺とその間の角"
        mkota(10) = "△BCG≡△DCE"

        g.DrawImage(pic, 800, 50, 500, 500)

        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, mt(1), 46)
        Gyou2(60, 100, mt(2), 35)
        Gyou2(60, 140, mt(3), 35)
        Gyou2(60, 180, mt(4), 35)
        Gyou2(60, 220, mt(5), 35)
        Gyou2(60, 260, mt(6), 35)
        Gyou2(60, 300, mt(7), 35)
        Gyou2(60, 340, mt(8), 35)
        Gyou2(60, 380, mt(9), 35)
        Gyou2(60, 420, mt(10), 35)

        itist(1) = 0
        itist(2) = 200
        itist(3) = 400
        itist(4) = 600
        itist(5) = 800
        itist(6) = 1000
        itist(7) = 1200
        itist(8) = 1400
        itist(9) = 1600
        itist(10) = 2000
        itist(11) = 2400
        itist(12) = 2600

        For i As Integer = 1 To 20
            monst(i) = mt(i)
        Next
        ' Same row-position table as the other variants, because the text layout is identical.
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
        miti(12) = 500
        miti(16) = 3
        miti(17) = 500
        miti(18) = 800
        miti(19) = 50
        miti(20) = 35
        PictureBox1.Image = img
    End Sub
End Class
