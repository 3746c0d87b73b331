' Each routine sets up one fill-in-the-blank proof exercise about a parallelogram ABCD. It clears
' the drawing surfaces g and pg and draws a randomly sized parallelogram with its labels and
' construction lines on pg. It then fills three sets of text: the question lines with numbered
' blanks (mojst, later copied into monst), the full model answer (stkota), and the answer for each
' blank (mkota). The question is drawn row by row through gyou2, and the row positions and image
' placement are stored in the shared itist and miti arrays. syoki is called before any of this,
' and monnum is set to the exercise number.
Partial Public Class Form41
    Inherits System.Windows.Forms.Form

    '5
    Sub mon5()
        ' Exercise 5: O is given as the midpoint of BD, and the proof shows triangle EBO congruent
        ' to FDO by a side and its two adjacent angles.
        Call syoki()
        Button9.Show()

        Dim mojst(20) As String
        Dim a(10), b(10) As Integer, kkk, lll As Integer
        Dim l As Integer

        monnum = 5

        ' Both surfaces are painted white first, so nothing from the previously shown exercise
        ' remains under the new figure.
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        ' kkk and lll are the figure centre on the 600 by 600 surface. 600 / 2 gives a Double 300,
        ' which is stored as the Integer 300.
        kkk = 600 / 2 : lll = 600 / 2
        ' rnd.Next(0, 3) returns 0, 1 or 2. So b(8) and a(8) are each 100, 110 or 120, and a(9) is
        ' 200, 210 or 220, giving 27 possible shapes.
        b(8) = 100 + rnd.Next(0, 3) * 10
        a(8) = 100 + rnd.Next(0, 3) * 10
        a(9) = 200 + rnd.Next(0, 3) * 10

        ' A and C are reflections of each other through the centre, and so are B and D, so the
        ' diagonals always meet at (300, 300) and ABCD is a parallelogram. Example: a(8)=110,
        ' b(8)=100, a(9)=210 gives A(190,200), B(90,400), C(410,400) and D(510,200).
        a(1) = kkk - a(8) : b(1) = lll - b(8)
        a(2) = kkk - a(9) : b(2) = lll + b(8)
        a(3) = kkk + a(8) : b(3) = lll + b(8)
        a(4) = kkk + a(9) : b(4) = lll - b(8)
        pg.DrawLine(pen2b, a(1), b(1), a(2), b(2))
        pg.DrawLine(pen2b, a(2), b(2), a(3), b(3))
        pg.DrawLine(pen2b, a(3), b(3), a(4), b(4))
        pg.DrawLine(pen2b, a(4), b(4), a(1), b(1))
        ' A and B lie left of the centre, so their labels are shifted 45 px left; C and D lie
        ' right of it, so theirs are shifted 5 px right.
        pg.DrawString("A", fntc, Brushes.Black, a(1) - 45, b(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, a(2) - 45, b(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, a(3) + 5, b(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, a(4) + 5, b(4) - 22)

        ' E is placed one third of the way from A to B, and F one third of the way from C to D,
        ' using the same offsets. With the example vertices, a(7)=100/3 rounds to 33 and
        ' b(7)=200/3 rounds to 67, so E=(157,267) and F=(443,333). Their coordinates sum to 600,
        ' so the line EF still passes through the centre O after rounding.
        a(7) = (a(1) - a(2)) / 3 : b(7) = (b(2) - b(1)) / 3
        a(5) = a(1) - a(7) : b(5) = b(1) + b(7)
        a(6) = a(3) + a(7) : b(6) = b(3) - b(7)
        pg.DrawLine(pen2b, a(5), b(5), a(6), b(6))
        pg.DrawLine(pen2b, a(2), b(2), a(4), b(4))
        pg.DrawString("E", fntc, Brushes.Black, a(5) - 35, b(5) - 30)
        pg.DrawString("F", fntc, Brushes.Black, a(6) + 5, b(6) - 10)
        ' The y position uses kkk rather than lll, which gives the same result because both are
        ' 300.
        pg.DrawString("O", fntc, Brushes.Black, kkk - 20, kkk - 40)

        ' mojst(1) is the fill-in version of the question. mojst(20) states the same figure but
        ' asks for the whole proof, with no blanks.
        mojst(1) = "　下の文は，$□$ABCDに対角線BDをひき中点を点Oとし，点Oを通る直線が辺ABと交わる点を点E，辺DCと交わる点を点Fとするとき，△EBO≡△FDOを証明したものである。(　　)に適語を入れなさい。"
        mojst(20) = "　$□$ABCDに対角線BDをひき中点を点Oとし，点Oを通る直線が辺ABと交わる点を点E，辺DCと交わる点を点Fとするとき，△EBO≡△FDOを証明しなさい。"


        ' stkota(1) repeats the question. stkota(2) to stkota(10) are the completed forms of
        ' mojst(2) to mojst(10), row for row.
        stkota(1) = "　下の文は，$□$ABCDに対角線BDをひき中点を点Oとし，点Oを通る直線が辺ABと交わる点を点E，辺DCと交わる点を点Fとするとき，△EBO≡△FDOを証明したものである。(　　)に適語を入れなさい。"
        mojst(2) = "△EBOと( 1 )で，"
        mojst(3) = "点Oが対角線BDの( 2 )より"
        mojst(4) = "　( 3 )・・・・①"
        mojst(5) = "( 4 )//( 5 )より，( 6 )は等しいから"
        mojst(6) = "　( 7 )・・・・②"
        mojst(7) = "( 8 )は等しいから"
        mojst(8) = "　( 9 )・・・・③"
        mojst(9) = "①,②,③より，( 10 )がそれぞれ等しいから"
        mojst(10) = "　( 11 )"

        stkota(2) = "△EBOと△FDOで，"
        stkota(3) = "点Oが対角線BDの中点より"
        stkota(4) = "　OB=OD・・・・①"
        stkota(5) = "AB//DCより，錯角は等しいから"
        stkota(6) = "　∠EBO=∠FDO・・・・②"
        stkota(7) = "対頂角は等しいから"
        stkota(8) = "　∠EOB=∠FOD・・・・③"
        stkota(9) = "①,②,③より，１組の辺とその両端の角がそれぞれ等しいから"
        stkota(10) = "　△EBO≡△FDO"

        ' mkota(n) holds the word or expression that fills blank ( n ) in the mojst rows. For
        ' example, mkota(3) "OB=OD" completes mojst(4).
        mkota(1) = "△FDO"
        mkota(2) = "中点"
        mkota(3) = "OB=OD"
        mkota(4) = "AB"
        mkota(5) = "DC"
        mkota(6) = "錯角"
        mkota(7) = "∠EBO=∠FDO"
        mkota(8) = "対頂角"
        mkota(9) = "∠EOB=∠FOD"
        mkota(10) = "１組の辺とその両端の角"
        mkota(11) = "△EBO≡△FDO"

        ' pic is scaled into a 500 by 500 area at (830, 50) on g. The same three numbers are
        ' stored later in miti(17) to miti(19).
        g.DrawImage(pic, 830, 50, 500, 500)
        PictureBox1.Image = img
        ' In this routine the question sits at y 0, and the answer rows start at y 100 and step by
        ' 40. These are the same y values later written into miti(1) to miti(12).
        Call gyou2(0, 0, "問", 5)
        Call gyou2(20, 0, mojst(1), 45)
        Call gyou2(60, 100, mojst(2), 44)
        Call gyou2(60, 140, mojst(3), 44)
        Call gyou2(60, 180, mojst(4), 44)
        Call gyou2(60, 220, mojst(5), 44)
        Call gyou2(60, 260, mojst(6), 44)
        Call gyou2(60, 300, mojst(7), 44)
        Call gyou2(60, 340, mojst(8), 44)
        Call gyou2(60, 380, mojst(9), 44)
        Call gyou2(60, 420, mojst(10), 44)
        If mojst(11) <> "" Then Call gyou2(60, 460, mojst(11), 44)
        If mojst(12) <> "" Then Call gyou2(60, 500, mojst(12), 44)

        '一時的に保存するテキストデーターの場所を指定
        itist(1) = 0 * 1 : itist(2) = 200 * 1
        ' The offsets here and on the line above are identical in all four routines. They run 0 to
        ' 1000 in steps of 200, then 1250 to 2000 in steps of 250, with 2600 in entry 11.
        itist(3) = 400 * 1 : itist(4) = 600 * 1
        itist(5) = 800 * 1 : itist(6) = 1000 * 1
        itist(7) = 1250 * 1 : itist(8) = 1500 * 1
        itist(9) = 1750 * 1 : itist(10) = 2000 * 1
        itist(11) = 2600 * 1

        ' All 20 slots are copied, including mojst(20) and the slots never assigned here, which
        ' are Nothing. So any text that an earlier exercise left in monst is replaced.
        For l = 1 To 20
            monst(l) = mojst(l)
        Next
        ' miti(n) matches the y passed to gyou2 for mojst(n): 0 for the question, then 100 up to
        ' 500 for rows 2 to 12.
        miti(1) = 0 * 1 : miti(2) = 100 * 1
        miti(3) = 140 * 1 : miti(4) = 180 * 1
        miti(5) = 220 * 1 : miti(6) = 260 * 1
        miti(7) = 300 * 1 : miti(8) = 340 * 1
        miti(9) = 380 * 1 : miti(10) = 420 * 1
        miti(11) = 460 * 1 : miti(12) = 500 * 1
        miti(16) = 3 * 1
        ' miti(17), miti(18) and miti(19) match the size, x and y used in the g.DrawImage call
        ' above.
        miti(17) = 500
        miti(18) = 830
        miti(19) = 50
        miti(20) = 46 * 1
        PictureBox1.Image = img
    End Sub

    '6
    Sub mon6()
        ' Exercise 6 has the same figure and congruence as exercise 5. Here O is defined as where
        ' diagonals AC and BD cross, so the proof cites the parallelogram diagonal property
        ' instead.
        Call syoki()
        Button9.Show()

        Dim mojst(20) As String
        Dim a(10), b(10) As Integer, kkk, lll As Integer
        Dim l As Integer

        monnum = 6

        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        kkk = 600 / 2 : lll = 600 / 2
        b(8) = 100 + rnd.Next(0, 3) * 10
        a(8) = 100 + rnd.Next(0, 3) * 10
        a(9) = 200 + rnd.Next(0, 3) * 10

        a(1) = kkk - a(8) : b(1) = lll - b(8)
        a(2) = kkk - a(9) : b(2) = lll + b(8)
        a(3) = kkk + a(8) : b(3) = lll + b(8)
        a(4) = kkk + a(9) : b(4) = lll - b(8)
        pg.DrawLine(pen2b, a(1), b(1), a(2), b(2))
        pg.DrawLine(pen2b, a(2), b(2), a(3), b(3))
        pg.DrawLine(pen2b, a(3), b(3), a(4), b(4))
        pg.DrawLine(pen2b, a(4), b(4), a(1), b(1))
        pg.DrawString("A", fntc, Brushes.Black, a(1) - 45, b(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, a(2) - 45, b(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, a(3) + 5, b(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, a(4) + 5, b(4) - 22)

        ' This is the same one-third construction as in mon5, so E lies on AB, F lies on DC, and E
        ' and F are symmetric about O.
        a(7) = (a(1) - a(2)) / 3 : b(7) = (b(2) - b(1)) / 3
        a(5) = a(1) - a(7) : b(5) = b(1) + b(7)
        a(6) = a(3) + a(7) : b(6) = b(3) - b(7)

        pg.DrawLine(pen2b, a(5), b(5), a(6), b(6))
        pg.DrawLine(pen2b, a(2), b(2), a(4), b(4))
        ' Diagonal AC is drawn as well because this question defines O by both diagonals. Because
        ' A and C are symmetric about (300, 300), AC passes through the same O as BD.
        pg.DrawLine(pen2b, a(1), b(1), a(3), b(3))
        pg.DrawString("E", fntc, Brushes.Black, a(5) - 35, b(5) - 30)
        pg.DrawString("F", fntc, Brushes.Black, a(6) + 5, b(6) - 10)
        pg.DrawString("O", fntc, Brushes.Black, kkk - 15, kkk - 40)

        mojst(1) = "　下の文は，$□$ABCDに対角線BDとACをひきその交点を点Oとし，点Oを通る直線が辺ABと交わる点を点E，辺DCと交わる点を点Fとするとき，△EBO≡△FDOを証明したものである。(　　)に適語を入れなさい。"
        mojst(20) = "　下の文は，$□$ABCDに対角線BDとACをひきその交点を点Oとし，点Oを通る直線が辺ABと交わる点を点E，辺DCと交わる点を点Fとするとき，△EBO≡△FDOを証明しなさい。"


        stkota(1) = "　下の文は，$□$ABCDに対角線BDとACをひきその交点を点Oとし，点Oを通る直線が辺ABと交わる点を点E，辺DCと交わる点を点Fとするとき，△EBO≡△FDOを証明したものである。(　　)に適語を入れなさい。"
        mojst(2) = "△EBOと( 1 )で，"
        ' Row 3 justifies OB=OD by the diagonals bisecting each other, not by O being given as a
        ' midpoint. The blanks and mkota answers otherwise match exercise 5.
        mojst(3) = "平行四辺形の対角線は，それぞれの( 2 )で交わるから"
        mojst(4) = "　( 3 )・・・・①"
        mojst(5) = "( 4 )//( 5 )より，( 6 )は等しいから"
        mojst(6) = "　( 7 )・・・・②"
        mojst(7) = "( 8 )は等しいから"
        mojst(8) = "　( 9 )・・・・③"
        mojst(9) = "①,②,③より，( 10 )がそれぞれ等しいから"
        mojst(10) = "　( 11 )"

        stkota(2) = "△EBOと△FDOで，"
        stkota(3) = "平行四辺形の対角線は，それぞれの中点で交わるから"
        stkota(4) = "　OB=OD・・・・①"
        stkota(5) = "AB//DCより，錯角は等しいから"
        stkota(6) = "　∠EBO=∠FDO・・・・②"
        stkota(7) = "対頂角は等しいから"
        stkota(8) = "　∠EOB=∠FOD・・・・③"
        stkota(9) = "①,②,③より，１組の辺とその両端の角がそれぞれ等しいから"
        stkota(10) = "　△EBO≡△FDO"

        mkota(1) = "△FDO"
        mkota(2) = "中点"
        mkota(3) = "OB=OD"
        mkota(4) = "AB"
        mkota(5) = "DC"
        mkota(6) = "錯角"
        mkota(7) = "∠EBO=∠FDO"
        mkota(8) = "対頂角"
        mkota(9) = "∠EOB=∠FOD"
        mkota(10) = "１組の辺とその両端の角"
        mkota(11) = "△EBO≡△FDO"

        g.DrawImage(pic, 830, 50, 500, 500)
        PictureBox1.Image = img
        Call gyou2(0, 0, "問", 5)
        Call gyou2(20, 0, mojst(1), 45)
        ' The rows here start at y 140, not 100 as in mon5, and stop at row 10. miti(2) to
        ' miti(10) below are set to match.
        Call gyou2(60, 140, mojst(2), 44)
        Call gyou2(60, 180, mojst(3), 44)
        Call gyou2(60, 220, mojst(4), 44)
        Call gyou2(60, 260, mojst(5), 44)
        Call gyou2(60, 300, mojst(6), 44)
        Call gyou2(60, 340, mojst(7), 44)
        Call gyou2(60, 380, mojst(8), 44)
        Call gyou2(60, 420, mojst(9), 44)
        Call gyou2(60, 460, mojst(10), 44)

        '一時的に保存するテキストデーターの場所を指定
        itist(1) = 0 * 1 : itist(2) = 200 * 1
        itist(3) = 400 * 1 : itist(4) = 600 * 1
        itist(5) = 800 * 1 : itist(6) = 1000 * 1
        itist(7) = 1250 * 1 : itist(8) = 1500 * 1
        itist(9) = 1750 * 1 : itist(10) = 2000 * 1
        itist(11) = 2600 * 1

        For l = 1 To 20
            monst(l) = mojst(l)
        Next
        ' Only miti(1) to miti(10) and miti(16) to miti(20) are written by this routine.
        miti(1) = 0 * 1
        miti(2) = 140 * 1
        miti(3) = 180 * 1
        miti(4) = 220 * 1
        miti(5) = 260 * 1
        miti(6) = 300 * 1
        miti(7) = 340 * 1
        miti(8) = 380 * 1
        miti(9) = 420 * 1
        miti(10) = 460 * 1
        miti(16) = 3 * 1
        miti(17) = 500
        miti(18) = 830
        miti(19) = 50
        miti(20) = 46 * 1
        PictureBox1.Image = img
    End Sub

    '7
    Sub mon7()
        ' Exercise 7 uses the same parallelogram with both diagonals, but proves triangle AEO
        ' congruent to CFO.
        Call syoki()
        Button9.Show()

        Dim mojst(20) As String
        Dim a(10), b(10) As Integer, kkk, lll As Integer
        Dim l As Integer

        monnum = 7

        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        kkk = 600 / 2 : lll = 600 / 2
        b(8) = 100 + rnd.Next(0, 3) * 10
        a(8) = 100 + rnd.Next(0, 3) * 10
        a(9) = 200 + rnd.Next(0, 3) * 10

        a(1) = kkk - a(8) : b(1) = lll - b(8)
        a(2) = kkk - a(9) : b(2) = lll + b(8)
        a(3) = kkk + a(8) : b(3) = lll + b(8)
        a(4) = kkk + a(9) : b(4) = lll - b(8)
        pg.DrawLine(pen2b, a(1), b(1), a(2), b(2))
        pg.DrawLine(pen2b, a(2), b(2), a(3), b(3))
        pg.DrawLine(pen2b, a(3), b(3), a(4), b(4))
        pg.DrawLine(pen2b, a(4), b(4), a(1), b(1))
        pg.DrawString("A", fntc, Brushes.Black, a(1) - 45, b(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, a(2) - 45, b(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, a(3) + 5, b(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, a(4) + 5, b(4) - 22)

        ' Here E is two thirds of the way from A to B. With the example vertices, a(7)=200/3
        ' rounds to 67 and b(7)=400/3 rounds to 133, so E=(123,333) and F=(477,267). The
        ' coordinates still sum to 600, keeping O on line EF.
        a(7) = (a(1) - a(2)) * 2 / 3 : b(7) = (b(2) - b(1)) * 2 / 3
        a(5) = a(1) - a(7) : b(5) = b(1) + b(7)
        a(6) = a(3) + a(7) : b(6) = b(3) - b(7)

        pg.DrawLine(pen2b, a(5), b(5), a(6), b(6))
        pg.DrawLine(pen2b, a(2), b(2), a(4), b(4))
        pg.DrawLine(pen2b, a(1), b(1), a(3), b(3))
        pg.DrawString("E", fntc, Brushes.Black, a(5) - 35, b(5) - 30)
        pg.DrawString("F", fntc, Brushes.Black, a(6) + 5, b(6) - 10)
        pg.DrawString("O", fntc, Brushes.Black, kkk - 15, kkk - 40)

        mojst(1) = "　下の文は，$□$ABCDに対角線BDとACをひきその交点を点Oとし，点Oを通る直線が辺ABと交わる点を点E，辺DCと交わる点を点Fとするとき，△AEO≡△CFOを証明したものである。(　　)に適語を入れなさい。"
        mojst(20) = "　$□$ABCDに対角線BDとACをひきその交点を点Oとし，点Oを通る直線が辺ABと交わる点を点E，辺DCと交わる点を点Fとするとき，△AEO≡△CFOを証明しなさい。"


        stkota(1) = "　下の文は，$□$ABCDに対角線BDとACをひきその交点を点Oとし，点Oを通る直線が辺ABと交わる点を点E，辺DCと交わる点を点Fとするとき，△AEO≡△CFOを証明したものである。(　　)に適語を入れなさい。"
        ' The blanks are labelled with katakana ア to サ rather than numbers. mkota(1) to mkota(11)
        ' follow the same order, so mkota(1) fills ( ア ).
        mojst(2) = "△AEOと( ア )で，"
        mojst(3) = "　平行四辺形の対角線は，それぞれの( イ )で交わるから"
        mojst(4) = "　　( ウ )・・・・①"
        mojst(5) = "　( エ )//( オ )より，( カ )は等しいから"
        mojst(6) = "　　( キ )・・・・②"
        mojst(7) = "　( ク )は等しいから"
        mojst(8) = "　　( ケ )・・・・③"
        mojst(9) = "①,②,③より，( コ )がそれぞれ等しいから"
        mojst(10) = "　( サ )"

        ' The model answer uses OA=OC and the angles at A and C, in place of the B and D versions
        ' used in exercises 5 and 6.
        stkota(2) = "△AEOと△CFOで，"
        stkota(3) = "　平行四辺形の対角線は，それぞれの中点で交わるから"
        stkota(4) = "　　OA=OC・・・・①"
        stkota(5) = "　AB//DCより，錯角は等しいから"
        stkota(6) = "　　∠EAO=∠FCO・・・・②"
        stkota(7) = "　対頂角は等しいから"
        stkota(8) = "　　∠EOA=∠FOC・・・・③"
        stkota(9) = "①,②,③より，１組の辺とその両端の角がそれぞれ等しいから"
        stkota(10) = "　△AEO≡△CFO"

        mkota(1) = "△CFO"
        mkota(2) = "中点"
        mkota(3) = "OA=OC"
        mkota(4) = "AB"
        mkota(5) = "DC"
        mkota(6) = "錯角"
        mkota(7) = "∠EAO=∠FCO"
        mkota(8) = "対頂角"
        mkota(9) = "∠EOA=∠FOC"
        mkota(10) = "１組の辺とその両端の角"
        mkota(11) = "△AEO≡△CFO"

        g.DrawImage(pic, 830, 50, 500, 500)
        PictureBox1.Image = img
        Call gyou2(0, 0, "問", 5)
        Call gyou2(20, 0, mojst(1), 45)
        Call gyou2(60, 140, mojst(2), 44)
        Call gyou2(60, 180, mojst(3), 44)
        Call gyou2(60, 220, mojst(4), 44)
        Call gyou2(60, 260, mojst(5), 44)
        Call gyou2(60, 300, mojst(6), 44)
        Call gyou2(60, 340, mojst(7), 44)
        Call gyou2(60, 380, mojst(8), 44)
        Call gyou2(60, 420, mojst(9), 44)
        Call gyou2(60, 460, mojst(10), 44)

        '一時的に保存するテキストデーターの場所を指定
        itist(1) = 0 * 1 : itist(2) = 200 * 1
        itist(3) = 400 * 1 : itist(4) = 600 * 1
        itist(5) = 800 * 1 : itist(6) = 1000 * 1
        itist(7) = 1250 * 1 : itist(8) = 1500 * 1
        itist(9) = 1750 * 1 : itist(10) = 2000 * 1
        itist(11) = 2600 * 1

        For l = 1 To 20
            monst(l) = mojst(l)
        Next
        miti(1) = 0 * 1
        miti(2) = 140 * 1
        miti(3) = 180 * 1
        miti(4) = 220 * 1
        miti(5) = 260 * 1
        miti(6) = 300 * 1
        miti(7) = 340 * 1
        miti(8) = 380 * 1
        miti(9) = 420 * 1
        miti(10) = 460 * 1
        miti(16) = 3 * 1
        miti(17) = 500
        miti(18) = 830
        miti(19) = 50
        miti(20) = 46 * 1
        PictureBox1.Image = img
    End Sub

    '8
    Sub mon8()
        ' Exercise 8: E and F are points on diagonal BD with BE=DF, and the proof shows AECF is a
        ' parallelogram because its diagonals bisect each other.
        Call syoki()
        Button17.Show()
        Dim mojst(20) As String
        Dim a(10), b(10) As Integer, kkk, lll As Integer
        Dim l As Integer

        monnum = 8
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)


        kkk = 600 / 2
        lll = 600 / 2

        b(8) = 100 + rnd.Next(0, 3) * 10
        a(8) = 100 + rnd.Next(0, 3) * 10
        a(9) = 200 + rnd.Next(0, 3) * 10

        a(1) = kkk - a(8)
        b(1) = lll - b(8)

        a(2) = kkk - a(9)
        b(2) = lll + b(8)

        a(3) = kkk + a(8)
        b(3) = lll + b(8)

        a(4) = kkk + a(9)
        b(4) = lll - b(8)

        pg.DrawLine(pen2b, a(1), b(1), a(2), b(2))
        pg.DrawLine(pen2b, a(2), b(2), a(3), b(3))
        pg.DrawLine(pen2b, a(3), b(3), a(4), b(4))
        pg.DrawLine(pen2b, a(4), b(4), a(1), b(1))
        pg.DrawString("A", fntc, Brushes.Black, a(1) - 45, b(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, a(2) - 45, b(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, a(3) + 5, b(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, a(4) + 5, b(4) - 22)


        ' E is one fifth of the way from B to D, and F is one fifth of the way from D to B, so
        ' BE=DF. a(4)-a(2) equals 2*a(9) (400, 420 or 440), and b(2)-b(4) equals 2*b(8) (200, 220
        ' or 240). Both divide by 5 exactly. Example: B(90,400) and D(510,200) give E=(174,360)
        ' and F=(426,240).
        a(7) = (a(4) - a(2)) / 5
        b(7) = (b(2) - b(4)) / 5

        a(5) = a(2) + a(7)
        b(5) = b(2) - b(7)

        a(6) = a(4) - a(7)
        b(6) = b(4) + b(7)

        ' These four segments form the sides AE, EC, CF and FA of quadrilateral AECF, and the last
        ' line draws BD, on which E and F lie.
        pg.DrawLine(pen2b, a(5), b(5), a(1), b(1))
        pg.DrawLine(pen2b, a(5), b(5), a(3), b(3))
        pg.DrawLine(pen2b, a(6), b(6), a(1), b(1))
        pg.DrawLine(pen2b, a(6), b(6), a(3), b(3))
        pg.DrawLine(pen2b, a(2), b(2), a(4), b(4))

        pg.DrawString("E", fntc, Brushes.Black, a(5) - 35, b(5) - 40)
        ' F is labelled at its own coordinates with no offset, while E is shifted up and to the
        ' left.
        pg.DrawString("F", fntc, Brushes.Black, a(6), b(6))
        mojst(1) = "　下の文は，$□$ABCDに対角線BDにBE=DFとなるようにとるとき，四角形AECFは平行四辺形になることを証明したものである。(　　)に適語を入れなさい。"
        mojst(20) = "　$□$ABCDに対角線BDにBE=DFとなるようにとるとき，四角形AECFは平行四辺形になることを証明しなさい。"


        stkota(1) = "　下の文は，$□$ABCDに対角線BDにBE=DFとなるようにとるとき，四角形AECFは平行四辺形になることを証明したものである。(　　)に適語を入れなさい。"
        ' The proof adds diagonal AC with O as its crossing point. Rows 4 and 5 use the bisected
        ' diagonals, and row 7 subtracts the equal lengths BE and DF to get OE=OF.
        mojst(2) = "対角線ACをひき，BDとの交点を点Oとすると，"
        mojst(3) = "$□$ABCDより，( 1 )はそれぞれの( 2 )で交わるから，"
        mojst(4) = "　OA=( 3 )・・・・①"
        mojst(5) = "　OB=( 4 )・・・・②"
        mojst(6) = "仮定より，( 5 )・・・・③"
        mojst(7) = "②,③より，OE=OB-BE=OD-( 6 )=( 7 )・・・④"
        mojst(8) = "①,④より，"
        mojst(9) = "四角形で，( 8 )がそれぞれの( 9 )で交わっている。"
        mojst(10) = "よって，四角形AECFは( 10 )である。"

        stkota(2) = "対角線ACをひき，BDとの交点を点Oとすると，"
        stkota(3) = "$□$ABCDより，対角線はそれぞれの中点で交わるから，"
        stkota(4) = "　OA=OC・・・・①"
        stkota(5) = "　OB=OD・・・・②"
        stkota(6) = "仮定より，BE=DF・・・・③"
        stkota(7) = "②,③より，OE=OB-BE=OD-DF=OF・・・④"
        stkota(8) = "①,④より，"
        stkota(9) = "四角形で，対角線がそれぞれの中点で交わっている。"
        stkota(10) = "よって，四角形AECFは平行四辺形である。"

        ' This exercise has ten blanks, so only mkota(1) to mkota(10) are written here.
        mkota(1) = "対角線"
        mkota(2) = "中点"
        mkota(3) = "OC"
        mkota(4) = "OD"
        mkota(5) = "BE=DF"
        mkota(6) = "DF"
        mkota(7) = "OF"
        mkota(8) = "対角線"
        mkota(9) = "中点"
        mkota(10) = "平行四辺形"

        g.DrawImage(pic, 830, 50, 500, 500)
        PictureBox1.Image = img

        Call gyou2(0, 0, "問", 5)
        Call gyou2(20, 0, mojst(1), 45)
        Call gyou2(60, 140, mojst(2), 44)
        Call gyou2(60, 180, mojst(3), 44)
        Call gyou2(60, 220, mojst(4), 44)
        Call gyou2(60, 260, mojst(5), 44)
        Call gyou2(60, 300, mojst(6), 44)
        Call gyou2(60, 340, mojst(7), 44)
        Call gyou2(60, 380, mojst(8), 44)
        Call gyou2(60, 420, mojst(9), 44)
        Call gyou2(60, 460, mojst(10), 44)

        '一時的に保存するテキストデーターの場所を指定
        itist(1) = 0 * 1
        itist(2) = 200 * 1
        itist(3) = 400 * 1
        itist(4) = 600 * 1
        itist(5) = 800 * 1
        itist(6) = 1000 * 1
        itist(7) = 1250 * 1
        itist(8) = 1500 * 1
        itist(9) = 1750 * 1
        itist(10) = 2000 * 1
        itist(11) = 2600 * 1


        ' As in the other routines, the unused slots of the local array are copied as Nothing,
        ' replacing whatever monst held before.
        For l = 1 To 20
            monst(l) = mojst(l)
        Next
        ' miti(1) to miti(10) repeat the y values passed to gyou2 above: 0 for the question, then
        ' 140 to 460 in steps of 40.
        miti(1) = 0 * 1
        miti(2) = 140 * 1
        miti(3) = 180 * 1
        miti(4) = 220 * 1
        miti(5) = 260 * 1
        miti(6) = 300 * 1
        miti(7) = 340 * 1
        miti(8) = 380 * 1
        miti(9) = 420 * 1
        miti(10) = 460 * 1

        miti(16) = 3 * 1
        miti(17) = 500
        miti(18) = 830
        miti(19) = 50
        miti(20) = 46 * 1
        PictureBox1.Image = img
    End Sub

End Class
