' Builds a congruent-triangle exercise: six labelled triangles in a 3×2 grid drawn through g5, the
' question text, and two answer strings in mkota. mon8 uses rnd to pick one of six fixed layouts.
' In each layout, two triangles get their six values from okisa and are drawn with SankakuW.
' SankakuWData turns those same values into welist, and Sankaku2WToData draws each one's partner
' from them with shuffled letters, a random okikata and a random syu. The answer for each pair,
' with its congruence condition (three sides, two sides and the included angle, or one side and
' both end angles), goes into mkota(1) and mkota(2). The remaining two triangles are drawn
' unpaired, and img5 is drawn at the origin only after the branch, before the question text is
' written and itist and miti are set.
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bitmap that is drawn at (0,0) once the chosen branch has placed all six triangle images.
    ''' </summary>
    Public img5 As Bitmap
    ''' <summary>
    ''' Every triangle image in mon8 is drawn through this Graphics, and it is used without being
    ''' created here, so it must already be set when mon8 runs; if it is Nothing, the first
    ''' FillRectangle call throws.
    ''' </summary>
    Dim g5 As Graphics

    '合同な三角形の問題
    Public Sub mon8()

        ' Called before any drawing or field writes in this method, so anything it sets up is in
        ' place for the rest of mon8.
        syoki()

        ' Makes Button22 visible for this problem.
        Button22.Show()

        ' This local array hides the field Me.monst inside the method. Only slot 1 is filled; the
        ' loop near the end copies slots 1 to 20 into the field, so the field's slots 2 to 20 end
        ' up as Nothing.
        Dim monst(20) As String

        ' Recorded as 8, the same number that appears in the method name mon8.
        monnum = 8

        g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        ' The cleared 1300×600 area is exactly the union of the six 300×300 cells used below.
        ' Columns start at x = 400, 700 and 1000, and rows at y = 0 and 300, so the last cell at
        ' (1000,300) ends at (1300,600).
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)

        ' a1–a3 take elements 1–3 and x1–x3 take elements 4–6 of the latest okisa result. They are
        ' not reset between steps, so a Sankaku2W call with no okisa call before it reads the
        ' values of the previous triangle.
        Dim a1, a2, a3, x1, x2, x3 As Integer
        ' Per-vertex 0/1 flags passed to every drawing call. Their combination changes from
        ' triangle to triangle, and a pair's second member sometimes gets different p, q, r than
        ' its first.
        Dim p, q, r, a, b, c As Integer

        ' Only indexes 1 to 6 are read; assigning okisa's result replaces this array, so its
        ' declared size plays no part.
        Dim tikak(6) As Integer
        Dim tikak1(6) As Integer
        ' Declared with bound 3 but replaced by the array SankakuWData returns, so reading
        ' elements 1 to 6 depends only on that returned array.
        Dim welist(3) As Integer
        ' Rotation-like value passed to Sankaku2WToData and Sankaku2W, always one of 0, 30, …,
        ' 330.
        Dim okikata As Integer
        ' Random Boolean passed alongside okikata to the same two drawing calls.
        Dim syu As Boolean

        Dim iti(4) As Integer
        Dim ue(4) As String
        Dim mon(4) As String

        ' Each label keeps one cell in all six layouts: ABC at (400,0), DEF at (700,0), GHI at
        ' (1000,0), JKL at (400,300), MNO at (700,300), PQR at (1000,300). A layout only changes
        ' which labels are paired, which conditions are asked and which two triangles stand alone.
        Select Case rnd.Next(0, 6)
            ' Layout 0: ABC is paired with a shuffled GHI (three sides) and PQR with a shuffled
            ' DEF (two sides and the included angle). MNO stands alone, and JKL is drawn by
            ' Sankaku2W from the PQR values.
            Case 0

                ' The same six numbers taken from this result are passed later to SankakuWData and
                ' Sankaku2WToData; that shared source is what makes the partner triangle match
                ' this one.
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 0
                q = 0
                r = 0
                a = 1
                b = 1
                c = 1

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "A", "B", "C", p, q, r, 10, a, b, c, True)
                ' Scaled into ABC's 300×300 cell.
                g5.DrawImage(img2, 400, 0, 300, 300)

                ' rnd.Next(0, 12) gives 0 to 11, so the result is a multiple of 30 from 0 to 330.
                ' For example, 7 gives 210.
                okikata = rnd.Next(0, 12) * 30
                ' rnd.Next(0, 2) returns 0 or 1, so syu is True only for 0, about half the time.
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                ' The six cases list all 3! orders of G, H, I, so each order has the same chance.
                ' mon(1), mon(2) and mon(3) are the letters placed in the roles A, B and C have in
                ' ABC.
                Select Case rnd.Next(0, 6)
                    Case 0
                        mon(1) = "G"
                        mon(2) = "H"
                        mon(3) = "I"
                    Case 1
                        mon(1) = "G"
                        mon(2) = "I"
                        mon(3) = "H"
                    Case 2
                        mon(1) = "H"
                        mon(2) = "G"
                        mon(3) = "I"
                    Case 3
                        mon(1) = "H"
                        mon(2) = "I"
                        mon(3) = "G"
                    Case 4
                        mon(1) = "I"
                        mon(2) = "G"
                        mon(3) = "H"
                    Case 5
                        mon(1) = "I"
                        mon(2) = "H"
                        mon(3) = "G"
                End Select

                ' Called with the same a1–x3 and the same trailing 10 as the SankakuW call for
                ' ABC, so welist describes that triangle.
                welist = SankakuWData(a1, a2, a3, x1, x2, x3, 10)

                ' The partner gets ABC's six values, ABC's flags p–c and welist, plus the shuffled
                ' letters, okikata and syu. Only its lettering and those two random values differ
                ' from ABC.
                img22 = Sankaku2WToData(a1, a2, a3, x1, x2, x3, welist(1), welist(2), welist(3), welist(4), welist(5), welist(6), mon(1), mon(2), mon(3), p, q, r, 10, a, b, c, "MS", okikata, syu)

                g5.DrawImage(img22, 1000, 0, 300, 300)

                ' The answer that follows puts the letters on the right in mon order; with mon =
                ' H, I, G it reads △ABC≡△HIG plus the three-sides condition.
                PictureBox1.Image = img

                'GHI≡△ABC
                mkota(1) = "△ABC" + "≡△" + mon(1) + mon(2) + mon(3) + "　合同条件　３組の辺がそれぞれ等しい"

                ' Fresh values for MNO, the only okisa call in mon8 whose first argument is 200
                ' rather than 250. MNO gets no partner and appears in neither answer.
                tikak = okisa(200, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 0
                q = 0
                r = 0
                a = 1
                b = 1
                c = 1


                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "M", "N", "O", p, q, r, 10, a, b, c, True)
                ' MNO's cell.
                g5.DrawImage(img2, 700, 300, 300, 300)

                '111111111111111111111111111111111

                '三角形の大きさ
                tikak = okisa(250, 350, 10)

                ' New values shared by PQR and its shuffled partner DEF.
                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                'A B C

                '描かない A B C
                p = 1
                ' The flags p = 1, q = 0, r = 0 and a = 0, b = 1, c = 1 set here stay unchanged
                ' through the DEF call, so DEF is drawn with the same flags as PQR.
                q = 0
                r = 0

                'ある回転角度 A B C
                a = 0
                b = 1
                c = 1

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "P", "Q", "R", p, q, r, 10, a, b, c, True)

                ' PQR's cell.
                g5.DrawImage(img2, 1000, 300, 300, 300)

                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                ' mon(1), mon(2) and mon(3) become the partners of P, Q and R, and mon(4) stores
                ' the inverse reading with DEF on the left. For example, case 3 puts E, F, D on P,
                ' Q, R, so D↔R, E↔P and F↔Q, which gives △DEF≡△RPQ.
                Select Case rnd.Next(0, 6)

                    Case 0
                        mon(1) = "D"
                        mon(2) = "E"
                        mon(3) = "F"
                        mon(4) = "△DEF≡△PQR"
                    Case 1
                        mon(1) = "D"
                        mon(2) = "F"
                        mon(3) = "E"
                        mon(4) = "△DEF≡△PRQ"
                    Case 2
                        mon(1) = "E"
                        mon(2) = "D"
                        mon(3) = "F"
                        mon(4) = "△DEF≡△QPR"
                    Case 3
                        mon(1) = "E"
                        mon(2) = "F"
                        mon(3) = "D"
                        mon(4) = "△DEF≡△RPQ"
                    Case 4
                        mon(1) = "F"
                        mon(2) = "E"
                        mon(3) = "D"
                        mon(4) = "△DEF≡△RQP"
                    Case 5
                        mon(1) = "F"
                        mon(2) = "D"
                        mon(3) = "E"
                        mon(4) = "△DEF≡△QRP"

                End Select

                'A、B、Cのデータ
                welist = SankakuWData(a1, a2, a3, x1, x2, x3, 10)

                ' Same six values and flags as PQR, so the shuffled DEF matches it.
                img22 = Sankaku2WToData(a1, a2, a3, x1, x2, x3, welist(1), welist(2), welist(3), welist(4), welist(5), welist(6), mon(1), mon(2), mon(3), p, q, r, 10, a, b, c, "MS", okikata, syu)

                ' DEF's cell.
                g5.DrawImage(img22, 700, 0, 300, 300)

                PictureBox1.Image = img

                ' A lookup string is used here instead of joining mon(1) to mon(3), because the
                ' shuffled triangle sits on the left. Plain concatenation would name the wrong
                ' vertex order.
                mkota(2) = mon(4) + "　合同条件　２組の辺とその間の角がそれぞれ等しい"

                ' New random values for the unpaired JKL drawing.
                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                p = 0
                q = 1
                r = 0
                a = 0
                b = 1
                c = 1

                ' a1–x3 still hold the PQR/DEF values from the last okisa call, but the flags
                ' differ and no welist is passed. JKL appears in neither answer.
                img22 = Sankaku2W(a1, a2, a3, x1, x2, x3, "J", "K", "L", p, q, r, 10, a, b, c, 1, okikata, syu)
                ' JKL's cell.
                g5.DrawImage(img22, 400, 300, 300, 300)

                PictureBox1.Image = img

            ' Layout 1: GHI is paired with a shuffled JKL (three sides) and DEF with a shuffled
            ' PQR (two sides and the included angle). MNO stands alone, and ABC is drawn by
            ' Sankaku2W from the DEF values.
            Case 1

                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 0
                q = 0
                r = 0
                a = 1
                b = 1
                c = 1

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "G", "H", "I", p, q, r, 10, a, b, c, True)
                ' GHI's cell.
                g5.DrawImage(img2, 1000, 0, 300, 300)

                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                Select Case rnd.Next(0, 6)
                    Case 0
                        mon(1) = "J"
                        mon(2) = "K"
                        mon(3) = "L"
                    Case 1
                        mon(1) = "J"
                        mon(2) = "L"
                        mon(3) = "K"
                    Case 2
                        mon(1) = "K"
                        mon(2) = "J"
                        mon(3) = "L"
                    Case 3
                        mon(1) = "K"
                        mon(2) = "L"
                        mon(3) = "J"
                    Case 4
                        mon(1) = "L"
                        mon(2) = "J"
                        mon(3) = "K"
                    Case 5
                        mon(1) = "L"
                        mon(2) = "K"
                        mon(3) = "J"

                End Select

                'A、B、Cのデータ
                welist = SankakuWData(a1, a2, a3, x1, x2, x3, 10)

                ' JKL is built from GHI's values and flags, with J, K, L shuffled into G, H, I's
                ' roles.
                img22 = Sankaku2WToData(a1, a2, a3, x1, x2, x3, welist(1), welist(2), welist(3), welist(4), welist(5), welist(6), mon(1), mon(2), mon(3), p, q, r, 10, a, b, c, "MS", okikata, syu)

                ' JKL's cell.
                g5.DrawImage(img22, 400, 300, 300, 300)

                PictureBox1.Image = img

                ' The fixed-label triangle is on the left, so the mon letters can be joined as
                ' they are; with mon = K, L, J this gives △GHI≡△KLJ.
                mkota(1) = "△GHI" + "≡△" + mon(1) + mon(2) + mon(3) + "　合同条件　３組の辺がそれぞれ等しい"

                ' Fresh values for MNO, which has no partner in this layout.
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 0
                q = 0
                r = 0
                a = 1
                b = 1
                c = 1


                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "M", "N", "O", p, q, r, 10, a, b, c, True)
                ' MNO's cell.
                g5.DrawImage(img2, 700, 300, 300, 300)

                '111111111111111111111111111111111

                '三角形の大きさ
                tikak = okisa(250, 350, 10)

                ' New values shared by DEF and its shuffled partner PQR.
                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                ' For this pair q = 1 and b = 0, while the other flags are p = 0, r = 0, a = 1, c
                ' = 1; all of them carry over into the PQR call.
                p = 0
                q = 1
                r = 0
                a = 1
                b = 0
                c = 1

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "D", "E", "F", p, q, r, 10, a, b, c, True)

                ' DEF's cell.
                g5.DrawImage(img2, 700, 0, 300, 300)

                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                ' P, Q, R are shuffled into D, E, F's roles; the six cases cover every order once.
                Select Case rnd.Next(0, 6)
                    Case 0
                        mon(1) = "P"
                        mon(2) = "Q"
                        mon(3) = "R"
                    Case 1
                        mon(1) = "P"
                        mon(2) = "R"
                        mon(3) = "Q"
                    Case 2
                        mon(1) = "Q"
                        mon(2) = "P"
                        mon(3) = "R"
                    Case 3
                        mon(1) = "Q"
                        mon(2) = "R"
                        mon(3) = "P"
                    Case 4
                        mon(1) = "R"
                        mon(2) = "Q"
                        mon(3) = "P"
                    Case 5
                        mon(1) = "R"
                        mon(2) = "P"
                        mon(3) = "Q"
                End Select

                'A、B、Cのデータ
                welist = SankakuWData(a1, a2, a3, x1, x2, x3, 10)

                ' Same values and flags as DEF.
                img22 = Sankaku2WToData(a1, a2, a3, x1, x2, x3, welist(1), welist(2), welist(3), welist(4), welist(5), welist(6), mon(1), mon(2), mon(3), p, q, r, 10, a, b, c, "MS", okikata, syu)

                ' PQR's cell.
                g5.DrawImage(img22, 1000, 300, 300, 300)

                PictureBox1.Image = img

                ' DEF, with fixed letters, is on the left, so the shuffled letters are joined
                ' directly, unlike mon(4) in layout 0.
                mkota(2) = "△DEF" + "≡△" + mon(1) + mon(2) + mon(3) + "　合同条件　２組の辺とその間の角がそれぞれ等しい"

                ' New random values for the unpaired ABC drawing.
                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                p = 0
                q = 0
                r = 1
                a = 1
                b = 0
                c = 1

                ' a1–x3 are still DEF's values; ABC is named in neither answer.
                img22 = Sankaku2W(a1, a2, a3, x1, x2, x3, "A", "B", "C", p, q, r, 10, a, b, c, 1, okikata, syu)
                ' ABC's cell.
                g5.DrawImage(img22, 400, 0, 300, 300)

                PictureBox1.Image = img

            ' Layout 2: DEF is paired with a shuffled MNO (three sides) and ABC with a shuffled
            ' PQR (one side and both end angles). JKL stands alone, and GHI is drawn by Sankaku2W
            ' from a fresh okisa result.
            Case 2

                '111111111111111111111111111111111
                '三角形の大きさ
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 0
                q = 0
                r = 0
                a = 1
                b = 1
                c = 1

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "D", "E", "F", p, q, r, 10, a, b, c, True)

                ' DEF's cell.
                g5.DrawImage(img2, 700, 0, 300, 300)

                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                ' M, N, O are shuffled into D, E, F's roles; every order appears once among the
                ' six cases.
                Select Case rnd.Next(0, 6)
                    Case 0
                        mon(1) = "M"
                        mon(2) = "N"
                        mon(3) = "O"
                    Case 1
                        mon(1) = "M"
                        mon(2) = "O"
                        mon(3) = "N"
                    Case 2
                        mon(1) = "N"
                        mon(2) = "M"
                        mon(3) = "O"
                    Case 3
                        mon(1) = "N"
                        mon(2) = "O"
                        mon(3) = "M"
                    Case 4
                        mon(1) = "O"
                        mon(2) = "M"
                        mon(3) = "N"
                    Case 5
                        mon(1) = "O"
                        mon(2) = "N"
                        mon(3) = "M"

                End Select

                'A、B、Cのデータ
                welist = SankakuWData(a1, a2, a3, x1, x2, x3, 10)

                ' Same values and flags as DEF.
                img22 = Sankaku2WToData(a1, a2, a3, x1, x2, x3, welist(1), welist(2), welist(3), welist(4), welist(5), welist(6), mon(1), mon(2), mon(3), p, q, r, 10, a, b, c, "MS", okikata, syu)

                ' MNO's cell.
                g5.DrawImage(img22, 700, 300, 300, 300)

                PictureBox1.Image = img

                'funct≡mon(1)mon(2)mon(3)
                mkota(1) = "△DEF" + "≡△" + mon(1) + mon(2) + mon(3) + "　合同条件　３組の辺がそれぞれ等しい"

                '111111111111111111111111111111111

                '三角形の大きさ
                tikak = okisa(250, 350, 10)

                ' Fresh values for JKL, which has no partner in this layout.
                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 0
                q = 0
                r = 0
                a = 1
                b = 1
                c = 1

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "J", "K", "L", p, q, r, 10, a, b, c, True)

                ' JKL's cell.
                g5.DrawImage(img2, 400, 300, 300, 300)


                ' New values shared by ABC and its shuffled partner PQR.
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                ' The flag pattern here, q and r set and only a set, is used for the
                ' one-side-and-both-end-angles pair in this layout.
                p = 0
                q = 1
                r = 1
                a = 1
                b = 0
                c = 0

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "A", "B", "C", p, q, r, 10, a, b, c, True)

                ' ABC's cell.
                g5.DrawImage(img2, 400, 0, 300, 300)

                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                Select Case rnd.Next(0, 6)

                    Case 0
                        mon(1) = "P"
                        mon(2) = "Q"
                        mon(3) = "R"
                    Case 1
                        mon(1) = "P"
                        mon(2) = "R"
                        mon(3) = "Q"
                    Case 2
                        mon(1) = "Q"
                        mon(2) = "P"
                        mon(3) = "R"
                    Case 3
                        mon(1) = "Q"
                        mon(2) = "R"
                        mon(3) = "P"
                    Case 4
                        mon(1) = "R"
                        mon(2) = "Q"
                        mon(3) = "P"
                    Case 5
                        mon(1) = "R"
                        mon(2) = "P"
                        mon(3) = "Q"

                End Select

                'A、B、Cのデータ
                welist = SankakuWData(a1, a2, a3, x1, x2, x3, 10)

                ' p–c still hold ABC's settings, so PQR is drawn with the same flags.
                img22 = Sankaku2WToData(a1, a2, a3, x1, x2, x3, welist(1), welist(2), welist(3), welist(4), welist(5), welist(6), mon(1), mon(2), mon(3), p, q, r, 10, a, b, c, "MS", okikata, syu)

                ' PQR's cell.
                g5.DrawImage(img22, 1000, 300, 300, 300)

                PictureBox1.Image = img

                ' ABC is on the left, so the answer joins the shuffled letters directly, followed
                ' by the one-side-and-both-end-angles condition.
                mkota(2) = "△ABC≡△" + mon(1) + mon(2) + mon(3) + "　合同条件　１組の辺とその両端の角がそれぞれ等しい"

                ' Rolled before okisa here; this only changes the order in which rnd values are
                ' used.
                okikata = rnd.Next(0, 12) * 30

                ' Fresh okisa result, so GHI does not share values with any other triangle in this
                ' layout.
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                ' syu for the unpaired GHI drawing.
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                p = 0
                q = 1
                r = 1
                a = 1
                b = 0
                c = 0

                ' GHI uses the same flags as the ABC pair but with new values; it appears in
                ' neither answer.
                img22 = Sankaku2W(a1, a2, a3, x1, x2, x3, "G", "H", "I", p, q, r, 10, a, b, c, 1, okikata, syu)
                ' GHI's cell.
                g5.DrawImage(img22, 1000, 0, 300, 300)

                PictureBox1.Image = img

            ' Layout 3: JKL is paired with a shuffled PQR (three sides) and ABC with a shuffled
            ' DEF (one side and both end angles). GHI stands alone, and MNO is drawn by Sankaku2W
            ' from a fresh okisa result.
            Case 3

                '111111111111111111111111111111111
                '三角形の大きさ
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 0
                q = 0
                r = 0
                a = 1
                b = 1
                c = 1

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "J", "K", "L", p, q, r, 10, a, b, c, True)

                ' JKL's cell.
                g5.DrawImage(img2, 400, 300, 300, 300)

                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                ' P, Q, R are shuffled into J, K, L's roles.
                Select Case rnd.Next(0, 6)
                    Case 0
                        mon(1) = "P"
                        mon(2) = "Q"
                        mon(3) = "R"
                    Case 1
                        mon(1) = "P"
                        mon(2) = "R"
                        mon(3) = "Q"
                    Case 2
                        mon(1) = "Q"
                        mon(2) = "P"
                        mon(3) = "R"
                    Case 3
                        mon(1) = "Q"
                        mon(2) = "R"
                        mon(3) = "P"
                    Case 4
                        mon(1) = "R"
                        mon(2) = "Q"
                        mon(3) = "P"
                    Case 5
                        mon(1) = "R"
                        mon(2) = "P"
                        mon(3) = "Q"

                End Select

                'A、B、Cのデータ
                welist = SankakuWData(a1, a2, a3, x1, x2, x3, 10)

                ' Same values and flags as JKL.
                img22 = Sankaku2WToData(a1, a2, a3, x1, x2, x3, welist(1), welist(2), welist(3), welist(4), welist(5), welist(6), mon(1), mon(2), mon(3), p, q, r, 10, a, b, c, "MS", okikata, syu)

                ' PQR's cell.
                g5.DrawImage(img22, 1000, 300, 300, 300)

                PictureBox1.Image = img

                'funct≡mon(1)mon(2)mon(3)
                mkota(1) = "△JKL" + "≡△" + mon(1) + mon(2) + mon(3) + "　合同条件　３組の辺がそれぞれ等しい"

                '111111111111111111111111111111111

                '三角形の大きさ
                tikak = okisa(250, 350, 10)

                ' Fresh values for GHI, which has no partner in this layout.
                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 0
                q = 0
                r = 0
                a = 1
                b = 1
                c = 1

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "G", "H", "I", p, q, r, 10, a, b, c, True)

                ' GHI's cell.
                g5.DrawImage(img2, 1000, 0, 300, 300)


                ' New values shared by ABC and its shuffled partner DEF.
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 0
                q = 1
                r = 1
                a = 1
                b = 0
                c = 0

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "A", "B", "C", p, q, r, 10, a, b, c, True)

                ' ABC's cell.
                g5.DrawImage(img2, 400, 0, 300, 300)

                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                ' D, E, F are shuffled into A, B, C's roles.
                Select Case rnd.Next(0, 6)

                    Case 0
                        mon(1) = "D"
                        mon(2) = "E"
                        mon(3) = "F"
                    Case 1
                        mon(1) = "D"
                        mon(2) = "F"
                        mon(3) = "E"
                    Case 2
                        mon(1) = "E"
                        mon(2) = "D"
                        mon(3) = "F"
                    Case 3
                        mon(1) = "E"
                        mon(2) = "F"
                        mon(3) = "D"
                    Case 4
                        mon(1) = "F"
                        mon(2) = "E"
                        mon(3) = "D"
                    Case 5
                        mon(1) = "F"
                        mon(2) = "D"
                        mon(3) = "E"

                End Select

                ' Only p, q, r change, to 1, 0, 1; a, b, c keep ABC's 1, 0, 0. DEF therefore gets
                ' the same a–c flags as ABC but different p–r flags.
                p = 1
                q = 0
                r = 1

                'A、B、Cのデータ
                welist = SankakuWData(a1, a2, a3, x1, x2, x3, 10)

                ' DEF is built from ABC's six values and welist, so the shapes match whatever the
                ' p–r flags are.
                img22 = Sankaku2WToData(a1, a2, a3, x1, x2, x3, welist(1), welist(2), welist(3), welist(4), welist(5), welist(6), mon(1), mon(2), mon(3), p, q, r, 10, a, b, c, "MS", okikata, syu)

                ' DEF's cell.
                g5.DrawImage(img22, 700, 0, 300, 300)

                PictureBox1.Image = img

                ' ABC is on the left, so the shuffled letters are joined directly.
                mkota(2) = "△ABC≡△" + mon(1) + mon(2) + mon(3) + "　合同条件　１組の辺とその両端の角がそれぞれ等しい"

                okikata = rnd.Next(0, 12) * 30

                ' Fresh okisa result for MNO, so it shares no values with the pairs.
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                ' MNO reuses DEF's p–r flags and ABC's a–c flags, with new values.
                p = 1
                q = 0
                r = 1
                a = 1
                b = 0
                c = 0

                img22 = Sankaku2W(a1, a2, a3, x1, x2, x3, "M", "N", "O", p, q, r, 10, a, b, c, 1, okikata, syu)
                ' MNO's cell.
                g5.DrawImage(img22, 700, 300, 300, 300)

                PictureBox1.Image = img

            ' Layout 4: GHI is paired with a shuffled MNO (one side and both end angles) and ABC
            ' with a shuffled JKL (two sides and the included angle). DEF stands alone, and PQR is
            ' drawn by Sankaku2W from the ABC values.
            Case 4
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                ' GHI's flags; they are changed before MNO is drawn.
                p = 1
                q = 1
                r = 0
                a = 0
                b = 0
                c = 1

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "G", "H", "I", p, q, r, 10, a, b, c, True)

                ' GHI's cell.
                g5.DrawImage(img2, 1000, 0, 300, 300)

                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                ' M, N, O are shuffled into G, H, I's roles.
                Select Case rnd.Next(0, 6)
                    Case 0
                        mon(1) = "M"
                        mon(2) = "N"
                        mon(3) = "O"
                    Case 1
                        mon(1) = "M"
                        mon(2) = "O"
                        mon(3) = "N"
                    Case 2
                        mon(1) = "N"
                        mon(2) = "M"
                        mon(3) = "O"
                    Case 3
                        mon(1) = "N"
                        mon(2) = "O"
                        mon(3) = "M"
                    Case 4
                        mon(1) = "O"
                        mon(2) = "M"
                        mon(3) = "N"
                    Case 5
                        mon(1) = "O"
                        mon(2) = "N"
                        mon(3) = "M"

                End Select

                ' MNO gets different p–r flags from GHI, while a–c stay 0, 0, 1; the shape still
                ' comes from GHI's values and welist.
                p = 0
                q = 1
                r = 1


                'A、B、Cのデータ
                welist = SankakuWData(a1, a2, a3, x1, x2, x3, 10)

                ' Same six values as GHI.
                img22 = Sankaku2WToData(a1, a2, a3, x1, x2, x3, welist(1), welist(2), welist(3), welist(4), welist(5), welist(6), mon(1), mon(2), mon(3), p, q, r, 10, a, b, c, "MS", okikata, syu)

                ' MNO's cell.
                g5.DrawImage(img22, 700, 300, 300, 300)

                PictureBox1.Image = img

                'funct≡mon(1)mon(2)mon(3)
                mkota(1) = "△GHI" + "≡△" + mon(1) + mon(2) + mon(3) + "　合同条件　１組の辺とその両端の角がそれぞれ等しい"

                ' Fresh values for DEF, which has no partner in this layout.
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 0
                q = 1
                r = 1
                a = 0
                b = 0
                c = 1

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "D", "E", "F", p, q, r, 10, a, b, c, True)

                ' DEF's cell.
                g5.DrawImage(img2, 700, 0, 300, 300)


                ' New values shared by ABC, its shuffled partner JKL, and the later PQR drawing.
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 0
                q = 0
                r = 1
                a = 1
                b = 1
                c = 0

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "A", "B", "C", p, q, r, 10, a, b, c, True)

                ' ABC's cell.
                g5.DrawImage(img2, 400, 0, 300, 300)

                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                ' J, K, L are shuffled into A, B, C's roles.
                Select Case rnd.Next(0, 6)
                    Case 0
                        mon(1) = "J"
                        mon(2) = "K"
                        mon(3) = "L"
                    Case 1
                        mon(1) = "J"
                        mon(2) = "L"
                        mon(3) = "K"
                    Case 2
                        mon(1) = "K"
                        mon(2) = "J"
                        mon(3) = "L"
                    Case 3
                        mon(1) = "K"
                        mon(2) = "L"
                        mon(3) = "J"
                    Case 4
                        mon(1) = "L"
                        mon(2) = "J"
                        mon(3) = "K"
                    Case 5
                        mon(1) = "L"
                        mon(2) = "K"
                        mon(3) = "J"
                End Select

                'A、B、Cのデータ
                welist = SankakuWData(a1, a2, a3, x1, x2, x3, 10)

                ' Same values and flags as ABC.
                img22 = Sankaku2WToData(a1, a2, a3, x1, x2, x3, welist(1), welist(2), welist(3), welist(4), welist(5), welist(6), mon(1), mon(2), mon(3), p, q, r, 10, a, b, c, "MS", okikata, syu)

                ' JKL's cell.
                g5.DrawImage(img22, 400, 300, 300, 300)

                PictureBox1.Image = img

                ' ABC is on the left, so the shuffled letters are joined directly, followed by the
                ' two-sides-and-included-angle condition.
                mkota(2) = "△ABC" + "≡△" + mon(1) + mon(2) + mon(3) + "　合同条件　２組の辺とその間の角がそれぞれ等しい"

                ' New random values for the unpaired PQR drawing.
                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                p = 1
                q = 0
                r = 0
                a = 1
                b = 1
                c = 0

                ' No okisa call comes before this, so PQR reuses ABC's six values with different
                ' flags; PQR appears in neither answer.
                img22 = Sankaku2W(a1, a2, a3, x1, x2, x3, "P", "Q", "R", p, q, r, 10, a, b, c, 1, okikata, syu)
                ' PQR's cell.
                g5.DrawImage(img22, 1000, 300, 300, 300)

                PictureBox1.Image = img

            ' Layout 5: ABC is paired with a shuffled MNO (one side and both end angles) and DEF
            ' with a shuffled PQR (two sides and the included angle). JKL stands alone, and GHI is
            ' drawn by Sankaku2W from the DEF values.
            Case 5
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 1
                q = 0
                r = 1
                a = 1
                b = 0
                c = 0

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "A", "B", "C", p, q, r, 10, a, b, c, True)

                ' ABC's cell.
                g5.DrawImage(img2, 400, 0, 300, 300)

                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                ' M, N, O are shuffled into A, B, C's roles.
                Select Case rnd.Next(0, 6)
                    Case 0
                        mon(1) = "M"
                        mon(2) = "N"
                        mon(3) = "O"
                    Case 1
                        mon(1) = "M"
                        mon(2) = "O"
                        mon(3) = "N"
                    Case 2
                        mon(1) = "N"
                        mon(2) = "M"
                        mon(3) = "O"
                    Case 3
                        mon(1) = "N"
                        mon(2) = "O"
                        mon(3) = "M"
                    Case 4
                        mon(1) = "O"
                        mon(2) = "M"
                        mon(3) = "N"
                    Case 5
                        mon(1) = "O"
                        mon(2) = "N"
                        mon(3) = "M"
                End Select

                ' MNO gets p–r = 0, 1, 1 instead of ABC's 1, 0, 1, and keeps ABC's a–c = 1, 0, 0.
                p = 0
                q = 1
                r = 1

                'A、B、Cのデータ
                welist = SankakuWData(a1, a2, a3, x1, x2, x3, 10)

                ' Same six values as ABC, so the shuffled MNO matches it.
                img22 = Sankaku2WToData(a1, a2, a3, x1, x2, x3, welist(1), welist(2), welist(3), welist(4), welist(5), welist(6), mon(1), mon(2), mon(3), p, q, r, 10, a, b, c, "MS", okikata, syu)

                ' MNO's cell.
                g5.DrawImage(img22, 700, 300, 300, 300)

                PictureBox1.Image = img

                'funct≡mon(1)mon(2)mon(3)
                mkota(1) = "△ABC" + "≡△" + mon(1) + mon(2) + mon(3) + "　合同条件　１組の辺とその両端の角がそれぞれ等しい"


                ' Fresh values for JKL, which has no partner in this layout.
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 1
                q = 0
                r = 1
                a = 0
                b = 0
                c = 1

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "J", "K", "L", p, q, r, 10, a, b, c, True)

                ' JKL's cell.
                g5.DrawImage(img2, 400, 300, 300, 300)

                ' New values shared by DEF, its shuffled partner PQR, and the later GHI drawing.
                tikak = okisa(250, 350, 10)

                a1 = tikak(1)
                a2 = tikak(2)
                a3 = tikak(3)

                x1 = tikak(4)
                x2 = tikak(5)
                x3 = tikak(6)

                p = 0
                q = 1
                r = 0
                a = 1
                b = 0
                c = 1

                'A、B、Cの表示
                img2 = SankakuW(a1, a2, a3, x1, x2, x3, "D", "E", "F", p, q, r, 10, a, b, c, True)

                ' DEF's cell.
                g5.DrawImage(img2, 700, 0, 300, 300)

                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                ' P, Q, R are shuffled into D, E, F's roles.
                Select Case rnd.Next(0, 6)
                    Case 0
                        mon(1) = "P"
                        mon(2) = "Q"
                        mon(3) = "R"
                    Case 1
                        mon(1) = "P"
                        mon(2) = "R"
                        mon(3) = "Q"
                    Case 2
                        mon(1) = "Q"
                        mon(2) = "P"
                        mon(3) = "R"
                    Case 3
                        mon(1) = "Q"
                        mon(2) = "R"
                        mon(3) = "P"
                    Case 4
                        mon(1) = "R"
                        mon(2) = "Q"
                        mon(3) = "P"
                    Case 5
                        mon(1) = "R"
                        mon(2) = "P"
                        mon(3) = "Q"
                End Select

                'A、B、Cのデータ
                welist = SankakuWData(a1, a2, a3, x1, x2, x3, 10)

                ' Same values and flags as DEF.
                img22 = Sankaku2WToData(a1, a2, a3, x1, x2, x3, welist(1), welist(2), welist(3), welist(4), welist(5), welist(6), mon(1), mon(2), mon(3), p, q, r, 10, a, b, c, "MS", okikata, syu)

                ' PQR's cell.
                g5.DrawImage(img22, 1000, 300, 300, 300)

                PictureBox1.Image = img

                ' DEF is on the left, so the shuffled letters are joined directly.
                mkota(2) = "△DEF" + "≡△" + mon(1) + mon(2) + mon(3) + "　合同条件　２組の辺とその間の角がそれぞれ等しい"

                ' New random values for the unpaired GHI drawing.
                okikata = rnd.Next(0, 12) * 30
                If rnd.Next(0, 2) < 1 Then syu = True Else syu = False

                p = 0
                q = 0
                r = 1
                a = 1
                b = 0
                c = 1

                ' No okisa call comes before this, so GHI reuses DEF's six values with its own
                ' flags; GHI appears in neither answer.
                img22 = Sankaku2W(a1, a2, a3, x1, x2, x3, "G", "H", "I", p, q, r, 10, a, b, c, 1, okikata, syu)
                ' GHI's cell.
                g5.DrawImage(img22, 1000, 0, 300, 300)

                PictureBox1.Image = img


        End Select

        ' Runs once, after whichever layout was chosen has placed all six cells; img5 is drawn
        ' unscaled at the origin.
        g.DrawImage(img5, 0, 0)

        PictureBox1.Image = img

        ' The question asks for each congruent pair written with ≡ and its congruence condition;
        ' the same text is stored in stkota(1).
        monst(1) = "　合同な三角形を合同の記号≡を使って表し，合同条件を答えなさい。"
        stkota(1) = monst(1)
        ' The label and the question text go through gyou2 with different first and last arguments
        ' (0 and 5, then 20 and 14).
        gyou2(0, 0, "問", 5)
        gyou2(20, 0, monst(1), 14)


        ' Fixed values written on every call, whatever layout was chosen.
        itist(1) = 0
        itist(2) = 1000

        ' Copies all 20 slots rather than only slot 1, so text left in Me.monst by an earlier
        ' problem is replaced by Nothing. Me.monst must have an index of at least 20.
        For i123 As Integer = 1 To 20
            Me.monst(i123) = monst(i123)
        Next

        ' Only indexes 1, 14, 16 and 20 of miti are written here, with the same values on every
        ' call.
        miti(1) = 0
        miti(14) = 1
        miti(16) = 2
        miti(20) = 14



        ' Same assignment as after each pair; it is the last statement, so it runs after the gyou2
        ' calls and the table writes.
        PictureBox1.Image = img

    End Sub

End Class
