' Builds three kinds of randomised parallelogram questions: a figure with lengths and angles to
' find, fill-in blanks on properties and conditions, and a choose-all list of conditions. mon3,
' mon4, mon5 and mon6 each produce one question and follow the same order. Each calls Syoki first,
' shows a button and sets monnum. Each then fills t with the question lines, stkota with the
' completed text and mkota with the answer key, copies t into monst, and draws the rows through
' Gyou2. Last, each records row positions in miti and itist. mon3 and mon6 also draw a figure with
' pg and copy pic onto the right side of g before PictureBox1.Image is set to img.
Imports System.Drawing.Drawing2D
Imports System.Math
Partial Public Class Form31
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws a random parallelogram ABCD centred at (kei,kon), with BC and AD horizontal. It asks
    ''' for blank-filled properties and, in one of four random variants, two angles and a length.
    ''' </summary>
    Public Sub mon3()

        ''''''''''''''''''且具体値設定値開始'''''''''''''''''''
        Syoki()
        Button17.Show()
        Dim t(20) As String
        monnum = 3
        Dim i, j As Integer
        Dim p(10), q(10) As Integer
        Dim r As Integer
        Dim w, angle As Single
        Dim ansx, ansy, ansz As Integer
        Dim m1, m2, n1, n2 As Integer
        Dim a1, a2 As Integer

        ' kei and kon are the x and y of the figure's centre in the 600x600 drawing. han is how
        ' far each angle label sits from its vertex along the angle's bisector.
        Dim kei As Integer = 300
        Dim kon As Integer = 300
        Dim han As Integer = 50
        w = 0.4
        Do
            ' These are the x values of B and A, computed as 250 - 120*r/100 with r from 20 to
            ' 150, which gives 70 to 226. The loop repeats until they differ by more than 50, so
            ' AB is never close to vertical.
            p(1) = kei - 50 - kei * w * rnd.Next(20, 151) / 100
            p(2) = kei - 50 - kei * w * rnd.Next(20, 151) / 100
        Loop Until Math.Abs(p(1) - p(2)) > 50 'ひし型でない

        Do
            ' With r from 75 to 98, q(0) = 120 - 3r falls between -105 and -174. So q(1) = 300 -
            ' q(0) lies in 405..474, putting B low, and q(2) lies in 126..195, putting A high.
            q(0) = kon * w - kon * rnd.Next(75, 99) / 100
        Loop Until q(0) < 200 '線が重ならない
        q(1) = kon - q(0)
        q(2) = kon + q(0)

        ' C and D are the point reflections of A and B through (kei,kon). C = (600-p(2), q(1)) and
        ' D = (600-p(1), q(2)), so BC and AD are horizontal and equal, which makes ABCD a
        ' parallelogram.
        p(3) = kei + (kei - p(2))
        p(4) = kei + (kei - p(1))
        q(3) = kon - q(0)
        q(4) = kon + q(0)


        ' This is the interior angle at B in degrees, measured from the rightward horizontal up to
        ' BA. The y difference is taken as q(1)-q(2) because screen y grows downward. Example:
        ' B(100,450) and A(200,150) give Atan2(300,100) = 71.57, rounded to 72. The angle is
        ' obtuse when A lies left of B.
        angle = Round(Atan2(q(1) - q(2), p(2) - p(1)) * 180 / PI)

        ''''''''''''''''''且具体値設定値終了'''''''''''''''''''

        ''''''''''''''''''作図開始'''''''''''''''''''

        '背景色
        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        ' Outline edges in order: BA, CB, AD and CD.
        pg.DrawLine(pen2b, p(1), q(1), p(2), q(2))
        pg.DrawLine(pen2b, p(3), q(3), p(1), q(1))
        pg.DrawLine(pen2b, p(2), q(2), p(4), q(4))
        pg.DrawLine(pen2b, p(3), q(3), p(4), q(4))

        Dim zure, x, y As Integer
        Dim mozi1, mozi2 As String
        zure = 50
        ' Four white strips blank a margin around the 600x600 drawing, 50 px wide and 55 px on the
        ' left, so no part of the figure shows there. The condition text is drawn afterwards, so
        ' it stays visible.
        pg.FillRectangle(Brushes.White, 0, 0, kei * 2, zure)
        pg.FillRectangle(Brushes.White, 0, 0, 55, kon * 2)
        pg.FillRectangle(Brushes.White, kei * 2 - zure, 0, zure, kon * 2)
        pg.FillRectangle(Brushes.White, 0, kei * 2 - zure, kei * 2, zure)
        pg.DrawString("AB//DC,AD//BC", fntc, Brushes.Black, 0, 0)



        pg.DrawString("B", fntc, Brushes.Black, p(1) - 45, q(1) - 25)
        pg.DrawString("A", fntc, Brushes.Black, p(2) - 45, q(2) - 25)
        pg.DrawString("D", fntc, Brushes.Black, p(4) + 5, q(4) - 22)
        pg.DrawString("C", fntc, Brushes.Black, p(3) + 5, q(3) - 22)
        ' Picks one of four variants, 0 to 3. Each variant shows some lengths and angles and hides
        ' others. The answers use three facts: opposite sides are equal, opposite angles are
        ' equal, and adjacent angles sum to 180.
        Select Case rnd.Next(0, 4)
            Case 0
                ' The vertical rise of AB divided by sin(angle) gives AB in pixels, and dividing
                ' by 10 gives cm. Example: a rise of 300 at 72° gives 315.4 px, and 31.54 rounds
                ' to 32 on assignment to the Integer x.
                x = Abs((q(1) - q(2)) / Math.Sin(angle / 180 * PI)) / 10
                mozi1 = x.ToString
                SenNum(p(1), q(1), p(2), q(2), kei, kon, "auto", mozi1 + "cm", "MS", 18, 10, True) 'ピクセル風値,何,文字位置離,文字位置離,フォント名,太字,サイズ
                ' BC is horizontal, so its length is just p(3)-p(1) = 600-p(2)-p(1) pixels.
                y = (p(3) - p(1)) / 10
                mozi2 = y.ToString
                SenNum(p(1), q(1), p(3), q(3), kei, kon, "auto", mozi2 + "cm", "MS", 18, 10, True) 'ピクセル風値,何,文字位置離,文字位置離,フォント名,太字,サイズ
                SenNum(p(2), q(2), p(4), q(4), kei, kon, "auto", "z", "Rom", 24, 10, True) 'ピクセル風値,何,文字位置離,文字位置離,フォント名,太字,サイズ
                a1 = p(1) : a2 = q(1)
                r = 20
                ' GDI+ measures arc angles clockwise on the y-down surface. A negative sweep from
                ' 0 therefore turns upward, from the direction of C to the direction of A, and
                ' marks angle B.
                pg.DrawArc(pen2b, a1 - r, a2 - r, r * 2, r * 2, 0, -angle)
                ' (-angle/180)/2*PI is -angle/2 in radians, the bisector of the arc. The label
                ' goes han px along it, and -23 and -28 shift the text box so it sits around that
                ' point.
                m1 = a1 + han * Cos(((-angle) / 180) / 2 * PI) - 23 : m2 = a2 + han * Sin(((-angle) / 180) / 2 * PI) - 28
                pg.DrawString(angle.ToString + "°", fnt1, Brushes.Black, m1 + 2, m2 + 15)

                a1 = p(2) : a2 = q(2)
                r = 20
                ' At A, 0° points toward D, and turning 180-angle clockwise reaches the direction
                ' of B. The arc therefore covers angle DAB = 180-angle.
                pg.DrawArc(pen2b, a1 - r, a2 - r, r * 2, r * 2, 0, 180 - angle)
                m1 = a1 + han * Cos(((180 - angle) / 180) / 2 * PI) - 23 : m2 = a2 + han * Sin(((180 - angle) / 180) / 2 * PI) - 28
                r = 20
                pg.DrawString("x", fnte, Brushes.Black, m1 - 5, m2 - 10)

                a1 = p(4) : a2 = q(4)
                r = 20
                ' At D, the arc runs from 180-angle (toward C) to 180 (toward A). This is angle
                ' ADC, which equals the angle at B.
                pg.DrawArc(pen2b, a1 - r, a2 - r, r * 2, r * 2, 180 - angle, angle)
                m1 = a1 + han * Cos(((360 - angle) / 180) / 2 * PI) - 23 : m2 = a2 + han * Sin(((360 - angle) / 180) / 2 * PI) - 28
                pg.DrawString("y", fnte, Brushes.Black, m1 + 5, m2 - 10)
                ' x is ∠A, supplementary to ∠B. y is ∠D, equal to ∠B. z is AD, equal to BC.
                ansx = 180 - angle
                ansy = angle
                ansz = y
            Case 1
                x = Abs((q(1) - q(2)) / Math.Sin(angle / 180 * PI)) / 10
                mozi1 = x.ToString
                ' AB is hidden as z here, while the equal side DC is shown with x cm. AD shows the
                ' BC length.
                SenNum(p(1), q(1), p(2), q(2), kei, kon, "auto", "z", "Rom", 24, 10, True) 'ピクセル風値,何,文字位置離,文字位置離,フォント名,太字,サイズ
                y = (p(3) - p(1)) / 10
                mozi2 = y.ToString
                SenNum(p(4), q(4), p(3), q(3), kei, kon, "auto", mozi1 + "cm", "MS", 18, 10, True) 'ピクセル風値,何,文字位置離,文字位置離,フォント名,太字,サイズ
                SenNum(p(2), q(2), p(4), q(4), kei, kon, "auto", mozi2 + "cm", "MS", 18, 10, True) 'ピクセル風値,何,文字位置離,文字位置離,フォント名,太字,サイズ
                a1 = p(1) : a2 = q(1)
                r = 20
                pg.DrawArc(pen2b, a1 - r, a2 - r, r * 2, r * 2, 0, -angle)
                m1 = a1 + han * Cos(((-angle) / 180) / 2 * PI) - 23 : m2 = a2 + han * Sin(((-angle) / 180) / 2 * PI) - 28
                pg.DrawString("x", fnte, Brushes.Black, m1 + 2, m2 + 5)


                a1 = p(3) : a2 = q(3)
                r = 20
                ' At C, 180° points toward B, and the 180-angle clockwise sweep ends at 360-angle,
                ' the direction of D. The label angle (540-angle)/2 is the midpoint of 180 and
                ' 360-angle.
                pg.DrawArc(pen2b, a1 - r, a2 - r, r * 2, r * 2, 180, 180 - angle)
                m1 = a1 + han * Cos(((540 - angle) / 180) / 2 * PI) - 23 : m2 = a2 + han * Sin(((540 - angle) / 180) / 2 * PI) - 28
                r = 20
                pg.DrawString("y", fnte, Brushes.Black, m1 + 10, m2 - 5)

                a1 = p(2) : a2 = q(2)
                r = 20
                pg.DrawArc(pen2b, a1 - r, a2 - r, r * 2, r * 2, 0, 180 - angle)
                m1 = a1 + han * Cos(((180 - angle) / 180) / 2 * PI) - 23 : m2 = a2 + han * Sin(((180 - angle) / 180) / 2 * PI) - 28
                pg.DrawString((180 - angle).ToString + "°", fnt1, Brushes.Black, m1 - 5, m2 + 5)

                ' x is ∠B itself, y is ∠C = ∠A = 180-angle, and z is AB = DC.
                ansx = angle
                ansy = 180 - angle
                ansz = x
            Case 2
                x = Abs((q(1) - q(2)) / Math.Sin(angle / 180 * PI)) / 10
                mozi1 = x.ToString
                SenNum(p(1), q(1), p(2), q(2), kei, kon, "auto", mozi1 + "cm", "MS", 18, 10, True) 'ピクセル風値,何,文字位置離,文字位置離,フォント名,太字,サイズ
                y = (p(3) - p(1)) / 10
                mozi2 = y.ToString
                SenNum(p(1), q(1), p(3), q(3), kei, kon, "auto", mozi2 + "cm", "MS", 18, 10, True) 'ピクセル風値,何,文字位置離,文字位置離,フォント名,太字,サイズ
                ' DC is hidden as z, and its answer is the shown AB length x.
                SenNum(p(4), q(4), p(3), q(3), kei, kon, "auto", "z", "Rom", 24, 10, True) 'ピクセル風値,何,文字位置離,文字位置離,フォント名,太字,サイズ
                a1 = p(3) : a2 = q(3)
                r = 20
                pg.DrawArc(pen2b, a1 - r, a2 - r, r * 2, r * 2, 180, 180 - angle)
                m1 = a1 + han * Cos(((540 - angle) / 180) / 2 * PI) - 23 : m2 = a2 + han * Sin(((540 - angle) / 180) / 2 * PI) - 28
                r = 20
                pg.DrawString("x", fnte, Brushes.Black, m1 + 10, m2 - 5)


                a1 = p(2) : a2 = q(2)
                r = 20
                pg.DrawArc(pen2b, a1 - r, a2 - r, r * 2, r * 2, 0, 180 - angle)
                m1 = a1 + han * Cos(((180 - angle) / 180) / 2 * PI) - 23 : m2 = a2 + han * Sin(((180 - angle) / 180) / 2 * PI) - 28
                pg.DrawString((180 - angle).ToString + "°", fnt1, Brushes.Black, m1 - 5, m2 + 5)

                a1 = p(4) : a2 = q(4)
                r = 20
                pg.DrawArc(pen2b, a1 - r, a2 - r, r * 2, r * 2, 180 - angle, angle)
                m1 = a1 + han * Cos(((360 - angle) / 180) / 2 * PI) - 23 : m2 = a2 + han * Sin(((360 - angle) / 180) / 2 * PI) - 28
                pg.DrawString("y", fnte, Brushes.Black, m1 + 5, m2 - 10)
                ansx = 180 - angle
                ansy = angle
                ansz = x
            Case 3
                ' Draws both diagonals. Their crossing point O is (kei,kon), because C and D are
                ' reflections of A and B through it.
                pg.DrawLine(pen1b, p(1), q(1), p(4), q(4)) 'y
                pg.DrawLine(pen1b, p(2), q(2), p(3), q(3)) 'z
                ' x is the distance BO divided by 10. kei stands in for the centre's y here, which
                ' works because it equals kon.
                x = Math.Sqrt((q(1) - kei) ^ 2 + (p(1) - kei) ^ 2) / 10
                mozi1 = x.ToString
                SenNum(p(1), q(1), kei, kon, p(3), q(3), "auto", mozi1 + "cm", "MS", 18, 10, True) 'ピクセル風値,何,文字位置離,文字位置離,フォント名,太字,サイズ
                SenNum(p(4), q(4), kei, kon, p(3), q(3), "auto", "z", "Rom", 24, 10, True) 'ピクセル風値,何,文字位置離,文字位置離,フォント名,太字,サイズ
                ' y is AO divided by 10. The hidden z is DO, which equals BO = x because the
                ' diagonals bisect each other.
                y = Math.Sqrt((q(2) - kei) ^ 2 + (p(2) - kei) ^ 2) / 10
                mozi2 = y.ToString
                SenNum(p(2), q(2), kei, kon, p(1), q(1), "auto", mozi2 + "cm", "MS", 18, 10, True) 'ピクセル風値,何,文字位置離,文字位置離,フォント名,太字,サイズ


                a1 = p(3) : a2 = q(3)
                r = 20
                pg.DrawArc(pen2b, a1 - r, a2 - r, r * 2, r * 2, 180, 180 - angle)
                m1 = a1 + han * Cos(((540 - angle) / 180) / 2 * PI) - 23 : m2 = a2 + han * Sin(((540 - angle) / 180) / 2 * PI) - 28
                r = 20
                pg.DrawString("x", fnte, Brushes.Black, m1 + 10, m2 - 5)


                a1 = p(2) : a2 = q(2)
                r = 20
                pg.DrawArc(pen2b, a1 - r, a2 - r, r * 2, r * 2, 0, 180 - angle)
                m1 = a1 + han * Cos(((180 - angle) / 180) / 2 * PI) - 23 : m2 = a2 + han * Sin(((180 - angle) / 180) / 2 * PI) - 28
                pg.DrawString((180 - angle).ToString + "°", fnt1, Brushes.Black, m1 - 5, m2 + 5)

                a1 = p(4) : a2 = q(4)
                r = 20
                pg.DrawArc(pen2b, a1 - r, a2 - r, r * 2, r * 2, 180 - angle, angle)
                m1 = a1 + han * Cos(((360 - angle) / 180) / 2 * PI) - 23 : m2 = a2 + han * Sin(((360 - angle) / 180) / 2 * PI) - 28
                pg.DrawString("y", fnte, Brushes.Black, m1 + 5, m2 - 10)
                ansx = 180 - angle
                ansy = angle
                ansz = x
        End Select
        ' The answer to (4) joins the two angles and the length into one string.
        mkota(4) = "∠x=" + ansx.ToString + "°,∠y=" + ansy.ToString + "°,z=" + ansz.ToString + "@cm@"
        PictureBox1.Image = img
        ' Scales pic from 600 px to a 500x500 box at (775,50). The same three numbers are stored
        ' in miti(17), miti(18) and miti(19).
        g.DrawImage(pic, 775, 50, 500, 500)
        PictureBox1.Image = img

        t(1) = "　次の文の(1)～(3)の(ア)～(エ)に適語を入れ，(4)の問いに答えなさい。"
        t(2) = "　平行四辺形の２組の( ア )はそれぞれ等しい。(辺)"
        t(3) = "　平行四辺形の２組の( イ )はそれぞれ等しい。(角)"
        t(4) = "　平行四辺形の( ウ )はそれぞれの( エ )で交わる。"
        t(5) = "　右図の∠x，∠y角度とzの長さを求めなさい。"
        ' These are the answers to blanks ア to エ of (1) to (3). The answer to (4) was already set
        ' in mkota(4).
        mkota(1) = "ア)対辺" : mkota(2) = "イ)対角" : mkota(3) = "ウ)対角線,エ)中点"
        stkota(1) = t(1) : stkota(2) = t(2) : stkota(3) = t(3) : stkota(4) = t(4) : stkota(5) = t(5)


        t(6) = "(1)" : t(7) = "(2)" : t(8) = "(3)" : t(9) = "(4)"
        stkota(6) = "(1)" : stkota(7) = "(2)" : stkota(8) = "(3)" : stkota(9) = "(4)"
        itist(1) = 0 : itist(2) = 400 : itist(3) = 1000 : itist(4) = 1400
        ' Entries of t from 10 to 20 are never assigned here, so monst receives Nothing for them.
        For i = 1 To 20
            monst(i) = t(i)
        Next
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, t(1), 45)


        ' The four rows sit at y = 80, 200, 320 and 440. The statement text is at x 60 and its
        ' number label at x 20.
        Gyou2(60, 0 + 80, t(2), 25)
        Gyou2(60, 0 + 200, t(3), 25)
        Gyou2(60, 0 + 320, t(4), 25)
        Gyou2(60, 0 + 440, t(5), 25)
        Gyou2(20, 0 + 80, t(6), 23)
        Gyou2(20, 0 + 200, t(7), 23)
        Gyou2(20, 0 + 320, t(8), 23)
        Gyou2(20, 0 + 440, t(9), 23)
        ' miti(2) to miti(5) are 2000 plus the y of t(2) to t(5). miti(6) to miti(9) equal the y
        ' of the number labels. miti(20) repeats the width 25 used for t(2) to t(5).
        miti(1) = 0 : miti(2) = 2080 : miti(3) = 2200 : miti(4) = 2320 : miti(5) = 2440
        miti(6) = 80 : miti(7) = 200 : miti(8) = 320 : miti(9) = 440

        miti(16) = 2
        miti(17) = 500 : miti(18) = 775 : miti(19) = 50 : miti(20) = 25

        ''''''''''''''''''作図ヲワリ'''''''''''''''''''
        PictureBox1.Image = img

    End Sub



    ''' <summary>
    ''' Shows five statements about defining and identifying a parallelogram in a shuffled order,
    ''' each with blanks. The answers are keyed by the printed number of each row.
    ''' </summary>
    Public Sub mon4()
        Syoki()
        Button18.Show()
        Dim t(20) As String
        monnum = 4
        'ピクセル設定図開始'
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        'ピクセル設定図終了'
        Dim nn(6) As Integer
        Dim i, j As Integer
        ' nn(1) = 1 keeps the instruction line in row 1, and only rows 2 to 6 are shuffled.
        nn(0) = 0
        nn(1) = 1
        Dim m As Integer
        Dim retu As Boolean
        Dim a1, a2 As Integer
        ' Builds a random permutation of 2..6 by rejection. Each candidate from 2 to 6 is redrawn
        ' while it matches any of nn(2) to nn(i-1). For i = 2 the inner For runs zero times, so
        ' the first draw is kept. A free value always remains, so the loop ends.
        For i = 2 To 6
            Do
                retu = False
                m = rnd.Next(2, 7)
                nn(i) = m
                a1 = i - 1
                For a2 = 2 To a1
                    If nn(i) = nn(a2) Then retu = True
                Next
            Loop Until retu = False
        Next

        t(1) = "　次の文の(1)～(5)の( 　)に適語を入れなさい。"
        ' Statement i is written to row nn(i). stkota uses the same slot for the filled-in text.
        t(nn(2)) = "　( ア )がそれぞれ( イ )な四角形を平行四辺形という。"
        t(nn(3)) = "　四角形で，( ア )がそれぞれ等しければ平行四辺形である。(辺)"
        t(nn(4)) = "　四角形で，( ア )がそれぞれ等しければ平行四辺形である。(角)"
        t(nn(5)) = "　四角形で，( ア )がそれぞれの( イ )で交われば平行四辺形である。"
        t(nn(6)) = "　四角形で，( ア )が( イ )で( ウ )が等しければ平行四辺形である。"

        stkota(1) = "　次の文の(1)～(5)の( 　)に適語を入れなさい。"
        stkota(nn(2)) = "　２組の対辺がそれぞれ平行な四角形を平行四辺形という。"
        stkota(nn(3)) = "　四角形で，２組の対辺がそれぞれ等しければ平行四辺形である。(辺)"
        stkota(nn(4)) = "　四角形で，２組の対角がそれぞれ等しければ平行四辺形である。(角)"
        stkota(nn(5)) = "　四角形で，対角線がそれぞれの中点で交われば平行四辺形である。"
        stkota(nn(6)) = "　四角形で，１組の対辺が平行で長さが等しければ平行四辺形である。"


        t(7) = "(1)" : t(8) = "(2)" : t(9) = "(3)" : t(10) = "(4)" : t(11) = "(5)"
        stkota(7) = "(1)" : stkota(8) = "(2)" : stkota(9) = "(3)" : stkota(10) = "(4)" : stkota(11) = "(5)"

        ' Row r carries the label (r-1) from t(7) to t(11), so each answer goes to index nn(i)-1.
        ' Example: if nn(2) = 4, the definition lands in t(4) at y 270 under label (3), and its
        ' answer is mkota(3).
        mkota(nn(2) - 1) = "ア)２組の対辺，イ)平行"
        mkota(nn(3) - 1) = "ア)２組の対辺"
        mkota(nn(4) - 1) = "ア)２組の対角"
        mkota(nn(5) - 1) = "ア)対角線，イ)中点"
        mkota(nn(6) - 1) = "ア)１組の対辺，イ)平行，ウ)長さ"
        For i = 1 To 20
            monst(i) = t(i)
        Next

        '作問'
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        ' Rows r = 1 to 6 sit at y 0, 70, 170, 270, 370 and 470, that is 100 px apart after row 2.
        Gyou2(20, 0, t(1), 45)
        Gyou2(60, 0 + 70, t(2), 45)
        Gyou2(60, 0 + 170, t(3), 45)
        Gyou2(60, 0 + 270, t(4), 45)
        Gyou2(60, 0 + 370, t(5), 45)
        Gyou2(60, 0 + 470, t(6), 45)
        Gyou2(20, 0, t(1), 45)


        Gyou2(60, 0 + 70, t(2), 45)
        Gyou2(60, 0 + 170, t(3), 45)
        Gyou2(60, 0 + 270, t(4), 45)
        Gyou2(60, 0 + 370, t(5), 45)
        Gyou2(60, 0 + 470, t(6), 45)


        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0 + 70, t(7), 5)
        Gyou2(20, 0 + 170, t(8), 5)
        Gyou2(20, 0 + 270, t(9), 5)
        Gyou2(20, 0 + 370, t(10), 5)
        Gyou2(20, 0 + 470, t(11), 5)

        itist(1) = 0
        itist(2) = 500
        itist(3) = 1000
        itist(4) = 1500
        itist(5) = 2000
        ' This follows the same pattern as mon3. miti(2) to miti(6) are 2000 plus each statement
        ' row's y, miti(7) to miti(11) are the label rows' y, and miti(20) is the width 45.
        miti(1) = 0
        miti(2) = 2070
        miti(3) = 2170
        miti(4) = 2270
        miti(5) = 2370
        miti(6) = 2470

        miti(7) = 70
        miti(8) = 170
        miti(9) = 270
        miti(10) = 370
        miti(11) = 470
        miti(16) = 4
        miti(20) = 45

        PictureBox1.Image = img
    End Sub

    ''' <summary>
    ''' Lists seven randomly chosen conditions on ABCD, marked ア to キ. The answer is the set of
    ''' those that the code counts as making a parallelogram.
    ''' </summary>
    Public Sub mon5()
        Syoki()

        Button18.Show()
        Dim t(20) As String
        monnum = 5
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        Dim qw(20) As String
        Dim mondi(10) As Integer
        ' The answer check below treats qw(1) to qw(6) as conditions that make a parallelogram and
        ' qw(7) to qw(12) as distractors.
        qw(1) = "AB//DC,AD//BC"
        qw(2) = "∠A=∠C,∠B=∠D"
        qw(3) = "AB=DC,AB//DC"
        qw(4) = "BC=AD,BC//AD"
        qw(5) = "AB=DC,BC=AD"
        qw(6) = "AO=CO,BO=DO"
        qw(7) = "AB=DC,AD//BC"
        qw(8) = "AD=BC,AB//DC"
        qw(9) = "AO=BO,CO=DO"
        qw(10) = "AB=AO,BC=DC"
        qw(11) = "∠A=∠B,∠C=∠D"
        qw(12) = "∠A=∠B,AB=DC"

        t(1) = "　四角形ABCDが，平行四辺形になるときをすべて記号で選びなさい。ただし，点Oは対角線の交点とする。"

        stkota(1) = "　四角形ABCDが，平行四辺形になるときをすべて記号で選びなさい。ただし，点Oは対角線の交点とする。"
        ' mondi(0) = 0 is scanned with the others but never matches a draw, because every draw is
        ' at least 1.
        mondi(0) = 0

        Dim i As Integer = 0
        Dim j As Integer = 1
        Dim a As Integer = 0

        Dim k As Integer
        ' Draws k from 1 to 12 and counts matches in mondi(0) to mondi(j-1). It stores k only when
        ' the count is zero, so all stored indices are distinct. The loop stops at j = 9 with
        ' eight picks in mondi(1) to mondi(8), and only the first seven are shown.
        Do
            k = rnd.Next(1, 13)
            i = 0

            a = 0


            Do

                If k = mondi(i) Then
                    a = a + 1
                End If
                i = i + 1

            Loop Until i = j

            If a = 0 Then
                mondi(j) = k
                j = j + 1
            End If

        Loop Until j = 9
        Dim an As String
        an = ""
        ' Example: mondi(1..7) = 3, 9, 1, 12, 7, 5, 10 gives "(ア),(ウ),(カ),". The step below trims
        ' the trailing comma.
        If mondi(1) < 7 Then : an = an + "(ア)," : End If
        If mondi(2) < 7 Then : an = an + "(イ)," : End If
        If mondi(3) < 7 Then : an = an + "(ウ)," : End If
        If mondi(4) < 7 Then : an = an + "(エ)," : End If
        If mondi(5) < 7 Then : an = an + "(オ)," : End If
        If mondi(6) < 7 Then : an = an + "(カ)," : End If
        If mondi(7) < 7 Then : an = an + "(キ)," : End If
        ' If none of the seven is below 7, an stays empty, Right returns no comma, and nothing is
        ' cut.
        If Strings.Right(an, 1) = "," Then
            an = Strings.Left(an, an.Length - 1)
        End If
        mkota(1) = an

        t(2) = "    (ア) " + qw(mondi(1))
        t(3) = "    (イ) " + qw(mondi(2))
        t(4) = "    (ウ) " + qw(mondi(3))
        t(5) = "    (エ) " + qw(mondi(4))
        t(6) = "    (オ) " + qw(mondi(5))
        t(7) = "    (カ) " + qw(mondi(6))
        t(8) = "    (キ) " + qw(mondi(7))
        stkota(2) = "    (ア) " + qw(mondi(1))
        stkota(3) = "    (イ) " + qw(mondi(2))
        stkota(4) = "    (ウ) " + qw(mondi(3))
        stkota(5) = "    (エ) " + qw(mondi(4))
        stkota(6) = "    (オ) " + qw(mondi(5))
        stkota(7) = "    (カ) " + qw(mondi(6))
        ' The answer is appended only to the last completed line.
        stkota(8) = "    (キ) " + qw(mondi(7)) + "                    答え" + an
        For i = 1 To 20
            monst(i) = t(i)
        Next

        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, t(1), 45)
        Gyou2(60, 0 + 100, t(2), 44)
        Gyou2(60, 0 + 160, t(3), 44)
        Gyou2(60, 0 + 220, t(4), 44)
        Gyou2(60, 0 + 280, t(5), 44)
        Gyou2(60, 0 + 340, t(6), 44)
        Gyou2(60, 0 + 400, t(7), 44)
        Gyou2(60, 0 + 460, t(8), 44)

        ' Here miti(2) to miti(8) are the plain row y values, 60 px apart, with no 2000 added.
        miti(1) = 0
        miti(2) = 100
        miti(3) = 160
        miti(4) = 220
        miti(5) = 280
        miti(6) = 340
        miti(7) = 400
        miti(8) = 460
        itist(1) = 0


        miti(16) = 3
        miti(20) = 44
        PictureBox1.Image = img
    End Sub

    ''' <summary>
    ''' Draws a parallelogram with diagonal BD and asks for the blanks in a proof that △ABD ≡ △CDB.
    ''' </summary>
    Public Sub mon6()
        Syoki()

        Button17.Show()
        Dim t(20) As String
        monnum = 6
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        Dim i, j, c, d, a, b, s, k As Integer
        Dim p(10), q(10) As Integer
        Dim rr, w As Single
        Dim x1, y1 As Integer
        Dim m, m1, m2, n1, n2 As Integer
        Dim a1, a2, angle As Integer
        Dim t1, t2, t3, t4 As String

        Dim kei As Integer = 300
        Dim kon As Integer = 300
        ' q(8) is half the height, and p(8) and p(9) are horizontal offsets of the top and bottom
        ' vertices. Each is picked from three values 10 apart.
        q(8) = 100 + (rnd.Next(0, 3)) * 10
        p(8) = 100 + (rnd.Next(0, 3)) * 10
        p(9) = 200 + (rnd.Next(0, 3)) * 10
        ' AB and DC are both (p(8)-p(9), 2*q(8)), and AD and BC are horizontal with length
        ' p(8)+p(9), so ABCD is a parallelogram centred on (kei,kon). Example: 110, 210 and 100
        ' give A(190,200), B(90,400), C(410,400) and D(510,200).
        p(1) = kei - p(8)
        q(1) = kon - q(8)
        p(2) = kei - p(9)
        q(2) = kon + q(8)
        p(3) = kei + p(8)
        q(3) = kon + q(8)
        p(4) = kei + p(9)
        q(4) = kon - q(8)
        pg.DrawLine(pen2b, p(1), q(1), p(2), q(2))
        pg.DrawLine(pen2b, p(2), q(2), p(3), q(3))
        pg.DrawLine(pen2b, p(3), q(3), p(4), q(4))
        pg.DrawLine(pen2b, p(4), q(4), p(1), q(1))


        pg.DrawString("A", fntc, Brushes.Black, p(1) - 45, q(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, p(2) - 45, q(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, p(3) + 5, q(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, p(4) + 5, q(4) - 22)

        pg.DrawLine(pen2b, p(4), q(4), p(2), q(2))

        t(1) = "　下の文は，$□$ABCDに対角線BDをひいたとき，△ABD≡△CDBを証明したものである。(　　)に適語を入れなさい。"
        ' t(20) holds a wording without blanks. It reaches monst through the copy loop but is not
        ' drawn here.
        t(20) = "　下の文は，$□$ABCDに対角線BDをひいたとき，△ABD≡△CDBを証明しなさい。"
        stkota(1) = "　下の文は，$□$ABCDに対角線BDをひいたとき，△ABD≡△CDBを証明したものである。(　　)に適語を入れなさい。"
        t(2) = "△ABDと( 1 )で，"
        t(3) = "　平行四辺形の( 2 )はそれぞれ等しいから"
        t(4) = "　　AB=( 3 )・・・・①"
        t(5) = "　　AD=( 4 )・・・・②"
        t(6) = "　平行四辺形の( 5 )は等しいから"
        t(7) = "　　( 6 )・・・・・・③"
        t(8) = "①,②,③より，( 7 )がそれぞれ等しいから"
        t(9) = "　( 8 )"

        stkota(2) = "△ABDと△CDBで，"
        stkota(3) = "　平行四辺形の２組の対辺はそれぞれ等しいから"
        stkota(4) = "　　AB=CD・・・・①"
        stkota(5) = "　　AD=CB・・・・②"
        stkota(6) = "　平行四辺形の対角は等しいから"
        stkota(7) = "　　∠A=∠C・・・・・・③"
        stkota(8) = "①,②,③より，２組の辺とその間の角がそれぞれ等しいから"
        stkota(9) = "　△ABD≡△CDB"
        ' mkota(1) to mkota(8) answer blanks ( 1 ) to ( 8 ) in t(2) to t(9).
        mkota(1) = "△CDB"
        mkota(2) = "２組の対辺"
        mkota(3) = "CD"
        mkota(4) = "CB"
        mkota(5) = "対角"
        mkota(6) = "∠A=∠C"
        mkota(7) = "２組の辺とその間の角"
        mkota(8) = "△ABD≡△CDB"

        '作問'
        g.DrawImage(pic, 775, 50, 500, 500)
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, t(1), 46)
        ' Proof rows sit 40 px apart from y 100 to 380. miti(2) to miti(9) store the same y
        ' values.
        Gyou2(60, 0 + 100, t(2), 35)
        Gyou2(60, 0 + 140, t(3), 35)
        Gyou2(60, 0 + 180, t(4), 35)
        Gyou2(60, 0 + 220, t(5), 35)
        Gyou2(60, 0 + 260, t(6), 35)
        Gyou2(60, 0 + 300, t(7), 35)
        Gyou2(60, 0 + 340, t(8), 35)
        Gyou2(60, 0 + 380, t(9), 35)

        itist(1) = 0
        itist(2) = 250
        itist(3) = 500
        itist(4) = 750
        itist(5) = 1000
        itist(6) = 1250
        itist(7) = 1500
        itist(8) = 2000
        itist(9) = 2250
        itist(10) = 2500
        itist(11) = 2750
        For i = 1 To 20
            monst(i) = t(i)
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
        miti(16) = 3
        ' miti(17), miti(18) and miti(19) repeat the size and position of the image box drawn
        ' above.
        miti(17) = 500
        miti(18) = 775
        miti(19) = 50
        miti(20) = 35 'autoとしない

        PictureBox1.Image = img
    End Sub

End Class
