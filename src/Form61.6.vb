' Builds three geometry proof problems on Form61, one per method, each for a randomly sized
' parallelogram ABCD. Each method resets the form with Syoki and clears both drawing surfaces. It
' then computes corner and construction points with pixel arithmetic, draws the figure and labels
' through pg, and lays out the question lines through g and Gyou2. Each method also fills the
' shared arrays stkota (full proof text), mkota (the answer for each numbered blank), monst, itist
' and miti, and sets monnum to the problem number. PictureBox1 receives img only at the end, after
' all drawing is done.
Partial Public Class Form61
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Problem 9: the perpendicular bisector of diagonal AC meets BC at E and AD at F, and AECF is
    ''' to be proved a rhombus.
    ''' </summary>
    Public Sub mon9()
        Syoki()
        Button18.Show()
        monnum = 9
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        ' e and h hold x and y for the same point index. Slots 8 and 9 first hold random offsets
        ' rather than coordinates, and k takes the two-value result of Kouten in k(1) and k(2).
        Dim e(10), k(2), h(10), j(4) As Integer
        Dim ｍon(20) As String
        Dim w As Integer
        Dim z As Integer
        z = 300 '中心x座標
        w = 300 '中心y座標
        ' Random.Next(0, 3) yields 0, 1 or 2, so h(8) and e(8) are 100, 110 or 120, and e(9) is
        ' 200, 210 or 220.
        h(8) = 100 + rnd.Next(0, 3) * 10 '対角から中心までの距離
        e(8) = 100 + rnd.Next(0, 3) * 10 '対角から中心までの距離
        e(9) = 200 + rnd.Next(0, 3) * 10 '対角から中心までの距離
        ' A and C, and likewise B and D, are mirror images through (z, w), so O is the midpoint of
        ' both diagonals. AD and BC both have length e(8)+e(9). For example, with e(8)=110,
        ' h(8)=100 and e(9)=220: A=(190,200), B=(80,400), C=(410,400) and D=(520,200).
        e(1) = z - e(8) '対角座標1
        h(1) = w - h(8) '対角座標1
        e(2) = z - e(9) '対角座標2
        h(2) = w + h(8) '対角座標2
        e(3) = z + e(8) '対角座標3
        h(3) = w + h(8) '対角座標3
        e(4) = z + e(9) '対角座標4
        h(4) = w - h(8) '対角座標4
        pg.DrawLine(pen2b, e(1), h(1), e(2), h(2))
        pg.DrawLine(pen2b, e(2), h(2), e(3), h(3))
        pg.DrawLine(pen2b, e(3), h(3), e(4), h(4))
        pg.DrawLine(pen2b, e(4), h(4), e(1), h(1))
        pg.DrawString("A", fntc, Brushes.Black, e(1) - 45, h(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, e(2) - 45, h(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, e(3) + 5, h(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, e(4) + 5, h(4) - 22)
        ' The four values returned in j(1) to j(4) are passed to Kouten as the second line, and
        ' j(0) is never read. UeJuji receives A, C and the centre O.
        j = UeJuji(e(1), h(1), e(3), h(3), z, w)
        ' The first line here runs from A to D, so k gives the point labelled F on side AD.
        k = Kouten(e(1), h(1), e(4), h(4), j(1), j(2), j(3), j(4)) '他の式との交点
        e(5) = k(1)
        h(5) = k(2)
        pg.DrawString("F", fntc, Brushes.Black, e(5) - 20, h(5) - 40)
        ' The same second line is crossed with side B to C, and the result is labelled E.
        k = Kouten(e(2), h(2), e(3), h(3), j(1), j(2), j(3), j(4)) '他の式との交点
        e(6) = k(1)
        h(6) = k(2)
        pg.DrawString("E", fntc, Brushes.Black, e(6) - 20, h(6) + 5)
        pg.DrawLine(pen2b, e(5), h(5), e(6), h(6))
        pg.DrawString("O", fntc, Brushes.Black, z - 20, w + 5)
        Rkaku3(e(1), h(1), z, w, e(5), h(5))
        ' Diagonal AC and segments FC and AE complete quadrilateral AECF on top of the
        ' parallelogram.
        pg.DrawLine(pen2b, e(1), h(1), e(3), h(3))
        pg.DrawLine(pen2b, e(5), h(5), e(3), h(3))
        pg.DrawLine(pen2b, e(1), h(1), e(6), h(6))
        ｍon(1) = "　下の文は，$□$ABCDの対角線ACの垂直二等分線が,辺BCとADと交わる点をE,Fとしたとき,四角形AECFがひし形になることを証明したものである。(　　)に適語を入れなさい。"
        ｍon(20) = "　$□$ABCDの対角線ACの垂直二等分線が,辺BCとADと交わる点をE,Fとしたとき，四角形AECFがひし形になることを証明しなさい。"
        ' stkota holds the finished proof, line for line with ｍon(1) to ｍon(13), but with every
        ' blank filled in.
        stkota(1) = "　下の文は，$□$ABCDの対角線ACの垂直二等分線が,辺BCとADと交わる点をE,Fとしたとき,四角形AECFがひし形になることを証明したものである。(　　)に適語を入れなさい。"
        stkota(2) = "△AFOと△CEOで，"
        stkota(3) = "　対角線ACの垂直二等分線より，Oは中点だから"
        stkota(4) = "　　AO=CO・・・・①"
        stkota(5) = "　また，∠AOF=∠COE=90°・・・・②"
        stkota(6) = "　AD//BCより，錯角は等しいから"
        stkota(7) = "　　∠FAO=∠ECO・・・・③"
        stkota(8) = "①,②,③より，1組の辺とその両端の角がそれぞれ等しいから"
        stkota(9) = "　△AFO≡△CEO"
        stkota(10) = "よって，FO=EO・・・・④"
        stkota(11) = "①,②,④より，四角形の対角線がそれぞれの中点で垂直に交わっているから"
        stkota(12) = "四角形AECFはAC，EFに線対称な図形であるからAE=EC=CF=FA。四角形AECFはひし形である。"
        stkota(13) = "よって，四つの辺が等しいので，四角形AECFはひし形である。"
        ｍon(2) = "△AFOと( 1 )で，"
        ｍon(3) = "　対角線ACの垂直二等分線より，Oは( 2 )だから"
        ｍon(4) = "　　( 3 )・・・・①"
        ｍon(5) = "　また，∠AOF=( 4 )=( 5 )°・・・・②"
        ｍon(6) = "　( 6 )より，錯角は等しいから"
        ｍon(7) = "　　∠FAO=( 7 )・・・・③"
        ｍon(8) = "①,②,③より，( 8 )がそれぞれ等しいから"
        ｍon(9) = "　( 9 )"
        ｍon(10) = "よって，( 10 )・・・・④"
        ｍon(11) = "①,②,④より，四角形の対角線がそれぞれの( 11 )に交わっているから"
        ｍon(12) = "四角形AECFはACとEFに線対称な図形であるから( 12 )。四角形AECFはひし形である。"
        ｍon(13) = "よって，四つの辺が等しいので，四角形AECFはひし形である。"
        ' mkota(n) is the answer for the blank written "( n )" in the ｍon lines, and this problem
        ' has 12 of them.
        mkota(1) = "△CEO"
        mkota(2) = "中点"
        mkota(3) = "AO=CO"
        mkota(4) = "∠COE"
        mkota(5) = "90"
        mkota(6) = "AD//BC"
        mkota(7) = "∠ECO"
        mkota(8) = "1組の辺とその両端の角"
        mkota(9) = "△AFO≡△CEO"
        mkota(10) = "FO=EO"
        mkota(11) = "中点で垂直"
        mkota(12) = "AE=EC=CF=FA"
        g.DrawImage(pic, 800, -40, 500, 500)
        ' The question starts at y 100 and each following line is placed 40 pixels lower, down to
        ' 540.
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, ｍon(1), 46)
        Gyou2(60, 100, ｍon(2), 45)
        Gyou2(60, 140, ｍon(3), 45)
        Gyou2(60, 180, ｍon(4), 45)
        Gyou2(60, 220, ｍon(5), 45)
        Gyou2(60, 260, ｍon(6), 45)
        Gyou2(60, 300, ｍon(7), 45)
        Gyou2(60, 340, ｍon(8), 45)
        Gyou2(60, 380, ｍon(9), 45)
        Gyou2(60, 420, ｍon(10), 45)
        Gyou2(60, 460, ｍon(11), 45)
        Gyou2(60, 500, ｍon(12), 45)
        Gyou2(60, 540, ｍon(13), 45)
        ' One itist entry is set per blank index, 1 to 12, matching the mkota entries.
        itist(1) = 0
        itist(2) = 200
        itist(3) = 400
        itist(4) = 600
        itist(5) = 800
        itist(6) = 1000
        itist(7) = 1200
        itist(8) = 1400
        itist(9) = 1800
        itist(10) = 2000
        itist(11) = 2200
        itist(12) = 2600
        Dim s As Integer
        ' All 20 slots are copied, including ｍon(14) to ｍon(19), which are never assigned here.
        For s = 1 To 20
            monst(s) = ｍon(s)
        Next
        ' miti(1) to miti(13) repeat the y value passed to Gyou2 for each line. miti(17) to
        ' miti(19) repeat the size, x and y of the DrawImage call, and miti(20) repeats the final
        ' Gyou2 argument.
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
        miti(13) = 540
        miti(16) = 3
        miti(17) = 500
        miti(18) = 800
        miti(19) = -40
        miti(20) = 45
        PictureBox1.Image = img
    End Sub
    ''' <summary>
    ''' Problem 10: with E, F, G and H the midpoints of AB, BC, CD and DA, AICJ is to be proved a
    ''' parallelogram. The corners are built the same way as in mon9, with labels placed slightly
    ''' differently.
    ''' </summary>
    Public Sub mon10()
        Syoki()
        Button18.Show()
        monnum = 10
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        Dim e(10), k(2), h(10) As Integer
        Dim ｍon(20) As String
        Dim w As Integer
        Dim z As Integer
        z = 300 '中心x座標
        w = 300 '中心y座標
        h(8) = 100 + rnd.Next(0, 3) * 10 '対角から中心までの距離
        e(8) = 100 + rnd.Next(0, 3) * 10 '対角から中心までの距離
        e(9) = 200 + rnd.Next(0, 3) * 10 '対角から中心までの距離
        e(1) = z - e(8) '対角座標1
        h(1) = w - h(8) '対角座標1
        e(2) = z - e(9) '対角座標2
        h(2) = w + h(8) '対角座標2
        e(3) = z + e(8) '対角座標3
        h(3) = w + h(8) '対角座標3
        e(4) = z + e(9) '対角座標4
        h(4) = w - h(8) '対角座標4
        pg.DrawLine(pen2b, e(1), h(1), e(2), h(2))
        pg.DrawLine(pen2b, e(2), h(2), e(3), h(3))
        pg.DrawLine(pen2b, e(3), h(3), e(4), h(4))
        pg.DrawLine(pen2b, e(4), h(4), e(1), h(1))
        pg.DrawString("A", fntc, Brushes.Black, e(1) - 40, h(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, e(2) - 40, h(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, e(3) + 5, h(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, e(4) + 5, h(4) - 22)
        ' The offsets are multiples of 10, so every coordinate sum is a multiple of 10 and halving
        ' it is exact, with no rounding on assignment to Integer. Example: e(1)+e(2) = 600-310 =
        ' 290, giving 145.
        e(5) = (e(1) + e(2)) / 2    '辺ABの中点
        h(5) = (h(1) + h(2)) / 2    '辺ABの中点y座標
        e(6) = (e(3) + e(2)) / 2    '辺BCの中点x座標
        h(6) = (h(3) + h(2)) / 2    '辺BCの中点y座標
        e(7) = (e(3) + e(4)) / 2    '辺CDの中点x座標
        h(7) = (h(3) + h(4)) / 2    '辺CDの中点y座標
        ' This overwrites the offsets in e(8) and h(8). That is harmless only because every corner
        ' was computed from them earlier.
        e(8) = (e(1) + e(4)) / 2    '辺DAの中点x座標
        h(8) = (h(1) + h(4)) / 2    '辺DAの中点y座標
        pg.DrawString("E", fntc, Brushes.Black, e(5) - 40, h(5) - 22)
        pg.DrawString("F", fntc, Brushes.Black, e(6) - 22, h(6) + 5)
        pg.DrawString("G", fntc, Brushes.Black, e(7) + 5, h(7) - 22)
        pg.DrawString("H", fntc, Brushes.Black, e(8) - 22, h(8) - 40)
        ' Line A to G is crossed with line H to C, and the intersection becomes J.
        k = Kouten(e(1), h(1), e(7), h(7), e(8), h(8), e(3), h(3)) '他の交点
        e(10) = k(1)
        h(10) = k(2)
        pg.DrawString("J", fntc, Brushes.Black, e(10) + 5, h(10) - 40)
        ' Line A to F is crossed with line E to C, giving I. This fills e(9), which the corner
        ' code no longer needs.
        k = Kouten(e(1), h(1), e(6), h(6), e(5), h(5), e(3), h(3)) '他の交点
        e(9) = k(1)
        h(9) = k(2)
        pg.DrawString("I", fntc, Brushes.Black, e(9) - 20, h(9) + 5)
        pg.DrawLine(pen2b, e(5), h(5), e(3), h(3))
        pg.DrawLine(pen2b, e(1), h(1), e(6), h(6))
        pg.DrawLine(pen2b, e(8), h(8), e(3), h(3))
        pg.DrawLine(pen2b, e(1), h(1), e(7), h(7))
        ｍon(1) = "　下の文は，$□$ABCDの辺AB,BC,CD,DAの中点をE,F,G,Hとし,AFとEC,AGとHCの交点をI,Jとしたとき，四角形AICJは平行四辺形になることを証明したものである。(　　)に適語を入れなさい。"
        ｍon(20) = "　$□$ABCDの辺AB,BC,CD,DAの中点をE,F,G,Hとし,AFとEC,AGとHCの交点をI,Jとしたとき，四角形AICJは平行四辺形になることを証明しなさい。"
        stkota(1) = "　下の文は，$□$ABCDの辺AB,BC,CD,DAの中点をE,F,G,Hとし,AFとEC,AGとHCの交点をI,Jとしたとき，四角形AICJは平行四辺形になることを証明したものである。(　　)に適語を入れなさい。"
        stkota(2) = "平行四辺形ABCDより，AH//FC・・・・①"
        stkota(3) = "辺AD,BCの中点より，"
        stkota(4) = "　AH=#1/2#AD・・・・②"
        stkota(5) = "　FC=#1/2#BC・・・・③"
        stkota(6) = "平行四辺形の対辺は等しいから，AD=BC・・・・④"
        stkota(7) = "②,③,④より，AH=FC・・・・⑤"
        stkota(8) = "①,⑤より，1組の対辺が平行で長さが等しいから，"
        stkota(9) = "　四角形AFCHは平行四辺形。よって，AI//JC・・・・⑥"
        stkota(10) = "同様にして，AJ//IC・・・・⑦"
        stkota(11) = "⑥,⑦より対辺がそれぞれ平行なので，四角形AICJは平行四辺形である。"
        ｍon(2) = "平行四辺形ABCDより，( 1 )・・・・①"
        ｍon(3) = "辺AD,BCの( 2 )より，"
        ｍon(4) = "　AH=( 3 )・・・・②"
        ｍon(5) = "　( 4 )・・・・③"
        ｍon(6) = "平行四辺形の対辺は等しいから，( 5 )・・・・④"
        ｍon(7) = "②,③,④より，( 6 )・・・・⑤"
        ｍon(8) = "①,⑤より，1組の対辺が( 7 )で( 8 )が等しいから，"
        ｍon(9) = "　四角形AFCHは平行四辺形。よって，( 9 )・・・・⑥"
        ｍon(10) = "同様にして，( 10 )・・・・⑦"
        ｍon(11) = "⑥,⑦より( 11 )がそれぞれ( 12 )なので，四角形AICJは平行四辺形である。"
        ' There are 12 answers, although the ｍon lines reach only ｍon(11), because ｍon(11)
        ' contains two blanks.
        mkota(1) = "AH//FC"
        mkota(2) = "中点"
        mkota(3) = "#1/2#AD"
        mkota(4) = "FC=#1/2#BC"
        mkota(5) = "AD=BC"
        mkota(6) = "AH=FC"
        mkota(7) = "平行"
        mkota(8) = "長さ"
        mkota(9) = "AI//JC"
        mkota(10) = "AJ//IC"
        mkota(11) = "対辺"
        mkota(12) = "平行"
        ' The y offset is -10 here, compared with -40 in mon9, and miti(19) repeats it.
        g.DrawImage(pic, 800, -10, 500, 500)
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, ｍon(1), 46)
        Gyou2(60, 100, ｍon(2), 45)
        Gyou2(60, 140, ｍon(3), 45)
        Gyou2(60, 180, ｍon(4), 45)
        ' The gap widens to 50 pixels before ｍon(5), and every later line and miti entry shifts by
        ' the same 10.
        Gyou2(60, 230, ｍon(5), 45)
        Gyou2(60, 270, ｍon(6), 45)
        Gyou2(60, 310, ｍon(7), 45)
        Gyou2(60, 350, ｍon(8), 45)
        Gyou2(60, 390, ｍon(9), 45)
        Gyou2(60, 430, ｍon(10), 45)
        Gyou2(60, 470, ｍon(11), 45)
        ' There are again 12 entries, one per blank, but the later values differ from mon9.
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
        itist(11) = 2200
        itist(12) = 2400
        Dim s As Integer
        For s = 1 To 20
            monst(s) = ｍon(s)
        Next
        ' Each entry mirrors the Gyou2 y value used above. miti(12) and miti(13) are not set in
        ' this method.
        miti(1) = 0
        miti(2) = 100
        miti(3) = 140
        miti(4) = 180
        miti(5) = 230
        miti(6) = 270
        miti(7) = 310
        miti(8) = 350
        miti(9) = 390
        miti(10) = 430
        miti(11) = 470
        miti(16) = 3
        miti(17) = 500
        miti(18) = 800
        miti(19) = -10
        miti(20) = 45
        PictureBox1.Image = img
    End Sub
    ''' <summary>
    ''' Problem 11: with E the midpoint of AD and EB=EC, ABCD is to be proved a rectangle. This uses
    ''' Button19, where mon9 and mon10 use Button18.
    ''' </summary>
    Public Sub mon11()
        Syoki()
        Button19.Show()
        monnum = 11
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        Dim e(10), h(10) As Integer
        Dim ｍon(20) As String
        Dim w As Integer
        Dim z As Integer
        z = 300 '中心x座標
        w = 300 '中心y座標
        h(8) = 100 + rnd.Next(0, 3) * 10 '対角から中心までの距離
        e(8) = 100 + rnd.Next(0, 3) * 10 '対角から中心までの距離
        ' e(9) only widens B and D horizontally, so AD and BC stay equal at e(8)+e(9).
        e(9) = 200 + rnd.Next(0, 3) * 10
        e(1) = z - e(8) '対角座標1
        h(1) = w - h(8) '対角座標1
        e(2) = z - e(9) '対角座標2
        h(2) = w + h(8) '対角座標2
        e(3) = z + e(8) '対角座標3
        h(3) = w + h(8) '対角座標3
        e(4) = z + e(9) '対角座標4
        h(4) = w - h(8) '対角座標4
        pg.DrawLine(pen2b, e(1), h(1), e(2), h(2))
        pg.DrawLine(pen2b, e(2), h(2), e(3), h(3))
        pg.DrawLine(pen2b, e(3), h(3), e(4), h(4))
        pg.DrawLine(pen2b, e(4), h(4), e(1), h(1))
        pg.DrawString("A", fntc, Brushes.Black, e(1) - 40, h(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, e(2) - 40, h(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, e(3) + 5, h(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, e(4) + 5, h(4) - 22)
        ' E overwrites the offset slots. Example: with e(8)=110 and e(9)=220, A=(190,200) and
        ' D=(520,200), so E=(355,200).
        e(8) = (e(1) + e(4)) / 2    '辺ADの中点x座標
        h(8) = (h(1) + h(4)) / 2    '辺ADの中点y座標
        pg.DrawString("E", fntc, Brushes.Black, e(8) - 22, h(8) - 40)
        ' Segments EC and EB form the two triangles the proof compares.
        pg.DrawLine(pen2b, e(8), h(8), e(3), h(3))
        pg.DrawLine(pen2b, e(8), h(8), e(2), h(2))
        ｍon(1) = "　下の文は，$□$ABCDの辺ADの中点をEとしたとき,EB=ECならば，四角形ABCDは長方形になることを証明したものである。(　　)に適語を入れなさい。"
        ｍon(20) = "　$□$ABCDの辺ADの中点をEとしたとき,EB=ECならば，四角形ABCDは長方形になることを証明しなさい。"
        stkota(1) = "　下の文は，$□$ABCDの辺ADの中点をEとしたとき,EB=ECならば，四角形ABCDは長方形になることを証明したものである。(　　)に適語を入れなさい。"
        stkota(2) = "△ABEと△DCEで，"
        stkota(3) = "　辺ADの中点Eから，AE=DE・・・・①"
        stkota(4) = "　仮定から，EB=EC・・・・②"
        stkota(5) = "　平行四辺形の対辺は等しいから,AB=DC・・・・③"
        stkota(6) = "①,②,③より，３組の辺がそれぞれ等しいので"
        stkota(7) = "　△ABE≡△DCE"
        stkota(8) = "よって，∠A=∠D・・・・④"
        stkota(9) = "平行四辺形の対角はそれぞれ等しいので"
        stkota(10) = "　∠A=∠BCD，∠ABC=∠D・・・・⑤"
        stkota(11) = "④,⑤より4つの角が等しいので四角形ABCDは長方形である。"
        ｍon(2) = "△ABEと( 1 )で，"
        ｍon(3) = "　辺ADの( 2 )Eから，AE=( 3 )・・・・①"
        ｍon(4) = "　仮定から，( 4 )・・・・②"
        ｍon(5) = "　平行四辺形の( 5 )は等しいから,( 6 )・・・・③"
        ｍon(6) = "①,②,③より，( 7 )がそれぞれ等しいので"
        ｍon(7) = "　( 8 )"
        ｍon(8) = "よって，( 9 )・・・・④"
        ｍon(9) = "平行四辺形の( 10 )はそれぞれ等しいので"
        ｍon(10) = "　∠A=( 11 )，( 12 )・・・・⑤"
        ｍon(11) = "④,⑤より( 13 )が等しいので四角形ABCDは長方形である。"
        ' There are 13 answers, because ｍon(10) carries blanks 11 and 12.
        mkota(1) = "△DCE"
        mkota(2) = "中点"
        mkota(3) = "DE"
        mkota(4) = "EB=EC"
        mkota(5) = "対辺"
        mkota(6) = "AB=DC"
        mkota(7) = "３組の辺"
        mkota(8) = "△ABE≡△DCE"
        mkota(9) = "∠A=∠D"
        mkota(10) = "対角"
        mkota(11) = "∠BCD"
        mkota(12) = "∠ABC=∠D"
        mkota(13) = "4つの角"
        g.DrawImage(pic, 800, -10, 500, 500)
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, ｍon(1), 46)
        Gyou2(60, 100, ｍon(2), 45)
        Gyou2(60, 140, ｍon(3), 45)
        Gyou2(60, 180, ｍon(4), 45)
        Gyou2(60, 230, ｍon(5), 45)
        Gyou2(60, 270, ｍon(6), 45)
        Gyou2(60, 310, ｍon(7), 45)
        Gyou2(60, 350, ｍon(8), 45)
        Gyou2(60, 390, ｍon(9), 45)
        Gyou2(60, 430, ｍon(10), 45)
        Gyou2(60, 470, ｍon(11), 45)
        itist(1) = 0
        itist(2) = 200
        itist(3) = 400
        itist(4) = 600
        itist(5) = 800
        itist(6) = 1000
        itist(7) = 1200
        itist(8) = 1400
        itist(9) = 1700
        itist(10) = 2000
        itist(11) = 2200
        itist(12) = 2400
        ' The extra thirteenth entry matches blank ( 13 ) in ｍon(11).
        itist(13) = 2700
        Dim s As Integer
        For s = 1 To 20
            monst(s) = ｍon(s)
        Next
        ' The layout values match mon10, since both methods place the same eleven lines at the
        ' same heights.
        miti(1) = 0
        miti(2) = 100
        miti(3) = 140
        miti(4) = 180
        miti(5) = 230
        miti(6) = 270
        miti(7) = 310
        miti(8) = 350
        miti(9) = 390
        miti(10) = 430
        miti(11) = 470
        miti(16) = 3
        miti(17) = 500
        miti(18) = 800
        miti(19) = -10
        miti(20) = 45
        PictureBox1.Image = img
    End Sub

End Class
