' Lays out and draws one block of marked-up mathematical text, moving a pen position across the
' line character by character and wrapping to a new line when a width limit is reached. Gyou23
' consumes st from the front. Plain characters are drawn one at a time. Single marker characters
' draw exponents, tall brackets or a plus-minus sign. Paired markers enclose a segment that is
' taken out in one pass: text in fnti, a square root, an arc-topped group or a stacked fraction.
' The fonts, pen1b and the Graphics objects g and g3 are form members used here, so they must be
' ready before the call.
Partial Public Class Form31
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' xx and yy give the top-left of the block, and yy is shifted down 12 before drawing. su is
    ''' the line capacity: su full-width characters or 2*su narrow units fill a line. lu is the pen
    ''' offset in pixels from xx, and w2 counts the width units used on the current line.
    ''' </summary>
    Sub Gyou23(xx As Integer, yy As Integer, st As String, su As Integer)
        Dim w1, w2, w3, k, h, i, st2, st3, st4, nn3, n2, c3, mv3, lu As Integer
        Dim a, b, s As String
        ' Scratch bitmap reused for every tall bracket: the glyph is drawn into it at normal size,
        ' then painted onto g3 stretched to twice its height (100 to 200 pixels).
        Dim bm2 As Bitmap = New Bitmap(50, 100)
        Dim g2 As Graphics = Graphics.FromImage(bm2)
        ' Vertical distance in pixels between wrapped lines.
        w1 = 40
        yy = 12 + yy
        lu = 0
        w2 = 0
        ' Once set, shita lowers the plain denominator characters of later stacked fractions by 4
        ' pixels (yy-8 instead of yy-12); it stays set across fractions until a "Ý" marker clears
        ' it.
        Dim shita As Boolean
        ' The loop count is taken once from the original length of st, and each pass removes the
        ' front character at its end. Branches that swallow a whole segment in one pass append
        ' spaces, so later passes and the final Remove(0, 1) still have characters; those spaces
        ' then go through the plain-character branch.
        For a3 = 1 To st.Length
            If Strings.Left(st, 1) = "Þ" Then
                shita = True
            ElseIf Strings.Left(st, 1) = "Ý" Then
                shita = False
            ElseIf Strings.Left(st, 1) >= "a" And Strings.Left(st, a3) < "{" Then
                g3.DrawString(Strings.Left(st, 1), fntcc, Brushes.Black, xx + lu, yy - 6 + 2)
                If Strings.Left(st, 1) = "m" Or Strings.Left(st, 1) = "w" Then
                    lu = lu + 22
                Else
                    lu = lu + 15
                End If
                w2 = w2 + 1
                '-2
            ElseIf Strings.Left(st, 1) = "$" Then
                ' Paired "$...$" segment: the opening marker is removed, i is the offset of the
                ' closing "$", and the text between is drawn with fnti in one call at 32 pixels
                ' per character. The closing marker is required, since IndexOf would give -1 and
                ' Strings.Left rejects a negative length.
                st = st.Remove(0, 1) + "   " '[5]をとり
                i = st.IndexOf("$")
                a = Strings.Left(st, i)
                s = ""
                For sp = 0 To a.Length + 2 - 1
                    s = s + " "
                Next
                ' Leaves st starting at the closing marker, which the Remove(0, 1) at the end of
                ' the pass discards; the i + 2 spaces make up for the text cut here. For "$ab$"
                ' seven spaces are appended while four characters are consumed, so st ends three
                ' longer instead of one shorter.
                st = st.Remove(0, i) + s
                g.DrawString(a, fnti, Brushes.Black, xx + lu + 3, yy)
                lu = lu + a.Length * 32
                w2 = w2 + a.Length
                '-3^
            ElseIf Strings.Left(st, 1) = "~" Then
                ' Single markers "~" and "¡" draw a small 3 or 4 with fntt as an exponent, taking
                ' 12 pixels and one unit.
                g3.DrawString("3", fntt, Brushes.Black, xx + lu + 3, yy)
                lu = lu + 12
                w2 = w2 + 1
            ElseIf Strings.Left(st, 1) = "¡" Then
                g3.DrawString("4", fntt, Brushes.Black, xx + lu + 3, yy)
                lu = lu + 12
                w2 = w2 + 1
            ElseIf Strings.Left(st, 1) = "Í" Then
                ' The bitmap is cleared to white because all four bracket markers share it. The
                ' glyph is drawn at a negative x to sit near its left edge and placed 12 pixels
                ' above the baseline at double height. Opening brackets ("Í", "Ú") advance 11
                ' pixels, closing ones ("Ì", "Ù") 12.
                g2.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g2.DrawString("(", fnt, Brushes.Black, -7, 0)
                g3.DrawImage(bm2, xx + lu + 5, yy - 12, 50, 200)
                lu = lu + 14 - 3
                w2 = w2 + 1
            ElseIf Strings.Left(st, 1) = "Ì" Then
                g2.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g2.DrawString(")", fnt, Brushes.Black, -4, 0)
                g3.DrawImage(bm2, xx + lu + 3, yy - 12, 50, 200)
                lu = lu + 14 - 5 + 3
                w2 = w2 + 1
            ElseIf Strings.Left(st, 1) = "Ú" Then
                g2.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g2.DrawString("{", fnt, Brushes.Black, -7, 0)
                g3.DrawImage(bm2, xx + lu + 5, yy - 12, 50, 200)
                lu = lu + 14 - 3
                w2 = w2 + 1
            ElseIf Strings.Left(st, 1) = "Ù" Then
                g2.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g2.DrawString("}", fnt, Brushes.Black, -4, 0)
                g3.DrawImage(bm2, xx + lu + 3, yy - 12, 50, 200)
                lu = lu + 14 - 5 + 3
                w2 = w2 + 1
            ElseIf Strings.Left(st, 1) = "&" Then
                ' Square-root segment "&...&" uses the same extraction as "$". It then draws √ and
                ' moves the pen 22 pixels. st2 keeps where the radicand starts, so the overline at
                ' yy+1 runs from there to the pen after the contents.
                st = st.Remove(0, 1) + "   " 'ル
                i = st.IndexOf("&") 'ト
                a = Strings.Left(st, i)
                s = ""
                For sp = 0 To a.Length + 2 - 1
                    s = s + " "
                Next
                st = st.Remove(0, i) + s '打　ち

                g3.DrawString("√", fnt, Brushes.Black, xx + lu + 3, yy)
                lu = lu + 22
                st2 = lu
                ' The radicand is walked by removing the front of a on each step. Letters and "^"
                ' use the outer widths, characters passing the range test from "(" take 14 pixels
                ' and the rest 28, each counting as one unit.
                For c = 1 To a.Length
                    If Strings.Left(a, 1) >= "a" And Strings.Left(a, a3) < "{" Then
                        g3.DrawString(Strings.Left(a, 1), fntcc, Brushes.Black, xx + lu, yy - 6 + 2)
                        '---------------------------------------
                        If Strings.Left(a, 1) = "m" Or Strings.Left(a, 1) = "w" Then
                            lu = lu + 22
                        Else
                            lu = lu + 15
                        End If
                        w2 = w2 + 1
                        '--------------------------------------
                    ElseIf Strings.Left(a, 1) = "^" Then
                        g3.DrawString("2", fntt, Brushes.Black, xx + lu + 3, yy)
                        lu = lu + 12
                        w2 = w2 + 1
                    Else
                        g3.DrawString(Strings.Left(a, 1), fnt, Brushes.Black, xx + lu, yy)
                        '----------------------------------------
                        If Strings.Left(a, 1) >= "(" And Strings.Left(a, a3) < ":" Then
                            lu = lu + 14
                            w2 = w2 + 1
                        Else
                            lu = lu + 28
                            w2 = w2 + 1
                        End If
                    End If
                    a = a.Remove(0, 1)
                Next
                g3.DrawLine(pen1b, xx + st2, yy + 1, xx + lu, yy + 1)
                '----------------------@
            ElseIf Strings.Left(st, 1) = "@" Then
                ' "@...@" draws its segment in fnt at 16 pixels per character with no decoration.
                st = st.Remove(0, 1) + "   " 'ル
                i = st.IndexOf("@") 'ト
                a = Strings.Left(st, i)
                s = ""
                For sp = 0 To a.Length + 2 - 1
                    s = s + " "
                Next
                st = st.Remove(0, i) + s '打ち
                g3.DrawString(a, fnt, Brushes.Black, xx + lu + 3, yy)
                lu = lu + a.Length * 16
                w2 = w2 + a.Length
            ElseIf Strings.Left(st, 1) = "¢" Then
                ' "¢...¢" does the same and adds a 24 by 10 arc sweeping 170 degrees from 185. Its
                ' left edge is a.Length*8+8 back from the new pen position, 8 pixels left of the
                ' segment's midpoint; for two characters lu grows by 32 and the arc starts 24
                ' pixels back.
                st = st.Remove(0, 1) + "   " 'ル
                i = st.IndexOf("¢") 'ト
                a = Strings.Left(st, i)
                s = ""
                For sp = 0 To a.Length + 2 - 1
                    s = s + " "
                Next
                st = st.Remove(0, i) + s '打ちひかえ？
                g3.DrawString(a, fnt, Brushes.Black, xx + lu + 3, yy)
                lu = lu + a.Length * 16
                w2 = w2 + a.Length
                g3.DrawArc(pen1b, xx + lu - a.Length * 8 - 8, yy - 2, 24, 10, 185, 170)
            ElseIf Strings.Left(st, 1) = "Æ" Then
                ' Plus-minus: "+" is drawn 2 pixels up and "-" 8 pixels down at the same x, taking
                ' 17 pixels.
                g3.DrawString("+", fnt, Brushes.Black, xx + lu + 3, yy - 2)
                g3.DrawString("-", fnt, Brushes.Black, xx + lu + 3, yy + 8)
                lu = lu + 17
                w2 = w2 + 1
            ElseIf Strings.Left(st, 1) = "^" Then
                g3.DrawString("2", fntt, Brushes.Black, xx + lu + 3, yy)
                lu = lu + 12
                w2 = w2 + 1
            ElseIf Strings.Left(st, 1) = "Ò" Then
                ' Ò and Ó place the 2 or 3 a further 12 pixels higher than "^" does.
                g3.DrawString("2", fntt, Brushes.Black, xx + lu + 3, yy - 12)
                lu = lu + 12
                w2 = w2 + 1
            ElseIf Strings.Left(st, 1) = "Ó" Then
                g3.DrawString("3", fntt, Brushes.Black, xx + lu + 3, yy - 12)
                lu = lu + 12
                w2 = w2 + 1
            ElseIf Strings.Left(st, 1) = "#" Then 'かっこつく場合
                ' Fraction "#num/den#": b is the text before "/" and a the text up to the closing
                ' "#"; both cuts pad st with a fixed run of spaces. A numerator "0" prints just 0,
                ' and a denominator "1" prints b inline at 15 pixels per character. Anything else
                ' is stacked, with the numerator 12 pixels above the baseline, the denominator 11
                ' below and the bar at yy+13.
                st = st.Remove(0, 1) + "  " 'ル　　/
                i = st.IndexOf("/") '　ト
                b = Strings.Left(st, i)
                st = st.Remove(0, i + 1) + "                                       　  "
                i = st.IndexOf("#")
                a = Strings.Left(st, i)
                st = st.Remove(0, i) + "                                    　 "
                lu = lu + 2
                If b = "0" Then
                    g3.DrawString("0", fnt, Brushes.Black, xx + lu, yy)
                    lu = lu + 15
                    w2 = w2 + 1
                Else
                    If a = "1" Then
                        g3.DrawString(b, fnt, Brushes.Black, xx + lu, yy)
                        lu = lu + (b.Length) * 15
                        w2 = w2 + (b.ToString.Length)

                    Else
                        ' When the denominator is longer, mv3 shifts the numerator right by 7
                        ' pixels (half a 14-pixel character) per extra character to centre it; for
                        ' b "1" over a "123", mv3 is 14. nn3, the numerator pen, excludes mv3.
                        If b.ToString.Length < a.ToString.Length Then
                            mv3 = (a.ToString.Length - b.ToString.Length) * 7
                            nn3 = xx + lu + 5
                            w3 = 0
                            n2 = 0
                            c3 = 0
                            st4 = 0
                            st3 = 0
                            For b3 = 0 To b.Length - 1
                                ' A √ in the numerator draws the sign and starts its overline at
                                ' n2. It also widens the fraction by w3 = 6 and sets st4 so the
                                ' denominator is nudged 2 pixels right.
                                If b.Substring(b3, 1) = "√" Then
                                    g3.DrawString("√", fnt, Brushes.Black, nn3 + mv3, yy - 12)
                                    n2 = nn3 + mv3 + 15 + 5
                                    nn3 = nn3 + 15 + 2
                                    w3 = 6
                                    st4 = 2
                                ElseIf b.Substring(b3, 1) = "Æ" Then
                                    g3.DrawString("+", fnt, Brushes.Black, nn3 + mv3, yy - 14)
                                    g3.DrawString("-", fnt, Brushes.Black, nn3 + mv3, yy - 4)
                                    nn3 = nn3 + 14
                                ElseIf b.Substring(b3, 1) = "^" Then
                                    g3.DrawString("2", fntt, Brushes.Black, nn3 + mv3 + 4, yy - 12 + 2)
                                    nn3 = nn3 + 10
                                Else
                                    If b.Substring(b3, 1) >= "a" And b.Substring(b3, 1) <= "z" Then
                                        g3.DrawString(b.Substring(b3, 1), fntcc, Brushes.Black, nn3 + mv3, yy - 12 - 5 + 2)
                                    Else
                                        g3.DrawString(b.Substring(b3, 1), fnt, Brushes.Black, nn3 + mv3, yy - 12)
                                    End If
                                    nn3 = nn3 + 14
                                End If
                                ' After a root, each "+" or "-" sets st3 to 5 pixels past that
                                ' sign's left edge, so the overline can stop at the last such sign
                                ' rather than cover the whole numerator.
                                If w3 = 6 Then
                                    If b.Substring(b3, 1) = "+" Or b.Substring(b3, 1) = "-" Then
                                        st3 = nn3 + 5 - 14
                                    End If
                                End If
                            Next
                            ' The overline ends at st3 when a sign followed the root (st3 > 0) and
                            ' lies before the numerator's end c3; otherwise it runs to c3. st3
                            ' excludes mv3, so mv3 is added back.
                            If w3 = 6 Then
                                c3 = nn3 + mv3 + 5
                                If c3 > st3 + mv3 And st3 > 0 Then
                                    g3.DrawLine(pen1b, n2, yy - 11, st3 + mv3, yy - 11)
                                Else
                                    g3.DrawLine(pen1b, n2, yy - 11, c3, yy - 11)
                                End If
                            End If
                            ' lu is raised by st4 only while the denominator is drawn and lowered
                            ' again after it, so the 2-pixel nudge does not move the pen.
                            lu = lu + st4

                            ' Denominator characters sit 15 pixels apart. ß and á draw a root sign
                            ' with an overline of 10 or 25 pixels beginning one slot further
                            ' right, and set shita so the characters after them drop 4 pixels.
                            For b3 = 0 To a.Length - 1
                                If a.Substring(b3, 1) >= "a" And a.Substring(b3, 1) <= "z" Then
                                    g3.DrawString(a.Substring(b3, 1), fntcc, Brushes.Black, xx + lu + 5 + (15 * b3), 23 + yy - 12 - 5 + 2)
                                ElseIf a.Substring(b3, 1) = "^" Then
                                    g3.DrawString("2", fntt, Brushes.Black, xx + lu + 5 + (15 * b3), 23 + yy - 12 + 2)
                                ElseIf a.Substring(b3, 1) = "ß" Then
                                    g3.DrawString("√", fnt, Brushes.Black, xx + lu + 5 + (15 * b3), 23 + yy - 8)
                                    shita = True
                                    g3.DrawLine(pen1b, xx + lu + 15 + (15 * (b3 + 1)), 25 + yy - 9, xx + lu + 15 + (15 * (b3 + 1)) + 10, 25 + yy - 9)
                                ElseIf a.Substring(b3, 1) = "á" Then
                                    g3.DrawString("√", fnt, Brushes.Black, xx + lu + 5 + (15 * b3), 23 + yy - 8)
                                    shita = True
                                    g3.DrawLine(pen1b, xx + lu + 15 + (15 * (b3 + 1)), 25 + yy - 9, xx + lu + 15 + (15 * (b3 + 1)) + 25, 25 + yy - 9)
                                Else
                                    If shita = False Then
                                        g3.DrawString(a.Substring(b3, 1), fnt, Brushes.Black, xx + lu + 5 + (15 * b3), 23 + yy - 12)
                                        g3.DrawString(a.Substring(b3, 1), fnt, Brushes.Black, xx + lu + 5 + (15 * b3), 23 + yy - 12)
                                    Else
                                        g3.DrawString(a.Substring(b3, 1), fnt, Brushes.Black, xx + lu + 5 + (15 * b3), 23 + yy - 8)
                                    End If
                                End If
                            Next
                            lu = lu - st4
                            ' Width comes from the denominator: k = 13 per character + 5, the bar
                            ' runs from lu+5 to lu+k+13+w3, and lu moves k+12+w3. For a "123" with
                            ' no root, k = 44, the bar is 52 pixels long and lu grows by 56; the
                            ' fraction counts as len(a)+1 units.
                            k = ((a.ToString.Length) * 13) + 5
                            g3.DrawLine(pen1b, xx + lu + 5, 25 + yy - 12, xx + lu + k + 13 + w3, 25 + yy - 12)
                            lu = lu + k + 7 + 5 + w3
                            w2 = w2 + a.ToString.Length + 1
                        Else
                            ' Otherwise the numerator is at least as long, so mv3 shifts the
                            ' denominator instead and the numerator starts at the pen. The root,
                            ' sign and overline handling repeats without mv3.
                            mv3 = (b.ToString.Length - a.ToString.Length) * 7
                            nn3 = xx + lu + 5
                            w3 = 0
                            n2 = 0
                            c3 = 0
                            st4 = 0
                            st3 = 0
                            For b3 = 0 To b.Length - 1
                                If b.Substring(b3, 1) = "√" Then
                                    g3.DrawString("√", fnt, Brushes.Black, nn3, yy - 12)
                                    n2 = nn3 + 15 + 5
                                    nn3 = nn3 + 15 + 2
                                    w3 = 6
                                    st4 = 2
                                ElseIf b.Substring(b3, 1) = "Æ" Then
                                    g3.DrawString("+", fnt, Brushes.Black, nn3, yy - 14)
                                    g3.DrawString("-", fnt, Brushes.Black, nn3, yy - 4)
                                    nn3 = nn3 + 14
                                ElseIf b.Substring(b3, 1) = "^" Then
                                    g3.DrawString("2", fntt, Brushes.Black, nn3 + 4, yy - 12)
                                    nn3 = nn3 + 10
                                Else
                                    If b.Substring(b3, 1) >= "a" And b.Substring(b3, 1) <= "z" Then
                                        g3.DrawString(b.Substring(b3, 1), fntcc, Brushes.Black, nn3, yy - 12 - 5 + 2)
                                    Else
                                        g3.DrawString(b.Substring(b3, 1), fnt, Brushes.Black, nn3, yy - 12)
                                    End If
                                    nn3 = nn3 + 14
                                End If
                                If w3 = 6 Then
                                    If b.Substring(b3, 1) = "+" Or b.Substring(b3, 1) = "-" Then
                                        st3 = nn3 + 5 - 14
                                    End If
                                End If
                            Next
                            If w3 = 6 Then
                                c3 = nn3 + 5

                                If c3 > st3 And st3 > 0 Then
                                    g3.DrawLine(pen1b, n2, yy - 11, st3, yy - 11)
                                Else
                                    g3.DrawLine(pen1b, n2, yy - 11, c3, yy - 11)
                                End If
                            End If

                            For b3 = 0 To a.Length - 1
                                If a.Substring(b3, 1) >= "a" And a.Substring(b3, 1) <= "z" Then
                                    g3.DrawString(a.Substring(b3, 1), fntcc, Brushes.Black, xx + lu + 5 + mv3 + st4 + (15 * b3), 23 + yy - 12 - 5 + 2)
                                ElseIf a.Substring(b3, 1) = "^" Then
                                    g3.DrawString("2", fntt, Brushes.Black, xx + lu + 5 + mv3 + st4 + (15 * b3), 23 + yy - 12 + 2)
                                ElseIf a.Substring(b3, 1) = "ß" Then
                                    g3.DrawString("√", fnt, Brushes.Black, xx + lu + 5 + mv3 + st4 + (15 * b3), 23 + yy - 8)
                                    shita = True
                                    g3.DrawLine(pen1b, xx + lu + 15 + mv3 + st4 + (15 * (b3 + 1)), 25 + yy - 9, xx + lu + 15 + mv3 + st4 + (15 * (b3 + 1)) + 10, 25 + yy - 9)
                                ElseIf a.Substring(b3, 1) = "á" Then
                                    g3.DrawString("√", fnt, Brushes.Black, xx + lu + 5 + mv3 + st4 + (15 * b3), 23 + yy - 8)
                                    shita = True
                                    g3.DrawLine(pen1b, xx + lu + 15 + mv3 + st4 + (15 * (b3 + 1)), 25 + yy - 9, xx + lu + 15 + mv3 + st4 + (15 * (b3 + 1)) + 25, 25 + yy - 9)
                                Else
                                    If shita = False Then
                                        g3.DrawString(a.Substring(b3, 1), fnt, Brushes.Black, xx + lu + 5 + mv3 + st4 + (15 * b3), 23 + yy - 12)
                                    Else
                                        g3.DrawString(a.Substring(b3, 1), fnt, Brushes.Black, xx + lu + 5 + mv3 + st4 + (15 * b3), 23 + yy - 8)
                                    End If
                                End If
                            Next
                            ' Width now comes from the numerator: k = 14 per character + 5, the
                            ' bar runs from lu+5 to lu+k+7+w3, and lu moves k+7+w3. For b "12"
                            ' over a "3", mv3 = 7, k = 33 and lu grows by 40.
                            k = ((b.ToString.Length) * 14) + 5

                            g3.DrawLine(pen1b, xx + lu + 5, 25 + yy - 12, xx + lu + k + 7 + w3, 25 + yy - 12)
                            lu = lu + k + 7 + 5 + w3 - 5
                            w2 = w2 + (b.ToString.Length) + 1
                        End If
                    End If
                End If
            Else
                ' Any other character is drawn with fnt at the pen. When its LenB equals its
                ' Length it takes 14 pixels and one unit. Otherwise it counts as two units and
                ' takes 28 pixels, or 12 for "°".
                g3.DrawString(Strings.Left(st, 1), fnt, Brushes.Black, xx + lu, yy)
                If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                    lu = lu + 14
                    w2 = w2 + 1
                Else
                    If Strings.Left(st, 1) = "°" Then
                        lu = lu + 12
                    Else
                        lu = lu + 28
                    End If
                    w2 = w2 + 2
                End If
            End If
            ' Wraps once the line holds 2*su units or the pen passes 27*su pixels; with su = 20
            ' that is 40 units or more than 540 pixels. The pen and unit count reset, and yy moves
            ' down by w1.
            If w2 >= su * 2 Or lu > 27 * su Then
                ' Mid(st, 2, 1) is the character after the one just handled. A following period or
                ' comma is drawn at the end of this line rather than starting the next: a space is
                ' appended and the front removed here, so the Remove(0, 1) below consumes the
                ' punctuation and st keeps its length.
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g3.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, xx + lu, yy)
                    st = st + " "
                    st = st.Remove(0, 1)
                End If
                h = lu
                w2 = 0
                yy = yy + w1
                lu = 0

            End If
            ' Drops the character handled in this pass, or a segment's closing marker.
            st = st.Remove(0, 1)
        Next
        ' Only the scratch bitmap and its Graphics are released here; g and g3 are not disposed.
        g2.Dispose()
        bm2.Dispose()
    End Sub

End Class
