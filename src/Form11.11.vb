' Builds exercise 7, a triangle-congruence question: it chooses a random order of D, E and F and a
' random set of equality flags, draws triangle ABC and a congruent copy, writes three fill-in
' sentences on the congruence conditions plus a fourth question, and stores the answers. Mon7
' works only through form-level state: it paints the g, g3, g4 and pg surfaces, copies img2 and
' img22 right after SankakuW and Sankaku2WToData run, and fills mkota, stkota, monst, miti and
' itist. Order matters: syoki runs first, img2 is copied only after SankakuW, img22 only after
' Sankaku2WToData, and PictureBox1 receives img last.
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bitmap copied twice after SankakuW: scaled to 300x300 at (700,100) on g, and unscaled at
    ''' (0,0) on g4.
    ''' </summary>
    Dim img2 As Bitmap

    ''' <summary>
    ''' Sets monnum to 7 and fills the answers mkota(1) to mkota(4) and the texts stkota(1) to
    ''' stkota(9).
    ''' </summary>
    Sub mon7()
        syoki()
        Button22.Show()
        ' Only slots 1 to 9 get text; slot 0 is never used, and slots 10 to 20 stay Nothing until
        ' the copy into monst.
        Dim htmlString(20) As String
        Dim i As Integer
        Dim l1x As Integer
        Dim l1y As Integer
        Dim l2x As Integer
        Dim l2y As Integer
        Dim l3x As Integer
        Dim l3y As Integer
        ' Drawn as rnd.Next(0, 12) * 30, so it is a multiple of 30 from 0 to 330; a draw of 5
        ' gives 150. Only Sankaku2WToData reads it.
        Dim kakudo As Integer
        monnum = 7
        ' Clears PictureBox3 to white over its full size, then shows img3 in it.
        g3.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
        PictureBox3.Image = img3
        ' Index 0 of okisaPt and Pt is never read; okisa and SankakuWData replace these arrays,
        ' and slots 1 to 6 are read as three x,y pairs.
        Dim okisaPt(6) As Integer
        Dim Pt(6) As Integer
        Dim llstr(3) As String
        g.FillRectangle(Brushes.White, 0, 0, 1300, 600) '背景白にする
        ' The fixed arguments 250, 350 and 20 give the three points of triangle ABC used by every
        ' later drawing call; the 20 recurs in SankakuW, SankakuWData, Sankaku2WToData and
        ' miti(20).
        okisaPt = okisa(250, 350, 20)
        l1x = okisaPt(1)
        l1y = okisaPt(2)
        l2x = okisaPt(3)
        l2y = okisaPt(4)
        l3x = okisaPt(5)
        l3y = okisaPt(6)
        ' rnd.Next(0, 6) returns 0 to 5, and the six cases cover every order of D, E and F, so
        ' each letter appears exactly once. llstr(1) to llstr(3) pair with A, B and C in that
        ' order: case 3 gives E, F, D, and the answer reads △ABC≡△EFD.
        Select Case rnd.Next(0, 6)
            Case 0
                llstr(1) = "D"
                llstr(2) = "E"
                llstr(3) = "F"
            Case 1
                llstr(1) = "D"
                llstr(2) = "F"
                llstr(3) = "E"
            Case 2
                llstr(1) = "E"
                llstr(2) = "D"
                llstr(3) = "F"
            Case 3
                llstr(1) = "E"
                llstr(2) = "F"
                llstr(3) = "D"
            Case 4
                llstr(1) = "F"
                llstr(2) = "D"
                llstr(3) = "E"
            Case 5
                llstr(1) = "F"
                llstr(2) = "E"
                llstr(3) = "D"
        End Select
        Dim hp1 As Integer
        Dim hp2 As Integer
        Dim hp3 As Integer
        Dim sekip As Integer
        Dim tatepp As Integer
        Dim tatemp As Integer
        Dim atusa As Boolean
        ' rnd.Next(0, 20) returns 0 to 19 and every value has a case. Within each pair, the even
        ' case sets atusa True and the odd case sets it False. Each hp flag set to 1 is matched by
        ' a 0 in its partner (hp1 with sekip, hp2 with tatepp, hp3 with tatemp), so hp plus
        ' partner is always 1.
        Select Case rnd.Next(0, 20)
            ' Cases 0 and 1 set no hp flag and keep all three partners at 1, which goes with the
            ' three-equal-sides answer. They come up 2 times in 20, or 10 percent.
            Case 0
                hp1 = 0
                hp2 = 0
                hp3 = 0
                sekip = 1
                tatepp = 1
                tatemp = 1
                atusa = True
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  ３組の辺がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)
            Case 1
                hp1 = 0
                hp2 = 0
                hp3 = 0
                sekip = 1
                tatepp = 1
                tatemp = 1
                atusa = False
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  ３組の辺がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)
            ' Cases 2 to 7 set exactly one hp flag, giving the two-sides-and-included-angle answer
            ' in 6 draws out of 20, or 30 percent. Cases 2 and 3 use hp1, 4 and 5 use hp2, and 6
            ' and 7 use hp3.
            Case 2
                hp1 = 1
                hp2 = 0
                hp3 = 0
                sekip = 0
                tatepp = 1
                tatemp = 1
                atusa = True
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  ２組の辺とその間の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)
            Case 3
                hp1 = 1
                hp2 = 0
                hp3 = 0
                sekip = 0
                tatepp = 1
                tatemp = 1
                atusa = False
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  ２組の辺とその間の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)
            Case 4
                hp1 = 0
                hp2 = 1
                hp3 = 0
                sekip = 1
                tatepp = 0
                tatemp = 1
                atusa = True
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  ２組の辺とその間の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)
            Case 5
                hp1 = 0
                hp2 = 1
                hp3 = 0
                sekip = 1
                tatepp = 0
                tatemp = 1
                atusa = False
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  ２組の辺とその間の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)
            Case 6
                hp1 = 0
                hp2 = 0
                hp3 = 1
                sekip = 1
                tatepp = 1
                tatemp = 0
                atusa = True
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  ２組の辺とその間の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)
            Case 7
                hp1 = 0
                hp2 = 0
                hp3 = 1
                sekip = 1
                tatepp = 1
                tatemp = 0
                atusa = False
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  ２組の辺とその間の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)
            ' Cases 8 to 19 set two hp flags, giving the one-side-and-both-end-angles answer in 12
            ' draws out of 20, or 60 percent. Each pair of flags covers four cases: hp2 and hp3 in
            ' 8 to 11, hp1 and hp3 in 12 to 15, and hp1 and hp2 in 16 to 19.
            Case 8
                hp1 = 0
                hp2 = 1
                hp3 = 1
                sekip = 1
                tatepp = 0
                tatemp = 0
                atusa = True
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  １組の辺とその両端の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)

            ' Same settings as case 8 except atusa.
            Case 9
                hp1 = 0
                hp2 = 1
                hp3 = 1
                sekip = 1
                tatepp = 0
                tatemp = 0
                atusa = False
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  １組の辺とその両端の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)

            Case 10
                hp1 = 0
                hp2 = 1
                hp3 = 1
                sekip = 1
                tatepp = 0
                tatemp = 0
                atusa = True
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  １組の辺とその両端の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)

                ' These values are set after the original is drawn, so only Sankaku2WToData sees
                ' them. The original keeps hp2 and hp3 from above, and the copy gets hp2 and
                ' hp3 as well.
                hp1 = 0
                hp2 = 1
                hp3 = 1
                sekip = 1
                tatepp = 0
                tatemp = 0

            ' Same flags as case 10, with atusa False.
            Case 11
                hp1 = 0
                hp2 = 1
                hp3 = 1
                sekip = 1
                tatepp = 0
                tatemp = 0
                atusa = False
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  １組の辺とその両端の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)

                ' Set after the draw, as in case 10: the original uses hp2 and hp3, and the copy
                ' uses hp2 and hp3 as well.
                hp1 = 0
                hp2 = 1
                hp3 = 1
                sekip = 1
                tatepp = 0
                tatemp = 0

            Case 12
                hp1 = 1
                hp2 = 0
                hp3 = 1
                sekip = 0
                tatepp = 1
                tatemp = 0
                atusa = True
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  １組の辺とその両端の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)
            ' Same settings as case 12 except atusa.
            Case 13
                hp1 = 1
                hp2 = 0
                hp3 = 1
                sekip = 0
                tatepp = 1
                tatemp = 0
                atusa = False
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  １組の辺とその両端の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)
            Case 14
                hp1 = 1
                hp2 = 0
                hp3 = 1
                sekip = 0
                tatepp = 1
                tatemp = 0
                atusa = True
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  １組の辺とその両端の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)

                ' Set after the draw, so the copy gets hp1 and hp3, as the original does.
                hp1 = 1
                hp2 = 0
                hp3 = 1
                sekip = 0
                tatepp = 1
                tatemp = 0
            Case 15
                hp1 = 1
                hp2 = 0
                hp3 = 1
                sekip = 0
                tatepp = 1
                tatemp = 0
                atusa = False
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  １組の辺とその両端の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)

                ' Set after the draw, as in case 14: the copy matches the original.
                hp1 = 1
                hp2 = 0
                hp3 = 1
                sekip = 0
                tatepp = 1
                tatemp = 0
            Case 16
                hp1 = 1
                hp2 = 1
                hp3 = 0
                sekip = 0
                tatepp = 0
                tatemp = 1
                atusa = True
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  １組の辺とその両端の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)
            ' Same settings as case 16 except atusa.
            Case 17
                hp1 = 1
                hp2 = 1
                hp3 = 0
                sekip = 0
                tatepp = 0
                tatemp = 1
                atusa = False
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  １組の辺とその両端の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)
            Case 18
                hp1 = 1
                hp2 = 1
                hp3 = 0
                sekip = 0
                tatepp = 0
                tatemp = 1
                atusa = True
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  １組の辺とその両端の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)

                ' Set after the draw, so the copy gets hp1 and hp2, as the original does.
                hp1 = 1
                hp2 = 1
                hp3 = 0
                sekip = 0
                tatepp = 0
                tatemp = 1
            Case 19
                hp1 = 1
                hp2 = 1
                hp3 = 0
                sekip = 0
                tatepp = 0
                tatemp = 1
                atusa = False
                kakudo = rnd.Next(0, 12) * 30
                mkota(4) = "△ABC≡△" & llstr(1) & llstr(2) & llstr(3) & "  １組の辺とその両端の角がそれぞれ等しい"
                SankakuW(l1x, l1y, l2x, l2y, l3x, l3y, "A", "B", "C", hp1, hp2, hp3, 20, sekip, tatepp, tatemp, True)
                Call g.DrawImage(img2, 700, 100, 300, 300)
                ' Set after the draw, so the copy gets hp1 and hp2, as the original does.
                hp1 = 1
                hp2 = 1
                hp3 = 0
                sekip = 0
                tatepp = 0
                tatemp = 1
        End Select

        ' Clears the 600x600 area of g4 before copying img2 at full size, so nothing from an
        ' earlier exercise shows around it.
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600) '背景白にする
        Call g4.DrawImage(img2, 0, 0)

        ' Uses the same three points and size 20 as okisa; Pt(1) to Pt(6) become the second set of
        ' six coordinates passed to Sankaku2WToData.
        Pt = SankakuWData(l1x, l1y, l2x, l2y, l3x, l3y, 20)
        ' Takes the hp, sekip and tate values as they stand after the Select, which in several
        ' cases are set again after the original is drawn.
        Sankaku2WToData(l1x, l1y, l2x, l2y, l3x, l3y, Pt(1), Pt(2), Pt(3), Pt(4), Pt(5), Pt(6), llstr(1), llstr(2), llstr(3), hp1, hp2, hp3, 20, sekip, tatepp, tatemp, "MS", kakudo, atusa)
        ' img22 is scaled to 300x300 at x = 1000, just right of img2, which covers 700 to 1000.
        ' Both fit inside the 1300-wide area cleared at the start.
        Call g.DrawImage(img22, 1000, 100, 300, 300)

        ' Like g4 for img2, pg gets a white 600x600 area with img22 copied unscaled at (0,0).
        Call pg.FillRectangle(Brushes.White, 0, 0, 600, 600) '背景白にする
        Call pg.DrawImage(img22, 0, 0)
        htmlString(1) = "　下の(1)～(3)の文は三角形の合同条件である。(ア)～(オ)に適語を入れ，(4)の問いに答えなさい。"
        htmlString(2) = "　２つの三角形で，( ア )がそれぞれ等しければ合同である。"
        ' The answer to (ア) is fixed, since sentence (1) has only one wording.
        mkota(1) = "ア)３組の辺"
        ' rnd.Next(0, 3) picks one of three wordings of the included-angle condition, each with
        ' the blanks in different places. mkota(2) is set in the same case, so the answer always
        ' fits the wording shown.
        Select Case rnd.Next(0, 3)
            Case 0
                htmlString(3) = "　２つの三角形で，( イ )の辺とその間の( ウ )がそれぞれ等しければ合同である。"
                mkota(2) = "イ)２組,ウ)角"
            Case 1
                htmlString(3) = "　２つの三角形で，２組の( イ )と( ウ )がそれぞれ等しければ合同である。"
                mkota(2) = "イ)辺,ウ)その間の角"
            Case 2
                htmlString(3) = "　２つの三角形で，２組の( イ )と( ウ )の角がそれぞれ等しければ合同である。"
                mkota(2) = "イ)辺,ウ)その間"
        End Select

        ' Same scheme for the both-end-angles condition: three wordings, with mkota(3) set to the
        ' answer for the chosen one.
        Select Case rnd.Next(0, 3)
            Case 0
                htmlString(4) = "　２つの三角形で，( エ )の辺とその両端の( オ )がそれぞれ等しければ合同である。"
                mkota(3) = "エ)１組,オ)角"
            Case 1
                htmlString(4) = "　２つの三角形で，１組の( エ )と( オ )がそれぞれ等しければ合同である。。"
                mkota(3) = "エ)辺,オ)その両端の角"
            Case 2
                htmlString(4) = "　２つの三角形で，( エ )の辺と( オ )の角がそれぞれ等しければ合同である。。"
                mkota(3) = "エ)１組,オ)その両端"

        End Select
        ' This is question (4); its answer is mkota(4), set earlier in the case that chose the
        ' figure.
        htmlString(5) = "　右図の△ABCと合同な三角形を合同の記号≡を使って表し，その合同条件を答えなさい。"
        ' stkota(1) to stkota(5) keep the five texts, including whichever wordings were chosen for
        ' (2) and (3).
        stkota(1) = htmlString(1)
        stkota(2) = htmlString(2)
        stkota(3) = htmlString(3)
        stkota(4) = htmlString(4)
        stkota(5) = htmlString(5)
        ' The second argument is 0 for the heading and the intro and 60, 180, 300 and 420 for the
        ' four sentences. The labels (1) to (4) use the same values, with 20 in place of 60 as the
        ' first argument.
        gyou2(0, 0, "問", 5)
        gyou2(20, 0, htmlString(1), 46)
        gyou2(60, 60, htmlString(2), 20)
        gyou2(60, 180, htmlString(3), 20)
        gyou2(60, 300, htmlString(4), 20)
        gyou2(60, 420, htmlString(5), 20)

        ' Slots 6 to 9 hold the labels themselves, stored both in htmlString and in stkota.
        htmlString(6) = "(1)"
        htmlString(7) = "(2)"
        htmlString(8) = "(3)"
        htmlString(9) = "(4)"
        stkota(6) = "(1)"
        stkota(7) = "(2)"
        stkota(8) = "(3)"
        stkota(9) = "(4)"
        gyou2(20, 60, htmlString(6), 22)
        gyou2(20, 180, htmlString(7), 22)
        gyou2(20, 300, htmlString(8), 22)
        gyou2(20, 420, htmlString(9), 22)

        ' itist(4) = 2000 is the base of miti(2) to miti(5): 2000 plus 60, 180, 300 and 420 gives
        ' 2060, 2180, 2300 and 2420.
        itist(1) = 0
        itist(2) = 600
        itist(3) = 1000
        itist(4) = 2000
        ' Copies all 20 slots, so monst(10) to monst(20) become Nothing and monst(0) keeps what it
        ' held.
        For i = 1 To 20
            monst(i) = htmlString(i)
        Next

        ' Only indexes 1 to 9 and 15 to 20 are written, so miti(10) to miti(14) keep their earlier
        ' values. miti(6) to miti(9) repeat the sentence offsets 60, 180, 300 and 420. miti(15),
        ' miti(17), miti(18), miti(19) and miti(20) equal 700, 300, 1000 and 100 from the
        ' DrawImage calls and the size 20 used throughout.
        miti(1) = 0
        miti(2) = 2060
        miti(3) = 2180
        miti(4) = 2300
        miti(5) = 2420
        miti(6) = 60
        miti(7) = 180
        miti(8) = 300
        miti(9) = 420
        miti(15) = 700
        miti(16) = 2
        miti(17) = 300
        miti(18) = 1000
        miti(19) = 100
        miti(20) = 20

        ' Assigned only after every drawing call in this routine has run.
        PictureBox1.Image = img
    End Sub

End Class
