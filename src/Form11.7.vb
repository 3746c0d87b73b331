' Generates two randomized geometry worksheet problems on a form. mon2 draws parallel lines l and
' m cut by a transversal at a random angle, and mon3 draws an isosceles triangle with AB=AC and a
' random shape. Each method calls syoki, shows its own button and records its number in monnum. It
' then computes coordinates in a 600-pixel square, draws the figure and picks one of several
' variants at random. Each variant writes question text into mon and stkota and answers into
' mkota; the figure and text are then placed at fixed positions, and monst, itist and miti receive
' matching layout numbers.
Option Explicit On
Partial Public Class Form11
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Pen for the arc on the given angle at m in mon2's third variant.
    ''' </summary>
    Dim pen3b As Pen

    ''' <summary>
    ''' Set to 2 by mon2 and to 3 by mon3, so it records which problem generator ran most recently.
    ''' </summary>
    Public monnum As Integer

    ''' <summary>
    ''' Builds the parallel-lines problem. The transversal passes through the center (300,300) at
    ''' kakd degrees to the horizontal and cuts l at y=150 and m at y=450. One of three variants
    ''' asks for the names of angle pairs and the sizes of ∠x and ∠y.
    ''' </summary>
    Sub mon2()
        syoki()
        Button17.Show()
        Dim mon(20) As String
        monnum = 2
        Dim x1, y1, x2, y2, h1k, h1s, kax1, kax2 As Integer
        Dim hx(10), hy(10), nx(10), ny(10) As Integer
        Dim ak, naia, oka, bkei As Integer
        Dim tyute, hankei As Integer
        Dim kakd, k As Single
        Dim taix, taiy As Integer
        ' tyute and hankei are half of the 600-pixel figure, so (300,300) is the center; k = 0.5
        ' puts l and m a quarter of the way in from the top and bottom.
        tyute = 300
        hankei = 300
        h1k = 54
        h1s = 60
        ' The upper bound of rnd.Next is exclusive, so kakd is a whole number from 40 to 139
        ' degrees.
        kakd = rnd.Next(40, 140)
        k = 0.5

        ' Replaces the 60 set above, so the later arcs use radius 50.
        h1s = 50

        ' hx(1) and nx(1) are where the transversal meets y=0 and y=600; 90 is handled directly
        ' because a vertical line has no finite cotangent. Example: kakd 60 gives 300/tan 60° ≈
        ' 173.2, so hx(1)=473 and nx(1)=127 after Integer rounding.
        If kakd = 90 Then
            hx(1) = tyute
            nx(1) = tyute
        Else
            If kakd = 270 Then
                hx(1) = tyute
                nx(1) = tyute
            Else
                hx(1) = tyute + tyute / Math.Tan(kakd / 180 * Math.PI)
                nx(1) = tyute - tyute / Math.Tan(kakd / 180 * Math.PI)
            End If
        End If


        hy(1) = 0
        ny(1) = hankei * 2

        ' x1,y1 and x2,y2 are where the transversal crosses l and m, at half the center offset
        ' along the line. With hx(1)=473, x1 = 300+173×0.5 = 386.5 and x2 = 213.5, which round to
        ' even as 386 and 214; y1=150 and y2=450.
        x1 = tyute + (hx(1) - tyute) * k
        y1 = hankei - hankei * k
        x2 = tyute - (hx(1) - tyute) * k
        y2 = hankei + hankei * k

        ' The lines are drawn first, then white bands 50 pixels wide (55 on the left) clip their
        ' ends to leave a margin; labels drawn afterward stay visible.
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        taiy = hankei * (1 - k)
        pg.DrawLine(pen2b, 0, taiy, tyute * 2, taiy)
        taiy = hankei * (1 + k)
        pg.DrawLine(pen2b, 0, taiy, tyute * 2, taiy)

        pg.DrawLine(pen2b, hx(1), hy(1), nx(1), ny(1))


        taix = 50
        pg.FillRectangle(Brushes.White, 0, 0, tyute * 2, taix)
        pg.FillRectangle(Brushes.White, 0, 0, 55, hankei * 2)
        pg.FillRectangle(Brushes.White, tyute * 2 - taix, 0, taix, hankei * 2)
        pg.FillRectangle(Brushes.White, 0, tyute * 2 - taix, tyute * 2, taix)

        ' The l and m labels sit at x=30 inside the left band, shifted up so they line up with
        ' y=150 and y=450.
        pg.DrawString("l", fntcc, Brushes.Black, 30, hankei * (1 - k) - 15)
        pg.DrawString("m", fntcc, Brushes.Black, 30, hankei * (1 + k) - 20)
        ' Clears the top-left corner, then writes the given condition "l //m" just below it.
        pg.FillRectangle(Brushes.White, 0, 0, 100, 50)
        pg.DrawString("l //m", fntcc, Brushes.Black, 0, 50)

        Dim bku As Integer
        ' Picks one of three variants, 0 to 2, and each one marks a different pair of angles.
        bku = rnd.Next(0, 3)

        ' Labels are placed 75 pixels out along the bisector of each marked angle, and the -23 and
        ' -28 shifts offset the text from that anchor.
        Dim hen As Integer = 75

        ' Arc angles run clockwise from the positive x axis, with y pointing down. Start 0 with
        ' sweep -kakd marks the upper-right angle at a crossing, and start 180 with sweep -kakd
        ' marks the opposite lower-left angle.
        Select Case bku
            Case 0
                ak = x1
                oka = y1

                ' Variant 0 marks kakd° upper-right at l, x as its vertical angle lower-left at l,
                ' and y upper-right at m. x and y are alternate angles, the given angle and y are
                ' corresponding, and both x and y equal kakd.
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, 0, -kakd)
                pg.DrawArc(pen1b, ak - h1k, oka - h1k, h1k * 2, h1k * 2, 0, -kakd)

                bkei = ak + hen * Math.Cos(-1 * kakd / 180 / 2 * Math.PI) - 23
                naia = oka - hen * Math.Sin(kakd / 180 / 2 * Math.PI) - 28
                pg.DrawString(kakd.ToString + "°", fnt1, Brushes.Black, bkei, naia)
                h1s = 50
                pg.DrawArc(pen4b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, 180, -kakd)
                bkei = ak - hen * Math.Cos(-kakd / 180 / 2 * Math.PI) - 23
                naia = oka + hen * Math.Sin(kakd / 180 / 2 * Math.PI) - 28
                pg.DrawString("x", fnte, Brushes.Black, bkei - 10, naia + 15)

                ak = x2
                oka = y2
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, 0, -kakd)
                bkei = ak + hen * Math.Cos(-1 * kakd / 180 / 2 * Math.PI) - 23
                naia = oka - hen * Math.Sin(kakd / 180 / 2 * Math.PI) - 28
                pg.DrawString("y", fnte, Brushes.Black, bkei + 10, naia - 10)
                kax1 = kakd
                kax2 = kakd

                ' mon and stkota receive identical strings, and mkota(1) and mkota(2) answer
                ' questions (1) and (2) in that order.
                mon(2) = "　∠xと∠yとの位置関係を何というか答えなさい。"
                mon(3) = "　" + kakd.ToString + "°の角と∠yとの位置関係を何というか答えなさい。"
                stkota(2) = "　∠xと∠yとの位置関係を何というか答えなさい。"
                stkota(3) = "　" + kakd.ToString + "°の角と∠yとの位置関係を何というか答えなさい。"
                mkota(1) = "錯角"
                mkota(2) = "同位角"

            ' Variant 1 gives kakd° lower-left at l. x is lower-right at m with sweep 180-kakd (a
            ' double arc, radii 48 and 45), and y is lower-left at m. Example: kakd 60 gives x=120
            ' and y=60.
            Case 1
                ak = x1
                oka = y1
                h1s = 50
                pg.DrawArc(pen4b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, 180, -kakd)
                bkei = ak - hen * Math.Cos(-kakd / 180 / 2 * Math.PI) - 23
                naia = oka + hen * Math.Sin(kakd / 180 / 2 * Math.PI) - 28
                pg.DrawString(kakd.ToString + "°", fnt1, Brushes.Black, bkei - 10, naia + 15)

                ak = x2
                oka = y2
                h1k = 48
                h1s = 45
                pg.DrawArc(pen1b, ak - h1k, oka - h1k, h1k * 2, h1k * 2, 0, 180 - kakd)
                pg.DrawArc(pen1b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, 0, 180 - kakd)
                ' The bisector of the supplementary angle lies (180-kakd)/2 below the positive x
                ' axis, so adding the Sin term moves the label downward.
                bkei = ak + hen * Math.Cos((180 - kakd) / 180 / 2 * Math.PI) - 23
                naia = oka + hen * Math.Sin((180 - kakd) / 180 / 2 * Math.PI) - 28
                pg.DrawString("x", fnte, Brushes.Black, bkei, naia)

                h1s = 50
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, 180, -kakd)
                bkei = ak - hen * Math.Cos(-kakd / 180 / 2 * Math.PI) - 23
                naia = oka + hen * Math.Sin(kakd / 180 / 2 * Math.PI) - 28
                pg.DrawString("y", fnte, Brushes.Black, bkei, naia)

                kax1 = 180 - kakd
                kax2 = kakd

                mon(2) = "　" + kakd.ToString + "°の角と∠yとの位置関係を何というか答えなさい。"
                mon(3) = "　" + kakd.ToString + "°の角と∠yの対頂角との位置関係を何というか答えなさい。"
                stkota(2) = "　" + kakd.ToString + "°の角と∠yとの位置関係を何というか答えなさい。"
                stkota(3) = "　" + kakd.ToString + "°の角と∠yの対頂角との位置関係を何というか答えなさい。"
                mkota(1) = "同位角"
                mkota(2) = "錯角"

            ' Variant 2 puts x lower-right at l (180-kakd) and y as its vertical angle upper-left
            ' at l. The value 180-kakd is written at the upper-left angle at m, and both answers
            ' are 180-kakd.
            Case 2

                ak = x1
                oka = y1
                h1k = 48
                h1s = 45
                pg.DrawArc(pen1b, ak - h1k, oka - h1k, h1k * 2, h1k * 2, 0, 180 - kakd)
                pg.DrawArc(pen1b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, 0, 180 - kakd)
                bkei = ak + hen * Math.Cos((180 - kakd) / 180 / 2 * Math.PI) - 23
                naia = oka + hen * Math.Sin((180 - kakd) / 180 / 2 * Math.PI) - 28
                pg.DrawString("x", fnte, Brushes.Black, bkei, naia)

                h1k = 48
                ' Start 180 with a positive sweep of 180-kakd covers the upper-left angle, which
                ' is vertical to the arc drawn just above.
                pg.DrawArc(pen1b, ak - h1k, oka - h1k, h1k * 2, h1k * 2, 180, 180 - kakd)
                bkei = ak - hen * Math.Cos((180 - kakd) / 180 / 2 * Math.PI) - 23
                naia = oka - hen * Math.Sin((180 - kakd) / 180 / 2 * Math.PI) - 28
                pg.DrawString("y", fnte, Brushes.Black, bkei, naia)

                ak = x2
                oka = y2
                h1s = 45
                pg.DrawArc(pen3b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, 180, 180 - kakd)
                bkei = ak - hen * Math.Cos((180 - kakd) / 180 / 2 * Math.PI) - 23
                naia = oka - hen * Math.Sin((180 - kakd) / 180 / 2 * Math.PI) - 28
                pg.DrawString((180 - kakd).ToString + "°", fnt1, Brushes.Black, bkei - 10, naia + 12)
                kax1 = 180 - kakd
                kax2 = 180 - kakd

                mon(2) = "　" + (180 - kakd).ToString + "°の角と∠yとの位置関係を何というか答えなさい。"
                mon(3) = "　" + (180 - kakd).ToString + "°の角と∠yの対頂角との位置関係を何というか答えなさい。"
                stkota(2) = "　" + (180 - kakd).ToString + "°の角と∠yとの位置関係を何というか答えなさい。"
                stkota(3) = "　" + (180 - kakd).ToString + "°の角と∠yの対頂角との位置関係を何というか答えなさい。"
                mkota(1) = "同位角"
                mkota(2) = "錯角"
        End Select
        ' mkota(3) and mkota(4) hold the numeric answers for x and y from whichever variant ran.
        PictureBox1.Image = img
        mkota(3) = kax1.ToString + "°"
        mkota(4) = kax2.ToString + "°"
        ' Places the 600-pixel figure scaled to 550 at 750,50, to the right of the question text.
        g.DrawImage(pic, 750, 50, 550, 550)
        PictureBox1.Image = img

        mon(1) = "　平行な2直線lとmに直線が交わっている左の図について以下の問いに答えなさい。"
        mon(4) = "　∠xは何度か求めなさい。"
        mon(5) = "　∠yは何度か求めなさい。"
        stkota(1) = "　平行な2直線lとmに直線が交わっている左の図について以下の問いに答えなさい。"
        stkota(4) = "　∠xは何度か求めなさい。"
        stkota(5) = "　∠yは何度か求めなさい。"
        ' The heading goes at (0,0) and the lead sentence at (20,0). Numbers (1)-(4) go at x=20
        ' with their questions at x=60, on rows 80, 220, 340 and 460.
        gyou2(0, 0, "問", 5)
        gyou2(20, 0, mon(1), 45)
        mon(6) = "(1)" : mon(7) = "(2)" : mon(8) = "(3)" : mon(9) = "(4)"
        stkota(6) = "(1)" : stkota(7) = "(2)" : stkota(8) = "(3)" : stkota(9) = "(4)"
        gyou2(20, 80, mon(6), 22)
        gyou2(20, 220, mon(7), 22)
        gyou2(20, 340, mon(8), 22)
        gyou2(20, 460, mon(9), 22)
        gyou2(60, 80, mon(2), 22)
        gyou2(60, 220, mon(3), 22)
        gyou2(60, 340, mon(4), 22)
        gyou2(60, 460, mon(5), 22)

        ' The same fixed table of eight values is set in both generators.
        itist(1) = 0
        itist(2) = 300
        itist(3) = 600
        itist(4) = 1000
        itist(5) = 1300
        itist(6) = 1600
        itist(7) = 2000
        itist(8) = 2300

        ' monst receives the question strings; mon(10) to mon(20) are never assigned here, so they
        ' copy as Nothing.
        For i = 1 To 20
            monst(i) = mon(i)
        Next i
        ' miti(2)-miti(5) are the question rows plus 2000 (2080, 2220, 2340, 2460), and
        ' miti(6)-miti(9) are the rows themselves (80, 220, 340, 460). miti(17)-miti(19) repeat
        ' the figure placement 550, 750, 50, and miti(20) is the 22 passed to gyou2.
        miti(1) = 0
        miti(2) = 2060 + 20
        miti(3) = 2180 + 40
        miti(4) = 2340
        miti(5) = 2460
        miti(6) = 2080 - 2000
        miti(7) = 2200 - 1980
        miti(8) = 2320 - 1980
        miti(9) = 2440 - 1980
        miti(16) = 2
        miti(17) = 550
        miti(18) = 750
        miti(19) = 50
        miti(20) = 22
        PictureBox1.Image = img

    End Sub

    ''' <summary>
    ''' Builds the isosceles-triangle problem. Base BC lies on y=450, symmetric about x=300, with
    ''' apex A on x=300, and the base angle kakd is measured from the drawn coordinates. One of four
    ''' variants asks about angle sizes, names and bisectors.
    ''' </summary>
    Sub mon3()
        syoki()
        Button18.Show()
        Dim mon(20) As String
        monnum = 3
        Dim h1s, kax1 As Integer
        Dim hx(10), ny(10) As Integer
        Dim ak, naia, oka, fさイum, bkei As Integer
        Dim tyute, hankei As Integer
        Dim kakd, k As Single
        Dim taix As Integer
        tyute = 300
        hankei = 300
        taix = 50


        k = 0.5

        ' hx(8) is half the base: 150 times a whole percentage from 55 to 150, so about 82 to 225
        ' pixels. B is (300-hx(8),450) and C is (300+hx(8),450).
        hx(8) = tyute * k * rnd.Next(55, 151) / 100
        hx(1) = tyute - hx(8)
        ny(1) = hankei * (1 + k)
        hx(2) = tyute + hx(8)
        ny(2) = hankei * (1 + k)

        hx(3) = tyute
        ' When the half base is wider than 150, A drops to a random height between y=150 and
        ' y=225; otherwise A is at y=150.
        If hx(8) > 150 Then ny(3) = hankei * 2 * k - hankei * k * rnd.Next(50, 101) / 100 Else ny(3) = hankei * (1 - k)


        ' kakd is the base angle in whole degrees, from the rise (450 minus A's y) over the half
        ' base. Example: hx(8)=150 with A at y=150 gives atan(300/150) ≈ 63.4, so kakd=63 and the
        ' apex is 180-2×63 = 54.
        kakd = Math.Round(Math.Atan2(ny(1) - ny(3), hx(3) - hx(1)) * 180 / Math.PI)
        ' D is where the bisector of ∠B, rising at kakd/2 from B, meets AC, which falls at kakd
        ' toward C. Equating heights gives t·tan(kakd/2) = (2·hx(8)-t)·tan(kakd), so t =
        ' 2·hx(8)·tan(kakd)/(tan(kakd)+tan(kakd/2)). ny(5) is then D's height, and hx(5) is
        ' shifted from an offset to an absolute x.
        hx(5) = 2 * hx(8) * Math.Tan(kakd / 180 * Math.PI) / (Math.Tan(kakd / 180 * Math.PI) + Math.Tan(kakd / 2 / 180 * Math.PI))
        ny(5) = ny(1) - Math.Tan(kakd / 2 / 180 * Math.PI) * hx(5)
        hx(5) = hx(1) + hx(5)

        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        ' Draws base BC, then sides AB and AC.
        pg.DrawLine(pen2b, hx(1), ny(1), hx(2), ny(2))
        pg.DrawLine(pen2b, hx(3), ny(3), hx(1), ny(1))
        pg.DrawLine(pen2b, hx(2), ny(2), hx(3), ny(3))

        taix = 50
        pg.FillRectangle(Brushes.White, 0, 0, tyute * 2, taix)
        pg.FillRectangle(Brushes.White, 0, 0, 55, hankei * 2)
        pg.FillRectangle(Brushes.White, tyute * 2 - taix, 0, taix, hankei * 2)
        pg.FillRectangle(Brushes.White, 0, tyute * 2 - taix, tyute * 2, taix)
        pg.DrawString("AB=AC", fntc, Brushes.Black, 0, 0)
        Dim bku As Integer
        ' Picks a variant from 0 to 3.
        bku = CInt(rnd.Next(0, 4))
        mon(1) = "　右図はAB=ACの三角形である。以下の問いに答えなさい。"
        stkota(1) = "　右図はAB=ACの三角形である。以下の問いに答えなさい。"


        Select Case bku

            Case 0

                pg.DrawString("A", fntc, Brushes.Black, hx(3) - 22, ny(3) - 50)
                pg.DrawString("B", fntc, Brushes.Black, hx(1) - 47, ny(1) - 22)
                pg.DrawString("C", fntc, Brushes.Black, hx(2) + 2, ny(2) - 22)



                ' Variant 0 marks x as the base angle at B (an arc from 0 sweeping -kakd) and
                ' gives the apex as 180-2·kakd, so the answer is x = kakd.
                ak = hx(1)
                oka = ny(1)
                h1s = 25
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, 0, -kakd)

                bkei = ak + taix * Math.Cos(-kakd / 180 / 2 * Math.PI) - 23
                naia = oka + taix * Math.Sin(-kakd / 180 / 2 * Math.PI) - 28
                pg.DrawString("x", fnte, Brushes.Black, bkei + 2, naia + 2)
                ak = hx(3)
                oka = ny(3)

                ' 90/180/2*2 is 0.5, so Cos gives 0 and Sin gives 1, and the apex label is
                ' anchored 50 pixels straight below A.
                bkei = ak + taix * Math.Cos(90 / 180 / 2 * 2 * Math.PI) - 23
                naia = oka + taix * Math.Sin(90 / 180 / 2 * 2 * Math.PI) - 28
                ' An apex of 45° or less gets a larger 50-pixel arc and a label 40 pixels lower,
                ' so it fits between the sides.
                If 180 - 2 * kakd > 45 Then
                    h1s = 30
                    pg.DrawString((180 - 2 * kakd).ToString + "°", fnt1, Brushes.Black, bkei - 5, naia + 15)

                Else
                    pg.DrawString((180 - 2 * kakd).ToString + "°", fnt1, Brushes.Black, bkei - 5, naia + 55)
                    h1s = 50
                End If
                ' The apex arc starts at kakd (toward C) and sweeps 180-2·kakd to 180-kakd (toward
                ' B), which is the interior angle at A.
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, kakd, 180 - 2 * kakd)

                kax1 = kakd
                mon(2) = "　三角形の内角の和は何度か答えなさい。"
                mon(3) = "　この三角形は何というか答えなさい。"
                mon(4) = "　この三角形では，辺の長さ以外何が等しいか答えなさい。"
                mon(5) = "　∠xの角度を答えなさい。"
                stkota(2) = "　三角形の内角の和は何度か答えなさい。"
                stkota(3) = "　この三角形は何というか答えなさい。"
                stkota(4) = "　この三角形では，辺の長さ以外何が等しいか答えなさい。"
                stkota(5) = "　∠xの角度を答えなさい。"
                mkota(1) = "180°"
                mkota(2) = "二等辺三角形"
                mkota(3) = "底角"

            ' Variant 1 gives the base angle kakd, and x is the apex, 180-2·kakd.
            Case 1

                pg.DrawString("A", fntc, Brushes.Black, hx(3) - 22, ny(3) - 50)
                pg.DrawString("B", fntc, Brushes.Black, hx(1) - 47, ny(1) - 22)
                pg.DrawString("C", fntc, Brushes.Black, hx(2) + 2, ny(2) - 22)

                ak = hx(1)
                oka = ny(1)
                h1s = 25
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, 0, -kakd)
                bkei = ak + taix * Math.Cos(-kakd / 180 / 2 * Math.PI) - 23
                naia = oka + taix * Math.Sin(-kakd / 180 / 2 * Math.PI) - 28
                pg.DrawString(kakd.ToString + "°", fnt1, Brushes.Black, bkei, naia + 15)

                ak = hx(3)
                oka = ny(3)

                bkei = ak + taix * Math.Cos(90 / 180 / 2 * 2 * Math.PI) - 23
                naia = oka + taix * Math.Sin(90 / 180 / 2 * 2 * Math.PI) - 28

                If 180 - 2 * kakd > 45 Then
                    h1s = 30
                    pg.DrawString("x", fnte, Brushes.Black, bkei + 3, naia + 2)
                Else
                    pg.DrawString("x", fnte, Brushes.Black, bkei + 3, naia + 25)
                    h1s = 50
                End If
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, kakd, 180 - 2 * kakd)

                kax1 = 180 - 2 * kakd

                mon(2) = "　三角形の内角の和は何度か答えなさい。"
                mon(3) = "　この三角形は何というか答えなさい。"
                mon(4) = "　この三角形では，辺の長さ以外何が等しいか答えなさい。"
                mon(5) = "　∠xの角度を答えなさい。"
                stkota(2) = "　三角形の内角の和は何度か答えなさい。"
                stkota(3) = "　この三角形は何というか答えなさい。"
                stkota(4) = "　この三角形では，辺の長さ以外何が等しいか答えなさい。"
                stkota(5) = "　∠xの角度を答えなさい。"
                mkota(1) = "180°"
                mkota(2) = "二等辺三角形"
                mkota(3) = "底角"

            ' Variant 2 joins A to (300,450), the midpoint of BC, and labels AD as bisecting the
            ' apex. The double arc at D marks the right angle, so x = 90 and ∠BAD = (180-2·kakd)/2
            ' = 90-kakd.
            Case 2

                pg.DrawString("A", fntc, Brushes.Black, hx(3) - 22, ny(3) - 50)
                pg.DrawString("B", fntc, Brushes.Black, hx(1) - 47, ny(1) - 22)
                pg.DrawString("C", fntc, Brushes.Black, hx(2) + 2, ny(2) - 22)
                pg.DrawString("D", fntc, Brushes.Black, tyute - 25 + 2, ny(2) + 5)

                pg.DrawString("∠BAD=∠CAD", fntc, Brushes.Black, 0, 40)

                pg.DrawLine(pen2b, hx(3), ny(3), tyute, ny(1))

                ak = hx(1)
                oka = ny(1)
                h1s = 25
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, 0, -kakd)
                bkei = ak + taix * Math.Cos(-kakd / 180 / 2 * Math.PI) - 23
                naia = oka + taix * Math.Sin(-kakd / 180 / 2 * Math.PI) - 28
                pg.DrawString(kakd.ToString + "°", fnt1, Brushes.Black, bkei, naia + 15)

                ak = hx(3)
                oka = ny(3)

                bkei = ak + taix * Math.Cos(90 / 180 / 2 * 2 * Math.PI) - 23
                naia = oka + taix * Math.Sin(90 / 180 / 2 * 2 * Math.PI) - 28

                If 180 - 2 * kakd > 45 Then
                    h1s = 30
                Else
                    h1s = 50

                End If
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, kakd, 180 - 2 * kakd)

                ak = tyute
                oka = ny(1)

                h1s = 25
                ' Start -90 with sweep 90 is the upper-right quadrant at D, between DA and DC.
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, -90, 90)

                h1s = 20
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, -90, 90)


                ' The x label sits 50 pixels out along the 45° direction up and to the right of D.
                bkei = ak + taix * Math.Cos(-45 / 180 * Math.PI) - 23
                naia = oka + taix * Math.Sin(-45 / 180 * Math.PI) - 28
                pg.DrawString("x", fnte, Brushes.Black, bkei, naia)
                kax1 = 90
                mon(2) = "　∠BACの角を何というか答えなさい。"
                mon(3) = "　∠BAD=∠CADのとき，線分ADを∠BACの何というか答えなさい。"
                mon(4) = "　∠BADの角度を求めなさい。"
                mon(5) = "　∠xの角度を答えなさい。"
                stkota(2) = "　∠BACの角を何というか答えなさい。"
                stkota(3) = "　∠BAD=∠CADのとき，線分ADを∠BACの何というか答えなさい。"
                stkota(4) = "　∠BADの角度を求めなさい。"
                stkota(5) = "　∠xの角度を答えなさい。"
                mkota(1) = "頂角"
                mkota(2) = "二等分線"
                mkota(3) = "∠BAD=" + (90 - kakd).ToString + "°"

            ' Variant 3 has BD bisect ∠B and meet AC at D, and x is ∠BDC in triangle BDC: 180 -
            ' kakd - kakd/2.
            Case 3
                ' kakd is raised to an even value so that kakd/2 and the answer are whole degrees.
                ' For example, 63 becomes 64, giving x = 180-64-32 = 84 and ∠ACB = 64.
                If kakd Mod 2 = 0 Then
                    kakd = kakd
                Else
                    kakd = kakd + 1
                End If

                pg.DrawString("A", fntc, Brushes.Black, hx(3) - 22, ny(3) - 50)
                pg.DrawString("B", fntc, Brushes.Black, hx(1) - 47, ny(1) - 22)
                pg.DrawString("C", fntc, Brushes.Black, hx(2) + 2, ny(2) - 22)
                pg.DrawString("D", fntc, Brushes.Black, hx(5) + 20, ny(5) - 20)

                pg.DrawString("∠ABD=∠CBD", fntc, Brushes.Black, 0, 40)

                pg.DrawLine(pen2b, hx(1), ny(1), hx(5), ny(5))
                ak = hx(5)
                oka = ny(5)

                h1s = 25
                ' At D the arc starts at kakd, the direction toward C, and sweeps to 180-kakd/2,
                ' the direction toward B.
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, kakd, 180 - kakd - kakd / 2)

                bkei = ak + taix * Math.Cos((180 + kakd / 2) / 180 / 2 * Math.PI) - 23
                naia = oka + taix * Math.Sin((180 + kakd / 2) / 180 / 2 * Math.PI) - 28
                pg.DrawString("x", fnte, Brushes.Black, bkei, naia - 10)
                ak = hx(1)
                oka = ny(1)
                h1s = 35

                ' Marks the whole base angle at B with radius 35.
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, 0, -kakd)
                bkei = ak + taix * Math.Cos(-kakd / 180 / 2 * Math.PI) - 23
                naia = oka + taix * Math.Sin(-kakd / 180 / 2 * Math.PI) - 28

                ak = hx(3)
                oka = ny(3)

                bkei = ak + taix * Math.Cos(90 / 180 / 2 * 2 * Math.PI) - 23
                naia = oka + taix * Math.Sin(90 / 180 / 2 * 2 * Math.PI) - 28


                If 180 - 2 * kakd > 45 Then
                    h1s = 30
                    pg.DrawString((180 - 2 * kakd).ToString + "°", fnt1, Brushes.Black, bkei - 5, naia + 15)

                Else
                    pg.DrawString((180 - 2 * kakd).ToString + "°", fnt1, Brushes.Black, bkei - 5, naia + 55)
                    h1s = 50
                End If
                pg.DrawArc(pen2b, ak - h1s, oka - h1s, h1s * 2, h1s * 2, kakd, 180 - 2 * kakd)


                kax1 = 180 - kakd - kakd / 2

                mon(2) = "　∠ABCの角を何というか答えなさい。"
                mon(3) = "　∠ABD=∠CBDのとき，線分BDを∠ABCの何というか答えなさい。"
                mon(4) = "　∠ACBの角度を求めなさい。"
                mon(5) = "　∠xの角度を答えなさい。"
                stkota(2) = "　∠ABCの角を何というか答えなさい。"
                stkota(3) = "　∠ABD=∠CBDのとき，線分BDを∠ABCの何というか答えなさい。"
                stkota(4) = "　∠ACBの角度を求めなさい。"
                stkota(5) = "　∠xの角度を答えなさい。"
                mkota(1) = "底角"
                mkota(2) = "二等分線"
                mkota(3) = "∠ACB=" + kakd.ToString + "°"

        End Select
        ' mkota(4) holds the numeric answer for x from the chosen variant; mkota(1)-mkota(3) were
        ' set inside the Select.
        fさイum = kax1
        mkota(4) = fさイum.ToString + "°"
        ' Uses the same figure placement as mon2.
        g.DrawImage(pic, 750, 50, 550, 550)
        gyou2(20, 0, mon(1), 44)
        gyou2(60, 100, mon(2), 22)
        gyou2(60, 220, mon(3), 22)
        gyou2(60, 340, mon(4), 22)
        gyou2(60, 460, mon(5), 22)
        gyou2(0, 0, "問", 5)
        gyou2(20, 0, mon(1), 45)
        mon(6) = "(1)" : mon(7) = "(2)" : mon(8) = "(3)" : mon(9) = "(4)"
        stkota(6) = "(1)" : stkota(7) = "(2)" : stkota(8) = "(3)" : stkota(9) = "(4)"
        ' Question rows here start at 100 rather than 80, matching miti(6) below.
        gyou2(20, 100, mon(6), 22)
        gyou2(20, 220, mon(7), 22)
        gyou2(20, 340, mon(8), 22)
        gyou2(20, 460, mon(9), 22)

        itist(1) = 0
        itist(2) = 300
        itist(3) = 600
        itist(4) = 1000
        itist(5) = 1300
        itist(6) = 1600
        itist(7) = 2000
        itist(8) = 2300

        For i = 1 To 20
            monst(i) = mon(i)
        Next i
        ' Same values as mon2's table except for the first row: miti(2)=2100 and miti(6)=100.
        miti(1) = 0
        miti(2) = 2080 + 20
        miti(3) = 2180 + 40
        miti(4) = 2340
        miti(5) = 2460
        miti(6) = 1080 - 980
        miti(7) = 1200 - 980
        miti(8) = 1320 - 980
        miti(9) = 1440 - 980
        miti(16) = 2
        miti(17) = 550
        miti(18) = 750
        miti(19) = 50
        miti(20) = 22
        PictureBox1.Image = img

    End Sub


End Class
