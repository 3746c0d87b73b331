' Builds four geometry exercises, each in its own method, on proving two triangles congruent
' inside a parallelogram ABCD. Every method runs in the same order. Syoki comes first, then white
' fills clear g and pg, and a randomly sized parallelogram centred on (300,300) is computed and
' drawn on pg with its labels. Next the method writes the blanked proof text, the completed lines
' and the blank answers into shared form arrays, draws pic onto g, lays out the question with
' Gyou2, and fills monst, miti and itist, which these methods never read back. All the arrays are
' used from index 1.
Option Strict Off
Option Explicit On
Partial Public Class Form41
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exercise with diagonals AC and BD crossing at O, asking for the proof of △AOD≡△COB.
    ''' </summary>
    Public Sub mon1()
        Syoki()

        Button9.Show()

        ' m(1) is the question with blanks, m(2) to m(9) are the proof lines with numbered blanks,
        ' and m(20) asks for the whole proof without blanks; any slot not assigned stays Nothing.
        Dim m(20) As String

        monnum = 6

        ' The white fills cover g's 1300x600 area and pg's 600x600 area, so shapes from an earlier
        ' exercise do not remain under the new one.
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        Dim x(10) As Integer
        Dim y(10) As Integer

        Dim cx, cy As Integer
        'CALCULATION
        cx = 300 : cy = 300


        ' rnd.Next(0, 3) returns 0, 1 or 2, so y(8) and x(8) each fall in {100,110,120} and x(9)
        ' in {200,210,220}, giving nine-by-three size variations.
        y(8) = 100 + rnd.Next(0, 3) * 10
        x(8) = 100 + rnd.Next(0, 3) * 10
        x(9) = 200 + rnd.Next(0, 3) * 10

        ' A and D share the top row cy - y(8), and B and C share the bottom row. AD and BC both
        ' have length x(8)+x(9), which makes ABCD a parallelogram centred on (cx,cy). Example:
        ' x(8)=110, y(8)=100, x(9)=210 gives A(190,200), B(90,400), C(410,400), D(510,200), and
        ' both diagonals have midpoint (300,300).
        x(1) = cx - x(8) : y(1) = cy - y(8)
        x(2) = cx - x(9) : y(2) = cy + y(8)
        x(3) = cx + x(8) : y(3) = cy + y(8)
        x(4) = cx + x(9) : y(4) = cy - y(8)
        'DRAW 
        pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        pg.DrawLine(pen2b, x(2), y(2), x(3), y(3))
        pg.DrawLine(pen2b, x(3), y(3), x(4), y(4))
        pg.DrawLine(pen2b, x(4), y(4), x(1), y(1))

        ' A and B are labelled 45 px left of their vertex and C and D 5 px right, all raised 22
        ' px, so the letters sit beside the shape's left and right edges rather than on its sides.
        pg.DrawString("A", fntc, Brushes.Black, x(1) - 45, y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, x(2) - 45, y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, x(3) + 5, y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, x(4) + 5, y(4) - 22)

        ' Both diagonals are drawn, and their crossing is the centre (cx,cy) shown in the example
        ' above.
        pg.DrawLine(pen2b, x(4), y(4), x(2), y(2))
        pg.DrawLine(pen2b, x(1), y(1), x(3), y(3))

        ' O goes 20 px left of and 10 px below the centre; cx and cy are both 300 here.
        pg.DrawString("O", fntc, Brushes.Black, cx - 20, cx + 10)


        m(1) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOD≡△COBを証明したものである。(　　)に適語を入れなさい。"

        m(20) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOD≡△COBを証明しなさい。"
        ' stkota holds the completed proof. stkota(1) repeats the question, and each later
        ' stkota(k) is m(k) with its blanks filled in.
        stkota(1) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOD≡△COBを証明したものである。(　　)に適語を入れなさい。"
        m(2) = "△AODと( 1 )で，"
        m(3) = "　( 2 )//( 3 )より，( 4 )は等しいから"
        m(4) = "　　∠OAD=∠OCB・・・・①"
        m(5) = "　( 5 )は等しいから，( 6 )・・・・・②"
        m(6) = "　平行四辺形の( 7 )はそれぞれの中点で交わるから"
        m(7) = "　　( 8 )・・・・・・③"
        m(8) = "①,②,③より，( 9 )がそれぞれ等しいから"
        m(9) = "　( 10 )"
        stkota(2) = "△AODと△COBで，"
        stkota(3) = "　AD//BCより，錯角は等しいから"
        stkota(4) = "　　∠OAD=∠OCB・・・・①"
        stkota(5) = "　対頂角は等しいから，∠AOD=∠COB・・・・・②"
        stkota(6) = "　平行四辺形の対角線はそれぞれの中点で交わるから"
        stkota(7) = "　　AO=CO・・・・・・③"
        stkota(8) = "①,②,③より，１組の辺とその両端の角がそれぞれ等しいから"
        stkota(9) = "　△AOD≡△COB"

        ' mkota(k) is the answer to blank ( k ) in the m lines. For example, blank ( 1 ) in m(2)
        ' is △COB, which is what stkota(2) shows.
        mkota(1) = "△COB"
        mkota(2) = "AD"
        mkota(3) = "BC"
        mkota(4) = "錯角"
        mkota(5) = "対頂角"
        mkota(6) = "∠AOD=∠COB"
        mkota(7) = "対角線"
        mkota(8) = "AO=CO"
        mkota(9) = "１組の辺とその両端の角"
        mkota(10) = "△AOD≡△COB"

        ' pic is drawn scaled to 500x500 at (775,50) on g. miti(17), miti(18) and miti(19) below
        ' record 500, 775 and 50, so the two places must change together.
        g.DrawImage(pic, 775, 50, 500, 500)

        Gyou2(0, 0, "問", 5)

        Gyou2(20, 0, m(1), 46)


        ' The proof lines step the second Gyou2 argument by 40, from 100 to 380. miti(2) to
        ' miti(9) below repeat exactly these values.
        Gyou2(60, 100, m(2), 35)
        Gyou2(60, 140, m(3), 35)
        Gyou2(60, 180, m(4), 35)
        Gyou2(60, 220, m(5), 35)
        Gyou2(60, 260, m(6), 35)
        Gyou2(60, 300, m(7), 35)
        Gyou2(60, 340, m(8), 35)
        Gyou2(60, 380, m(9), 35)


        ' itist(1) to itist(11) receive an ascending series; nothing in these methods reads it.
        itist(1) = 0
        itist(2) = 250
        itist(3) = 500
        itist(4) = 750
        itist(5) = 1000
        itist(6) = 1250
        itist(7) = 1500
        itist(8) = 1750
        itist(9) = 2000
        itist(10) = 2500
        itist(11) = 2750

        ' All 20 slots are copied, so slots of m that were never assigned pass Nothing into monst,
        ' replacing any text an earlier exercise left there.
        For i1 As Integer = 1 To 20
            monst(i1) = m(i1)
        Next

        ' miti(k) for k from 2 matches the second Gyou2 argument used for m(k). miti(10) to
        ' miti(12) carry the 40 step past the last line drawn.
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
        miti(18) = 775
        miti(19) = 50
        miti(20) = 35


        ' The image is assigned after all drawing on g and pg has finished.
        PictureBox1.Image = img

    End Sub
    ''' <summary>
    ''' Exercise with only diagonal BD, its midpoint O, and a line through O meeting AD at E and BC
    ''' at F, asking for the proof of △OED≡△OFB; the figure image moves to x 830.
    ''' </summary>
    Public Sub mon2()
        Syoki()

        Button9.Show()
        Dim m(20) As String
        monnum = 2
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        Dim x(10) As Integer
        Dim y(10) As Integer

        Dim cx, cy As Integer
        'CALCULATION
        cx = 300 : cy = 300


        y(8) = 100 + rnd.Next(0, 3) * 10
        x(8) = 100 + rnd.Next(0, 3) * 10
        x(9) = 200 + rnd.Next(0, 3) * 10

        x(1) = cx - x(8) : y(1) = cy - y(8)
        x(2) = cx - x(9) : y(2) = cy + y(8)
        x(3) = cx + x(8) : y(3) = cy + y(8)
        x(4) = cx + x(9) : y(4) = cy - y(8)
        'DRAW 
        pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        pg.DrawLine(pen2b, x(2), y(2), x(3), y(3))
        pg.DrawLine(pen2b, x(3), y(3), x(4), y(4))
        pg.DrawLine(pen2b, x(4), y(4), x(1), y(1))

        pg.DrawString("A", fntc, Brushes.Black, x(1) - 45, y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, x(2) - 45, y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, x(3) + 5, y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, x(4) + 5, y(4) - 22)

        ' E lies x(7) right of A on AD, and F lies x(7) left of C on BC. The midpoint of EF is
        ' therefore ((x(1)+x(3))/2, (y(1)+y(3))/2) = (cx,cy), so EF passes through O. With the
        ' earlier example and x(7)=70, E is (260,200) and F is (340,400).
        x(7) = 70
        x(5) = x(1) + x(7) : y(5) = y(1)
        x(6) = x(3) - x(7) : y(6) = y(3)

        pg.DrawLine(pen2b, x(5), y(5), x(6), y(6))
        ' Only diagonal BD is drawn besides EF, matching a text that defines O as the midpoint of
        ' BD.
        pg.DrawLine(pen2b, x(2), y(2), x(4), y(4))


        ' E sits on the top edge, so its label is raised 40 px. F sits on the bottom edge, so its
        ' label starts at F's own height; both therefore fall outside the shape.
        pg.DrawString("E", fntc, Brushes.Black, x(5) - 20, y(5) - 40)
        pg.DrawString("F", fntc, Brushes.Black, x(6) - 15, y(6))

        ' O is labelled 15 px right of and 10 px above the centre.
        pg.DrawString("O", fntc, Brushes.Black, cx + 15, cx - 10)


        m(1) = "　下の文は，$□$ABCDに対角線BDをひき中点を点Oとし，点Oを通る直線が辺ADと交わる点を点E，辺BCと交わる点を点Fとするとき，△OED≡△OFBを証明したものである。(　　)に適語を入れなさい。"

        m(20) = "　$□$ABCDに対角線BDをひき中点を点Oとし，点Oを通る直線が辺ADと交わる点を点E，辺BCと交わる点を点Fとするとき，△OED≡△OFBを証明しなさい。"
        stkota(1) = "　下の文は，$□$ABCDに対角線BDをひき中点を点Oとし，点Oを通る直線が辺ADと交わる点を点E，辺BCと交わる点を点Fとするとき，△OED≡△OFBを証明したものである。(　　)に適語を入れなさい。"
        m(2) = "△OEDと( 1 )で，"
        m(3) = "点Oが対角線BDの( 2 )より"
        m(4) = "　( 3 )・・・・①"
        m(5) = "( 4 )//( 5 )より，( 6 )は等しいから"
        m(6) = "　( 7 )・・・・②"
        m(7) = "( 8 )は等しいから"
        m(8) = "　( 9 )・・・・③"
        m(9) = "①,②,③より，( 10 )がそれぞれ等しいから"
        m(10) = "　( 11 )"

        stkota(2) = "△OEDと△OFBで，"
        stkota(3) = "点Oが対角線BDの中点より"
        stkota(4) = "　OD=OB・・・・①"
        stkota(5) = "AD//BCより，錯角は等しいから"
        stkota(6) = "　∠EDO=∠FBO・・・・②"
        stkota(7) = "対頂角は等しいから"
        stkota(8) = "　∠EOD=∠FOB・・・・③"
        stkota(9) = "①,②,③より，１組の辺とその両端の角がそれぞれ等しいから"
        stkota(10) = "　△OED≡△OFB"
        mkota(1) = "△OFB"
        mkota(2) = "中点"
        mkota(3) = "OD=OB"
        mkota(4) = "AD"
        mkota(5) = "BC"
        mkota(6) = "錯角"
        mkota(7) = "∠EDO=∠FBO"
        mkota(8) = "対頂角"
        mkota(9) = "∠EOD=∠FOB"
        mkota(10) = "１組の辺とその両端の角"
        mkota(11) = "△OED≡△OFB"

        ' The figure image goes at (830,50) here, and miti(18) below repeats 830.
        g.DrawImage(pic, 830, 50, 500, 500)
        PictureBox1.Image = img
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, m(1), 45)
        ' Proof lines m(2) to m(10) are placed at 100 to 420 in steps of 40, one more line than
        ' mon1 because this proof has eleven blanks.
        Gyou2(60, 100, m(2), 44)
        Gyou2(60, 140, m(3), 44)
        Gyou2(60, 180, m(4), 44)
        Gyou2(60, 220, m(5), 44)
        Gyou2(60, 260, m(6), 44)
        Gyou2(60, 300, m(7), 44)
        Gyou2(60, 340, m(8), 44)
        Gyou2(60, 380, m(9), 44)
        Gyou2(60, 420, m(10), 44)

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

        For i1 As Integer = 1 To 20
            monst(i1) = m(i1)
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
        miti(11) = 500

        miti(16) = 3
        miti(17) = 500
        miti(18) = 830
        miti(19) = 50
        miti(20) = 46


        PictureBox1.Image = img
    End Sub
    ''' <summary>
    ''' Same figure as mon2 plus diagonal AC, so O is justified as the crossing point of the
    ''' parallelogram's diagonals rather than as the midpoint of BD. The answers match mon2 except
    ''' for the wording of the reason line.
    ''' </summary>
    Public Sub mon3()
        Syoki()

        Button9.Show()
        Dim m(20) As String
        monnum = 3
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        Dim x(10) As Integer
        Dim y(10) As Integer

        Dim cx, cy As Integer
        'CALCULATION
        cx = 300 : cy = 300


        y(8) = 100 + rnd.Next(0, 3) * 10
        x(8) = 100 + rnd.Next(0, 3) * 10
        x(9) = 200 + rnd.Next(0, 3) * 10

        x(1) = cx - x(8) : y(1) = cy - y(8)
        x(2) = cx - x(9) : y(2) = cy + y(8)
        x(3) = cx + x(8) : y(3) = cy + y(8)
        x(4) = cx + x(9) : y(4) = cy - y(8)
        'DRAW 
        pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        pg.DrawLine(pen2b, x(2), y(2), x(3), y(3))
        pg.DrawLine(pen2b, x(3), y(3), x(4), y(4))
        pg.DrawLine(pen2b, x(4), y(4), x(1), y(1))

        pg.DrawString("A", fntc, Brushes.Black, x(1) - 45, y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, x(2) - 45, y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, x(3) + 5, y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, x(4) + 5, y(4) - 22)

        x(7) = 70
        x(5) = x(1) + x(7) : y(5) = y(1)
        x(6) = x(3) - x(7) : y(6) = y(3)

        pg.DrawLine(pen2b, x(5), y(5), x(6), y(6))
        pg.DrawLine(pen2b, x(2), y(2), x(4), y(4))
        ' Adding AC is the one drawing difference from mon2.
        pg.DrawLine(pen2b, x(1), y(1), x(3), y(3))

        pg.DrawString("E", fntc, Brushes.Black, x(5) - 20, y(5) - 40)
        pg.DrawString("F", fntc, Brushes.Black, x(6) - 15, y(6))

        pg.DrawString("O", fntc, Brushes.Black, cx + 15, cx - 10)


        m(1) = "　下の文は，$□$ABCDに対角線BDとACをひきその交点を点Oとし，点Oを通る直線が辺ADと交わる点を点E，辺BCと交わる点を点Fとするとき，△OED≡△OFBを証明したものである。(　　)に適語を入れなさい。"

        m(20) = "　$□$ABCDに対角線BDとACをひきその交点を点Oとし，点Oを通る直線が辺ADと交わる点を点E，辺BCと交わる点を点Fとするとき，△OED≡△OFBを証明しなさい。"
        stkota(1) = "　下の文は，$□$ABCDに対角線BDとACをひきその交点を点Oとし，点Oを通る直線が辺ADと交わる点を点E，辺BCと交わる点を点Fとするとき，△OED≡△OFBを証明したものである。(　　)に適語を入れなさい。"
        m(2) = "△OEDと( 1 )で，"
        m(3) = "平行四辺形の対角線は，それぞれの( 2 )で交わるから"
        m(4) = "　( 3 )・・・・①"
        m(5) = "( 4 )//( 5 )より，( 6 )は等しいから"
        m(6) = "　( 7 )・・・・②"
        m(7) = "( 8 )は等しいから"
        m(8) = "　( 9 )・・・・③"
        m(9) = "①,②,③より，( 10 )がそれぞれ等しいから"
        m(10) = "　( 11 )"

        stkota(2) = "△OEDと△OFBで，"
        stkota(3) = "平行四辺形の対角線は，それぞれの中点で交わるから"
        stkota(4) = "　OD=OB・・・・①"
        stkota(5) = "AD//BCより，錯角は等しいから"
        stkota(6) = "　∠EDO=∠FBO・・・・②"
        stkota(7) = "対頂角は等しいから"
        stkota(8) = "　∠EOD=∠FOB・・・・③"
        stkota(9) = "①,②,③より，１組の辺とその両端の角がそれぞれ等しいから"
        stkota(10) = "　△OED≡△OFB"
        mkota(1) = "△OFB"
        mkota(2) = "中点"
        mkota(3) = "OD=OB"
        mkota(4) = "AD"
        mkota(5) = "BC"
        mkota(6) = "錯角"
        mkota(7) = "∠EDO=∠FBO"
        mkota(8) = "対頂角"
        mkota(9) = "∠EOD=∠FOB"
        mkota(10) = "１組の辺とその両端の角"
        mkota(11) = "△OED≡△OFB"

        g.DrawImage(pic, 830, 50, 500, 500)
        PictureBox1.Image = img
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, m(1), 45)
        ' Proof lines start at 140 instead of 100, and miti(2) to miti(10) below follow that
        ' shift, ending at 460.
        Gyou2(60, 140, m(2), 44)
        Gyou2(60, 180, m(3), 44)
        Gyou2(60, 220, m(4), 44)
        Gyou2(60, 260, m(5), 44)
        Gyou2(60, 300, m(6), 44)
        Gyou2(60, 340, m(7), 44)
        Gyou2(60, 380, m(8), 44)
        Gyou2(60, 420, m(9), 44)
        Gyou2(60, 460, m(10), 44)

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

        For i1 As Integer = 1 To 20
            monst(i1) = m(i1)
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
    ''' Uses the same diagonals and line EF as mon3 but proves △OAE≡△OCF, with a wider x(7) so E and
    ''' F sit further inward.
    ''' </summary>
    Public Sub mon4()
        Syoki()

        Button9.Show()
        Dim m(20) As String
        monnum = 2
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        Dim x(10) As Integer
        Dim y(10) As Integer

        Dim cx, cy As Integer
        'CALCULATION
        cx = 300 : cy = 300


        y(8) = 100 + rnd.Next(0, 3) * 10
        x(8) = 100 + rnd.Next(0, 3) * 10
        x(9) = 200 + rnd.Next(0, 3) * 10

        x(1) = cx - x(8) : y(1) = cy - y(8)
        x(2) = cx - x(9) : y(2) = cy + y(8)
        x(3) = cx + x(8) : y(3) = cy + y(8)
        x(4) = cx + x(9) : y(4) = cy - y(8)
        'DRAW 
        pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        pg.DrawLine(pen2b, x(2), y(2), x(3), y(3))
        pg.DrawLine(pen2b, x(3), y(3), x(4), y(4))
        pg.DrawLine(pen2b, x(4), y(4), x(1), y(1))

        pg.DrawString("A", fntc, Brushes.Black, x(1) - 45, y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, x(2) - 45, y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, x(3) + 5, y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, x(4) + 5, y(4) - 22)

        ' With x(7)=120 and the earlier example, E is (310,200) and F is (290,400). E stays on AD
        ' because x(1)+x(7) is at most 320 while x(4) is at least 500, and F stays on BC because
        ' x(3)-x(7) is at least 280 while x(2) is at most 100.
        x(7) = 120
        x(5) = x(1) + x(7) : y(5) = y(1)
        x(6) = x(3) - x(7) : y(6) = y(3)

        pg.DrawLine(pen2b, x(5), y(5), x(6), y(6))
        pg.DrawLine(pen2b, x(2), y(2), x(4), y(4))
        pg.DrawLine(pen2b, x(1), y(1), x(3), y(3))

        pg.DrawString("E", fntc, Brushes.Black, x(5) - 20, y(5) - 40)
        pg.DrawString("F", fntc, Brushes.Black, x(6) - 15, y(6))

        pg.DrawString("O", fntc, Brushes.Black, cx + 15, cx - 10)


        m(1) = "　下の文は，$□$ABCDに対角線BDとACをひきその交点を点Oとし，点Oを通る直線が辺ADと交わる点を点E，辺BCと交わる点を点Fとするとき，△OAE≡△OCFを証明したものである。(　　)に適語を入れなさい。"

        m(20) = "　$□$ABCDに対角線BDとACをひきその交点を点Oとし，点Oを通る直線が辺ADと交わる点を点E，辺BCと交わる点を点Fとするとき，△OAE≡△OCFを証明しなさい。"
        stkota(1) = "　下の文は，$□$ABCDに対角線BDとACをひきその交点を点Oとし，点Oを通る直線が辺ADと交わる点を点E，辺BCと交わる点を点Fとするとき，△OAE≡△OCFを証明したものである。(　　)に適語を入れなさい。"
        m(2) = "△OAEと( 1 )で，"
        m(3) = "平行四辺形の対角線は，それぞれの( 2 )で交わるから"
        m(4) = "　( 3 )・・・・①"
        m(5) = "( 4 )//( 5 )より，( 6 )は等しいから"
        m(6) = "　( 7 )・・・・②"
        m(7) = "( 8 )は等しいから"
        m(8) = "　( 9 )・・・・③"
        m(9) = "①,②,③より，( 10 )がそれぞれ等しいから"
        m(10) = "　( 11 )"

        stkota(2) = "△OAEと△OCFで，"
        stkota(3) = "平行四辺形の対角線は，それぞれの中点で交わるから"
        stkota(4) = "　OA=OC・・・・①"
        stkota(5) = "AD//BCより，錯角は等しいから"
        stkota(6) = "　∠EAO=∠FCO・・・・②"
        stkota(7) = "対頂角は等しいから"
        stkota(8) = "　∠AOE=∠COF・・・・③"
        stkota(9) = "①,②,③より，１組の辺とその両端の角がそれぞれ等しいから"
        stkota(10) = "　△OAE≡△OCF"
        ' The answers swap in the sides and angles around A and C (OA=OC, ∠EAO=∠FCO, ∠AOE=∠COF)
        ' but keep the reason words used in mon3.
        mkota(1) = "△OCF"
        mkota(2) = "中点"
        mkota(3) = "OA=OC"
        mkota(4) = "AD"
        mkota(5) = "BC"
        mkota(6) = "錯角"
        mkota(7) = "∠EAO=∠FCO"
        mkota(8) = "対頂角"
        mkota(9) = "∠AOE=∠COF"
        mkota(10) = "１組の辺とその両端の角"
        mkota(11) = "△OAE≡△OCF"

        g.DrawImage(pic, 830, 50, 500, 500)
        PictureBox1.Image = img
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, m(1), 45)
        Gyou2(60, 140, m(2), 44)
        Gyou2(60, 180, m(3), 44)
        Gyou2(60, 220, m(4), 44)
        Gyou2(60, 260, m(5), 44)
        Gyou2(60, 300, m(6), 44)
        Gyou2(60, 340, m(7), 44)
        Gyou2(60, 380, m(8), 44)
        Gyou2(60, 420, m(9), 44)
        Gyou2(60, 460, m(10), 44)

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

        For i1 As Integer = 1 To 20
            monst(i1) = m(i1)
        Next

        ' These values match the Gyou2 placement of m(2) to m(10) just above, from 140 to 460.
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

End Class
