' Each public method here sets up one fill-in-the-blank proof that two triangles in a
' parallelogram ABCD are congruent. The parallelogram's proportions are random on each call. A
' method first calls Syoki, then clears both drawing surfaces, draws and labels the figure through
' pg, and copies pic through g into a 500 by 500 box at (775,50). It then writes the question
' lines, the filled-in solution lines (stkota), the per-blank answers (mkota) and the layout
' numbers (monst, itist, miti, monnum) into form-level arrays for other members to read. A method
' only overwrites the indices it assigns, so entries it skips keep whatever they held before.
Imports System.Drawing.Drawing2D
Imports System.Drawing

Partial Public Class Form31
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds problem 7: proving △ABC≡△CDA through diagonal AC by two sides and the included angle.
    ''' It has eight blanks.
    ''' </summary>
    Public Sub mon7()
        Syoki()
        Button17.Show()
        ' Indices 1 to 20 are used and index 0 is not. dai(1) is the instruction, dai(2..9) are
        ' the proof lines, and dai(20) is a variant asking for the whole proof. dai(10..19) stay
        ' Nothing here and are still copied into monst below.
        Dim dai(20) As String
        ' Records which problem is now loaded, in shared state.
        monnum = 7
        ' Both surfaces are blanked before drawing so nothing from an earlier problem shows
        ' through. The 1300 by 600 area covers the text and the 775..1275 picture box; 600 by 600
        ' covers the figure.
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        Dim x(10) As Integer, y(10) As Integer
        Dim cx = 300, cy = 300
        ' rnd.Next(0, 3) yields 0, 1 or 2, so y(8) and x(8) are each 100, 110 or 120 and x(9) is
        ' 200, 210 or 220. That gives 27 possible shapes.
        y(8) = 100 + rnd.Next(0, 3) * 10 : x(8) = 100 + rnd.Next(0, 3) * 10 : x(9) = 200 + rnd.Next(0, 3) * 10
        ' The vertices are A=(cx-x8, cy-y8), B=(cx-x9, cy+y8), C=(cx+x8, cy+y8) and D=(cx+x9,
        ' cy-y8). Vectors AB and DC are both (x8-x9, 2*y8), and AD and BC are both (x8+x9, 0), so
        ' ABCD is a parallelogram symmetric about (300,300). For example, with x8=110, y8=100 and
        ' x9=200: A=(190,200), B=(100,400), C=(410,400), D=(500,200). The top and bottom edges are
        ' each 310 long.
        x(1) = cx - x(8) : y(1) = cy - y(8)
        x(2) = cx - x(9) : y(2) = cy + y(8)
        x(3) = cx + x(8) : y(3) = cy + y(8)
        x(4) = cx + x(9) : y(4) = cy - y(8)
        ' The sides go A→B→C→D→A, matching the letter order used in the proof text.
        pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        pg.DrawLine(pen2b, x(2), y(2), x(3), y(3))
        pg.DrawLine(pen2b, x(3), y(3), x(4), y(4))
        pg.DrawLine(pen2b, x(4), y(4), x(1), y(1))
        ' A and B sit on the left side, so their labels move 45 left; C and D sit on the right and
        ' move 5 right. All four labels move 22 up.
        pg.DrawString("A", fntc, Brushes.Black, x(1) - 45, y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, x(2) - 45, y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, x(3) + 5, y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, x(4) + 5, y(4) - 22)
        ' Only diagonal AC is drawn because this proof needs only triangles ABC and CDA.
        pg.DrawLine(pen2b, x(1), y(1), x(3), y(3))

        ' stkota(1) repeats dai(1) word for word, so the solution view starts with the same
        ' instruction as the question.
        dai(1) = "　下の文は，$□$ABCDに対角線ACをひいたとき，△ABC≡△CDAを証明したものである。(　　)に適語を入れなさい。"
        dai(20) = "　下の文は，$□$ABCDに対角線ACをひいたとき，△ABC≡△CDAを証明しなさい。"
        stkota(1) = "　下の文は，$□$ABCDに対角線ACをひいたとき，△ABC≡△CDAを証明したものである。(　　)に適語を入れなさい。"
        ' A blank "( n )" in a dai line is filled by mkota(n), and the same line with every blank
        ' filled is in stkota at the same index. For example, dai(4) "AB=( 3 )" becomes stkota(4)
        ' "AB=CD" with mkota(3)="CD".
        dai(2) = "△ABCと( 1 )で，"
        dai(3) = "　平行四辺形の( 2 )はそれぞれ等しいから"
        dai(4) = "　　AB=( 3 )・・・・①"
        dai(5) = "　　BC=( 4 )・・・・②"
        dai(6) = "　平行四辺形の( 5 )は等しいから"
        dai(7) = "　　( 6 )・・・・・・③"
        dai(8) = "①,②,③より，( 7 )がそれぞれ等しいから"
        dai(9) = "　( 8 )"
        stkota(2) = "△ABCと△CDAで，"
        stkota(3) = "　平行四辺形の２組の対辺はそれぞれ等しいから"
        stkota(4) = "　　AB=CD・・・・①"
        stkota(5) = "　　BC=DA・・・・②"
        stkota(6) = "　平行四辺形の対角は等しいから"
        stkota(7) = "　　∠B=∠D・・・・・・③"
        stkota(8) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいから"
        stkota(9) = "　△ABC≡△CDA"

        ' mkota(1..8) follow blank numbers, not line numbers, because some lines hold no blank and
        ' others hold two. Indices 9 and 10 are not assigned by this method.
        mkota(1) = "△CDA"
        mkota(2) = "２組の対辺"
        mkota(3) = "CD"
        mkota(4) = "DA"
        mkota(5) = "対角"
        mkota(6) = "∠B=∠D"
        mkota(7) = "２組の辺とその間の角"
        mkota(8) = "△ABC≡△CDA"

        ' This runs after the figure is drawn, so the copy of pic includes the current figure. The
        ' position (775,50) and size 500 reappear in miti(17..19).
        g.DrawImage(pic, 775, 50, 500, 500)

        ' The second argument starts at 0 and then steps by 40 from 100 to 380 for dai(2..9).
        ' Those same values are stored in miti(1..9), so changing one requires changing the other.
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, dai(1), 46)
        Gyou2(60, 100, dai(2), 35)
        Gyou2(60, 140, dai(3), 35)
        Gyou2(60, 180, dai(4), 35)
        Gyou2(60, 220, dai(5), 35)
        Gyou2(60, 260, dai(6), 35)
        Gyou2(60, 300, dai(7), 35)
        Gyou2(60, 340, dai(8), 35)
        Gyou2(60, 380, dai(9), 35)
        ' These are increasing multiples of 250 with one larger jump (1500 to 2000). There are
        ' nine entries, one more than the eight blanks; later problems with ten blanks set eleven.
        itist(1) = 0
        itist(2) = 250
        itist(3) = 500
        itist(4) = 750
        itist(5) = 1000
        itist(6) = 1250
        itist(7) = 1500
        itist(8) = 2000
        itist(9) = 2250

        ' This copies all twenty slots, including the dai(20) variant and the unset Nothing
        ' entries.
        For i = 1 To 20
            monst(i) = dai(i)
        Next

        ' miti(n) mirrors the second Gyou2 argument used for dai(n).
        miti(1) = 0
        miti(2) = 100
        miti(3) = 140
        miti(4) = 180
        miti(5) = 220
        miti(6) = 260
        miti(7) = 300
        miti(8) = 340
        miti(9) = 380

        ' 500, 775 and 50 repeat the size and position of the DrawImage call above, and 35 repeats
        ' the last Gyou2 argument of the proof lines.
        miti(16) = 3
        miti(17) = 500
        miti(18) = 775
        miti(19) = 50
        miti(20) = 35
        ' This is assigned last, after every drawing call, so the box shows the completed picture.
        PictureBox1.Image = img
    End Sub
    ''' <summary>
    ''' Builds problem 8: proving △AOB≡△COD. It uses the diagonals bisecting each other plus
    ''' vertical angles, giving two sides and the included angle. It has ten blanks.
    ''' </summary>
    Public Sub mon8()
        Syoki()
        Button17.Show()
        Dim dai(20) As String
        monnum = 8
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        Dim x(10) As Integer, y(10) As Integer
        Dim cx = 300, cy = 300
        y(8) = 100 + rnd.Next(0, 3) * 10 : x(8) = 100 + rnd.Next(0, 3) * 10 : x(9) = 200 + rnd.Next(0, 3) * 10
        x(1) = cx - x(8) : y(1) = cy - y(8)
        x(2) = cx - x(9) : y(2) = cy + y(8)
        x(3) = cx + x(8) : y(3) = cy + y(8)
        x(4) = cx + x(9) : y(4) = cy - y(8)
        pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        pg.DrawLine(pen2b, x(2), y(2), x(3), y(3))
        pg.DrawLine(pen2b, x(3), y(3), x(4), y(4))
        pg.DrawLine(pen2b, x(4), y(4), x(1), y(1))
        pg.DrawString("A", fntc, Brushes.Black, x(1) - 45, y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, x(2) - 45, y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, x(3) + 5, y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, x(4) + 5, y(4) - 22)
        ' Both diagonals are drawn this time. Because the figure is point-symmetric about (cx,cy),
        ' they cross exactly at (300,300), which is why O is placed relative to cx and cy rather
        ' than computed.
        pg.DrawLine(pen2b, x(4), y(4), x(2), y(2))
        pg.DrawLine(pen2b, x(1), y(1), x(3), y(3))
        pg.DrawString("O", fntc, Brushes.Black, cx - 20, cy + 10)
        dai(1) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOB≡△CODを証明したものである。(　　)に適語を入れなさい。"
        dai(20) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOB≡△CODを証明しなさい。"
        stkota(1) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOB≡△CODを証明したものである。(　　)に適語を入れなさい。"
        dai(2) = "△AOBと( 1 )で，"
        ' Blanks 2, 3 and 4 share one line, so mkota(2..4) all belong to dai(3).
        dai(3) = "　( 2 )の( 3 )はそれぞれの( 4 )で交わるから"
        dai(4) = "　　AO=( 5 )・・・・①"
        dai(5) = "　　( 6 )・・・・・②"
        dai(6) = "　( 7 )は等しいから"
        dai(7) = "　　( 8 )・・・・・・③"
        dai(8) = "①,②,③より，( 9 )がそれぞれ等しいから"
        dai(9) = "　( 10 )"
        stkota(2) = "△AOBと△CODで，"
        stkota(3) = "　平行四辺形の対角線はそれぞれの中点で交わるから"
        stkota(4) = "　　AO=CO・・・・①"
        stkota(5) = "　　BO=DO・・・・・②"
        stkota(6) = "　対頂角は等しいから"
        stkota(7) = "　　∠AOB=∠COD・・・・・・③"
        stkota(8) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいから"
        stkota(9) = "　△AOB≡△COD"

        mkota(1) = "△COD"
        mkota(2) = "平行四辺形"
        mkota(3) = "対角線"
        mkota(4) = "中点"
        mkota(5) = "CO"
        mkota(6) = "BO=DO"
        mkota(7) = "対頂角"
        mkota(8) = "∠AOB=∠COD"
        mkota(9) = "２組の辺とその間の角"
        mkota(10) = "△AOB≡△COD"


        g.DrawImage(pic, 775, 50, 500, 500)

        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, dai(1), 46)
        Gyou2(60, 100, dai(2), 35)
        Gyou2(60, 140, dai(3), 35)
        Gyou2(60, 180, dai(4), 35)
        Gyou2(60, 220, dai(5), 35)
        Gyou2(60, 260, dai(6), 35)
        Gyou2(60, 300, dai(7), 35)
        Gyou2(60, 340, dai(8), 35)
        Gyou2(60, 380, dai(9), 35)
        ' With ten blanks there are eleven entries here, and the larger jump moves to between 2000
        ' and 2500.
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
        For i = 1 To 20
            monst(i) = dai(i)
        Next

        ' miti(10..12) continue the 40-pixel spacing past the last drawn line (380), although
        ' dai(10..12) are empty in this problem.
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
        PictureBox1.Image = img
    End Sub
    ''' <summary>
    ''' Builds problem 9 on the same two-diagonal figure as problem 8. It proves △AOB≡△COD from
    ''' alternate angles on AB//DC and equal opposite sides, giving one side and the two angles at
    ''' its ends.
    ''' </summary>
    Public Sub mon9()
        Syoki()
        Button17.Show()
        Dim dai(20) As String
        monnum = 9
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        Dim x(10) As Integer, y(10) As Integer
        Dim cx = 300, cy = 300
        y(8) = 100 + rnd.Next(0, 3) * 10 : x(8) = 100 + rnd.Next(0, 3) * 10 : x(9) = 200 + rnd.Next(0, 3) * 10
        x(1) = cx - x(8) : y(1) = cy - y(8)
        x(2) = cx - x(9) : y(2) = cy + y(8)
        x(3) = cx + x(8) : y(3) = cy + y(8)
        x(4) = cx + x(9) : y(4) = cy - y(8)
        pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        pg.DrawLine(pen2b, x(2), y(2), x(3), y(3))
        pg.DrawLine(pen2b, x(3), y(3), x(4), y(4))
        pg.DrawLine(pen2b, x(4), y(4), x(1), y(1))
        pg.DrawString("A", fntc, Brushes.Black, x(1) - 45, y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, x(2) - 45, y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, x(3) + 5, y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, x(4) + 5, y(4) - 22)
        pg.DrawLine(pen2b, x(4), y(4), x(2), y(2))
        pg.DrawLine(pen2b, x(1), y(1), x(3), y(3))
        pg.DrawString("O", fntc, Brushes.Black, cx - 20, cy + 10)
        dai(1) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOB≡△CODを証明したものである。(　　)に適語を入れなさい。"
        dai(20) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOB≡△CODを証明しなさい。"
        stkota(1) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOB≡△CODを証明したものである。(　　)に適語を入れなさい。"
        dai(2) = "△AOBと( 1 )で，"
        ' Blanks 2 and 3 are the parallel sides and blank 4 the angle relation, matching stkota(3)
        ' "AB//DCより，錯角は等しいから".
        dai(3) = "　( 2 )//( 3 )より，( 4 )は等しいから"
        dai(4) = "　　∠OAB=( 5 )・・・・①"
        dai(5) = "　　( 6 )・・・・・②"
        dai(6) = "　平行四辺形の( 7 )は等しいから"
        dai(7) = "　　( 8 )・・・・・・③"
        dai(8) = "①,②,③より，( 9 )がそれぞれ等しいから"
        dai(9) = "　( 10 )"
        stkota(2) = "△AOBと△CODで，"
        stkota(3) = "　AB//DCより，錯角は等しいから"
        stkota(4) = "　　∠OAB=∠OCD・・・・①"
        stkota(5) = "　　∠OBA=∠ODC・・・・・②"
        stkota(6) = "　平行四辺形の対辺は等しいから"
        stkota(7) = "　　AB＝CD・・・・・・③"
        stkota(8) = "①,②,③より，１組の辺とその両端の角がそれぞれ等しいから"
        stkota(9) = "　△AOB≡△COD"

        mkota(1) = "△COD"
        mkota(2) = "AB"
        mkota(3) = "DC"
        mkota(4) = "錯角"
        mkota(5) = "∠OCD"
        ' This answer is a whole equation, because dai(5) consists only of blank 6 followed by the
        ' ② marker.
        mkota(6) = "∠OBA=∠ODC"
        mkota(7) = "対辺"
        mkota(8) = "AB=CD"
        mkota(9) = "１組の辺とその両端の角"
        mkota(10) = "△AOB≡△COD"


        g.DrawImage(pic, 775, 50, 500, 500)

        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, dai(1), 46)
        Gyou2(60, 100, dai(2), 35)
        Gyou2(60, 140, dai(3), 35)
        Gyou2(60, 180, dai(4), 35)
        Gyou2(60, 220, dai(5), 35)
        Gyou2(60, 260, dai(6), 35)
        Gyou2(60, 300, dai(7), 35)
        Gyou2(60, 340, dai(8), 35)
        Gyou2(60, 380, dai(9), 35)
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
        For i = 1 To 20
            monst(i) = dai(i)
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
        miti(18) = 775
        miti(19) = 50
        miti(20) = 35
        PictureBox1.Image = img
    End Sub
    ''' <summary>
    ''' Builds problem 10: △AOB≡△COD from an alternate angle, a vertical angle and AO=CO. It uses
    ''' one side and the two angles at its ends.
    ''' </summary>
    Public Sub mon10()
        Syoki()
        Button17.Show()
        Dim dai(20) As String
        monnum = 10
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        Dim x(10) As Integer, y(10) As Integer
        Dim cx = 300, cy = 300
        y(8) = 100 + rnd.Next(0, 3) * 10 : x(8) = 100 + rnd.Next(0, 3) * 10 : x(9) = 200 + rnd.Next(0, 3) * 10
        x(1) = cx - x(8) : y(1) = cy - y(8)
        x(2) = cx - x(9) : y(2) = cy + y(8)
        x(3) = cx + x(8) : y(3) = cy + y(8)
        x(4) = cx + x(9) : y(4) = cy - y(8)
        pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        pg.DrawLine(pen2b, x(2), y(2), x(3), y(3))
        pg.DrawLine(pen2b, x(3), y(3), x(4), y(4))
        pg.DrawLine(pen2b, x(4), y(4), x(1), y(1))
        pg.DrawString("A", fntc, Brushes.Black, x(1) - 45, y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, x(2) - 45, y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, x(3) + 5, y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, x(4) + 5, y(4) - 22)
        pg.DrawLine(pen2b, x(4), y(4), x(2), y(2))
        pg.DrawLine(pen2b, x(1), y(1), x(3), y(3))
        pg.DrawString("O", fntc, Brushes.Black, cx - 20, cy + 10)
        dai(1) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOB≡△CODを証明したものである。(　　)に適語を入れなさい。"
        dai(20) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOB≡△CODを証明しなさい。"
        stkota(1) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOB≡△CODを証明したものである。(　　)に適語を入れなさい。"
        dai(2) = "△AOBと( 1 )で，"
        dai(3) = "　( 2 )//( 3 )より，( 4 )は等しいから"
        ' This line has no blank and is printed as given, so blank numbering continues at 5 on the
        ' next line.
        dai(4) = "　　∠OAB=∠OCD・・・・①"
        ' Blanks 5 and 6 share this line, which is why stkota(5) holds both the reason and the
        ' equation on one line.
        dai(5) = "　( 5 )は等しいから，( 6 )・・・・・②"
        dai(6) = "　平行四辺形の( 7 )はそれぞれの中点で交わるから"
        dai(7) = "　　( 8 )・・・・・・③"
        dai(8) = "①,②,③より，( 9 )がそれぞれ等しいから"
        dai(9) = "　( 10 )"
        stkota(2) = "△AOBと△CODで，"
        stkota(3) = "　AB//DCより，錯角は等しいから"
        stkota(4) = "　　∠OAB=∠OCD・・・・①"
        stkota(5) = "　対頂角は等しいから，∠AOB=∠COD・・・・・②"
        stkota(6) = "　平行四辺形の対角線はそれぞれの中点で交わるから"
        stkota(7) = "　　AO=CO・・・・・・③"
        stkota(8) = "①,②,③より，１組の辺とその両端の角がそれぞれ等しいから"
        stkota(9) = "　△AOB≡△COD"

        mkota(1) = "△COD"
        mkota(2) = "AB"
        mkota(3) = "DC"
        mkota(4) = "錯角"
        mkota(5) = "対頂角"
        mkota(6) = "∠AOB=∠COD"
        mkota(7) = "対角線"
        mkota(8) = "AO=CO"
        mkota(9) = "１組の辺とその両端の角"
        mkota(10) = "△AOB≡△COD"


        g.DrawImage(pic, 775, 50, 500, 500)

        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, dai(1), 46)
        Gyou2(60, 100, dai(2), 35)
        Gyou2(60, 140, dai(3), 35)
        Gyou2(60, 180, dai(4), 35)
        Gyou2(60, 220, dai(5), 35)
        Gyou2(60, 260, dai(6), 35)
        Gyou2(60, 300, dai(7), 35)
        Gyou2(60, 340, dai(8), 35)
        Gyou2(60, 380, dai(9), 35)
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
        For i = 1 To 20
            monst(i) = dai(i)
        Next

        ' Only miti(1..9) are set here; indices 10 to 12 keep whatever value they already held.
        miti(1) = 0
        miti(2) = 100
        miti(3) = 140
        miti(4) = 180
        miti(5) = 220
        miti(6) = 260
        miti(7) = 300
        miti(8) = 340
        miti(9) = 380

        miti(16) = 3
        miti(17) = 500
        miti(18) = 775
        miti(19) = 50
        miti(20) = 35
        PictureBox1.Image = img
    End Sub
    ''' <summary>
    ''' Builds problem 11: △AOD≡△COB from the diagonals bisecting each other and vertical angles. It
    ''' uses two sides and the included angle, with ten blanks.
    ''' </summary>
    Public Sub mon11()
        Syoki()
        Button17.Show()
        Dim dai(20) As String
        monnum = 11
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        Dim x(10) As Integer, y(10) As Integer
        Dim cx = 300, cy = 300
        y(8) = 100 + rnd.Next(0, 3) * 10 : x(8) = 100 + rnd.Next(0, 3) * 10 : x(9) = 200 + rnd.Next(0, 3) * 10
        x(1) = cx - x(8) : y(1) = cy - y(8)
        x(2) = cx - x(9) : y(2) = cy + y(8)
        x(3) = cx + x(8) : y(3) = cy + y(8)
        x(4) = cx + x(9) : y(4) = cy - y(8)
        pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        pg.DrawLine(pen2b, x(2), y(2), x(3), y(3))
        pg.DrawLine(pen2b, x(3), y(3), x(4), y(4))
        pg.DrawLine(pen2b, x(4), y(4), x(1), y(1))
        pg.DrawString("A", fntc, Brushes.Black, x(1) - 45, y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, x(2) - 45, y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, x(3) + 5, y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, x(4) + 5, y(4) - 22)
        pg.DrawLine(pen2b, x(4), y(4), x(2), y(2))
        pg.DrawLine(pen2b, x(1), y(1), x(3), y(3))
        pg.DrawString("O", fntc, Brushes.Black, cx - 20, cy + 10)
        ' The triangle pair differs from problems 8 to 10, so the instruction, the filled lines
        ' and mkota(1), mkota(6), mkota(8) and mkota(10) name D and B in place of B and D.
        dai(1) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOD≡△COBを証明したものである。(　　)に適語を入れなさい。"
        dai(20) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOD≡△COBを証明しなさい。"
        stkota(1) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOD≡△COBを証明したものである。(　　)に適語を入れなさい。"
        dai(2) = "△AODと( 1 )で，"
        dai(3) = "　( 2 )の( 3 )はそれぞれの( 4 )で交わるから"
        dai(4) = "　　AO=( 5 )・・・・①"
        dai(5) = "　　( 6 )・・・・・②"
        dai(6) = "　( 7 )は等しいから"
        dai(7) = "　　( 8 )・・・・・・③"
        dai(8) = "①,②,③より，( 9 )がそれぞれ等しいから"
        dai(9) = "　( 10 )"
        stkota(2) = "△AODと△COBで，"
        stkota(3) = "　平行四辺形の対角線はそれぞれの中点で交わるから"
        stkota(4) = "　　AO=CO・・・・①"
        stkota(5) = "　　DO=BO・・・・・②"
        stkota(6) = "　対頂角は等しいから"
        stkota(7) = "　　∠AOD=∠COB・・・・・・③"
        stkota(8) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいから"
        stkota(9) = "　△AOD≡△COB"

        mkota(1) = "△COB"
        mkota(2) = "平行四辺形"
        mkota(3) = "対角線"
        mkota(4) = "中点"
        mkota(5) = "CO"
        mkota(6) = "DO=BO"
        mkota(7) = "対頂角"
        mkota(8) = "∠AOD=∠COB"
        mkota(9) = "２組の辺とその間の角"
        mkota(10) = "△AOD≡△COB"


        g.DrawImage(pic, 775, 50, 500, 500)

        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, dai(1), 46)
        Gyou2(60, 100, dai(2), 35)
        Gyou2(60, 140, dai(3), 35)
        Gyou2(60, 180, dai(4), 35)
        Gyou2(60, 220, dai(5), 35)
        Gyou2(60, 260, dai(6), 35)
        Gyou2(60, 300, dai(7), 35)
        Gyou2(60, 340, dai(8), 35)
        Gyou2(60, 380, dai(9), 35)
        ' In Visual Basic a String element that was never assigned (Nothing) compares equal to "",
        ' so each of these three calls runs only if dai(10), dai(11) or dai(12) has been given
        ' text. None of them is assigned in this method.
        If dai(10) <> "" Then Gyou2(60, 460, dai(10), 35)
        If dai(11) <> "" Then Gyou2(60, 460, dai(11), 35)
        If dai(12) <> "" Then Gyou2(60, 500, dai(12), 35)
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

        For i = 1 To 20
            monst(i) = dai(i)
        Next

        ' These positions match those in problems 8 and 9, including miti(10..12).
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
        PictureBox1.Image = img
    End Sub
End Class
