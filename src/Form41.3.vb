Partial Public Class Form41
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' xx and yy give the starting point and st is the marked-up text. su sets the line limit: a
    ''' line wraps once n reaches 2 × su units or st3 exceeds 27 × su pixels, so su = 10 allows 20
    ''' units or 270 pixels.
    ''' </summary>
    Sub Gyou23(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)
        ' st3 is the x offset within the current line and n counts width units on that line; the
        ' remaining variables are scratch values for the fraction and root layouts.
        Dim tabwwww, st3, n, i, ms25, ms, ms2, cc, cc2, mss, xxmm, xxm, xxmm2, yymm, yymm2, bf, tabw As Integer
        Dim strstr, strstr2 As String
        ' Scratch canvas for the four tall bracket markers; it is cleared before each use, so
        ' nothing carries over between brackets.
        Dim img9 As New Bitmap(50, 100)
        Dim gazo2 As Graphics = Graphics.FromImage(img9)
        ' Line spacing: each wrap moves yy down by this many pixels.
        tabwwww = 40
        ' Every y used below is an offset from this shifted yy.
        yy = 12 + yy
        st3 = 0
        n = 0
        ' huto persists for the whole call. Þ sets it, Ý clears it, and the ß or á markers in a
        ' denominator also set it. Its only effect is to drop plain denominator characters from yy
        ' + 11 to yy + 15.
        Dim huto As Boolean
        ' cc is fixed here, so the loop runs once per original character even though st is
        ' rewritten. Each pass removes exactly one leading character at the end, so st must never
        ' run empty before the last pass; this is why the marker blocks pad st with spaces.
        cc = st.Length
        For cc2 = 1 To cc
            ' Þ and Ý draw nothing and advance nothing; they only switch huto.
            If Strings.Left(st, 1) = "Þ" Then
                huto = True
            ElseIf Strings.Left(st, 1) = "Ý" Then
                huto = False
            ElseIf Strings.Left(st, 1) >= "a" And Strings.Left(st, cc2) < "{" Then
                g3.DrawString(Strings.Left(st, 1), fntcc, Brushes.Black, xx + st3, yy - 6 + 2)
                If Strings.Left(st, 1) = "m" Or Strings.Left(st, 1) = "w" Then
                    st3 = st3 + 22
                Else
                    st3 = st3 + 15
                End If
                n = n + 1
            ElseIf Strings.Left(st, 1) = "$" Then
                ' The whole $text$ is consumed in this one pass. After the opening $ is dropped, i
                ' is the index of the closing $, so strstr is the enclosed text. st is then cut to
                ' start at the closing $, which the end-of-loop Remove drops, and is padded to
                ' make up for the skipped passes. With no closing $, IndexOf gives -1 and
                ' Strings.Left throws an ArgumentException.
                st = st.Remove(0, 1) & Space(3)
                i = st.IndexOf("$")
                strstr = Strings.Left(st, i)
                strstr2 = ""
                For ms = 1 To strstr.Length + 2
                    strstr2 = strstr2 & " "
                Next
                st = st.Remove(0, i) & strstr2
                ' This text goes to g rather than g3, in fnti, and advances 32 per character, so
                ' "abc" moves st3 by 96.
                g.DrawString(strstr, fnti, Brushes.Black, xx + st3 + 3, yy)
                st3 = st3 + strstr.Length * 32
                n = n + strstr.Length
            ElseIf Strings.Left(st, 1) = "~" Then
                ' ~, ¡ and ^ draw the digits 3, 4 and 2 in fntt at the normal y, while Ò and Ó
                ' draw 2 and 3 raised 12 pixels. Each advances 12 and counts one unit.
                g3.DrawString("3", fntt, Brushes.Black, xx + st3 + 3, yy)
                st3 = st3 + 12
                n = n + 1
            ElseIf Strings.Left(st, 1) = "¡" Then
                g3.DrawString("4", fntt, Brushes.Black, xx + st3 + 3, yy)
                st3 = st3 + 12
                n = n + 1
            ElseIf Strings.Left(st, 1) = "Í" Then
                ' Í, Ì, Ú and Ù draw (, ), { and } into the 50 × 100 bitmap. DrawImage then
                ' stretches it to 50 × 200, so the bracket is twice the normal height and starts
                ' 12 pixels above yy. The white fill is opaque, so the image covers anything
                ' already drawn in that 50 × 200 area.
                gazo2.FillRectangle(Brushes.White, 0, 0, 50, 100)
                gazo2.DrawString("(", fnt, Brushes.Black, -7, 0)
                g3.DrawImage(img9, xx + st3 + 5, yy - 12, 50, 200)
                ' Opening brackets advance 11 and closing ones 14 - 5 + 3 = 12.
                st3 = st3 + 11
                n = n + 1
            ElseIf Strings.Left(st, 1) = "Ì" Then
                gazo2.FillRectangle(Brushes.White, 0, 0, 50, 100)
                gazo2.DrawString(")", fnt, Brushes.Black, -4, 0)
                g3.DrawImage(img9, xx + st3 + 3, yy - 12, 50, 200)
                st3 = st3 + 14 - 5 + 3
                n = n + 1
            ElseIf Strings.Left(st, 1) = "Ú" Then
                gazo2.FillRectangle(Brushes.White, 0, 0, 50, 100)
                gazo2.DrawString("{", fnt, Brushes.Black, -7, 0)
                g3.DrawImage(img9, xx + st3 + 5, yy - 12, 50, 200)
                st3 = st3 + 11
                n = n + 1
            ElseIf Strings.Left(st, 1) = "Ù" Then
                gazo2.FillRectangle(Brushes.White, 0, 0, 50, 100)
                gazo2.DrawString("}", fnt, Brushes.Black, -4, 0)
                g3.DrawImage(img9, xx + st3 + 3, yy - 12, 50, 200)
                st3 = st3 + 14 - 5 + 3
                n = n + 1
            ElseIf Strings.Left(st, 1) = "&" Then
                ' &text& is a square root. The radicand is extracted and st padded exactly as for
                ' $...$.
                st = st.Remove(0, 1) & Space(3)
                i = st.IndexOf("&")
                strstr = Strings.Left(st, i)
                strstr2 = ""
                For ms = 1 To strstr.Length + 2
                    strstr2 = strstr2 & " "
                Next
                st = st.Remove(0, i) & strstr2
                g3.DrawString("√", fnt, Brushes.Black, xx + st3 + 3, yy)
                st3 = st3 + 22
                ' xxm marks where the radicand starts, just past the 22-pixel root sign; the
                ' overline later runs from here to the final st3.
                xxm = st3
                ' strstr loses its first character at the end of each pass, so Left(strstr, 1) is
                ' always the current radicand character.
                For mss = 1 To strstr.Length
                    If Strings.Left(strstr, 1) >= "a" And Strings.Left(strstr, cc2) < "{" Then
                        g3.DrawString(Strings.Left(strstr, 1), fntcc, Brushes.Black, xx + st3, yy - 6 + 2)
                        If Strings.Left(strstr, 1) = "m" Or Strings.Left(strstr, 1) = "w" Then
                            st3 = st3 + 22
                        Else
                            st3 = st3 + 15
                        End If
                        n = n + 1
                    ElseIf Strings.Left(strstr, 1) = "^" Then
                        g3.DrawString("2", fntt, Brushes.Black, xx + st3 + 3, yy)
                        st3 = st3 + 12
                        n = n + 1
                    Else
                        g3.DrawString(Strings.Left(strstr, 1), fnt, Brushes.Black, xx + st3, yy)
                        ' Characters from ( through 9 (brackets, signs and digits) advance 14; any
                        ' other non-letter advances 28.
                        If Strings.Left(strstr, 1) >= "(" And Strings.Left(strstr, cc2) < ":" Then
                            st3 = st3 + 14
                            n = n + 1
                        Else
                            st3 = st3 + 28
                            n = n + 1
                        End If
                    End If
                    strstr = strstr.Remove(0, 1)
                Next
                ' The overline sits 1 pixel below yy and spans only the radicand, not the root
                ' sign.
                g3.DrawLine(pen1b, xx + xxm, yy + 1, xx + st3, yy + 1)
            ElseIf Strings.Left(st, 1) = "@" Then
                ' @text@ is extracted like $...$ but drawn in fnt on g3, advancing 16 per
                ' character, so "ab" moves st3 by 32.
                st = st.Remove(0, 1) & Space(3)
                i = st.IndexOf("@")
                strstr = Strings.Left(st, i)
                strstr2 = ""

                For ms = 1 To strstr.Length + 2
                    strstr2 = strstr2 & " "
                Next
                st = st.Remove(0, i) & strstr2
                g3.DrawString(strstr, fnt, Brushes.Black, xx + st3 + 3, yy)
                st3 = st3 + strstr.Length * 16
                n = n + strstr.Length
            ElseIf Strings.Left(st, 1) = "¢" Then
                ' ¢text¢ is laid out like @text@, with an arc added over the text.
                st = st.Remove(0, 1) & Space(3)
                i = st.IndexOf("¢")
                strstr = Strings.Left(st, i)
                strstr2 = ""
                For ms = 1 To strstr.Length + 2
                    strstr2 = strstr2 & " "
                Next
                st = st.Remove(0, i) & strstr2
                g3.DrawString(strstr, fnt, Brushes.Black, xx + st3 + 3, yy)
                st3 = st3 + strstr.Length * 16
                n = n + strstr.Length
                ' GDI+ angles run clockwise from the x-axis, so 185° to 355° is the upper half: a
                ' shallow 24 × 10 arc. Example: two characters from st3 = 0 give st3 = 32, arc x =
                ' xx + 32 - 16 - 8 = xx + 8, spanning xx + 8 to xx + 32.
                g3.DrawArc(pen1b, xx + st3 - strstr.Length * 8 - 8, yy - 2, 16 + 8, 10, 185, 170)
            ElseIf Strings.Left(st, 1) = "Æ" Then
                ' The plus is drawn 2 pixels up and the minus 8 pixels down, stacking into a ±
                ' that advances 17.
                g3.DrawString("+", fnt, Brushes.Black, xx + st3 + 3, yy - 2)
                g3.DrawString("-", fnt, Brushes.Black, xx + st3 + 3, yy + 8)
                st3 = st3 + 17
                n = n + 1
            ElseIf Strings.Left(st, 1) = "^" Then
                g3.DrawString("2", fntt, Brushes.Black, xx + st3 + 3, yy)
                st3 = st3 + 12
                n = n + 1
            ElseIf Strings.Left(st, 1) = "Ò" Then
                g3.DrawString("2", fntt, Brushes.Black, xx + st3 + 3, yy - 12)
                st3 = st3 + 12
                n = n + 1
            ElseIf Strings.Left(st, 1) = "Ó" Then
                g3.DrawString("3", fntt, Brushes.Black, xx + st3 + 3, yy - 12)
                st3 = st3 + 12
                n = n + 1

            ElseIf Strings.Left(st, 1) = "#" Then
                ' #num/den# is parsed here. strstr takes the numerator up to /, and strstr2 takes
                ' the denominator up to the closing #. The long space runs keep st long enough for
                ' the skipped passes. A missing / or closing # makes IndexOf return -1, and
                ' Strings.Left then throws.
                st = st.Remove(0, 1) & "  "
                i = st.IndexOf("/")
                strstr = Strings.Left(st, i)
                st = st.Remove(0, i + 1) & "                                       　  "
                i = st.IndexOf("#")
                strstr2 = Strings.Left(st, i)
                st = st.Remove(0, i) & "                                    　 "

                ' A 2-pixel gap before any fraction.
                st3 = st3 + 2
                ' A numerator of 0 is shown as a plain 0. A denominator of 1 shows the numerator
                ' inline at 15 pixels per character. Both checks run before any stacking.
                If strstr = "0" Then
                    g3.DrawString("0", fnt, Brushes.Black, xx + st3, yy)
                    st3 = st3 + 15
                    n = n + 1
                ElseIf strstr2 = "1" Then
                    g3.DrawString(strstr, fnt, Brushes.Black, xx + st3, yy)
                    st3 = st3 + strstr.Length * 15
                    n = n + strstr.ToString.Length
                Else
                    ' The shorter part is centred over or under the longer one. This branch
                    ' handles a shorter numerator; equal lengths go to the Else branch.
                    If strstr.ToString.Length < strstr2.ToString.Length Then

                        ' Half of 14 pixels for each character of length difference: "1" over "12"
                        ' gives ms2 = 7, so the numerator shifts 7 pixels right.
                        ms2 = (strstr2.ToString.Length - strstr.ToString.Length) * 7
                        xxmm = xx + st3 + 5
                        xxmm2 = 0
                        yymm = 0
                        yymm2 = 0
                        bf = 0
                        xxm = 0
                        ' Numerator characters are drawn 12 pixels above yy, and xxmm holds their
                        ' running absolute x.
                        For mss = 0 To strstr.Length - 1
                            ' A root in the numerator sets yymm to the overline start 20 pixels
                            ' right of the sign. xxmm2 = 6 flags the root and widens the bar by 6
                            ' pixels, and bf = 2 nudges the denominator right.
                            If strstr.Substring(mss, 1) = "√" Then
                                g3.DrawString("√", fnt, Brushes.Black, xxmm + ms2, yy - 12)
                                yymm = xxmm + 15 + 5
                                xxmm = xxmm + 15 + 2
                                xxmm2 = 6
                                bf = 2
                            ElseIf strstr.Substring(mss, 1) = "Æ" Then
                                g3.DrawString("+", fnt, Brushes.Black, xxmm + ms2, yy - 14)
                                g3.DrawString("-", fnt, Brushes.Black, xxmm + ms2, yy - 4)
                                xxmm = xxmm + 14
                            ElseIf strstr.Substring(mss, 1) = "^" Then
                                g3.DrawString("2", fntt, Brushes.Black, xxmm + ms2 + 4, yy - 12 + 2)
                                xxmm = xxmm + 10
                            Else
                                If strstr.Substring(mss, 1) >= "a" And strstr.Substring(mss, 1) <= "z" Then
                                    g3.DrawString(strstr.Substring(mss, 1), fntcc, Brushes.Black, xxmm + ms2, yy - 12 - 5 + 2)
                                Else
                                    g3.DrawString(strstr.Substring(mss, 1), fnt, Brushes.Black, xxmm + ms2, yy - 12)
                                End If
                                xxmm = xxmm + 14
                            End If
                            ' After a root, each + or - moves xxm to just past that sign's x. The
                            ' last one found therefore ends the overline.
                            If xxmm2 = 6 Then
                                If strstr.Substring(mss, 1) = "+" Or strstr.Substring(mss, 1) = "-" Then
                                    xxm = xxmm + 5 - 14
                                End If
                            End If
                        Next
                        ' Same overline rule as in the Else branch below, with every x shifted by
                        ' ms2.
                        If xxmm2 = 6 Then
                            yymm2 = xxmm + 5
                            If yymm2 > xxm And xxm > 0 Then
                                g3.DrawLine(pen1b, yymm + ms2, yy - 11, xxm + ms2, yy - 11)
                            Else
                                g3.DrawLine(pen1b, yymm + ms2, yy - 11, yymm2 + ms2, yy - 11)
                            End If
                        End If
                        ' bf is added only while the denominator is drawn and is taken back off
                        ' before the bar is measured.
                        st3 = st3 + bf
                        ' The denominator row sits 23 pixels below the numerator row, at 15 pixels
                        ' per character.
                        For mss = 0 To strstr2.Length - 1
                            If strstr2.Substring(mss, 1) >= "a" And strstr2.Substring(mss, 1) <= "z" Then
                                g3.DrawString(strstr2.Substring(mss, 1), fntcc, Brushes.Black, xx + st3 + 5 + 15 * mss, 23 + yy - 12 - 5 + 2)
                            ElseIf strstr2.Substring(mss, 1) = "^" Then
                                g3.DrawString("2", fntt, Brushes.Black, xx + st3 + 5 + 15 * mss, 23 + yy - 12 + 2)
                            ElseIf strstr2.Substring(mss, 1) = "ß" Then
                                g3.DrawString("√", fnt, Brushes.Black, xx + st3 + 5 + 15 * mss, 23 + yy - 8)
                                huto = True
                                g3.DrawLine(pen1b, xx + st3 + 15 + 15 * (mss + 1), 25 + yy - 9, xx + st3 + 15 + 15 * (mss + 1) + 10, 25 + yy - 9)

                            ElseIf strstr2.Substring(mss, 1) = "á" Then
                                g3.DrawString("√", fnt, Brushes.Black, xx + st3 + 5 + 15 * mss, 23 + yy - 8)
                                huto = True
                                g3.DrawLine(pen1b, xx + st3 + 15 + 15 * (mss + 1), 25 + yy - 9, xx + st3 + 15 + 15 * (mss + 1) + 25, 25 + yy - 9)
                            Else
                                If huto = False Then
                                    g3.DrawString(strstr2.Substring(mss, 1), fnt, Brushes.Black, xx + st3 + 5 + 15 * mss, 23 + yy - 12)
                                    g3.DrawString(strstr2.Substring(mss, 1), fnt, Brushes.Black, xx + st3 + 5 + 15 * mss, 23 + yy - 12)

                                Else
                                    g3.DrawString(strstr2.Substring(mss, 1), fnt, Brushes.Black, xx + st3 + 5 + 15 * mss, 23 + yy - 8)
                                End If

                            End If
                        Next
                        st3 = st3 - bf
                        ' The bar width follows the denominator. For "12", tabw = 31, the bar runs
                        ' from st3 + 5 to st3 + 44 plus xxmm2, and st3 advances 43 plus xxmm2.
                        tabw = strstr2.ToString.Length * 13 + 5
                        g3.DrawLine(pen1b, xx + st3 + 5, 25 + yy - 12, xx + st3 + tabw + 13 + xxmm2, 25 + yy - 12)
                        st3 = st3 + tabw + 7 + 5 + xxmm2
                        ' The fraction counts as its longer part plus one unit toward the wrap
                        ' limit.
                        n = n + strstr2.ToString.Length + 1
                    Else
                        ' ms2 shifts the denominator here, and is 0 when both parts have equal
                        ' length.
                        ms2 = (strstr.ToString.Length - strstr2.ToString.Length) * 7
                        xxmm = xx + st3 + 5
                        xxmm2 = 0
                        yymm = 0
                        yymm2 = 0
                        bf = 0
                        xxm = 0
                        For mss = 0 To strstr.Length - 1
                            If strstr.Substring(mss, 1) = "√" Then
                                g3.DrawString("√", fnt, Brushes.Black, xxmm, yy - 12)
                                yymm = xxmm + 15 + 5
                                xxmm = xxmm + 15 + 2
                                xxmm2 = 6
                                bf = 2
                            ElseIf strstr.Substring(mss, 1) = "Æ" Then
                                g3.DrawString("+", fnt, Brushes.Black, xxmm, yy - 14)
                                g3.DrawString("-", fnt, Brushes.Black, xxmm, yy - 4)
                                xxmm = xxmm + 14
                            ElseIf strstr.Substring(mss, 1) = "^" Then
                                g3.DrawString("2", fntt, Brushes.Black, xxmm + 4, yy - 12)
                                xxmm = xxmm + 10
                            Else
                                If strstr.Substring(mss, 1) >= "a" And strstr.Substring(mss, 1) <= "z" Then
                                    g3.DrawString(strstr.Substring(mss, 1), fntcc, Brushes.Black, xxmm, yy - 12 - 5 + 2)
                                Else
                                    g3.DrawString(strstr.Substring(mss, 1), fnt, Brushes.Black, xxmm, yy - 12)
                                End If
                                xxmm = xxmm + 14
                            End If
                            If xxmm2 = 6 Then
                                If strstr.Substring(mss, 1) = "+" Or strstr.Substring(mss, 1) = "-" Then
                                    xxm = xxmm + 5 - 14
                                End If
                            End If
                        Next
                        ' Example: numerator "√2+1" with xx = 0 and st3 = 2 gives xxmm = 7. The √
                        ' sets yymm = 27, the 2 sits at 24, the + at 38 sets xxm = 43, and the
                        ' loop ends at xxmm = 66, so yymm2 = 71. Because 71 > 43, the overline
                        ' runs from 27 to 43 and covers only the 2.
                        If xxmm2 = 6 Then
                            yymm2 = xxmm + 5

                            If yymm2 > xxm And xxm > 0 Then
                                g3.DrawLine(pen1b, yymm, yy - 11, xxm, yy - 11)
                            Else
                                g3.DrawLine(pen1b, yymm, yy - 11, yymm2, yy - 11)
                            End If
                        End If
                        For mss = 0 To strstr2.Length - 1
                            If strstr2.Substring(mss, 1) >= "a" And strstr2.Substring(mss, 1) <= "z" Then
                                g3.DrawString(strstr2.Substring(mss, 1), fntcc, Brushes.Black, xx + st3 + 5 + ms2 + bf + 15 * mss, 23 + yy - 12 - 5 + 2)
                            ElseIf strstr2.Substring(mss, 1) = "^" Then
                                g3.DrawString("2", fntt, Brushes.Black, xx + st3 + 5 + ms2 + bf + 15 * mss, 23 + yy - 12 + 2)
                            ElseIf strstr2.Substring(mss, 1) = "ß" Then
                                g3.DrawString("√", fnt, Brushes.Black, xx + st3 + 5 + ms2 + bf + 15 * mss, 23 + yy - 8)
                                huto = True
                                g3.DrawLine(pen1b, xx + st3 + 15 + ms2 + bf + 15 * (mss + 1), 25 + yy - 9, xx + st3 + 15 + ms2 + bf + 15 * (mss + 1) + 10, 25 + yy - 9)

                            ElseIf strstr2.Substring(mss, 1) = "á" Then
                                g3.DrawString("√", fnt, Brushes.Black, xx + st3 + 5 + ms2 + bf + 15 * mss, 23 + yy - 8)
                                huto = True
                                g3.DrawLine(pen1b, xx + st3 + 15 + ms2 + bf + 15 * (mss + 1), 25 + yy - 9, xx + st3 + 15 + ms2 + bf + 15 * (mss + 1) + 25, 25 + yy - 9)
                            Else
                                If huto = False Then
                                    g3.DrawString(strstr2.Substring(mss, 1), fnt, Brushes.Black, xx + st3 + 5 + ms2 + bf + 15 * mss, 23 + yy - 12)
                                Else
                                    g3.DrawString(strstr2.Substring(mss, 1), fnt, Brushes.Black, xx + st3 + 5 + ms2 + bf + 15 * mss, 23 + yy - 8)
                                End If
                            End If
                        Next
                        ' For "√2+1", tabw = 61. The bar ends at st3 + 61 + 7 + 6 = st3 + 74, and
                        ' st3 advances by the same 74.
                        tabw = strstr.ToString.Length * 14 + 5
                        g3.DrawLine(pen1b, xx + st3 + 5, 25 + yy - 12, xx + st3 + tabw + 7 + xxmm2, 25 + yy - 12)

                        st3 = st3 + tabw + 7 + 5 + xxmm2 - 5
                        n = n + strstr.ToString.Length + 1
                    End If
                End If
            Else
                ' Any other character is drawn in fnt at the baseline.
                g3.DrawString(Strings.Left(st, 1), fnt, Brushes.Black, xx + st3, yy)
                ' When LenB reports the same count as Length, the character advances 14 and counts
                ' one unit. Otherwise it counts two units and advances 28, or 12 for °.
                If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                    st3 = st3 + 14
                    n = n + 1
                Else
                    If Strings.Left(st, 1) = "°" Then
                        st3 = st3 + 12
                    Else
                        st3 = st3 + 28
                    End If
                    n = n + 2
                End If
            End If
            ' With su = 10 the line breaks after 20 units or once st3 passes 270.
            If n >= su * 2 Or st3 > 27 * su Then
                ' A period or comma that would start the next line is drawn at the end of this one
                ' instead. The appended space keeps the length balanced while the current
                ' character is removed here, and the end-of-loop Remove then drops the
                ' punctuation.
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g3.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, xx + st3, yy)
                    st = st & " "
                    st = st.Remove(0, 1)
                End If
                ms25 = st3
                n = 0
                ' The next line starts 40 pixels lower at offset 0 with an empty unit count.
                yy = yy + tabwwww

                st3 = 0
            End If
            ' Exactly one leading character is dropped per pass, which is the invariant that all
            ' the padding above protects.
            st = st.Remove(0, 1)
        Next
        ' The scratch Graphics is disposed before the bitmap it draws on.
        gazo2.Dispose()
        img9.Dispose()
    End Sub
End Class
