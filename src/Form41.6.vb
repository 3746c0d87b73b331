' Builds parallelogram proof exercises and shows their answers. Each mon procedure calls Syoki,
' whitens g and pg, places a random parallelogram ABCD around (300, 300) and draws it with pg. It
' then writes the question with Gyou2 and fills shared arrays: stkota with the filled-in proof,
' mkota with the answer for each numbered blank, itist with answer positions, and monst and miti
' with the question text and layout values. Button7_Click later reads miti(16), mkota and itist,
' or stkota, to write answers with Gyou23 into img3. It therefore depends on a mon procedure
' having filled those arrays first. The other click handlers each call one mon procedure.
Partial Public Class Form41
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fill-in-the-blank proof that EBFD is a parallelogram, where E and F lie on diagonal AC with
    ''' AE = CF.
    ''' </summary>
    Public Sub mon9()
        ' Syoki runs before anything is drawn or assigned, so the values set below are not
        ' overwritten by it.
        Syoki()
        Button17.Show()

        ' monnum records which question is on screen, so code elsewhere can tell the questions
        ' apart.
        monnum = 9

        ' Both surfaces are whitened first, so no lines or labels from the previous question
        ' remain.
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        Dim x(10) As Integer
        Dim y(10) As Integer
        Dim px As Integer
        Dim py As Integer

        Dim kw(20) As String

        px = 300
        py = 300

        ' rnd.Next(0, 3) returns 0, 1 or 2, so y(8) and x(8) are each 100, 110 or 120, and x(9) is
        ' 200, 210 or 220; this keeps every corner inside the 600 by 600 area.
        y(8) = 100 + rnd.Next(0, 3) * 10
        x(8) = 100 + rnd.Next(0, 3) * 10

        x(9) = 200 + rnd.Next(0, 3) * 10

        '平行四辺形を求める
        x(1) = px - x(8)
        y(1) = py - y(8)

        '平行四辺形を求める
        x(2) = px - x(9)
        y(2) = py + y(8)

        '平行四辺形を求める
        x(3) = px + x(8)
        y(3) = py + y(8)

        '平行四辺形を求める
        x(4) = px + x(9)
        y(4) = py - y(8)

        ' Vector AB = (x(8) - x(9), 2 * y(8)) equals vector DC, so the outline is always a
        ' parallelogram centred on (px, py). Example: with x(8) = 110, y(8) = 100 and x(9) = 210,
        ' the corners are A (190, 200), B (90, 400), C (410, 400) and D (510, 200).
        pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        pg.DrawLine(pen2b, x(2), y(2), x(3), y(3))
        pg.DrawLine(pen2b, x(3), y(3), x(4), y(4))
        pg.DrawLine(pen2b, x(4), y(4), x(1), y(1))
        ' A and B are labelled to the left of their corners and C and D to the right, so the
        ' letters sit outside the figure.
        pg.DrawString("A", fntc, Brushes.Black, x(1) - 45, y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, x(2) - 45, y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, x(3) + 5, y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, x(4) + 5, y(4) - 22)

        ' The step is one fifth of AC. The difference x(3) - x(1) is 2 * x(8), which is 200, 220
        ' or 240, so the division is exact. With the example corners, the step is (44, 40), giving
        ' E (234, 240) and F (366, 360).
        x(7) = (x(3) - x(1)) / 5
        y(7) = (y(3) - y(1)) / 5

        'x5 y5
        x(5) = x(1) + x(7)
        y(5) = y(1) + y(7)

        'x6 y6
        x(6) = x(3) - x(7)
        y(6) = y(3) - y(7)

        ' These four segments form quadrilateral EBFD. The last line adds diagonal AC, on which E
        ' and F lie.
        pg.DrawLine(pen2b, x(5), y(5), x(2), y(2))

        pg.DrawLine(pen2b, x(5), y(5), x(4), y(4))

        pg.DrawLine(pen2b, x(6), y(6), x(4), y(4))

        pg.DrawLine(pen2b, x(6), y(6), x(2), y(2))

        pg.DrawLine(pen2b, x(1), y(1), x(3), y(3))

        pg.DrawString("E", fntc, Brushes.Black, x(5) - 45, y(5) - 20)
        pg.DrawString("F", fntc, Brushes.Black, x(6) + 10, y(6) - 20)

        ' kw(1) is the fill-in question. kw(20) is a version of the same question with no blanks,
        ' asking for the whole proof.
        kw(1) = "　下の文は，$□$ABCDに対角線ACにAE=CFとなるようにとるとき，四角形EBFDは平行四辺形になることを証明したものである。(　　)に適語を入れなさい。"
        kw(20) = "　$□$ABCDに対角線ACにAE=CFとなるようにとるとき，四角形EBFDは平行四辺形になることを証明しなさい。"

        stkota(1) = "　下の文は，$□$ABCDに対角線ACにAE=CFとなるようにとるとき，四角形EBFDは平行四辺形になることを証明したものである。(　　)に適語を入れなさい。"

        ' kw(2) to kw(10) are the proof lines, with blanks numbered ( 1 ) to ( 10 ). stkota holds
        ' the same lines completed.
        kw(2) = "対角線BDをひき，ACとの交点を点Oとすると，"
        kw(3) = "$□$ABCDより，( 1 )はそれぞれの( 2 )で交わるから，"
        kw(4) = "　OA=( 3 )・・・・①"
        kw(5) = "　OB=( 4 )・・・・②"
        kw(6) = "仮定より，( 5 )・・・・③"
        kw(7) = "②,③より，OE=OA-AE=OC-( 6 )=( 7 )・・・④"
        kw(8) = "①,④より，"
        kw(9) = "四角形で，( 8 )がそれぞれの( 9 )で交わっている。"
        kw(10) = "よって，四角形EBFDは( 10 )である。"

        stkota(2) = "対角線BDをひき，ACとの交点を点Oとすると，"
        stkota(3) = "$□$ABCDより，対角線はそれぞれの中点で交わるから，"
        stkota(4) = "　OA=OC・・・・①"
        stkota(5) = "　OB=OD・・・・②"
        stkota(6) = "仮定より，AE=CF・・・・③"
        stkota(7) = "②,③より，OE=OA-AE=OC-CF=OF・・・④"
        stkota(8) = "①,④より，"
        stkota(9) = "四角形で，対角線がそれぞれの中点で交わっている。"
        stkota(10) = "よって，四角形EBFDは平行四辺形である。"

        ' mkota(n) is the answer to blank ( n ), so the indices must follow the blank numbers in
        ' kw.
        mkota(1) = "対角線"
        mkota(2) = "中点"
        mkota(3) = "OC"
        mkota(4) = "OD"
        mkota(5) = "AE=CF"
        mkota(6) = "CF"
        mkota(7) = "OF"
        mkota(8) = "対角線"
        mkota(9) = "中点"
        mkota(10) = "平行四辺形"

        ' Draws pic scaled to 500 by 500 at x 830, to the right of the text area.
        g.DrawImage(pic, 830, 50, 500, 500)

        PictureBox1.Image = img

        ' The question starts at y 0 and the proof lines step down 40 at a time from y 140 to y
        ' 460.
        Gyou2(0, 0, "問", 5)

        Gyou2(20, 0, kw(1), 45)
        Gyou2(60, 140, kw(2), 44)
        Gyou2(60, 180, kw(3), 44)
        Gyou2(60, 220, kw(4), 44)
        Gyou2(60, 260, kw(5), 44)
        Gyou2(60, 300, kw(6), 44)
        Gyou2(60, 340, kw(7), 44)
        Gyou2(60, 380, kw(8), 44)
        Gyou2(60, 420, kw(9), 44)
        Gyou2(60, 460, kw(10), 44)

        ' In Button7_Click, an itist value of 1000 or more moves the answer to a lower row. For
        ' example, itist(7) = 1250 draws answer (7) at x 250, y 50, and itist(11) = 2600 draws it
        ' at x 600, y 100.
        itist(1) = 0
        itist(2) = 200
        itist(3) = 400
        itist(4) = 600
        itist(5) = 800
        itist(6) = 1000
        itist(7) = 1250
        itist(8) = 1500
        itist(9) = 1750
        itist(10) = 2000
        itist(11) = 2600

        ' kw(11) to kw(19) are never assigned, so those monst entries receive Nothing.
        For kt As Integer = 1 To 20
            monst(kt) = kw(kt)
        Next

        ' miti(2) to miti(10) repeat the y values given to Gyou2. miti(17) to miti(19) repeat the
        ' 500, 830 and 50 used by DrawImage. miti(16) = 3 makes Button7_Click list the mkota
        ' answers.
        miti(1) = 0
        miti(2) = 140
        miti(3) = 180
        miti(4) = 220
        miti(5) = 260
        miti(6) = 300
        miti(7) = 340
        miti(8) = 380
        miti(9) = 420
        miti(10) = 460
        miti(16) = 3
        miti(17) = 500
        miti(18) = 830
        miti(19) = 50
        miti(20) = 46


        PictureBox1.Image = img

    End Sub

    ''' <summary>
    ''' Fill-in proof that EGFH is a parallelogram, with E and F on AC and G and H on BD.
    ''' </summary>
    Public Sub mon10()
        Syoki()
        Button17.Show()

        monnum = 10

        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        Dim x(10) As Integer
        Dim y(10) As Integer
        Dim px As Integer
        Dim py As Integer

        Dim kw(20) As String

        px = 300
        py = 300

        y(8) = 100 + rnd.Next(0, 3) * 10
        x(8) = 100 + rnd.Next(0, 3) * 10

        x(9) = 200 + rnd.Next(0, 3) * 10

        '平行四辺形を求める
        x(1) = px - x(8)
        y(1) = py - y(8)

        '平行四辺形を求める
        x(2) = px - x(9)
        y(2) = py + y(8)

        '平行四辺形を求める
        x(3) = px + x(8)
        y(3) = py + y(8)

        '平行四辺形を求める
        x(4) = px + x(9)
        y(4) = py - y(8)

        pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        pg.DrawLine(pen2b, x(2), y(2), x(3), y(3))
        pg.DrawLine(pen2b, x(3), y(3), x(4), y(4))
        pg.DrawLine(pen2b, x(4), y(4), x(1), y(1))
        pg.DrawString("A", fntc, Brushes.Black, x(1) - 45, y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, x(2) - 45, y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, x(3) + 5, y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, x(4) + 5, y(4) - 22)


        ' The step is one quarter of AC. Since 2 * x(8) / 4 equals x(8) / 2, it is 50, 55 or 60,
        ' always exact.
        x(0) = (x(3) - x(1)) / 4
        y(0) = (y(3) - y(1)) / 4

        ' x(8) and y(8) are reused for E only after all four corners have read the random values,
        ' so this step must stay below the corner calculations.
        x(8) = x(1) + x(0)
        y(8) = y(1) + y(0)

        x(9) = x(3) - x(0)
        y(9) = y(3) - y(0)

        pg.DrawString("E", fntc, Brushes.Black, x(8) - 45, y(8) - 20)
        pg.DrawString("F", fntc, Brushes.Black, x(9) + 10, y(9) - 20)

        ' The step is one eighth of BD, which works out to x(9) / 4 and y(8) / 4. These are not
        ' always whole numbers. When x(9) = 210, the value 52.5 is rounded to the even number 52
        ' on assignment to Integer, and y(8) = 110 gives 27.5, which rounds to 28.
        x(7) = (x(4) - x(2)) / 8
        y(7) = (y(2) - y(4)) / 8

        ' B is lower left and D is upper right, so G moves right and up from B and H moves left
        ' and down from D by the same step, giving BG = DH.
        x(5) = x(2) + x(7)
        y(5) = y(2) - y(7)

        x(6) = x(4) - x(7)
        y(6) = y(4) + y(7)


        ' These four segments form EGFH, and both diagonals follow.
        pg.DrawLine(pen2b, x(5), y(5), x(8), y(8))

        pg.DrawLine(pen2b, x(5), y(5), x(9), y(9))

        pg.DrawLine(pen2b, x(6), y(6), x(8), y(8))

        pg.DrawLine(pen2b, x(6), y(6), x(9), y(9))

        pg.DrawLine(pen2b, x(2), y(2), x(4), y(4))
        pg.DrawLine(pen2b, x(1), y(1), x(3), y(3))

        pg.DrawString("G", fntc, Brushes.Black, x(5) - 30, y(5) - 40)
        pg.DrawString("H", fntc, Brushes.Black, x(6) - 5, y(6))

        kw(1) = "　下の文は，$□$ABCDに対角線ACにAE=CF，対角線BDにBG=DHとなるようにとるとき，四角形EGFHは平行四辺形になることを証明したものである。(　　)に適語を入れなさい。"
        kw(20) = "　$□$ABCDに対角線ACにAE=CF，対角線BDにBG=DHとなるようにとるとき，四角形EGFHは平行四辺形になることを証明しなさい。"

        stkota(1) = "　下の文は，$□$ABCDに対角線ACにAE=CF，対角線BDにBG=DHとなるようにとるとき，四角形EGFHは平行四辺形になることを証明したものである。(　　)に適語を入れなさい。"

        ' The proof has blanks ( 1 ) to ( 7 ) in kw(3) to kw(7) and ( 8 ) to ( 10 ) in kw(9) and
        ' kw(10). mkota(1) to mkota(10) answer them in order.
        kw(2) = "対角線BDとACとの交点を点Oとすると，"
        kw(3) = "$□$ABCDより，( 1 )はそれぞれの( 2 )で交わるから，"
        kw(4) = "　OA=( 3 )・・・・①"
        kw(5) = "　OB=( 4 )・・・・②"
        kw(6) = "　OE=OA-AE=OC-( 5 )=( 6 )・・・③"
        kw(7) = "　OG=OB-BG=OD-DH=( 7 )・・・④"
        kw(8) = "③,④より，"
        kw(9) = "四角形で，( 8 )がそれぞれの( 9 )で交わっている。"
        kw(10) = "よって，四角形EGFHは( 10 )である。"


        stkota(2) = "対角線BDとACとの交点を点Oとすると，"
        stkota(3) = "$□$ABCDより，対角線はそれぞれの中点で交わるから，"
        stkota(4) = "　OA=OC・・・・①"
        stkota(5) = "　OB=OD・・・・②"
        stkota(6) = "　OE=OA-AE=OC-CF=OF・・・③"
        stkota(7) = "　OG=OB-BG=OD-DH=OH・・・④"
        stkota(8) = "③,④より，"
        stkota(9) = "四角形で，対角線がそれぞれの中点で交わっている。"
        stkota(10) = "よって，四角形EGFHは平行四辺形である。"

        mkota(1) = "対角線"
        mkota(2) = "中点"
        mkota(3) = "OC"
        mkota(4) = "OD"
        mkota(5) = "CF"
        mkota(6) = "OF"
        mkota(7) = "OH"
        mkota(8) = "対角線"
        mkota(9) = "中点"
        mkota(10) = "平行四辺形"

        g.DrawImage(pic, 830, 50, 500, 500)

        PictureBox1.Image = img

        Gyou2(0, 0, "問", 5)

        Gyou2(20, 0, kw(1), 45)
        Gyou2(60, 140, kw(2), 44)
        Gyou2(60, 180, kw(3), 44)
        Gyou2(60, 220, kw(4), 44)
        Gyou2(60, 260, kw(5), 44)
        Gyou2(60, 300, kw(6), 44)
        Gyou2(60, 340, kw(7), 44)
        Gyou2(60, 380, kw(8), 44)
        Gyou2(60, 420, kw(9), 44)
        Gyou2(60, 460, kw(10), 44)

        ' These answer positions are the same as in mon9.
        itist(1) = 0
        itist(2) = 200
        itist(3) = 400
        itist(4) = 600
        itist(5) = 800
        itist(6) = 1000
        itist(7) = 1250
        itist(8) = 1500
        itist(9) = 1750
        itist(10) = 2000
        itist(11) = 2600

        For kt As Integer = 1 To 20
            monst(kt) = kw(kt)
        Next

        miti(1) = 0
        miti(2) = 140
        miti(3) = 180
        miti(4) = 220
        miti(5) = 260
        miti(6) = 300
        miti(7) = 340
        miti(8) = 380
        miti(9) = 420
        miti(10) = 460
        miti(16) = 3
        miti(17) = 500
        miti(18) = 830
        miti(19) = 50
        miti(20) = 46


        PictureBox1.Image = img

    End Sub

    ''' <summary>
    ''' Fill-in proof that AE = CF, using congruent triangles ABE and CDF, where E and F lie on
    ''' diagonal BD with BE = DF.
    ''' </summary>
    Public Sub mon11()
        Syoki()
        ' Button9 is shown here, where mon9 and mon10 show Button17.
        Button9.Show()

        monnum = 8

        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        Dim x(10) As Integer
        Dim y(10) As Integer
        Dim px As Integer
        Dim py As Integer

        Dim kw(20) As String

        px = 300
        py = 300

        y(8) = 100 + rnd.Next(0, 3) * 10
        x(8) = 100 + rnd.Next(0, 3) * 10

        x(9) = 200 + rnd.Next(0, 3) * 10

        '平行四辺形を求める
        x(1) = px - x(8)
        y(1) = py - y(8)

        '平行四辺形を求める
        x(2) = px - x(9)
        y(2) = py + y(8)

        '平行四辺形を求める
        x(3) = px + x(8)
        y(3) = py + y(8)

        '平行四辺形を求める
        x(4) = px + x(9)
        y(4) = py - y(8)

        pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        pg.DrawLine(pen2b, x(2), y(2), x(3), y(3))
        pg.DrawLine(pen2b, x(3), y(3), x(4), y(4))
        pg.DrawLine(pen2b, x(4), y(4), x(1), y(1))
        pg.DrawString("A", fntc, Brushes.Black, x(1) - 45, y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, x(2) - 45, y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, x(3) + 5, y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, x(4) + 5, y(4) - 22)


        ' The step is one fifth of BD. Since 2 * x(9) is 400, 420 or 440 and 2 * y(8) is 200, 220
        ' or 240, the division is always exact.
        x(7) = (x(4) - x(2)) / 5
        y(7) = (y(2) - y(4)) / 5

        x(5) = x(2) + x(7)
        y(5) = y(2) - y(7)

        x(6) = x(4) - x(7)
        y(6) = y(4) + y(7)


        ' A and C are joined to E and F to draw the two triangles. Only diagonal BD is drawn,
        ' because AC plays no part in this proof.
        pg.DrawLine(pen2b, x(5), y(5), x(1), y(1))

        pg.DrawLine(pen2b, x(5), y(5), x(3), y(3))

        pg.DrawLine(pen2b, x(6), y(6), x(1), y(1))

        pg.DrawLine(pen2b, x(6), y(6), x(3), y(3))

        pg.DrawLine(pen2b, x(2), y(2), x(4), y(4))

        pg.DrawString("E", fntc, Brushes.Black, x(5) - 35, y(5) - 40)
        pg.DrawString("F", fntc, Brushes.Black, x(6), y(6))

        kw(1) = "　下の文は，$□$ABCDに対角線BDにBE=DFとなるようにとるとき，AE=CFを証明したものである。(　　)に適語を入れなさい。"
        kw(20) = "　$□$ABCDに対角線BDにBE=DFとなるようにとるとき，AE=CFを証明しなさい。"

        stkota(1) = "　下の文は，$□$ABCDに対角線BDにBE=DFとなるようにとるとき，AE=CFを証明したものである。(　　)に適語を入れなさい。"

        ' kw(10) holds blank ( 11 ), so this question fills mkota(1) to mkota(11).
        kw(2) = "△ABEと( 1 )で，"
        kw(3) = "　仮定より，( 2 )・・・・①"
        kw(4) = "　( 3 )//( 4 )より，( 5 )は等しいから"
        kw(5) = "　　∠ABE=( 6 )・・・・②"
        kw(6) = "　平行四辺形の( 7 )は等しいから"
        kw(7) = "　　( 8 )・・・・③"
        kw(8) = "①,②,③より，( 9 )がそれぞれ等しいから"
        kw(9) = "　( 10 )"
        kw(10) = "よって，( 11 )"

        stkota(2) = "△ABEと△CDFで，"
        stkota(3) = "　仮定より，BE=DF・・・・①"
        stkota(4) = "　AB//DCより，錯角は等しいから"
        stkota(5) = "　　∠ABE=∠CDF・・・・②"
        stkota(6) = "平行四辺形の対辺は等しいから"
        stkota(7) = "　AB=CD・・・・③"
        stkota(8) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいから"
        stkota(9) = "　△ABE≡△CDF"
        stkota(10) = "よって，AE=CF"

        mkota(1) = "△CDF"
        mkota(2) = "BE=DF"
        mkota(3) = "AB"
        mkota(4) = "DC"
        mkota(5) = "錯角"
        mkota(6) = "∠CDF"
        mkota(7) = "対辺"
        mkota(8) = "AB=CD"
        mkota(9) = "２組の辺とその間の角"
        mkota(10) = "△ABE≡△CDF"
        mkota(11) = "AE=CF"

        g.DrawImage(pic, 830, 50, 500, 500)

        PictureBox1.Image = img

        Gyou2(0, 0, "問", 5)

        Gyou2(20, 0, kw(1), 45)
        Gyou2(60, 140, kw(2), 44)
        Gyou2(60, 180, kw(3), 44)
        Gyou2(60, 220, kw(4), 44)
        Gyou2(60, 260, kw(5), 44)
        Gyou2(60, 300, kw(6), 44)
        Gyou2(60, 340, kw(7), 44)
        Gyou2(60, 380, kw(8), 44)
        Gyou2(60, 420, kw(9), 44)
        Gyou2(60, 460, kw(10), 44)

        ' These positions differ from mon9. Answers 7 to 9 move to 1200, 1400 and 1600, and
        ' itist(11) = 2400 places answer (11) at x 400, y 100.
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

        For kt As Integer = 1 To 20
            monst(kt) = kw(kt)
        Next

        miti(1) = 0
        miti(2) = 140
        miti(3) = 180
        miti(4) = 220
        miti(5) = 260
        miti(6) = 300
        miti(7) = 340
        miti(8) = 380
        miti(9) = 420
        miti(10) = 460
        miti(16) = 3
        miti(17) = 500
        miti(18) = 830
        miti(19) = 50
        miti(20) = 46


        PictureBox1.Image = img

    End Sub

    ''' <summary>
    ''' Fill-in proof that DE = BF, using congruent triangles AED and CFB. The figure is built the
    ''' same way as in mon9.
    ''' </summary>
    Public Sub mon12()
        Syoki()
        Button9.Show()

        monnum = 12

        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        Dim x(10) As Integer
        Dim y(10) As Integer
        Dim px As Integer
        Dim py As Integer

        Dim kw(20) As String

        px = 300
        py = 300

        y(8) = 100 + rnd.Next(0, 3) * 10
        x(8) = 100 + rnd.Next(0, 3) * 10

        x(9) = 200 + rnd.Next(0, 3) * 10

        '平行四辺形を求める
        x(1) = px - x(8)
        y(1) = py - y(8)

        '平行四辺形を求める
        x(2) = px - x(9)
        y(2) = py + y(8)

        '平行四辺形を求める
        x(3) = px + x(8)
        y(3) = py + y(8)

        '平行四辺形を求める
        x(4) = px + x(9)
        y(4) = py - y(8)

        pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        pg.DrawLine(pen2b, x(2), y(2), x(3), y(3))
        pg.DrawLine(pen2b, x(3), y(3), x(4), y(4))
        pg.DrawLine(pen2b, x(4), y(4), x(1), y(1))
        pg.DrawString("A", fntc, Brushes.Black, x(1) - 45, y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, x(2) - 45, y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, x(3) + 5, y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, x(4) + 5, y(4) - 22)

        x(7) = (x(3) - x(1)) / 5
        y(7) = (y(3) - y(1)) / 5

        'x5 y5
        x(5) = x(1) + x(7)
        y(5) = y(1) + y(7)

        'x6 y6
        x(6) = x(3) - x(7)
        y(6) = y(3) - y(7)

        pg.DrawLine(pen2b, x(5), y(5), x(2), y(2))

        pg.DrawLine(pen2b, x(5), y(5), x(4), y(4))

        pg.DrawLine(pen2b, x(6), y(6), x(4), y(4))

        pg.DrawLine(pen2b, x(6), y(6), x(2), y(2))

        pg.DrawLine(pen2b, x(1), y(1), x(3), y(3))

        pg.DrawString("E", fntc, Brushes.Black, x(5) - 45, y(5) - 20)
        pg.DrawString("F", fntc, Brushes.Black, x(6) + 10, y(6) - 20)

        ' Only the statement to prove and the proof lines differ from mon9.
        kw(1) = "　下の文は，$□$ABCDに対角線ACにAE=CFとなるようにとるとき，DE=BFを証明したものである。(　　)に適語を入れなさい。"
        kw(20) = "　$□$ABCDに対角線ACにAE=CFとなるようにとるとき，DE=BFを証明しなさい。"

        stkota(1) = "　下の文は，$□$ABCDに対角線ACにAE=CFとなるようにとるとき，DE=BFを証明したものである。(　　)に適語を入れなさい。"

        kw(2) = "△AEDと( 1 )で，"
        kw(3) = "仮定より，( 2 )・・・・①"
        kw(4) = "( 3 )//( 4 )より，( 5 )は等しいから"
        kw(5) = "　∠EAD=( 6 )・・・・②"
        kw(6) = "平行四辺形の( 7 )は等しいから"
        kw(7) = "　( 8 )・・・・③"
        kw(8) = "①,②,③より，( 9 )がそれぞれ等しいから"
        kw(9) = "　( 10 )"
        kw(10) = "よって，( 11 )"


        stkota(2) = "△AEDと△CFBで，"
        stkota(3) = "仮定より，AE=CF・・・・①"
        stkota(4) = "AD//BCより，錯角は等しいから"
        stkota(5) = "　∠EAD=∠FCB・・・・②"
        stkota(6) = "平行四辺形の対辺は等しいから"
        stkota(7) = "　AD=CB・・・・③"
        stkota(8) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいから"
        stkota(9) = "　△AED≡△CFB"
        stkota(10) = "よって，DE=BF"

        ' There are eleven answers, because blank ( 11 ) is in kw(10).
        mkota(1) = "△CFB"
        mkota(2) = "AE=CF"
        mkota(3) = "AD"
        mkota(4) = "BC"
        mkota(5) = "錯角"
        mkota(6) = "∠FCB"
        mkota(7) = "対辺"
        mkota(8) = "AD=CB"
        mkota(9) = "２組の辺とその間の角"
        mkota(10) = "△AED≡△CFB"
        mkota(11) = "DE=BF"


        g.DrawImage(pic, 830, 50, 500, 500)

        PictureBox1.Image = img

        Gyou2(0, 0, "問", 5)

        Gyou2(20, 0, kw(1), 45)
        Gyou2(60, 140, kw(2), 44)
        Gyou2(60, 180, kw(3), 44)
        Gyou2(60, 220, kw(4), 44)
        Gyou2(60, 260, kw(5), 44)
        Gyou2(60, 300, kw(6), 44)
        Gyou2(60, 340, kw(7), 44)
        Gyou2(60, 380, kw(8), 44)
        Gyou2(60, 420, kw(9), 44)
        Gyou2(60, 460, kw(10), 44)

        ' The answer positions are the same as in mon11.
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

        For kt As Integer = 1 To 20
            monst(kt) = kw(kt)
        Next

        miti(1) = 0
        miti(2) = 140
        miti(3) = 180
        miti(4) = 220
        miti(5) = 260
        miti(6) = 300
        miti(7) = 340
        miti(8) = 380
        miti(9) = 420
        miti(10) = 460
        miti(16) = 3
        miti(17) = 500
        miti(18) = 830
        miti(19) = 50
        miti(20) = 46


        PictureBox1.Image = img

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        mon1()
    End Sub

    ''' <summary>
    ''' Writes the answers for the current question into img3, then shows img3 in PictureBox3.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Cases 2 and 3 run the same steps. The mon procedures here set miti(16) to 3, so the Case
        ' Else layout is not used by them.
        Select Case miti(16)
            Case 2
                For kt As Integer = 1 To 11
                    ' In Visual Basic, a string compared with "" equals Nothing, so blanks whose
                    ' mkota entry was never assigned are skipped as well as empty ones.
                    If mkota(kt) <> "" Then
                        ' The thousands part of itist chooses the row (y 0, 50 or 100) and the
                        ' remainder is the x position. Values of 3000 or more match no case and
                        ' are not drawn.
                        Select Case itist(kt)
                            Case Is < 1000
                                Gyou23(itist(kt), 0, "(" & kt.ToString() & ") " & mkota(kt), 44)
                            Case 1000 To 1999
                                Gyou23(itist(kt) - 1000, 50, "(" & kt.ToString() & ") " & mkota(kt), 44)
                            Case 2000 To 2999
                                Gyou23(itist(kt) - 2000, 100, "(" & kt.ToString() & ") " & mkota(kt), 44)
                        End Select
                    End If
                Next
            Case 3
                For kt As Integer = 1 To 11
                    If mkota(kt) <> "" Then
                        Select Case itist(kt)
                            Case Is < 1000
                                Gyou23(itist(kt), 0, "(" & kt.ToString() & ") " & mkota(kt), 44)
                            Case 1000 To 1999
                                Gyou23(itist(kt) - 1000, 50, "(" & kt.ToString() & ") " & mkota(kt), 44)
                            Case 2000 To 2999
                                Gyou23(itist(kt) - 2000, 100, "(" & kt.ToString() & ") " & mkota(kt), 44)
                        End Select
                    End If
                Next
            ' This branch writes stkota(2) to stkota(4) in one column and stkota(5) to stkota(7)
            ' in a second column 400 further right, stepping 40 down in each. A final line then
            ' shows mkota(1) as the answer.
            Case Else
                For kt As Integer = 2 To 4
                    If stkota(kt) <> "" Then Gyou23(itist(kt), (kt - 2) * 40, stkota(kt), 25)
                Next
                For kt As Integer = 5 To 7
                    If stkota(kt) <> "" Then Gyou23(itist(kt) + 400, (kt - 5) * 40, stkota(kt), 25)
                Next
                Gyou23(750, 90, "     答え" & mkota(1), 20)
        End Select
        PictureBox3.Image = img3
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        mon2()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        mon3()
    End Sub

    ''' <summary>
    ''' Handlers are not paired with procedures by number. For example, Button6 starts mon4 and
    ''' Button4 starts mon6.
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

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        mon11()
    End Sub

    ''' <summary>
    ''' Button13 starts mon12, the last of the questions in this part of the form.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        mon12()
    End Sub
End Class
