' Sets up five congruence-proof exercises, one per method, each built around two figures that
' share vertex C. Each method first calls Syoki, clears the canvases g and pg, and draws the
' diagram with pg. It then fills three parallel tables kept on the form: kz holds the question
' lines with numbered or katakana blanks, stkota holds the finished proof lines, and mkota holds
' the answer for each blank. Every corner of the second figure is passed through Cenkaiten around
' C with a randomly drawn ru, so the picture changes from call to call while the proof text stays
' fixed. After laying out the text with Gyou2, each method copies kz into monst, fills itist and
' miti with fixed numbers, and sets PictureBox1.Image last.
Partial Public Class Form61
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Square ABCD with square CEFG attached at C; unlike mon5 to mon8 it shows Button9, and its
    ''' blanks are numbered 1 to 10 rather than lettered.
    ''' </summary>
    Public Sub mon4()
        Syoki()
        Button9.Show()
        Dim kz(20) As String
        Dim H, I, i17 As Integer
        Dim pqx(10), pqy(10), xy(2) As Integer
        ' The value stored here is 2, not the digit in the method name.
        monnum = 2
        ' Both surfaces are cleared before any line is drawn, so nothing from the previous
        ' exercise stays visible; g is cleared over 1300×600 and pg over 600×600.
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        H = 0 : I = -200
        pqx(1) = 100 + H : pqy(1) = 500 + I
        pqx(2) = 300 + H : pqy(2) = pqy(1)
        pqx(3) = 100 + H : pqy(3) = 300 + I
        pqx(4) = pqx(2) : pqy(4) = pqy(3)

        pg.DrawLine(pen2b, pqx(1), pqy(1), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(1), pqy(1), pqx(3), pqy(3))
        pg.DrawLine(pen2b, pqx(4), pqy(4), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(4), pqy(4), pqx(3), pqy(3))

        pg.DrawString("A", fntc, Brushes.Black, pqx(3) - 20, pqy(3) - 40)
        pg.DrawString("D", fntc, Brushes.Black, pqx(4) - 20, pqy(4) - 40)
        Dim ru As Single
        ' rnd.Next(2, 8) returns 2 to 7, so ru is one of 190, 195, …, 215.
        ru = rnd.Next(2, 8) * 5 + 180
        ' E starts 150 pixels right of C at (450,300) and is replaced by the point Cenkaiten
        ' returns for centre C and ru; xy(1) and xy(2) carry the new x and y.
        pqx(5) = pqx(2) + 150 : pqy(5) = pqy(2)
        xy = Cenkaiten(pqx(2), pqy(2), pqx(5), pqy(5), ru)
        pqx(5) = xy(1) : pqy(5) = xy(2)
        ' F starts at (450,150) and G at (300,150), giving a 150-pixel square above C before the
        ' mapping. All three corners use the same centre and ru, so the shape keeps its layout
        ' relative to C.
        pqx(6) = pqx(2) + 150 : pqy(6) = pqy(3) + 50
        xy = Cenkaiten(pqx(2), pqy(2), pqx(6), pqy(6), ru)
        pqx(6) = xy(1) : pqy(6) = xy(2)
        pqx(7) = pqx(2) : pqy(7) = pqy(3) + 50
        xy = Cenkaiten(pqx(2), pqy(2), pqx(7), pqy(7), ru)
        pqx(7) = xy(1) : pqy(7) = xy(2)
        ' The first four lines outline CEFG; the last two draw segments BG and DE, which complete
        ' triangles BCG and DCE.
        pg.DrawLine(pen2b, pqx(2), pqy(2), pqx(5), pqy(5))
        pg.DrawLine(pen2b, pqx(5), pqy(5), pqx(6), pqy(6))
        pg.DrawLine(pen2b, pqx(6), pqy(6), pqx(7), pqy(7))
        pg.DrawLine(pen2b, pqx(2), pqy(2), pqx(7), pqy(7))
        pg.DrawLine(pen2b, pqx(1), pqy(1), pqx(7), pqy(7))
        pg.DrawLine(pen2b, pqx(4), pqy(4), pqx(5), pqy(5))
        ' Label offsets are fixed pixel shifts from each corner, so a point's label moves with it
        ' after the mapping.
        pg.DrawString("B", fntc, Brushes.Black, pqx(1) - 40, pqy(1) - 20)
        pg.DrawString("E", fntc, Brushes.Black, pqx(5) - 35, pqy(5) - 30)
        pg.DrawString("F", fntc, Brushes.Black, pqx(6) - 35, pqy(6) - 20)
        pg.DrawString("G", fntc, Brushes.Black, pqx(7) - 20, pqy(7) + 5)
        pg.DrawString("C", fntc, Brushes.Black, pqx(2) + 5, pqy(2) - 20)

        ' mkota(7) answers blank 7 and mkota(8) answers blank 8; stkota(8) must spell out both, so
        ' they stay consistent.
        mkota(7) = "90°-∠BCE"
        stkota(8) = "よって，∠BCG=90°-∠BCE=∠DCE・・③"

        ' kz(1) is the fill-in-the-blank wording, and stkota(1) repeats it as the first solution
        ' line.
        kz(1) = "　正方形ABCDと正方形CEFGが点Cを共有しているとき，△BCG≡△DCEを証明したものである。(　  )に適語を入れなさい。"
        ' kz(20) is the version without blanks. kz(11) to kz(19) are never set and stay Nothing,
        ' but they are still copied into monst below.
        kz(20) = "　正方形ABCDと正方形CEFGが点Cを共有しているとき，△BCG≡△DCEを証明しなさい。"
        stkota(1) = "　正方形ABCDと正方形CEFGが点Cを共有しているとき，△BCG≡△DCEを証明したものである。(　  )に適語を入れなさい。"
        ' kz(2) to kz(10) line up one to one with stkota(2) to stkota(10); each "( n )" marks
        ' where mkota(n) fits into the matching stkota line.
        kz(2) = "△BCGと( 1 )で，"
        kz(3) = "正方形の( 2 )は等しいから"
        kz(4) = "　CB=( 3 )・・・・①"
        kz(5) = "　( 4 )・・・・②"
        kz(6) = "また，正方形の( 5 )は等しいから，"
        kz(7) = "正方形の１つの内角は( 6 )°"
        kz(8) = "よって，∠BCG=( 7 )=( 8 )・・③"
        kz(9) = "①,②,③より，( 9 )がそれぞれ等しいので"
        kz(10) = "　( 10 )"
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

        ' Places pic at x=800, y=50, scaled to 500×500; the same three numbers are stored in
        ' miti(18), miti(19) and miti(17) further down.
        g.DrawImage(pic, 800, 50, 500, 500)

        ' The heading and the long question line use 5 and 46 as the last Gyou2 argument; the ten
        ' proof lines use 35.
        Gyou2(0, 0, "問", 5)

        Gyou2(20, 0, kz(1), 46)
        ' The proof lines step down by 40 from 100 to 420; the same sequence is stored in miti(2)
        ' to miti(10).
        Gyou2(60, 100, kz(2), 35)
        Gyou2(60, 140, kz(3), 35)
        Gyou2(60, 180, kz(4), 35)
        Gyou2(60, 220, kz(5), 35)
        Gyou2(60, 260, kz(6), 35)
        Gyou2(60, 300, kz(7), 35)
        Gyou2(60, 340, kz(8), 35)
        Gyou2(60, 380, kz(9), 35)
        Gyou2(60, 420, kz(10), 35)

        ' The same itist table is written in every method, so it does not depend on which exercise
        ' is loaded.
        itist(1) = 0 : itist(2) = 200 : itist(3) = 400 : itist(4) = 600
        itist(5) = 800 : itist(6) = 1000 : itist(7) = 1200 : itist(8) = 1400
        itist(9) = 1600 : itist(10) = 2000 : itist(11) = 2400 : itist(12) = 2600
        ' The loop copies all twenty kz slots, including the unset ones, so monst never keeps text
        ' from an earlier exercise.
        For i17 = 1 To 20
            monst(i17) = kz(i17)
        Next
        ' miti(1) to miti(10) repeat the second Gyou2 argument of the heading row and the proof
        ' rows, and miti(11) and miti(12) continue the 40-pixel step to 460 and 500.
        miti(1) = 0 : miti(2) = 100 : miti(3) = 140 : miti(4) = 180 : miti(5) = 220
        miti(6) = 260 : miti(7) = 300 : miti(8) = 340 : miti(9) = 380 : miti(10) = 420
        miti(11) = 460 : miti(12) = 500
        ' miti(20)=35 matches the per-line Gyou2 argument, and 500, 800 and 50 match the DrawImage
        ' size and position above; miti(13) to miti(15) are not touched here.
        miti(16) = 3 : miti(17) = 500 : miti(18) = 800 : miti(19) = 50 : miti(20) = 35
        ' Assigned only after every drawing call, so the picture box is given the finished image.
        PictureBox1.Image = img


    End Sub
    ''' <summary>
    ''' Equilateral triangles ABC and CDE sharing C, with ∠BCE written as 60° minus ∠ECA; mon6 to
    ''' mon8 reuse the same base figure and text and change only ru, the label offsets and the angle
    ''' wording.
    ''' </summary>
    Public Sub mon5()
        Syoki()
        Button17.Show()
        Dim kz(20) As String
        Dim H, I, i17 As Integer
        Dim pqx(10), pqy(10), xy(2) As Integer
        monnum = 5
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        H = 0 : I = -200
        pqx(1) = 100 + H : pqy(1) = 500 + I
        ' B(100,300) and C(340,300) give a 240-pixel base.
        pqx(2) = 340 + H : pqy(2) = pqy(1)
        ' 500 - 207.6 - 200 = 92.4, which is rounded to 92 when stored in the Integer array. 207.6
        ' is close to the height of an equilateral triangle with side 240 (about 207.8).
        pqx(3) = 220 + H : pqy(3) = 500 + (-207.6) + I
        pg.DrawLine(pen2b, pqx(1), pqy(1), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(1), pqy(1), pqx(3), pqy(3))
        pg.DrawLine(pen2b, pqx(2), pqy(2), pqx(3), pqy(3))
        pg.DrawString("B", fntc, Brushes.Black, pqx(1) - 20, pqy(1) + 5)
        pg.DrawString("A", fntc, Brushes.Black, pqx(3) - 20, pqy(3) - 40)
        Dim ru As Single
        ' rnd.Next(2, 7) returns 2 to 6, so ru runs from -70 to -90 in steps of 5, always negative
        ' here.
        ru = -60 - 5 * rnd.Next(2, 7)
        ' D starts 150 right of C at (490,300), and E starts at (415,171), 75 across and 129 up,
        ' which is near the apex of an equilateral triangle with side 150 (height about 129.9).
        pqx(4) = pqx(2) + 150 : pqy(4) = pqy(2)
        xy = Cenkaiten(pqx(2), pqy(2), pqx(4), pqy(4), ru)
        pqx(4) = xy(1) : pqy(4) = xy(2)
        pqx(5) = pqx(2) + 75 : pqy(5) = 500 + (-129) + I
        xy = Cenkaiten(pqx(2), pqy(2), pqx(5), pqy(5), ru)
        pqx(5) = xy(1) : pqy(5) = xy(2)
        ' The last two lines draw AD and BE, which complete triangles ACD and BCE.
        pg.DrawLine(pen2b, pqx(4), pqy(4), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(5), pqy(5), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(5), pqy(5), pqx(4), pqy(4))
        pg.DrawLine(pen2b, pqx(3), pqy(3), pqx(4), pqy(4))
        pg.DrawLine(pen2b, pqx(5), pqy(5), pqx(1), pqy(1))
        pg.DrawString("D", fntc, Brushes.Black, pqx(4) + 5, pqy(4) - 20)
        pg.DrawString("E", fntc, Brushes.Black, pqx(5) - 20, pqy(5) - 45)
        pg.DrawString("C", fntc, Brushes.Black, pqx(2) - 20, pqy(2) + 5)

        ' Each method pairs its own ru range with its own ∠BCE wording here and in stkota(8);
        ' changing the range may require different wording.
        mkota(7) = "60°-∠ECA"

        kz(1) = "　正三角形ABCと正三角形CDEが点Cを共有しているとき，△BCE≡△ACDを証明したものである。(　  )に適語を入れなさい。"
        kz(20) = "　正三角形ABCと正三角形CDEが点Cを共有しているとき，△BCE≡△ACDを証明しなさい。"
        stkota(1) = "　正三角形ABCと正三角形CDEが点Cを共有しているとき，△BCE≡△ACDを証明したものである。(　  )に適語を入れなさい。"
        ' Blanks here are lettered ア to コ in order but still map to mkota(1) to mkota(10) by
        ' position.
        kz(2) = "△BCEと( ア )で，"
        kz(3) = "正三角形の( イ )は等しいから"
        kz(4) = "　CB=( ウ )・・・・①"
        kz(5) = "　( エ )・・・・②"
        kz(6) = "また，正三角形の( オ )は等しいから"
        kz(7) = "正三角形の1つの内角は( カ )°"
        kz(8) = "　∠BCE=( キ )=( ク )・・③"
        kz(9) = "①,②,③より，( ケ )がそれぞれ等しいので"
        kz(10) = "　( コ )"
        stkota(2) = "△BCEと△ACDで，"
        stkota(3) = "正三角形の３つの辺は等しいから"
        stkota(4) = "　CB=CA・・・・①"
        stkota(5) = "　CE=CD・・・・②"
        stkota(6) = "また，正三角形の３つの角は等しいから"
        stkota(7) = "正三角形の1つの内角は60°"
        ' Must agree with mkota(7) and mkota(8): "60°-∠ECA" and "∠ACD" are the two halves of this
        ' line.
        stkota(8) = "　∠BCE=60°-∠ECA=∠ACD・・③"
        stkota(9) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいので"
        stkota(10) = "　△BCE≡△ACD"
        mkota(1) = "△ACD"
        mkota(2) = "３つの辺"
        mkota(3) = "CA"
        mkota(4) = "CE=CD"
        mkota(5) = "３つの角"
        mkota(6) = "60"
        mkota(8) = "∠ACD"
        mkota(9) = "２組の辺とその間の角"
        mkota(10) = "△BCE≡△ACD"

        g.DrawImage(pic, 800, 50, 500, 500)

        Gyou2(0, 0, "問", 5)

        Gyou2(20, 0, kz(1), 46)
        Gyou2(60, 100, kz(2), 35)
        Gyou2(60, 140, kz(3), 35)
        Gyou2(60, 180, kz(4), 35)
        Gyou2(60, 220, kz(5), 35)
        Gyou2(60, 260, kz(6), 35)
        Gyou2(60, 300, kz(7), 35)
        Gyou2(60, 340, kz(8), 35)
        Gyou2(60, 380, kz(9), 35)
        Gyou2(60, 420, kz(10), 35)

        ' The layout tables below are identical to mon4's because the text rows sit at the same
        ' positions.
        itist(1) = 0 : itist(2) = 200 : itist(3) = 400 : itist(4) = 600
        itist(5) = 800 : itist(6) = 1000 : itist(7) = 1200 : itist(8) = 1400
        itist(9) = 1600 : itist(10) = 2000 : itist(11) = 2400 : itist(12) = 2600
        For i17 = 1 To 20
            monst(i17) = kz(i17)
        Next
        miti(1) = 0 : miti(2) = 100 : miti(3) = 140 : miti(4) = 180 : miti(5) = 220
        miti(6) = 260 : miti(7) = 300 : miti(8) = 340 : miti(9) = 380 : miti(10) = 420
        miti(11) = 460 : miti(12) = 500
        ' miti(16)=3 is written the same way in every method.
        miti(16) = 3 : miti(17) = 500 : miti(18) = 800 : miti(19) = 50 : miti(20) = 35
        PictureBox1.Image = img


    End Sub
    ''' <summary>
    ''' Same triangles as mon5, but ru can take either sign and ∠BCE is written as 60° plus ∠ACE.
    ''' </summary>
    Public Sub mon6()
        Syoki()
        Button17.Show()
        Dim kz(20) As String
        Dim H, I, i17 As Integer
        Dim pqx(10), pqy(10), xy(2) As Integer
        monnum = 6
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        H = 0 : I = -200
        pqx(1) = 100 + H : pqy(1) = 500 + I
        pqx(2) = 340 + H : pqy(2) = pqy(1)
        pqx(3) = 220 + H : pqy(3) = 500 + (-207.6) + I
        pg.DrawLine(pen2b, pqx(1), pqy(1), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(1), pqy(1), pqx(3), pqy(3))
        pg.DrawLine(pen2b, pqx(2), pqy(2), pqx(3), pqy(3))
        pg.DrawString("B", fntc, Brushes.Black, pqx(1) - 20, pqy(1) + 5)
        pg.DrawString("A", fntc, Brushes.Black, pqx(3) - 20, pqy(3) - 40)
        Dim ru As Single
        ' rnd.Next(0, 2) yields 0 or 1, so each sign is chosen on roughly half the calls.
        If rnd.Next(0, 2) < 1 Then
            ' rnd.Next(2, 10) yields 2 to 9, so ru is -10 to -45 here and +10 to +45 in the other
            ' branch; it is never 0.
            ru = -5 * rnd.Next(2, 10)
        Else
            ru = 5 * rnd.Next(2, 10)
        End If
        pqx(4) = pqx(2) + 150 : pqy(4) = pqy(2)
        xy = Cenkaiten(pqx(2), pqy(2), pqx(4), pqy(4), ru)
        pqx(4) = xy(1) : pqy(4) = xy(2)
        ' D and E start from the same unmapped positions as in mon5; only ru differs.
        pqx(5) = pqx(2) + 75 : pqy(5) = 500 + (-129) + I
        xy = Cenkaiten(pqx(2), pqy(2), pqx(5), pqy(5), ru)
        pqx(5) = xy(1) : pqy(5) = xy(2)
        pg.DrawLine(pen2b, pqx(4), pqy(4), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(5), pqy(5), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(5), pqy(5), pqx(4), pqy(4))
        pg.DrawLine(pen2b, pqx(3), pqy(3), pqx(4), pqy(4))
        pg.DrawLine(pen2b, pqx(5), pqy(5), pqx(1), pqy(1))
        pg.DrawString("D", fntc, Brushes.Black, pqx(4) + 5, pqy(4) - 20)
        pg.DrawString("E", fntc, Brushes.Black, pqx(5) - 20, pqy(5) - 45)
        pg.DrawString("C", fntc, Brushes.Black, pqx(2) - 20, pqy(2) + 5)

        ' The same sum is written whichever sign ru took above.
        mkota(7) = "60°+∠ACE"

        kz(1) = "　正三角形ABCと正三角形CDEが点Cを共有しているとき，△BCE≡△ACDを証明したものである。(　  )に適語を入れなさい。"
        kz(20) = "　正三角形ABCと正三角形CDEが点Cを共有しているとき，△BCE≡△ACDを証明しなさい。"
        stkota(1) = "　正三角形ABCと正三角形CDEが点Cを共有しているとき，△BCE≡△ACDを証明したものである。(　  )に適語を入れなさい。"
        kz(2) = "△BCEと( ア )で，"
        kz(3) = "正三角形の( イ )は等しいから"
        kz(4) = "　CB=( ウ )・・・・①"
        kz(5) = "　( エ )・・・・②"
        kz(6) = "また，正三角形の( オ )は等しいから"
        kz(7) = "正三角形の1つの内角は( カ )°"
        kz(8) = "　∠BCE=( キ )=( ク )・・③"
        kz(9) = "①,②,③より，( ケ )がそれぞれ等しいので"
        kz(10) = "　( コ )"
        stkota(2) = "△BCEと△ACDで，"
        stkota(3) = "正三角形の３つの辺は等しいから"
        stkota(4) = "　CB=CA・・・・①"
        stkota(5) = "　CE=CD・・・・②"
        stkota(6) = "また，正三角形の３つの角は等しいから"
        stkota(7) = "正三角形の1つの内角は60°"
        ' Combines mkota(7) and mkota(8) and must be edited together with them.
        stkota(8) = "　∠BCE=60°+∠ACE=∠ACD・・③"
        stkota(9) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいので"
        stkota(10) = "　△BCE≡△ACD"
        mkota(1) = "△ACD"
        mkota(2) = "３つの辺"
        mkota(3) = "CA"
        mkota(4) = "CE=CD"
        mkota(5) = "３つの角"
        mkota(6) = "60"
        mkota(8) = "∠ACD"
        mkota(9) = "２組の辺とその間の角"
        mkota(10) = "△BCE≡△ACD"

        g.DrawImage(pic, 800, 50, 500, 500)

        Gyou2(0, 0, "問", 5)

        Gyou2(20, 0, kz(1), 46)
        Gyou2(60, 100, kz(2), 35)
        Gyou2(60, 140, kz(3), 35)
        Gyou2(60, 180, kz(4), 35)
        Gyou2(60, 220, kz(5), 35)
        Gyou2(60, 260, kz(6), 35)
        Gyou2(60, 300, kz(7), 35)
        Gyou2(60, 340, kz(8), 35)
        Gyou2(60, 380, kz(9), 35)
        Gyou2(60, 420, kz(10), 35)

        itist(1) = 0 : itist(2) = 200 : itist(3) = 400 : itist(4) = 600
        itist(5) = 800 : itist(6) = 1000 : itist(7) = 1200 : itist(8) = 1400
        itist(9) = 1600 : itist(10) = 2000 : itist(11) = 2400 : itist(12) = 2600
        For i17 = 1 To 20
            monst(i17) = kz(i17)
        Next
        miti(1) = 0 : miti(2) = 100 : miti(3) = 140 : miti(4) = 180 : miti(5) = 220
        miti(6) = 260 : miti(7) = 300 : miti(8) = 340 : miti(9) = 380 : miti(10) = 420
        miti(11) = 460 : miti(12) = 500
        miti(16) = 3 : miti(17) = 500 : miti(18) = 800 : miti(19) = 50 : miti(20) = 35
        PictureBox1.Image = img


    End Sub
    ''' <summary>
    ''' Same triangles, with ru in a larger positive range and ∠BCE written as 60° plus ∠BCD.
    ''' </summary>
    Public Sub mon7()
        Syoki()
        Button17.Show()
        Dim kz(20) As String
        Dim H, I, i17 As Integer
        Dim pqx(10), pqy(10), xy(2) As Integer
        monnum = 7
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        H = 0 : I = -200
        pqx(1) = 100 + H : pqy(1) = 500 + I
        pqx(2) = 340 + H : pqy(2) = pqy(1)
        pqx(3) = 220 + H : pqy(3) = 500 + (-207.6) + I
        pg.DrawLine(pen2b, pqx(1), pqy(1), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(1), pqy(1), pqx(3), pqy(3))
        pg.DrawLine(pen2b, pqx(2), pqy(2), pqx(3), pqy(3))
        pg.DrawString("B", fntc, Brushes.Black, pqx(1) - 20, pqy(1) + 5)
        pg.DrawString("A", fntc, Brushes.Black, pqx(3) - 20, pqy(3) - 40)
        Dim ru As Single
        ' rnd.Next(2, 20) yields 2 to 19, so ru runs from 70 to 155 in steps of 5.
        ru = 5 * rnd.Next(2, 20) + 60
        pqx(4) = pqx(2) + 150 : pqy(4) = pqy(2)
        xy = Cenkaiten(pqx(2), pqy(2), pqx(4), pqy(4), ru)
        pqx(4) = xy(1) : pqy(4) = xy(2)
        pqx(5) = pqx(2) + 75 : pqy(5) = 500 + (-129) + I
        xy = Cenkaiten(pqx(2), pqy(2), pqx(5), pqy(5), ru)
        pqx(5) = xy(1) : pqy(5) = xy(2)
        pg.DrawLine(pen2b, pqx(4), pqy(4), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(5), pqy(5), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(5), pqy(5), pqx(4), pqy(4))
        pg.DrawLine(pen2b, pqx(3), pqy(3), pqx(4), pqy(4))
        pg.DrawLine(pen2b, pqx(5), pqy(5), pqx(1), pqy(1))
        ' These label offsets differ from mon5 and mon6: D and E are labelled below their points
        ' and C above, to suit where this ru range places them.
        pg.DrawString("D", fntc, Brushes.Black, pqx(4) - 20, pqy(4) + 5)
        pg.DrawString("E", fntc, Brushes.Black, pqx(5) - 20, pqy(5) + 5)
        pg.DrawString("C", fntc, Brushes.Black, pqx(2), pqy(2) - 40)

        ' Wording tied to the 70 to 155 range of ru above.
        mkota(7) = "60°+∠BCD"

        kz(1) = "　正三角形ABCと正三角形CDEが点Cを共有しているとき，△BCE≡△ACDを証明したものである。(　  )に適語を入れなさい。"
        kz(20) = "　正三角形ABCと正三角形CDEが点Cを共有しているとき，△BCE≡△ACDを証明しなさい。"
        stkota(1) = "　正三角形ABCと正三角形CDEが点Cを共有しているとき，△BCE≡△ACDを証明したものである。(　  )に適語を入れなさい。"
        kz(2) = "△BCEと( ア )で，"
        kz(3) = "正三角形の( イ )は等しいから"
        kz(4) = "　CB=( ウ )・・・・①"
        kz(5) = "　( エ )・・・・②"
        kz(6) = "また，正三角形の( オ )は等しいから"
        kz(7) = "正三角形の1つの内角は( カ )°"
        kz(8) = "　∠BCE=( キ )=( ク )・・③"
        kz(9) = "①,②,③より，( ケ )がそれぞれ等しいので"
        kz(10) = "　( コ )"
        stkota(2) = "△BCEと△ACDで，"
        stkota(3) = "正三角形の３つの辺は等しいから"
        stkota(4) = "　CB=CA・・・・①"
        stkota(5) = "　CE=CD・・・・②"
        stkota(6) = "また，正三角形の３つの角は等しいから"
        stkota(7) = "正三角形の1つの内角は60°"
        ' Must match mkota(7) "60°+∠BCD" and mkota(8) "∠ACD".
        stkota(8) = "　∠BCE=60°+∠BCD=∠ACD・・③"
        stkota(9) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいので"
        stkota(10) = "　△BCE≡△ACD"
        mkota(1) = "△ACD"
        mkota(2) = "３つの辺"
        mkota(3) = "CA"
        mkota(4) = "CE=CD"
        mkota(5) = "３つの角"
        mkota(6) = "60"
        mkota(8) = "∠ACD"
        mkota(9) = "２組の辺とその間の角"
        mkota(10) = "△BCE≡△ACD"

        g.DrawImage(pic, 800, 50, 500, 500)

        Gyou2(0, 0, "問", 5)

        Gyou2(20, 0, kz(1), 46)
        Gyou2(60, 100, kz(2), 35)
        Gyou2(60, 140, kz(3), 35)
        Gyou2(60, 180, kz(4), 35)
        Gyou2(60, 220, kz(5), 35)
        Gyou2(60, 260, kz(6), 35)
        Gyou2(60, 300, kz(7), 35)
        Gyou2(60, 340, kz(8), 35)
        Gyou2(60, 380, kz(9), 35)
        Gyou2(60, 420, kz(10), 35)

        itist(1) = 0 : itist(2) = 200 : itist(3) = 400 : itist(4) = 600
        itist(5) = 800 : itist(6) = 1000 : itist(7) = 1200 : itist(8) = 1400
        itist(9) = 1600 : itist(10) = 2000 : itist(11) = 2400 : itist(12) = 2600
        For i17 = 1 To 20
            monst(i17) = kz(i17)
        Next
        miti(1) = 0 : miti(2) = 100 : miti(3) = 140 : miti(4) = 180 : miti(5) = 220
        miti(6) = 260 : miti(7) = 300 : miti(8) = 340 : miti(9) = 380 : miti(10) = 420
        miti(11) = 460 : miti(12) = 500
        miti(16) = 3 : miti(17) = 500 : miti(18) = 800 : miti(19) = 50 : miti(20) = 35
        PictureBox1.Image = img


    End Sub
    ''' <summary>
    ''' Same triangles, with ru past 180 and ∠BCE written as 60° minus ∠BCD.
    ''' </summary>
    Public Sub mon8()
        Syoki()
        Button17.Show()
        Dim kz(20) As String
        Dim H, I, i17 As Integer
        Dim pqx(10), pqy(10), xy(2) As Integer
        monnum = 8
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        H = 0 : I = -200
        pqx(1) = 100 + H : pqy(1) = 500 + I
        pqx(2) = 340 + H : pqy(2) = pqy(1)
        pqx(3) = 220 + H : pqy(3) = 500 + (-207.6) + I
        pg.DrawLine(pen2b, pqx(1), pqy(1), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(1), pqy(1), pqx(3), pqy(3))
        pg.DrawLine(pen2b, pqx(2), pqy(2), pqx(3), pqy(3))
        pg.DrawString("B", fntc, Brushes.Black, pqx(1) - 20, pqy(1) + 5)
        pg.DrawString("A", fntc, Brushes.Black, pqx(3) - 20, pqy(3) - 40)
        Dim ru As Single
        ' rnd.Next(2, 10) yields 2 to 9, so ru runs from 190 to 225.
        ru = 5 * rnd.Next(2, 10) + 180
        pqx(4) = pqx(2) + 150 : pqy(4) = pqy(2)
        xy = Cenkaiten(pqx(2), pqy(2), pqx(4), pqy(4), ru)
        pqx(4) = xy(1) : pqy(4) = xy(2)
        pqx(5) = pqx(2) + 75 : pqy(5) = 500 + (-129) + I
        xy = Cenkaiten(pqx(2), pqy(2), pqx(5), pqy(5), ru)
        pqx(5) = xy(1) : pqy(5) = xy(2)
        pg.DrawLine(pen2b, pqx(4), pqy(4), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(5), pqy(5), pqx(2), pqy(2))
        pg.DrawLine(pen2b, pqx(5), pqy(5), pqx(4), pqy(4))
        pg.DrawLine(pen2b, pqx(3), pqy(3), pqx(4), pqy(4))
        pg.DrawLine(pen2b, pqx(5), pqy(5), pqx(1), pqy(1))
        ' The D label sits 40 left of its point and C is labelled just above, unlike the other
        ' variants.
        pg.DrawString("D", fntc, Brushes.Black, pqx(4) - 40, pqy(4) - 20)
        pg.DrawString("E", fntc, Brushes.Black, pqx(5) - 20, pqy(5) + 5)
        pg.DrawString("C", fntc, Brushes.Black, pqx(2), pqy(2) - 20)

        ' Wording tied to the 190 to 225 range of ru above.
        mkota(7) = "60°-∠BCD"

        kz(1) = "　正三角形ABCと正三角形CDEが点Cを共有しているとき，△BCE≡△ACDを証明したものである。(　  )に適語を入れなさい。"
        kz(20) = "　正三角形ABCと正三角形CDEが点Cを共有しているとき，△BCE≡△ACDを証明しなさい。"
        stkota(1) = "　正三角形ABCと正三角形CDEが点Cを共有しているとき，△BCE≡△ACDを証明したものである。(　  )に適語を入れなさい。"
        kz(2) = "△BCEと( ア )で，"
        kz(3) = "正三角形の( イ )は等しいから"
        kz(4) = "　CB=( ウ )・・・・①"
        kz(5) = "　( エ )・・・・②"
        kz(6) = "また，正三角形の( オ )は等しいから"
        kz(7) = "正三角形の1つの内角は( カ )°"
        kz(8) = "　∠BCE=( キ )=( ク )・・③"
        kz(9) = "①,②,③より，( ケ )がそれぞれ等しいので"
        kz(10) = "　( コ )"
        stkota(2) = "△BCEと△ACDで，"
        stkota(3) = "正三角形の３つの辺は等しいから"
        stkota(4) = "　CB=CA・・・・①"
        stkota(5) = "　CE=CD・・・・②"
        stkota(6) = "また，正三角形の３つの角は等しいから"
        stkota(7) = "正三角形の1つの内角は60°"
        ' Must match mkota(7) "60°-∠BCD" and mkota(8) "∠ACD".
        stkota(8) = "　∠BCE=60°-∠BCD=∠ACD・・③"
        stkota(9) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいので"
        stkota(10) = "　△BCE≡△ACD"
        mkota(1) = "△ACD"
        mkota(2) = "３つの辺"
        mkota(3) = "CA"
        mkota(4) = "CE=CD"
        mkota(5) = "３つの角"
        mkota(6) = "60"
        mkota(8) = "∠ACD"
        mkota(9) = "２組の辺とその間の角"
        mkota(10) = "△BCE≡△ACD"

        g.DrawImage(pic, 800, 50, 500, 500)

        Gyou2(0, 0, "問", 5)

        Gyou2(20, 0, kz(1), 46)
        Gyou2(60, 100, kz(2), 35)
        Gyou2(60, 140, kz(3), 35)
        Gyou2(60, 180, kz(4), 35)
        Gyou2(60, 220, kz(5), 35)
        Gyou2(60, 260, kz(6), 35)
        Gyou2(60, 300, kz(7), 35)
        Gyou2(60, 340, kz(8), 35)
        Gyou2(60, 380, kz(9), 35)
        Gyou2(60, 420, kz(10), 35)

        itist(1) = 0 : itist(2) = 200 : itist(3) = 400 : itist(4) = 600
        itist(5) = 800 : itist(6) = 1000 : itist(7) = 1200 : itist(8) = 1400
        itist(9) = 1600 : itist(10) = 2000 : itist(11) = 2400 : itist(12) = 2600
        For i17 = 1 To 20
            monst(i17) = kz(i17)
        Next
        miti(1) = 0 : miti(2) = 100 : miti(3) = 140 : miti(4) = 180 : miti(5) = 220
        miti(6) = 260 : miti(7) = 300 : miti(8) = 340 : miti(9) = 380 : miti(10) = 420
        miti(11) = 460 : miti(12) = 500
        miti(16) = 3 : miti(17) = 500 : miti(18) = 800 : miti(19) = 50 : miti(20) = 35
        ' As in the other methods, the image is handed to the picture box only after all drawing
        ' and table setup are done.
        PictureBox1.Image = img


    End Sub

End Class
