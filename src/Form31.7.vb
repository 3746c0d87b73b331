' Builds geometry worksheet questions and assembles up to three of them into a set shown on other
' forms. mon12 draws a randomised parallelogram with its diagonals, writes a fill-in-the-blank
' congruence proof, and fills the form-level arrays (monst, stkota, mkota, itist, miti) that
' Button7 and Button8 read afterwards. Because every builder writes into the same shared arrays
' and drawing surfaces, Button8 must copy those arrays and images out after each builder and
' before the next one runs. Button7 lays out the mkota or stkota text at positions decoded from
' itist, choosing its layout by miti(16).
Partial Public Class Form31
    Inherits System.Windows.Forms.Form

    Public Sub mon12()

        ' Syoki runs before anything here is assigned, so every value set below is what Button7
        ' and Button8 read until another builder runs.
        Syoki()
        ' This makes Button17 visible for this question; its handler reopens Form108.
        Button17.Show()

        ' The upper bound is 20, giving slots 0 to 20. Only 1 to 9 and 20 are filled, so slots 10
        ' to 19 stay Nothing when copied into monst.
        Dim mon As String() = New String(20) {}

        monnum = 12
        ' Both areas are whitened first so no drawing from the previous question stays under the
        ' new figure.
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        ' Indexes 1 to 4 hold the vertices A to D. Index 8 holds the shared vertical and short
        ' horizontal offset, and index 9 holds the long horizontal offset.
        Dim jx(10) As Integer
        Dim jy(10) As Integer

        Dim sx As Integer = 300
        Dim sy As Integer = 300

        ' rnd.Next(0, 3) returns 0, 1 or 2, so jy(8) and jx(8) are 100, 110 or 120, and jx(9) is
        ' 200, 210 or 220.
        jy(8) = 100 + rnd.Next(0, 3) * 10
        jx(8) = 100 + rnd.Next(0, 3) * 10
        jx(9) = 200 + rnd.Next(0, 3) * 10

        ' A and C, and likewise B and D, are mirror points through (300, 300), so both diagonals
        ' cross there and the shape is always a parallelogram. Example: jx(8)=110, jy(8)=100,
        ' jx(9)=210 gives A(190,200), B(90,400), C(410,400), D(510,200). AD and BC are then both
        ' horizontal and 320 long.
        jx(1) = sx - jx(8)
        jy(1) = sy - jy(8)
        jx(2) = sx - jx(9)
        jy(2) = sy + jy(8)
        jx(3) = sx + jx(8)
        jy(3) = sy + jy(8)
        jx(4) = sx + jx(9)
        jy(4) = sy - jy(8)


        ' The sides are drawn in the order A-B-C-D and back to A.
        pg.DrawLine(pen2b, jx(1), jy(1), jx(2), jy(2))
        pg.DrawLine(pen2b, jx(2), jy(2), jx(3), jy(3))
        pg.DrawLine(pen2b, jx(3), jy(3), jx(4), jy(4))
        pg.DrawLine(pen2b, jx(4), jy(4), jx(1), jy(1))

        ' A and B are labelled 45 px to the left of their vertex, C and D 5 px to the right, and
        ' all four 22 px above it.
        pg.DrawString("A", fntc, Brushes.Black, jx(1) - 45, jy(1) - 22)
        pg.DrawString("B", fntc, Brushes.Black, jx(2) - 45, jy(2) - 22)
        pg.DrawString("C", fntc, Brushes.Black, jx(3) + 5, jy(3) - 22)
        pg.DrawString("D", fntc, Brushes.Black, jx(4) + 5, jy(4) - 22)

        ' These are the diagonals BD and AC. By the point symmetry above they meet at (300, 300).
        pg.DrawLine(pen2b, jx(4), jy(4), jx(2), jy(2))
        pg.DrawLine(pen2b, jx(1), jy(1), jx(3), jy(3))

        ' The label O lands at (280, 310), just below and left of the crossing point.
        pg.DrawString("O", fntc, Brushes.Black, sx - 20, sx + 10)

        ' mon(1) is the prompt with blanks and mon(20) is a wording that asks for the whole proof.
        ' stkota(1) repeats mon(1).
        mon(1) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOD≡△COBを証明したものである。(　　)に適語を入れなさい。"
        mon(20) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOD≡△COBを証明しなさい。"
        stkota(1) = "　下の文は，$□$ABCDに対角線BDとACをひき，対角線の交点を点Oとしたとき，△AOD≡△COBを証明したものである。(　　)に適語を入れなさい。"
        ' Lines mon(2) to mon(9) carry the numbered blanks ( 1 ) to ( 10 ). stkota(2) to stkota(9)
        ' are the same lines filled in, and mkota(n) is the text for blank n. For example, blank (
        ' 5 ) in mon(4) takes mkota(5) "∠OCB", which matches stkota(4).
        mon(2) = "△AODと( 1 )で，"
        mon(3) = "　( 2 )//( 3 )より，( 4 )は等しいから"
        mon(4) = "　　∠OAD=( 5 )・・・・①"
        mon(5) = "　　( 6 )・・・・・②"
        mon(6) = "　平行四辺形の( 7 )は等しいから"
        mon(7) = "　　( 8 )・・・・・・③"
        mon(8) = "①,②,③より，( 9 )がそれぞれ等しいから"
        mon(9) = "　( 10 )"
        stkota(2) = "△AODと△COBで，"
        stkota(3) = "　AD//BCより，錯角は等しいから"
        stkota(4) = "　　∠OAD=∠OCB・・・・①"
        stkota(5) = "　　∠ODA=∠OBC・・・・・②"
        stkota(6) = "　平行四辺形の対辺は等しいから"
        stkota(7) = "　　AD=CB・・・・・・③"
        stkota(8) = "①,②,③より，１組の辺とその両端の角がそれぞれ等しいから"
        stkota(9) = "　△AOD≡△COB"
        mkota(1) = "△COB"
        mkota(2) = "AD"
        mkota(3) = "BC"
        mkota(4) = "錯角"
        mkota(5) = "∠OCB"
        mkota(6) = "∠ODA=∠OBC"
        mkota(7) = "対辺"
        mkota(8) = "AD=CB"
        mkota(9) = "１組の辺とその両端の角"
        mkota(10) = "△AOD≡△COB"

        ' The image is scaled into a 500 by 500 box at (775, 50). These are the same numbers
        ' stored in miti(18) and miti(19).
        g.DrawImage(pic, 775, 50, 500, 500)

        ' The body lines sit at x 60 with y running from 100 to 380 in steps of 40. These are the
        ' values later stored in miti(2) to miti(9), and the last argument 35 matches miti(20).
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, mon(1), 46)
        Gyou2(60, 100, mon(2), 35)
        Gyou2(60, 140, mon(3), 35)
        Gyou2(60, 180, mon(4), 35)
        Gyou2(60, 220, mon(5), 35)
        Gyou2(60, 260, mon(6), 35)
        Gyou2(60, 300, mon(7), 35)
        Gyou2(60, 340, mon(8), 35)
        Gyou2(60, 380, mon(9), 35)

        ' Button7 decodes each itist value into a row and an x offset. Below 1000 gives row y 0;
        ' 1000 to 1999 gives y 50 with x = value - 1000; 2000 to 2999 gives y 100 with x = value -
        ' 2000. For example, itist(5)=1000 places entry 5 at (0, 50), and itist(10)=2500 places
        ' entry 10 at (500, 100).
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

        ' Only the question lines are copied here; the answer arrays are copied by Button8
        ' directly.
        For i As Integer = 1 To 20
            monst(i) = mon(i)
        Next

        ' miti(2) to miti(12) are y positions spaced 40 apart starting at 100.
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

        ' miti(16)=3 makes Button7 take its Case 3 branch for this question.
        miti(16) = 3
        miti(17) = 500
        miti(18) = 775
        miti(19) = 50
        miti(20) = 35

        PictureBox1.Image = img


    End Sub

    ''' <summary>
    ''' Each button handler below just runs one builder. Button numbers do not follow builder order;
    ''' for example, Button6 runs mon4 and Button4 runs mon6.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        mon1()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click


        ' miti(16) holds whatever the most recent builder stored. Cases 2, 3 and 4 have identical
        ' bodies and print each mkota(i) for i from 1 to 11 as "(i) text". An itist value of 3000
        ' or more matches no case and draws nothing.
        Select Case miti(16)
            Case 2
                For i As Integer = 1 To 11
                    ' In VB string comparison Nothing equals "", so entries never assigned are
                    ' skipped as well as empty ones.
                    If mkota(i) <> "" Then

                        Select Case itist(i)
                            Case Is < 1000
                                Gyou23(itist(i), 0, "(" & i.ToString & ") " & mkota(i), 44)
                            Case 1000 To 1999
                                Gyou23(itist(i) - 1000, 50, "(" & i.ToString & ") " & mkota(i), 44)
                            Case 2000 To 2999
                                Gyou23(itist(i) - 2000, 100, "(" & i.ToString & ") " & mkota(i), 44)
                        End Select

                    End If
                Next
            Case 3
                For i As Integer = 1 To 11
                    If mkota(i) <> "" Then

                        Select Case itist(i)
                            Case Is < 1000
                                Gyou23(itist(i), 0, "(" & i.ToString & ") " & mkota(i), 44)
                            Case 1000 To 1999
                                Gyou23(itist(i) - 1000, 50, "(" & i.ToString & ") " & mkota(i), 44)
                            Case 2000 To 2999
                                Gyou23(itist(i) - 2000, 100, "(" & i.ToString & ") " & mkota(i), 44)
                        End Select

                    End If
                Next
            Case 4
                For i As Integer = 1 To 11
                    If mkota(i) <> "" Then

                        Select Case itist(i)
                            Case Is < 1000
                                Gyou23(itist(i), 0, "(" & i.ToString & ") " & mkota(i), 44)
                            Case 1000 To 1999
                                Gyou23(itist(i) - 1000, 50, "(" & i.ToString & ") " & mkota(i), 44)
                            Case 2000 To 2999
                                Gyou23(itist(i) - 2000, 100, "(" & i.ToString & ") " & mkota(i), 44)
                        End Select

                    End If
                Next
            ' Any other miti(16) value prints the completed lines instead. stkota(2) to stkota(4)
            ' go at x = itist(i) with y 0, 40 and 80, stkota(5) to stkota(7) at itist(i) + 400 on
            ' the same three rows, and mkota(1) goes at (750, 90).
            Case Else
                For i As Integer = 2 To 4
                    If stkota(i) <> "" Then
                        Gyou23(itist(i), (i - 2) * 40, stkota(i), 25)
                    End If
                Next
                For i As Integer = 5 To 7
                    If stkota(i) <> "" Then
                        Gyou23(itist(i) + 400, (i - 5) * 40, stkota(i), 25)
                    End If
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

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        mon12()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        ' sonota(1) to sonota(3) pick the builder for the first, second and third question. If no
        ' radio in a group is checked the entry stays 0, no builder runs, and the copy loop stores
        ' whatever the previous builder left in the shared arrays.
        Dim sonota As Integer() = New Integer(3) {}

        ' RadioButton3 to 14, 15 to 26 and 27 to 38 map to builders 1 to 12 for the three
        ' questions. If more than one in a range were checked, the later line would win.
        If RadioButton3.Checked Then sonota(1) = 1
        If RadioButton4.Checked Then sonota(1) = 2
        If RadioButton5.Checked Then sonota(1) = 3
        If RadioButton6.Checked Then sonota(1) = 4
        If RadioButton7.Checked Then sonota(1) = 5
        If RadioButton8.Checked Then sonota(1) = 6
        If RadioButton9.Checked Then sonota(1) = 7
        If RadioButton10.Checked Then sonota(1) = 8
        If RadioButton11.Checked Then sonota(1) = 9
        If RadioButton12.Checked Then sonota(1) = 10
        If RadioButton13.Checked Then sonota(1) = 11
        If RadioButton14.Checked Then sonota(1) = 12
        If RadioButton15.Checked Then sonota(2) = 1
        If RadioButton16.Checked Then sonota(2) = 2
        If RadioButton17.Checked Then sonota(2) = 3
        If RadioButton18.Checked Then sonota(2) = 4
        If RadioButton19.Checked Then sonota(2) = 5
        If RadioButton20.Checked Then sonota(2) = 6
        If RadioButton21.Checked Then sonota(2) = 7
        If RadioButton22.Checked Then sonota(2) = 8
        If RadioButton23.Checked Then sonota(2) = 9
        If RadioButton24.Checked Then sonota(2) = 10
        If RadioButton25.Checked Then sonota(2) = 11
        If RadioButton26.Checked Then sonota(2) = 12
        If RadioButton27.Checked Then sonota(3) = 1
        If RadioButton28.Checked Then sonota(3) = 2
        If RadioButton29.Checked Then sonota(3) = 3
        If RadioButton30.Checked Then sonota(3) = 4
        If RadioButton31.Checked Then sonota(3) = 5
        If RadioButton32.Checked Then sonota(3) = 6
        If RadioButton33.Checked Then sonota(3) = 7
        If RadioButton34.Checked Then sonota(3) = 8
        If RadioButton35.Checked Then sonota(3) = 9
        If RadioButton36.Checked Then sonota(3) = 10
        If RadioButton37.Checked Then sonota(3) = 11
        If RadioButton38.Checked Then sonota(3) = 12


        Select Case sonota(1)
            Case 1
                mon1()
            Case 2
                mon2()
            Case 3
                mon3()
            Case 4
                mon4()
            Case 5
                mon5()
            Case 6
                mon6()
            Case 7
                mon7()
            Case 8
                mon8()
            Case 9
                mon9()
            Case 10
                mon10()
            Case 11
                mon11()
            Case 12
                mon12()
        End Select

        ' The first question fills slots 1 to 20 of the set arrays. The copy must come before the
        ' next builder overwrites monst, stkota, mkota and miti.
        For i As Integer = 1 To 20

            mondai(i) = monst(i)
            monstkota(i) = stkota(i)
            monkotas(i) = mkota(i)
            moniti(i) = miti(i)

        Next

        ' Each DrawImage copy happens before the FillRectangle that follows it, so the first set
        ' of images holds this question. The whitening then keeps it out of the second question's
        ' drawing.
        g4c1.DrawImage(pic, 0, 0)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        g4k1.DrawImage(img4, 0, 0)
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)
        g51.DrawImage(img5, 0, 0)
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)


        Select Case sonota(2)
            Case 1
                mon1()
            Case 2
                mon2()
            Case 3
                mon3()
            Case 4
                mon4()
            Case 5
                mon5()
            Case 6
                mon6()
            Case 7
                mon7()
            Case 8
                mon8()
            Case 9
                mon9()
            Case 10
                mon10()
            Case 11
                mon11()
            Case 12
                mon12()
        End Select

        For i As Integer = 1 To 20

            ' Adding 20 puts the second question in slots 21 to 40; for example, mondai(25)
            ' receives monst(5). The third loop adds 40, for slots 41 to 60.
            mondai(i + 20) = monst(i)
            monstkota(i + 20) = stkota(i)
            monkotas(i + 20) = mkota(i)
            moniti(i + 20) = miti(i)

        Next
        g52.DrawImage(img5, 0, 0)
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        g4c2.DrawImage(pic, 0, 0)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        g4k2.DrawImage(img4, 0, 0)
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)

        Select Case sonota(3)
            Case 1
                mon1()
            Case 2
                mon2()
            Case 3
                mon3()
            Case 4
                mon4()
            Case 5
                mon5()
            Case 6
                mon6()
            Case 7
                mon7()
            Case 8
                mon8()
            Case 9
                mon9()
            Case 10
                mon10()
            Case 11
                mon11()
            Case 12
                mon12()
        End Select

        For i As Integer = 1 To 20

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

        ' Closing before showing makes each form open again with the newly stored set rather than
        ' just coming to the front.
        Form32.Close()
        Form32.Show()
        Form33.Close()
        Form33.Show()

    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Form34.Close()
        Form34.Show()
    End Sub

    ''' <summary>
    ''' The helper forms are closed with this one so none of them stays open on its own.
    ''' </summary>
    Private Sub Form31_Closed(sender As Object, e As EventArgs) Handles Me.Closed

        Form109.Close()


        Form103.Close()
        Form106.Close()
        Form107.Close()
        Form108.Close()
        Form18.Close()
        Form19.Close()
        Form100.Close()
        Form101.Close()
        Form102.Close()
        Form104.Close()
        Form105.Close()

    End Sub

    ''' <summary>
    ''' Each of the three forms is closed before Show, so it reopens rather than only being brought
    ''' forward.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Form103.Close()
        Form103.Show()
        Form106.Close()
        Form106.Show()
        Form107.Close()
        Form107.Show()
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Form108.Close()
        Form108.Show()
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Form109.Close()
        Form109.Show()
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs)
        Form103.Close()
        Form103.Show()
        Form106.Close()
        Form106.Show()
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs)
    End Sub

End Class
