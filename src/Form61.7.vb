' Builds geometry exercises and shows them on this form. mon12 draws a parallelogram of random
' size with four points derived from it. It then loads the question, the full proof, the fill-in
' answers and layout numbers into the shared arrays monst, stkota, mkota, itist and miti, which
' Button7 later reads to lay out the answers. Button8 runs three chosen mon routines in turn,
' copying each one's arrays into slots 1–20, 21–40 and 41–60 of mondai, monstkota, monkotas and
' moniti and snapshotting the drawing surfaces, then opens Form62 and Form63. The other handlers
' start single problems or open and close companion forms.
Partial Public Class Form61
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call draws new random offsets, so repeated calls give parallelograms of different
    ''' sizes. It records 12 in monnum and makes Button19 visible, whose handler opens Form27 and
    ''' Form108.
    ''' </summary>
    Public Overloads Sub mon12()
        Call Syoki()
        Button19.Show()
        monnum = 12
        ' Clears g over 1300x600 and pg over 600x600; Button8 clears the same sizes between
        ' problems.
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        Dim S(20) As String
        ' VB names are case-insensitive, so the x, y, A, B and C used below are these locals. A, B
        ' and C start as three-element arrays but each function result replaces them outright.
        Dim X(10), Y(10), a(2), b(2), c(2) As Integer
        Dim X0 As Integer = 300
        Dim Y0 As Integer = 300
        ' X(8) and Y(8) are 100 plus ten times rnd.Next(0, 3), and X(9) is 200 plus the same kind
        ' of step. They only place the corners, and X(8), Y(8) are later overwritten by point H.
        y(8) = 100 + rnd.Next(0, 3) * 10
        x(8) = 100 + rnd.Next(0, 3) * 10
        x(9) = 200 + rnd.Next(0, 3) * 10
        ' Corners sit around (300,300) with AD and BC both horizontal and both X(8)+X(9) long, so
        ' ABCD is a parallelogram. Example with X(8)=110, Y(8)=100, X(9)=200: A=(190,200),
        ' B=(100,400), C=(410,400), D=(500,200), and AD and BC are both 310 long.
        X(1) = X0 - X(8) : Y(1) = Y0 - Y(8)
        X(2) = X0 - X(9) : Y(2) = Y0 + Y(8)
        X(3) = X0 + X(8) : Y(3) = Y0 + Y(8)
        X(4) = X0 + X(9) : Y(4) = Y0 - Y(8)
        pg.DrawLine(pen2b, X(1), Y(1), X(2), Y(2))
        pg.DrawLine(pen2b, X(2), Y(2), X(3), Y(3))
        pg.DrawLine(pen2b, X(3), Y(3), X(4), Y(4))
        pg.DrawLine(pen2b, X(4), Y(4), X(1), Y(1))
        ' Labels for A and B sit left of their corners and those for C and D to the right, each
        ' raised 22 pixels.
        pg.DrawString("A", fntc, Brushes.Black, X(1) - 40, Y(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, X(2) - 40, Y(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, X(3) + 5, Y(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, X(4) + 5, Y(4) - 22)
        ' Each of E to H pairs two corners. For E, the middle argument of the first Nitoubunsen
        ' call is A and of the second is B, and Kouten gets A with the first result and B with the
        ' second. F uses C and B, G uses C and D, and H uses A and D in the same pattern.
        B = Nitoubunsen(X(2), Y(2), X(1), Y(1), X(4), Y(4))
        C = Nitoubunsen(X(1), Y(1), X(2), Y(2), X(3), Y(3))
        A = Kouten(X(1), Y(1), B(1), B(2), X(2), Y(2), C(1), C(2))
        X(5) = A(1) : Y(5) = A(2)
        pg.DrawString("E", fntc, Brushes.Black, X(5) - 40, Y(5) - 22)

        B = Nitoubunsen(X(2), Y(2), X(3), Y(3), X(4), Y(4))
        C = Nitoubunsen(X(1), Y(1), X(2), Y(2), X(3), Y(3))
        A = Kouten(X(3), Y(3), B(1), B(2), X(2), Y(2), C(1), C(2))
        X(6) = A(1) : Y(6) = A(2)
        pg.DrawString("F", fntc, Brushes.Black, X(6) - 22, Y(6) - 40)

        B = Nitoubunsen(X(2), Y(2), X(3), Y(3), X(4), Y(4))
        C = Nitoubunsen(X(1), Y(1), X(4), Y(4), X(3), Y(3))
        A = Kouten(X(3), Y(3), B(1), B(2), X(4), Y(4), C(1), C(2))
        X(7) = A(1) : Y(7) = A(2)
        pg.DrawString("G", fntc, Brushes.Black, X(7) + 5, Y(7) - 15)
        B = Nitoubunsen(X(2), Y(2), X(1), Y(1), X(4), Y(4))
        C = Nitoubunsen(X(1), Y(1), X(4), Y(4), X(3), Y(3))
        A = Kouten(X(1), Y(1), B(1), B(2), X(4), Y(4), C(1), C(2))
        ' Storing H in X(8), Y(8) discards the random offset; no later line reads that offset.
        X(8) = A(1) : Y(8) = A(2)
        pg.DrawString("H", fntc, Brushes.Black, X(8) - 22, Y(8) + 5)

        ' Joins each derived point to the two corners it was built from, for example E to A and B.
        pg.DrawLine(pen2b, X(5), Y(5), X(1), Y(1))
        pg.DrawLine(pen2b, X(2), Y(2), X(5), Y(5))
        pg.DrawLine(pen2b, X(2), Y(2), X(6), Y(6))
        pg.DrawLine(pen2b, X(3), Y(3), X(6), Y(6))
        pg.DrawLine(pen2b, X(3), Y(3), X(7), Y(7))
        pg.DrawLine(pen2b, X(4), Y(4), X(7), Y(7))
        pg.DrawLine(pen2b, X(8), Y(8), X(1), Y(1))
        pg.DrawLine(pen2b, X(8), Y(8), X(4), Y(4))

        ' S(1) is the fill-in version of the question and S(20) the plain proof version. Both
        ' reach monst through the loop below, but only S(1) to S(11) are drawn here.
        S(1) = "　下の文は，$□$ABCDの各角の二等分線との交点をE,F,G,Hとしたとき，四角形EFGHは長方形になることを証明したものである。(　　)に適語を入れなさい。"
        S(20) = "　$□$ABCDの各角の二等分線との交点をE,F,G,Hとしたとき，四角形EFGHは長方形になることを証明しなさい。"

        ' stkota holds the complete proof one line per entry, and stkota(n) is the filled-in form
        ' of S(n) for n from 2 to 11.
        stkota(1) = "　下の文は，$□$ABCDの各角の二等分線との交点をE,F,G,Hとしたとき，四角形EFGHは長方形になることを証明したものである。(　　)に適語を入れなさい。"
        stkota(2) = "辺ADの側に点Iをとると,∠IAB+∠BAD=180°・・・・①"
        stkota(3) = "AD//BCより，錯角が等しいから,∠IAB=∠ABC・・・・②"
        stkota(4) = "①,②より∠ABC+∠BAD=180°・・・・③"
        stkota(5) = "二等分線より,∠ABE=#1/2#∠ABC,∠BAE=#1/2#BAD・・・・④"
        stkota(6) = "③,④より,∠ABE+∠BAE=90°・・・・⑤"
        stkota(7) = "三角形の外角はそれに隣り合わない２つの内角の和であるから，"
        stkota(8) = "　∠AEH=90°"
        stkota(9) = "また，対頂角は等しいから，∠HEF=90°"
        stkota(10) = "同様にして,∠EFG=90°,∠FGH=90°,∠GHE＝90°"
        stkota(11) = "よって，４つの角が等しいから，四角形EFGHは長方形である。"


        ' Each blank (n) in S(2) to S(11) is answered by mkota(n). For example, blank (1) in S(2)
        ' is answered by mkota(1) = "180", matching the 180° in stkota(2).
        S(2) = "辺ADの側に点Iをとると,∠IAB+∠BAD=( 1 )°・・・・①"
        S(3) = "AD//BCより，錯角が等しいから,( 2 )=∠ABC・・・・②"
        S(4) = "①,②より,( 3 )・・・・③"
        S(5) = "二等分線より,∠ABE=#1/2#( 4 ),( 5 )=#1/2#BAD・・・・④"
        S(6) = "③,④より,( 6 )・・・・⑤"
        S(7) = "三角形の外角はそれに隣り合わない( 7 )であるから，"
        S(8) = "　∠AEH=( 8 )°"
        S(9) = "また，対頂角は等しいから，( 9 )=90°"
        S(10) = "同様にして,∠EFG=90°,∠FGH=90°,( 10 )"
        S(11) = "よって，( 11 )が等しいから，四角形EFGHは長方形である。"


        mkota(1) = "180"
        mkota(2) = "∠IAB"
        mkota(3) = "∠ABC+∠BAD=180°"
        mkota(4) = "∠ABC"
        mkota(5) = "∠BAE"
        mkota(6) = "∠ABE+∠BAE=90°"
        mkota(7) = "２つの内角の和"
        mkota(8) = "90"
        mkota(9) = "∠HEF"
        mkota(10) = "∠GHE＝90°"
        mkota(11) = "４つの角"



        ' pic is placed at (800,-10) and scaled to 500x500; miti(18), miti(19) and miti(17) below
        ' repeat these numbers.
        g.DrawImage(pic, 800, -10, 500, 500)

        ' Answer lines are drawn at y from 100 to 460 in steps of 40, the same values stored in
        ' miti(2) to miti(11). The width argument 45 is repeated in miti(20).
        Call Gyou2(0, 0, "問", 5)
        Call Gyou2(20, 0, S(1), 46)
        Call Gyou2(60, 100, S(2), 45)
        Call Gyou2(60, 140, S(3), 45)
        Call Gyou2(60, 180, S(4), 45)
        Call Gyou2(60, 220, S(5), 45)
        Call Gyou2(60, 260, S(6), 45)
        Call Gyou2(60, 300, S(7), 45)
        Call Gyou2(60, 340, S(8), 45)
        Call Gyou2(60, 380, S(9), 45)
        Call Gyou2(60, 420, S(10), 45)
        Call Gyou2(60, 460, S(11), 45)

        ' itist packs a row and an x position: Button7 takes the thousands digit as the row and
        ' the remainder as the x offset, so 1500 means row 1 at x 500.
        itist(1) = 0
        itist(2) = 200
        itist(3) = 500
        itist(4) = 800
        itist(5) = 1000
        itist(6) = 1200
        itist(7) = 1500
        itist(8) = 1800
        itist(9) = 2000
        itist(10) = 2200
        itist(11) = 2500
        ' Copies all 20 slots, including unset ones. S is a fresh local, so monst(12) to monst(19)
        ' become Nothing here.
        For m = 1 To 20
            monst(m) = S(m)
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
        ' miti(16) = 3 sends Button7 into its Case 3 branch.
        miti(16) = 3
        miti(17) = 500
        miti(18) = 800
        miti(19) = -10
        miti(20) = 45
        ' Assigned last, after every drawing call and all the array setup.
        PictureBox1.Image = img
    End Sub
    ''' <summary>
    ''' Buttons map to problems out of numeric order: Button1 to mon1, Button2 to mon2, Button3 to
    ''' mon3, Button6 to mon4, Button5 to mon5, Button4 to mon6, Button12 to mon7, Button11 to mon8,
    ''' Button10 to mon9, Button15 to mon10, Button14 to mon11 and Button13 to mon12.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        mon1()
    End Sub

    ''' <summary>
    ''' Draws the answers of the problem built last, with the layout chosen by miti(16). Cases 2, 3
    ''' and 4 run the same loop over answers 1 to 13.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Select Case miti(16)
            Case 2
                For i = 1 To 13
                    ' In VB a Nothing string compares equal to "", so answers that were never set
                    ' are skipped as well as empty ones.
                    If mkota(i) <> "" Then
                        ' Example for mon12: itist(7) = 1500 falls in 1000 To 1999 and gives
                        ' Gyou23(500, 50, "(7) ２つの内角の和", 44). Values of 3000 or more match no case
                        ' and are not drawn, while negative values take the first branch.
                        Select Case itist(i)
                            Case Is < 1000
                                Call Gyou23(itist(i), 0, "(" + i.ToString + ") " + mkota(i), 44)
                            Case 1000 To 1999
                                Call Gyou23(itist(i) - 1000, 50, "(" + i.ToString + ") " + mkota(i), 44)
                            Case 2000 To 2999
                                Call Gyou23(itist(i) - 2000, 100, "(" + i.ToString + ") " + mkota(i), 44)
                        End Select
                    End If
                Next
            Case 3
                For j = 1 To 13
                    If mkota(j) <> "" Then
                        Select Case itist(j)
                            Case Is < 1000
                                Call Gyou23(itist(j), 0, "(" + j.ToString + ") " + mkota(j), 44)
                            Case 1000 To 1999
                                Call Gyou23(itist(j) - 1000, 50, "(" + j.ToString + ") " + mkota(j), 44)
                            Case 2000 To 2999
                                Call Gyou23(itist(j) - 2000, 100, "(" + j.ToString + ") " + mkota(j), 44)
                        End Select
                    End If
                Next
            Case 4
                For k = 1 To 13
                    If mkota(k) <> "" Then
                        Select Case itist(k)
                            Case Is < 1000
                                Call Gyou23(itist(k), 0, "(" + k.ToString + ") " + mkota(k), 44)
                            Case 1000 To 1999
                                Call Gyou23(itist(k) - 1000, 50, "(" + k.ToString + ") " + mkota(k), 44)
                            Case 2000 To 2999
                                Call Gyou23(itist(k) - 2000, 100, "(" + k.ToString + ") " + mkota(k), 44)
                        End Select
                    End If
                Next
            ' Any other miti(16), including 0, draws stkota(2) to stkota(4) in one column 40
            ' pixels apart and stkota(5) to stkota(7) in a second column shifted 400 to the right.
            ' It then draws mkota(1) after a label at (750,90).
            Case Else

                For i = 2 To 4
                    If stkota(i) <> "" Then
                        Call Gyou23(itist(i), (i - 2) * 40, stkota(i), 25)
                    End If
                Next
                For j = 5 To 7
                    If stkota(j) <> "" Then
                        Call Gyou23(itist(j) + 400, (j - 5) * 40, stkota(j), 25)
                    End If
                Next
                Call Gyou23(750, 90, "     答え" + mkota(1), 20)
        End Select
        ' Set after all Gyou23 calls, in whichever branch ran.
        PictureBox3.Image = img3
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Call mon2()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Call mon3()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Call mon4()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Call mon5()

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Call mon6()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Call mon7()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Call mon8()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Call mon9()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Call mon10()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Call mon11()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Call mon12()
    End Sub


    ''' <summary>
    ''' Reads three groups of twelve radio buttons, RadioButton3–14, 15–26 and 27–38, into a(1) to
    ''' a(3) as problem numbers 1 to 12. If several in a group are checked the last one wins. If
    ''' none is, that entry stays 0 and no mon routine runs for it, but the copy below still takes
    ''' whatever the shared arrays last held.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim a(3) As Integer
        If RadioButton3.Checked = True Then a(1) = 1
        If RadioButton4.Checked = True Then a(1) = 2
        If RadioButton5.Checked = True Then a(1) = 3
        If RadioButton6.Checked = True Then a(1) = 4
        If RadioButton7.Checked = True Then a(1) = 5
        If RadioButton8.Checked = True Then a(1) = 6
        If RadioButton9.Checked = True Then a(1) = 7
        If RadioButton10.Checked = True Then a(1) = 8
        If RadioButton11.Checked = True Then a(1) = 9
        If RadioButton12.Checked = True Then a(1) = 10
        If RadioButton13.Checked = True Then a(1) = 11
        If RadioButton14.Checked = True Then a(1) = 12

        If RadioButton15.Checked = True Then a(2) = 1
        If RadioButton16.Checked = True Then a(2) = 2
        If RadioButton17.Checked = True Then a(2) = 3
        If RadioButton18.Checked = True Then a(2) = 4
        If RadioButton19.Checked = True Then a(2) = 5
        If RadioButton20.Checked = True Then a(2) = 6
        If RadioButton21.Checked = True Then a(2) = 7
        If RadioButton22.Checked = True Then a(2) = 8
        If RadioButton23.Checked = True Then a(2) = 9
        If RadioButton24.Checked = True Then a(2) = 10
        If RadioButton25.Checked = True Then a(2) = 11
        If RadioButton26.Checked = True Then a(2) = 12

        If RadioButton27.Checked = True Then a(3) = 1
        If RadioButton28.Checked = True Then a(3) = 2
        If RadioButton29.Checked = True Then a(3) = 3
        If RadioButton30.Checked = True Then a(3) = 4
        If RadioButton31.Checked = True Then a(3) = 5
        If RadioButton32.Checked = True Then a(3) = 6
        If RadioButton33.Checked = True Then a(3) = 7
        If RadioButton34.Checked = True Then a(3) = 8
        If RadioButton35.Checked = True Then a(3) = 9
        If RadioButton36.Checked = True Then a(3) = 10
        If RadioButton37.Checked = True Then a(3) = 11
        If RadioButton38.Checked = True Then a(3) = 12
        ' Problems are built one at a time because every mon routine writes the same shared arrays
        ' and surfaces. Each result is copied out before the next call overwrites it.
        Select Case a(1)


            Case 1
                Call mon1()
            Case 2
                Call mon2()
            Case 3
                Call mon3()
            Case 4
                Call mon4()
            Case 5
                Call mon5()
            Case 6
                Call mon6()
            Case 7
                Call mon7()
            Case 8
                Call mon8()
            Case 9
                Call mon9()
            Case 10
                Call mon10()
            Case 11
                Call mon11()
            Case 12
                Call mon12()
        End Select
        ' The first problem fills slots 1–20 of mondai, monstkota, monkotas and moniti; the later
        ' copies use offsets 20 and 40.
        For i = 1 To 20
            mondai(i) = monst(i)
            monstkota(i) = stkota(i)
            monkotas(i) = mkota(i)
            moniti(i) = miti(i)
        Next
        ' Snapshots pic, img4 and img5 into the first problem's surfaces, then clears pg, g4 and
        ' g5 to white before the next problem. mon12 itself clears only g and pg.
        g4c1.DrawImage(pic, 0, 0)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        g4k1.DrawImage(img4, 0, 0)
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)
        g51.DrawImage(img5, 0, 0)
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        Select Case a(2)
            Case 1
                Call mon1()
            Case 2
                Call mon2()
            Case 3
                Call mon3()
            Case 4
                Call mon4()
            Case 5
                Call mon5()
            Case 6
                Call mon6()
            Case 7
                Call mon7()
            Case 8
                Call mon8()
            Case 9
                Call mon9()
            Case 10
                Call mon10()
            Case 11
                Call mon11()
            Case 12
                Call mon12()
        End Select
        For i = 1 To 20
            mondai(i + 20) = monst(i)
            monstkota(i + 20) = stkota(i)
            monkotas(i + 20) = mkota(i)
            moniti(i + 20) = miti(i)
        Next
        ' The same three snapshots and clears for the second problem, in a different order.
        g52.DrawImage(img5, 0, 0)
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        g4c2.DrawImage(pic, 0, 0)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        g4k2.DrawImage(img4, 0, 0)
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)
        Select Case a(3)
            Case 1
                Call mon1()
            Case 2
                Call mon2()
            Case 3
                Call mon3()
            Case 4
                Call mon4()
            Case 5
                Call mon5()
            Case 6
                Call mon6()
            Case 7
                Call mon7()
            Case 8
                Call mon8()
            Case 9
                Call mon9()
            Case 10
                Call mon10()
            Case 11
                Call mon11()
            Case 12
                Call mon12()
        End Select
        ' The third problem fills slots 41–60.
        For i = 1 To 20
            mondai(i + 40) = monst(i)
            monstkota(i + 40) = stkota(i)
            monkotas(i + 40) = mkota(i)
            moniti(i + 40) = miti(i)
        Next
        g4c3.DrawImage(pic, 0, 0)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        g4k3.DrawImage(img4, 0, 0)
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)
        g53.DrawImage(img5, 0, 0)
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        ' Each form is closed before it is shown, so a form that is already open is opened again
        ' rather than left as it was.
        Form62.Close()
        Form62.Show()
        Form63.Close()
        Form63.Show()
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Form64.Close()
        Form64.Show()
    End Sub
    ''' <summary>
    ''' Closing this form also closes the listed companion forms.
    ''' </summary>
    Private Sub Form61_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Form109.Close()
        Form103.Close()
        Form106.Close()
        Form107.Close()
        Form108.Close()
        Form25.Close()
        Form26.Close()
        Form27.Close()
        Form28.Close()
        Form29.Close()
        Form105.Close()
    End Sub


    ''' <summary>
    ''' Reopens Form27 and then Form103.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Form27.Close()
        Form27.Show()
        Form103.Close()
        Form103.Show()
    End Sub

    ''' <summary>
    ''' Reopens Form103 alone.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Form103.Close()
        Form103.Show()


    End Sub

    ''' <summary>
    ''' Reopens Form108 and then Form109.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Form108.Close()
        Form108.Show()
        Form109.Close()
        Form109.Show()
    End Sub

    ''' <summary>
    ''' This is the button that mon12 makes visible; it reopens Form27 and Form108.
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Form27.Close()
        Form27.Show()
        Form108.Close()
        Form108.Show()

    End Sub

    ''' <summary>
    ''' Reopens Form108, Form27 and Form100 in that order.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Form108.Close()
        Form108.Show()
        Form27.Close()
        Form27.Show()
        Form100.Close()
        Form100.Show()

    End Sub
End Class
