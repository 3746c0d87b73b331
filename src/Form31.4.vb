' Builds randomised geometry exercises about the angle bisector AD of a triangle ABC, one per
' method, each drawing a figure and a fill-in-the-blank congruence proof. Each method calls Syoki
' first, draws the triangle and its construction on pg, then picks one of two proof texts at
' random. It then copies the scaled figure onto g at (830, 50, 500, 500) and prints the question
' lines with Gyou2. Question lines, full answer lines and blank answers go into the form-level
' arrays monst, stkota and mkota, and the layout numbers go into itist and miti. mmd holds the x
' and mmh the y coordinate of each point; they are Integer arrays, so every computed coordinate is
' rounded on assignment.
Partial Public Class Form31
    Inherits Form

    ''' <summary>
    ''' The triangle's size and apex are random, so each call gives a different figure but always
    ''' the same proof. monnum is set to 1 before anything is drawn.
    ''' </summary>
    Sub mon1()
        Syoki()
        Button9.Show()
        ' Local question lines: index 1 is the fill-in statement, 2 to 11 are proof lines with
        ' numbered blanks, and 20 is the "prove it" form of the statement. Unset slots stay
        ' Nothing.
        Dim mon(20) As String

        monnum = 1
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        ' Point slots: 1=B, 2=C, 3=A, 4=D, 5=E, 6=F, 7=a helper point on the bisector, 8=half the
        ' base width.
        Dim mmd(10), mmh(10) As Integer, kix3 As Single, mr As Integer
        Dim moh, moh2 As Integer
        mr = 300 : moh = 300 : moh2 = 50
        kix3 = 0.5! 'ちょうどいい大きさ

        ' None         AAA  BBB    CCC 
        'AAA    mmd(8)
        mmd(8) = mr * kix3 * rnd.Next(100, 141) / 100
        ' mmd(8) is 150*n/100 with n from 100 to 140, so 150 to 210; n=101 gives 151.5, which
        ' rounds to 152. B and C sit that far either side of x=300 on the base line y=450.
        mmd(1) = mr - mmd(8)
        mmh(1) = moh * (1 + kix3)

        mmd(2) = mr + mmd(8)
        mmh(2) = moh * (1 + kix3)
        mmd(3) = mr
        ' The Else branch runs only when n was 100, and it gives the apex y=150. Otherwise the
        ' apex y is 300-150*m/100 with m from 90 to 100, so it lies between 150 and 165.
        If mmd(8) > 150 Then
            mmh(3) = moh * 2 * kix3 - moh * kix3 * rnd.Next(90, 101) / 100
        Else
            mmh(3) = moh * (1 - kix3)
        End If

        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)

        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        '三角形の作成
        mmd(3) += rnd.Next(4, 6) * 20
        ' mmd(3) was pushed right by 80 or 100 just above, so A is never over the base midpoint
        ' and AB differs from AC. The bisector then does not coincide with the median.
        pg.DrawLine(pen2b, mmd(1), mmh(1), mmd(2), mmh(2))
        pg.DrawLine(pen2b, mmd(3), mmh(3), mmd(1), mmh(1))
        pg.DrawLine(pen2b, mmd(2), mmh(2), mmd(3), mmh(3))

        pg.DrawString("A", fntc, Brushes.Black, mmd(3) - 22, mmh(3) - 50)
        pg.DrawString("B", fntc, Brushes.Black, mmd(1) - 47, mmh(1) - 22)
        pg.DrawString("C", fntc, Brushes.Black, mmd(2) + 2, mmh(2) - 22)


        '２の三角形
        '角度計算開始
        Dim ks12, ks21 As Single
        ' Screen directions from A to C and from A to B, in degrees with y pointing down. Both B
        ' and C lie below A, so both angles are strictly between 0 and 180. Their plain average is
        ' therefore the bisector direction, with no wrap-around.
        ks12 = Math.Atan2(mmh(2) - mmh(3), mmd(2) - mmd(3)) / Math.PI * 180
        ks21 = Math.Atan2(mmh(1) - mmh(3), mmd(1) - mmd(3)) / Math.PI * 180

        'ED作図ゾーンS

        moh2 = 400
        ' Helper point 400 px from A along the bisector. Example: B=(150,450), C=(450,450),
        ' A=(380,150) give 76.9° and 127.5°, an average of 102.2°, and the point (296,541).
        mmd(7) = mmd(3) + moh2 * Math.Cos((ks21 + ks12) / 180 / 2 * Math.PI)
        mmh(7) = mmh(3) + moh2 * Math.Sin((ks21 + ks12) / 180 / 2 * Math.PI)

        'AD作図ゾーンが終わり

        'ｙ・・・`・。。。。。・´・y
        ':::::::::::::::::::：::::::
        ':::::D::::::::::::::::::::
        ':::::::::::::：:::::::::::
        ':::::::::::::::::::::::::'；
        'A・・・・・・・・・・・・・
        'DⅠ
        'DⅡ Ex-Point1:mmh(4)
        'DⅢ
        'DⅣ
        'mmh(4) - mmh(1)=X (Um!)
        'mmd(4) - mmd(1)=Y (Um!)
        mmh(4) = mmh(1)
        ' D is where line A-point7 meets the base y=450; mmh(7) is always below A, so the divisor
        ' is nonzero. With the example, 300*(-84)/391+380 = 315.55, which rounds to 316. By the
        ' bisector theorem the exact value is about 315.3.
        mmd(4) = (mmh(1) - mmh(3)) * (mmd(7) - mmd(3)) / (mmh(7) - mmh(3)) + mmd(3)

        pg.DrawLine(pen2b, mmd(3), mmh(3), mmd(4), mmh(4))
        pg.DrawString("D", fntc, Brushes.Black, mmd(4) - 20, mmh(4) + 5)

        'EF
        'Ey`・。。。。。o
        ' :::::::::::::::F
        ' ::::::::::::::/:'；
        ' ::::::::::::/::::::'；
        ' :::::::::::/::::::::::'；
        ' ::::::::::/::::::::::::'；
        'A'，。。。。。。。。。。。。。。。。。。。。。。。。。’
        'DⅠ
        'DⅡ Point:mmh(4)
        'DⅢ
        'DⅣ
        'mmh(4) - mmh(1)=X (Um!)
        'mmd(4) - mmd(1)=Y (Um!)
        'AE
        Dim axda, jyje As Integer
        ' E is the foot of the perpendicular from D to line AB: x = (xB*dy² + xD*dx² +
        ' (yD-yB)*dx*dy) / (dx²+dy²). Here yD equals yB, so the first term is zero.
        axda = (mmh(3) - mmh(1)) ^ 2 + (mmd(3) - mmd(1)) ^ 2

        jyje = (mmh(4) - mmh(1)) * (mmh(3) - mmh(1)) * (mmd(3) - mmd(1)) + (mmh(3) - mmh(1)) ^ 2 * mmd(1) + (mmd(3) - mmd(1)) ^ 2 * mmd(4)

        ' Example: dx=230, dy=-300, axda=142900, jyje=90000*150+52900*316=30216400, so x=211.45,
        ' which rounds to 211.
        mmd(5) = jyje / axda
        ' y is taken from line AB through B. A is at least 230 px right of B, so the divisor is
        ' never zero. The example gives 450-300*61/230=370.
        mmh(5) = (mmh(3) - mmh(1)) * (mmd(5) - mmd(1)) / (mmd(3) - mmd(1)) + mmh(1)
        pg.DrawLine(pen2b, mmd(5), mmh(5), mmd(4), mmh(4))
        ' Direction from E toward D, used to orient the right-angle mark.
        ks12 = Math.Atan2(mmh(4) + 0 - mmh(5) + 0, mmd(4) + 0 - mmd(5) + 0) / Math.PI * 180

        moh2 = 20
        Dim x1, y1, x2, y2, x3, y3 As Integer
        ' Right-angle mark: one point 20 px along ED and one 20 px at 90° to it. The corner
        ' 20*1.41 px along the 45° diagonal closes the small square.
        x1 = mmd(5) + moh2 * Math.Cos(ks12 / 180 * Math.PI)
        y1 = mmh(5) + moh2 * Math.Sin(ks12 / 180 * Math.PI)
        x2 = moh2 * Math.Cos((90 + ks12) / 180 * Math.PI)
        y2 = moh2 * Math.Sin((90 + ks12) / 180 * Math.PI)
        x2 = mmd(5) + x2 : y2 = mmh(5) + y2
        x3 = moh2 * 1.41 * Math.Cos((ks12 + 45) / 180 * Math.PI)
        y3 = moh2 * 1.41 * Math.Sin((ks12 + 45) / 180 * Math.PI)
        x3 = mmd(5) + x3 : y3 = mmh(5) + y3
        pg.DrawLine(pen1b, x1, y1, x3, y3)
        pg.DrawLine(pen1b, x2, y2, x3, y3)
        pg.DrawString("E", fntc, Brushes.Black, mmd(5) - 40, mmh(5) - 30)

        ' The same foot-of-perpendicular calculation, with C in place of B, gives F on AC.
        axda = (mmh(3) - mmh(2)) ^ 2 + (mmd(3) - mmd(2)) ^ 2

        jyje = (mmh(4) - mmh(2)) * (mmh(3) - mmh(2)) * (mmd(3) - mmd(2)) + (mmh(3) - mmh(2)) ^ 2 * mmd(2) + (mmd(3) - mmd(2)) ^ 2 * mmd(4)

        mmd(6) = jyje / axda
        mmh(6) = (mmh(3) - mmh(2)) * (mmd(6) - mmd(2)) / (mmd(3) - mmd(2)) + mmh(2)
        pg.DrawLine(pen2b, mmd(6), mmh(6), mmd(4), mmh(4))

        ks12 = Math.Atan2(mmh(4) + 0 - mmh(6) + 0, mmd(4) + 0 - mmd(6) + 0) / Math.PI * 180
        moh2 = 20
        x1 = mmd(6) + moh2 * Math.Cos(ks12 / 180 * Math.PI)
        y1 = mmh(6) + moh2 * Math.Sin(ks12 / 180 * Math.PI)
        x2 = moh2 * Math.Cos((90 + ks12) / 180 * Math.PI)
        y2 = moh2 * Math.Sin((90 + ks12) / 180 * Math.PI)
        x2 = mmd(6) + x2 : y2 = mmh(6) + y2
        x3 = moh2 * 1.41 * Math.Cos((ks12 + 45) / 180 * Math.PI)
        y3 = moh2 * 1.41 * Math.Sin((ks12 + 45) / 180 * Math.PI)
        x3 = mmd(6) + x3 : y3 = mmh(6) + y3
        pg.DrawLine(pen1b, x1, y1, x3, y3)
        pg.DrawLine(pen1b, x2, y2, x3, y3)
        pg.DrawString("F", fntc, Brushes.Black, mmd(6) + 5, mmh(6) - 30)

        Dim rans As Integer
        ' Next(0, 2) returns 0 or 1, so each proof form is equally likely.
        rans = rnd.Next(0, 2)
        Select Case rans
            Case 0
                ' The hypotheses are right angles at E and F, and the proof uses the
                ' hypotenuse-and-acute-angle congruence. The blanks ( 1 ) to ( 11 ) run over
                ' mon(2) to mon(11).
                mon(1) = "　下の文は，三角形ABCの∠Aの二等分線とBCとの交点を点Dとし，辺AB上にAB⊥EDとなる点E，辺AC上にAC⊥DFとなる点Fをとったとき，AE=AFを証明したものである。(　　)に適語を入れなさい。"
                mon(20) = "　下の文は，三角形ABCの∠Aの二等分線とBCとの交点を点Dとし，辺AB上にAB⊥EDとなる点E，辺AC上にAC⊥DFとなる点Fをとったとき，AE=AFを証明しなさい。"


                ' stkota holds the complete proof line for line, and mkota(k) holds the answer for
                ' blank ( k ).
                stkota(1) = "　下の文は，三角形ABCの∠Aの二等分線とBCとの交点を点Dとし，辺AB上にAB⊥EDとなる点E，辺AC上にAC⊥DFとなる点Fをとったとき，AE=AFを証明したものである。(　　)に適語を入れなさい。"
                mon(2) = "△AEDと( 1 )で，"
                mon(3) = "  仮定より，"
                mon(4) = "    ∠AED=( 2 )=( 3 )・・・・・①" '90゜
                mon(5) = "  ( 4 )な辺より，( 5 )・・・・・②" '共通:AD=AD
                mon(6) = "  ∠Aの( 6 )より"
                mon(7) = "  　( 7 )・・・・・③" '二等分線:∠EAD=∠FAD
                mon(8) = "①,②,③より( 8 )がそれぞれ等しいから"
                mon(9) = "　( 9 )" '直角三角形の斜辺と１つの鋭角:　△AED≡△AFD
                mon(10) = "合同な三角形の( 10 )は等しいから"
                mon(11) = "　( 11 )" '対応する辺=AE=AF

                stkota(2) = "△AEDと△AFDで，"
                stkota(3) = "  仮定より，"
                stkota(4) = "    ∠AED=∠AFD=90°・・・・・①"
                stkota(5) = "  共通な辺より，AD=AD・・・・・②"
                stkota(6) = "  ∠Aの二等分線より"
                stkota(7) = "  　∠EAD=∠FAD・・・・・③"
                stkota(8) = "①,②,③より，直角三角形の斜辺と１つの鋭角がそれぞれ等しいから"
                stkota(9) = "　△AED≡△AFD"
                stkota(10) = "合同な三角形の対応する辺は等しいから"
                stkota(11) = "　AE=AF"

                mkota(1) = "△AFD"
                mkota(2) = "∠AFD"
                mkota(3) = "90°"
                mkota(4) = "共通"
                mkota(5) = "AD=AD"
                mkota(6) = "二等分線"
                mkota(7) = "∠EAD=∠FAD"
                mkota(8) = "直角三角形の斜辺と１つの鋭角"
                mkota(9) = "△AED≡△AFD"
                mkota(10) = "対応する辺"
                mkota(11) = "AE=AF"


            ' The ASA form derives ∠ADE=∠ADF from the angle sum; it fills only mon(2) to mon(10),
            ' so mon(11) stays Nothing.
            Case 1


                mon(1) = "　下の文は，三角形ABCの∠Aの二等分線とBCとの交点を点Dとし，辺AB上にAB⊥EDとなる点E，辺AC上にAC⊥DFとなる点Fをとったとき，AE=AFを証明したものである。(　　)に適語を入れなさい。"
                mon(20) = "　下の文は，三角形ABCの∠Aの二等分線とBCとの交点を点Dとし，辺AB上にAB⊥EDとなる点E，辺AC上にAC⊥DFとなる点Fをとったとき，AE=AFを証明しなさい。"


                stkota(1) = "　下の文は，三角形ABCの∠Aの二等分線とBCとの交点を点Dとし，辺AB上にAB⊥EDとなる点E，辺AC上にAC⊥DFとなる点Fをとったとき，AE=AFを証明したものである。(　　)に適語を入れなさい。"
                mon(2) = "△AEDと( 1 )で，"
                mon(3) = "  仮定より，∠AED=( 2 )=90°・・・①"
                mon(4) = "  ∠Aの( 3 )より，( 4 )・・・・・②"
                mon(5) = "  ①②より∠ADE=180°-90°-∠EAD=180°-90°-( 5 )=( 6 )・・③"
                mon(6) = "  共通な辺より，( 7 )・・・・・④"
                mon(7) = "②,③,④より( 8 )がそれぞれ等しいから"
                mon(8) = "　( 9 )"
                mon(9) = "合同な三角形の( 10 )は等しいから"
                mon(10) = "　( 11 )" '対応する辺=AE=AF

                stkota(2) = "△AEDと△AFDで，"
                stkota(3) = "  仮定より，∠AED=∠AFD=90°・・・①"
                stkota(4) = "  ∠Aの二等分線より，∠EAD=∠FAD・・・・・②"
                stkota(5) = "  ①②より∠ADE=180°-90°-∠EAD=180°-90°-∠FAD=∠ADF・・③"
                stkota(6) = "  共通な辺より，AD=AD・・・・・④"
                stkota(7) = "②,③,④より，１組の辺とその両端の角がそれぞれ等しいから"
                stkota(8) = "　△AED≡△AFD"
                stkota(9) = "合同な三角形の対応する辺は等しいから"
                stkota(10) = "　AE=AF"

                mkota(1) = "△AFD"
                mkota(2) = "∠AFD"
                mkota(3) = "二等分線"
                mkota(4) = "∠EAD=∠FAD"
                mkota(5) = "∠FAD"
                mkota(6) = "∠ADF"
                mkota(7) = "AD=AD"
                mkota(8) = "１組の辺とその両端の角"
                mkota(9) = "△AED≡△AFD"
                mkota(10) = "対応する辺"
                mkota(11) = "AE=AF"


        End Select
        ' pic, on which pg drew, is scaled from its 600x600 drawing area into a 500x500 box. These
        ' numbers are also recorded in miti(17) to miti(19).
        g.DrawImage(pic, 830, 50, 500, 500)
        ' The proof lines are placed 40 apart, from 100 to 420. The same offsets are stored in
        ' miti(2) to miti(10) below.
        Gyou2(0, 0, "問", 5)
        Gyou2(0 + 20, 0, mon(1), 45)
        Gyou2(0 + 60, 0 + 100, mon(2), 44)
        Gyou2(0 + 60, 0 + 140, mon(3), 44)
        Gyou2(0 + 60, 0 + 180, mon(4), 44)
        Gyou2(0 + 60, 0 + 220, mon(5), 44)
        Gyou2(0 + 60, 0 + 260, mon(6), 44)
        Gyou2(0 + 60, 0 + 300, mon(7), 44)
        Gyou2(0 + 60, 0 + 340, mon(8), 44)
        Gyou2(0 + 60, 0 + 380, mon(9), 44)
        Gyou2(0 + 60, 0 + 420, mon(10), 44)

        ' In Visual Basic, Nothing compares equal to "", so slots that the chosen case left unset
        ' are skipped.
        If mon(11) <> "" Then Gyou2(0 + 60, 0 + 460, mon(11), 44)
        If mon(12) <> "" Then Gyou2(0 + 60, 0 + 500, mon(12), 44)


        ' Fixed values go into the form-level itist table; they are identical in both methods
        ' except itist(5), which is 850 here and 830 in mon2.
        itist(1) = 0 : itist(2) = 200
        itist(3) = 400 : itist(4) = 600
        itist(5) = 850 : itist(6) = 1000
        itist(7) = 1300 : itist(8) = 1600
        itist(9) = 2000 : itist(10) = 2300
        itist(11) = 2600

        Dim seti As Integer
        ' The loop copies slots 1 to 20 into the form-level monst, including the "prove it"
        ' statement in slot 20, so the text outlives this method. Slot 0 is never used.
        For seti = 1 To 20
            monst(seti) = mon(seti)
        Next


        ' miti(1) to miti(12) repeat the vertical offsets used by the Gyou2 calls above.
        miti(1) = 0
        miti(2) = 100 : miti(3) = 140 : miti(4) = 180
        miti(5) = 220 : miti(6) = 260 : miti(7) = 300 : miti(8) = 340
        miti(9) = 380 : miti(10) = 420 : miti(11) = 460 : miti(12) = 500

        miti(16) = 3 : miti(17) = 500 : miti(18) = 830
        miti(19) = 50 : miti(20) = 46


        '情報の移動
        PictureBox1.Image = img
    End Sub

    ''' <summary>
    ''' The triangle A, B, C and the bisector point D are built exactly as in mon1. E and F,
    ''' however, are placed at equal distances from A instead of as perpendicular feet.
    ''' </summary>
    Sub mon2()
        Syoki()
        Button9.Show()
        Dim mon(20) As String
        ' monnum is 10 here, against 1 in mon1.
        monnum = 10
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        Dim mmd(10), mmh(10) As Integer, kix3 As Single, mr As Integer
        Dim moh, moh2 As Integer
        mr = 300 : moh = 300 : moh2 = 50
        kix3 = 0.5! 'ちょうどいい大きさ

        ' None         AAA  BBB    CCC 
        'AAA    mmd(8)
        mmd(8) = mr * kix3 * rnd.Next(100, 141) / 100
        mmd(1) = mr - mmd(8)
        mmh(1) = moh * (1 + kix3)

        mmd(2) = mr + mmd(8)
        mmh(2) = moh * (1 + kix3)
        mmd(3) = mr
        If mmd(8) > 150 Then
            mmh(3) = moh * 2 * kix3 - moh * kix3 * rnd.Next(90, 101) / 100
        Else
            mmh(3) = moh * (1 - kix3)
        End If

        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)

        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        '三角形の作成
        mmd(3) += rnd.Next(4, 6) * 20
        pg.DrawLine(pen2b, mmd(1), mmh(1), mmd(2), mmh(2))
        pg.DrawLine(pen2b, mmd(3), mmh(3), mmd(1), mmh(1))
        pg.DrawLine(pen2b, mmd(2), mmh(2), mmd(3), mmh(3))

        pg.DrawString("A", fntc, Brushes.Black, mmd(3) - 22, mmh(3) - 50)
        pg.DrawString("B", fntc, Brushes.Black, mmd(1) - 47, mmh(1) - 22)
        pg.DrawString("C", fntc, Brushes.Black, mmd(2) + 2, mmh(2) - 22)


        '２の三角形
        '角度計算開始
        Dim ks12, ks21 As Single
        ' ks12 is not overwritten later in this method, so it still points from A toward C when F
        ' is placed.
        ks12 = Math.Atan2(mmh(2) - mmh(3), mmd(2) - mmd(3)) / Math.PI * 180
        ks21 = Math.Atan2(mmh(1) - mmh(3), mmd(1) - mmd(3)) / Math.PI * 180

        'ED作図ゾーンS

        moh2 = 400
        mmd(7) = mmd(3) + moh2 * Math.Cos((ks21 + ks12) / 180 / 2 * Math.PI)
        mmh(7) = mmh(3) + moh2 * Math.Sin((ks21 + ks12) / 180 / 2 * Math.PI)

        'AD作図ゾーンが終わり

        'ｙ・・・`・。。。。。・´・y
        ':::::::::::::::::::：::::::
        ':::::D::::::::::::::::::::
        ':::::::::::::：:::::::::::
        ':::::::::::::::::::::::::'；
        'A・・・・・・・・・・・・・
        'DⅠ
        'DⅡ Ex-Point1:mmh(4)
        'DⅢ
        'DⅣ
        'mmh(4) - mmh(1)=X (Um!)
        'mmd(4) - mmd(1)=Y (Um!)
        mmh(4) = mmh(1)
        mmd(4) = (mmh(1) - mmh(3)) * (mmd(7) - mmd(3)) / (mmh(7) - mmh(3)) + mmd(3)

        pg.DrawLine(pen2b, mmd(3), mmh(3), mmd(4), mmh(4))
        pg.DrawString("D", fntc, Brushes.Black, mmd(4) - 20, mmh(4) + 5)

        'EF
        'Ey`・。。。。。o
        ' :::::::::::::::F
        ' ::::::::::::::/:'；
        ' ::::::::::::/::::::'；
        ' :::::::::::/::::::::::'；
        ' ::::::::::/::::::::::::'；
        'A'，。。。。。。。。。。。。。。。。。。。。。。。。。’
        'DⅠ
        'DⅡ Point:mmh(4)
        'DⅢ
        'DⅣ
        'mmh(4) - mmh(1)=X (Um!)
        'mmd(4) - mmd(1)=Y (Um!)
        'AE
        moh2 = 150 + rnd.Next(2, 5) * 20

        ' moh2 is 190, 210 or 230, and E is that far from A along AB. F is the same distance along
        ' AC, so AE=AF holds in the drawing. The reflection in AD swaps E and F, so ∠AED=∠AFD
        ' holds too, and the figure fits both proof texts.
        mmd(5) = mmd(3) + moh2 * Math.Cos(ks21 / 180 * Math.PI)
        mmh(5) = mmh(3) + moh2 * Math.Sin(ks21 / 180 * Math.PI)

        pg.DrawLine(pen2b, mmd(5), mmh(5), mmd(4), mmh(4))
        pg.DrawString("E", fntc, Brushes.Black, mmd(5) - 40, mmh(5) - 30)
        '∠については
        'A・・・・・・・・・・・・D
        ':                      :
        ':                   E：'；
        ':                :     :'；
        ':             ：        :'；
        'B、'，。。。。。。。。。。。。。。C

        ' y
        ' '；
        '  '； E
        '   '；
        '    '；
        '     '；
        '      '；
        '       '；
        'B・・・・・C

        mmd(6) = mmd(3) + moh2 * Math.Cos(ks12 / 180 * Math.PI)
        ' F is at the same distance as E, along the direction from A toward C.
        mmh(6) = mmh(3) + moh2 * Math.Sin(ks12 / 180 * Math.PI)

        pg.DrawLine(pen2b, mmd(6), mmh(6), mmd(4), mmh(4))
        pg.DrawString("F", fntc, Brushes.Black, mmd(6) + 5, mmh(6) - 30)
        Dim rans As Integer
        rans = rnd.Next(0, 2)
        ' Case 0 assumes ∠AED=∠AFD and proves it by ASA; case 1 assumes AE=AF and proves it by
        ' SAS. Both conclude ED=FD.
        Select Case rans
            Case 0
                mon(1) = "　下の文は，三角形ABCの∠Aの二等分線とBCとの交点を点Dとし，辺AB上に点E，辺AC上に点Fをとり，∠AED=∠AFDのとき，ED=FDを証明したものである。(　　)に適語を入れなさい。"
                mon(20) = "　下の文は，三角形ABCの∠Aの二等分線とBCとの交点を点Dとし，辺AB上に点E，辺AC上に点Fをとり，∠AED=∠AFDのとき，ED=FDを証明しなさい。"


                stkota(1) = "　下の文は，三角形ABCの∠Aの二等分線とBCとの交点を点Dとし，辺AB上に点E，辺AC上に点Fをとり，∠AED=∠AFDのとき，ED=FDを証明したものである。(　　)に適語を入れなさい。"
                mon(2) = "△AEDと( 1 )で，"
                mon(3) = "　仮定より，∠AED=( 2 )・・・①"
                mon(4) = "　∠Aの( 3 )より，( 4 )・・・・・②"
                mon(5) = "　①②より∠ADE=180°-∠AED-∠EAD=180°-( 5 )=( 6 )・・③"
                mon(6) = "　共通な辺より，( 7 )・・・・・④"
                mon(7) = "②,③,④より( 8 )がそれぞれ等しいから"
                mon(8) = "　( 9 )"
                mon(9) = "合同な三角形の( 10 )は等しいから"
                mon(10) = "　( 11 )"

                stkota(2) = "△AEDと△AFDで，"
                stkota(3) = "　仮定より，∠AED=∠AFD・・・①"
                stkota(4) = "　∠Aの二等分線より，∠EAD=∠FAD・・・・・②"
                stkota(5) = "　①②より∠ADE=180°-∠AED-∠EAD=180°-∠AFD-∠FAD=∠ADF・・③"
                stkota(6) = "　共通な辺より，AD=AD・・・・・④"
                stkota(7) = "②,③,④より，１組の辺とその両端の角がそれぞれ等しいから"
                stkota(8) = "　△AED≡△AFD"
                stkota(9) = "合同な三角形の対応する辺は等しいから"
                stkota(10) = "　ED=FD"

                mkota(1) = "△AFD"
                mkota(2) = "∠AFD"
                mkota(3) = "二等分線"
                mkota(4) = "∠EAD=∠FAD"
                mkota(5) = "∠AFD-∠FAD"
                mkota(6) = "∠ADF"
                mkota(7) = "AD=AD"
                mkota(8) = "１組の辺とその両端の角"
                mkota(9) = "△AED≡△AFD"
                mkota(10) = "対応する辺"
                mkota(11) = "ED=FD"

            ' Blanks ( 5 ) and ( 6 ) split "共通な辺" into two answers, mkota(5) and mkota(6).
            Case 1
                mon(1) = "　下の文は，三角形ABCの∠Aの二等分線とBCとの交点を点Dとし，辺AB上に点E，辺AC上に点Fをとり，AE=AFのとき，ED=FDを証明したものである。(　　)に適語を入れなさい。"
                mon(20) = "　下の文は，三角形ABCの∠Aの二等分線とBCとの交点を点Dとし，辺AB上に点E，辺AC上に点Fをとり，AE=AFのとき，ED=FDを証明しなさい。"


                stkota(1) = "　下の文は，三角形ABCの∠Aの二等分線とBCとの交点を点Dとし，辺AB上に点E，辺AC上に点Fをとり，AE=AFのとき，ED=FDを証明したものである。(　　)に適語を入れなさい。"
                mon(2) = "△AEDと( 1 )で，"
                mon(3) = "　仮定より，( 2 )・・・①"
                mon(4) = "　∠Aの( 3 )より，( 4 )・・・・・②"
                mon(5) = "　( 5 )な( 6 )より，"
                mon(6) = "　　( 7 )・・・・・③"
                mon(7) = "①,②,③より( 8 )がそれぞれ等しいから"
                mon(8) = "　( 9 )"
                mon(9) = "合同な三角形の( 10 )は等しいから"
                mon(10) = "　( 11 )"

                stkota(2) = "△AEDと△AFDで，"
                stkota(3) = "　仮定より，AE=AF・・・①"
                stkota(4) = "　∠Aの二等分線より，∠EAD=∠FAD・・・・・②"
                stkota(5) = "　共通な辺より，"
                stkota(6) = "　　AD=AD・・・・・③"
                stkota(7) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいから"
                stkota(8) = "　△AED≡△AFD"
                stkota(9) = "合同な三角形の対応する辺は等しいから"
                stkota(10) = "　ED=FD"

                mkota(1) = "△AFD"
                mkota(2) = "AE=AF"
                mkota(3) = "二等分線"
                mkota(4) = "∠EAD=∠FAD"
                mkota(5) = "共通"
                mkota(6) = "辺"
                mkota(7) = "AD=AD"
                mkota(8) = "２組の辺とその間の角"
                mkota(9) = "△AED≡△AFD"
                mkota(10) = "対応する辺"
                mkota(11) = "ED=FD"


        End Select

        ' The figure is placed in the same box as in mon1.
        g.DrawImage(pic, 830, 50, 500, 500)
        Gyou2(0, 0, "問", 5)
        Gyou2(0 + 20, 0, mon(1), 45)
        Gyou2(0 + 60, 0 + 100, mon(2), 44)
        Gyou2(0 + 60, 0 + 140, mon(3), 44)
        Gyou2(0 + 60, 0 + 180, mon(4), 44)
        Gyou2(0 + 60, 0 + 220, mon(5), 44)
        Gyou2(0 + 60, 0 + 260, mon(6), 44)
        Gyou2(0 + 60, 0 + 300, mon(7), 44)
        Gyou2(0 + 60, 0 + 340, mon(8), 44)
        Gyou2(0 + 60, 0 + 380, mon(9), 44)
        Gyou2(0 + 60, 0 + 420, mon(10), 44)

        ' Unset slots are Nothing, which equals "", so they are skipped.
        If mon(11) <> "" Then Gyou2(0 + 60, 0 + 460, mon(11), 44)
        If mon(12) <> "" Then Gyou2(0 + 60, 0 + 500, mon(12), 44)


        itist(1) = 0 : itist(2) = 200
        itist(3) = 400 : itist(4) = 600
        itist(5) = 830 : itist(6) = 1000
        itist(7) = 1300 : itist(8) = 1600
        itist(9) = 2000 : itist(10) = 2300
        itist(11) = 2600

        Dim seti As Integer
        ' The question text is copied into monst, as in mon1.
        For seti = 1 To 20
            monst(seti) = mon(seti)
        Next


        miti(1) = 0
        miti(2) = 100 : miti(3) = 140 : miti(4) = 180
        miti(5) = 220 : miti(6) = 260 : miti(7) = 300 : miti(8) = 340
        miti(9) = 380 : miti(10) = 420 : miti(11) = 460 : miti(12) = 500

        ' miti(17) to miti(19) match the DrawImage box: 500, 830, 50.
        miti(16) = 3 : miti(17) = 500 : miti(18) = 830
        miti(19) = 50 : miti(20) = 46
        '情報の移動
        PictureBox1.Image = img
    End Sub

End Class
