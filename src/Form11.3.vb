' Draws a marked-up string as wrapped lines of math-style text onto g3, using the form's fnt,
' fntcc and fntt fonts and pen1b. One loop takes st from the front. Ordinary marker characters map
' to letters, superscripts, tall brackets or ± signs. Paired delimiters ("&…&", "@…@", "¢…¢",
' "#num/den#") take their whole content in a single pass and pad st with spaces. dx (horizontal
' offset) and cou (character cells used) drive line wrapping. The moziok flag lasts for the whole
' call, so markers seen earlier change where later fraction denominators are drawn.
Partial Public Class Form11
    Inherits Form

    ''' <summary>
    ''' xx, yy give the top-left of the text block, and su sets the wrap width. A line breaks once
    ''' cou reaches su*2 or dx passes 27*su pixels.
    ''' </summary>
    Sub gyou23(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)
        Dim dx As Integer
        Dim cou As Integer
        Dim w As Integer
        Dim moziok As Boolean
        ' This is a scratch bitmap for the bracket glyphs. Each one is redrawn here and then
        ' stretched to twice its height when copied onto g3.
        Dim bmp1 As New Bitmap(50, 100)
        Dim gm1 As Graphics = Graphics.FromImage(bmp1)
        Dim kankaku As Integer
        ' This is the vertical distance between wrapped lines.
        kankaku = 40
        Dim yyy As Integer
        ' The drawing row is offset 12 px below yy. Superscripts, numerators and overlines are
        ' placed relative to it.
        yyy = 12 + yy
        Dim sy As Integer
        sy = 0
        Dim s As Integer
        Dim donoidoi As Integer
        Dim sp As Integer
        Dim a As Integer
        Dim oo As Integer
        Dim owari As Integer
        Dim plusx As Integer

        Dim h As Integer = 0
        Dim st1 As String
        Dim st2 As String
        ' dx and cou restart at 0 on every new line. moziok starts False, so denominators use the
        ' higher placement until a marker sets it.
        dx = 0 : cou = 0 : moziok = False

        ' The bound is fixed when the loop starts, and each pass removes at least one character
        ' from st. Branches that remove more append spaces so the remaining passes still find
        ' characters to remove.
        For s = 1 To st.Length
            ' These two markers draw nothing. They only switch moziok, which later lowers plain
            ' denominator characters in fractions by 4 px.
            If Strings.Left(st, 1) = "Þ" Then
                moziok = True
            ElseIf Strings.Left(st, 1) = "Ý" Then
                moziok = False
            ElseIf Strings.Left(st, 1) >= "a" And Strings.Left(st, s) < "{" Then
                g3.DrawString(Strings.Left(st, 1), fntcc, Brushes.Black, xx + dx, yyy - 6 + 2)
                ' Letters drawn in fntcc advance 15 px, but the wider m and w get 22 px.
                If Strings.Left(st, 1) = "m" Or Strings.Left(st, 1) = "w" Then
                    dx = dx + 22
                Else
                    dx = dx + 15
                End If
                cou = cou + 1
            Else
                ' Superscript digits use fntt at the row baseline and advance only 12 px. The
                ' "Ò"/"Ó" variants further down are raised another 12 px.
                If Strings.Left(st, 1) = "~" Then '上付3 
                    g3.DrawString("3", fntt, Brushes.Black, xx + dx + 3, yyy)
                    dx = dx + 12
                    cou = cou + 1
                ElseIf Strings.Left(st, 1) = "¡" Then '上付4 
                    g3.DrawString("4", fntt, Brushes.Black, xx + dx + 3, yyy)
                    dx = dx + 12
                    cou = cou + 1
                ElseIf Strings.Left(st, 1) = "Í" Then '(
                    ' The white fill clears the previous glyph from the scratch bitmap. Copying
                    ' its 50x100 area into a 50x200 target doubles the bracket's height, so it
                    ' spans two text rows starting 12 px above the baseline.
                    gm1.FillRectangle(Brushes.White, 0, 0, 50, 100) ' 消
                    gm1.DrawString("(", fnt, Brushes.Black, -7, 0)
                    g3.DrawImage(bmp1, xx + dx + 5, yyy - 12, 50, 200)
                    dx = dx + 11
                    cou = cou + 1
                ElseIf Strings.Left(st, 1) = "Ì" Then ')
                    gm1.FillRectangle(Brushes.White, 0, 0, 50, 100) ' 消
                    gm1.DrawString(")", fnt, Brushes.Black, -4, 0)
                    g3.DrawImage(bmp1, xx + dx + 3, yyy - 12, 50, 200)
                    ' This works out to 12 px for a closing bracket, against 11 px for an opening
                    ' one.
                    dx = dx + 14 - 5 + 3
                    cou = cou + 1
                ElseIf Strings.Left(st, 1) = "Ú" Then '{
                    gm1.FillRectangle(Brushes.White, 0, 0, 50, 100) ' 消
                    gm1.DrawString("{", fnt, Brushes.Black, -7, 0)
                    g3.DrawImage(bmp1, xx + dx + 5, yyy - 12, 50, 200)
                    dx = dx + 11
                    cou = cou + 1
                ElseIf Strings.Left(st, 1) = "Ù" Then '}
                    gm1.FillRectangle(Brushes.White, 0, 0, 50, 100) ' 消
                    gm1.DrawString("}", fnt, Brushes.Black, -4, 0)
                    g3.DrawImage(bmp1, xx + dx + 3, yyy - 12, 50, 200)
                    dx = dx + 14 - 5 + 3
                    cou = cou + 1
                ElseIf Strings.Left(st, 1) = "&" Then '√
                    ' Example: with st = "&ab&c", this gives "ab&c   ", so IndexOf finds 2 and st1
                    ' = "ab". After the removal st is "&c   " plus four spaces, and the closing
                    ' "&" is then dropped by the removal at the end of the pass.
                    st = st.Remove(0, 1) + "   "
                    donoidoi = st.IndexOf("&")
                    st1 = Strings.Left(st, donoidoi)

                    st2 = ""
                    ' There are st1.Length + 2 spaces, enough to cover the characters this pass
                    ' took beyond the usual one.
                    For sp = 1 To st1.Length + 2
                        st2 = st2 & " "
                    Next
                    st = st.Remove(0, donoidoi) & st2

                    g3.DrawString("√", fnt, Brushes.Black, xx + dx + 3, yyy) '√
                    dx = dx + 22
                    ' h marks where the radical's overline begins, just after the √ glyph.
                    h = dx
                    For donoidoi = 1 To st1.Length

                        If Strings.Left(st1, 1) >= "a" And Strings.Left(st1, s) < "{" Then
                            g3.DrawString(Strings.Left(st1, 1), fntcc, Brushes.Black, xx + dx, yyy - 6 + 2)
                            If Strings.Left(st1, 1) = "m" Or Strings.Left(st1, 1) = "w" Then
                                dx = dx + 22
                            Else
                                dx = dx + 15
                            End If
                            cou = cou + 1
                        ElseIf Strings.Left(st1, 1) = "^" Then
                            g3.DrawString("2", fntt, Brushes.Black, xx + dx + 3, yyy) '上付2
                            dx = dx + 12
                            cou = cou + 1
                        Else
                            g3.DrawString(Strings.Left(st1, 1), fnt, Brushes.Black, xx + dx, yyy)
                            ' Characters from "(" through "9" get a narrow 14 px advance. Any
                            ' other character drawn in fnt here gets 28 px.
                            If Strings.Left(st1, 1) >= "(" And Strings.Left(st1, s) < ":" Then
                                dx = dx + 14
                                cou = cou + 1
                            Else
                                dx = dx + 28
                                cou = cou + 1
                            End If
                        End If
                        st1 = st1.Remove(0, 1)
                    Next
                    ' The overline runs from just after the √ to the end of the radicand, 1 px
                    ' below the row baseline.
                    g3.DrawLine(pen1b, xx + h, yyy + 1, xx + dx, yyy + 1)
                ElseIf Strings.Left(st, 1) = "@" Then '一つ位大きくニコちゃん
                    ' The enclosed text is drawn as one string. Its width is then estimated at 16
                    ' px per character rather than measured.
                    st = st.Remove(0, 1) + "   "
                    donoidoi = st.IndexOf("@")
                    st1 = Strings.Left(st, donoidoi)

                    st2 = ""
                    For sp = 1 To st1.Length + 2
                        st2 = st2 & " "
                    Next
                    st = st.Remove(0, donoidoi) & st2
                    g3.DrawString(st1, fnt, Brushes.Black, xx + dx + 3, yyy)
                    dx = dx + st1.Length * 16
                    cou = cou + st1.Length
                ElseIf Strings.Left(st, 1) = "¢" Then '一つ位大きく小矢印
                    st = st.Remove(0, 1) + "   "
                    donoidoi = st.IndexOf("¢")
                    st1 = Strings.Left(st, donoidoi)

                    st2 = ""
                    For sp = 1 To st1.Length + 2
                        st2 = st2 & " "
                    Next
                    st = st.Remove(0, donoidoi) & st2
                    g3.DrawString(st1, fnt, Brushes.Black, xx + dx + 3, yyy)
                    dx = dx + st1.Length * 16
                    cou = cou + st1.Length
                    ' The arc is centred over the end of the text. For st1 = "ab", dx grows by 32,
                    ' so the 24 px wide arc spans offsets 8 to 32 from where the text began. The
                    ' 185°/170° sweep keeps only its upper half.
                    g3.DrawArc(pen1b, xx + dx - st1.Length * 8 - 8, yyy - 2, 24, 10, 185, 170)
                ElseIf Strings.Left(st, 1) = "Æ" Then '＋－
                    g3.DrawString("+", fnt, Brushes.Black, xx + dx + 3, yyy - 2)
                    g3.DrawString("-", fnt, Brushes.Black, xx + dx + 3, yyy + 8)
                    ' The ± sign is drawn as "+" with "-" 10 px below it, and advances 17 px.
                    dx = dx + 14 - 5 + 3 + 5
                    cou = cou + 1
                ElseIf Strings.Left(st, 1) = "^" Then '2・
                    g3.DrawString("2", fntt, Brushes.Black, xx + dx + 3, yyy) '上付2
                    dx = dx + 12
                    cou = cou + 1
                ElseIf Strings.Left(st, 1) = "Ò" Then '上二
                    g3.DrawString("2", fntt, Brushes.Black, xx + dx + 3, yyy - 12) '上付2
                    dx = dx + 12
                    cou = cou + 1
                ElseIf Strings.Left(st, 1) = "Ó" Then '上三
                    g3.DrawString("3", fntt, Brushes.Black, xx + dx + 3, yyy - 12) '上付3
                    dx = dx + 12
                    cou = cou + 1
                ElseIf Strings.Left(st, 1) = "#" Then '分数
                    ' For "#1/23#x", st1 = "1" and st2 = "23". st is left starting at the closing
                    ' "#", which the end-of-pass removal drops. The appended spaces cover the
                    ' skipped characters.
                    st = st.Remove(0, 1) + "  "
                    donoidoi = st.IndexOf("/")
                    st1 = Strings.Left(st, donoidoi)
                    st = st.Remove(0, donoidoi + 1) + "                                       　  "
                    donoidoi = st.IndexOf("#")
                    st2 = Strings.Left(st, donoidoi)
                    st = st.Remove(0, donoidoi) + "                                    　 "
                    dx = dx + 2
                    ' A numerator of exactly "0" is drawn alone, with no bar or denominator.
                    If st1 = "0" Then
                        g3.DrawString("0", fnt, Brushes.Black, xx + dx, yyy)
                        dx = dx + 15
                        cou = cou + 1
                    ElseIf st2 = "1" Then
                        g3.DrawString(st1, fnt, Brushes.Black, xx + dx, yyy)
                        dx = dx + st1.Length * 15
                        cou = cou + st1.ToString.Length
                    Else
                        ' The shorter part is centred by shifting it 7 px per character of length
                        ' difference. For numerator "1" over "23", w = 7.
                        If st1.ToString.Length < st2.ToString.Length Then
                            w = (st2.ToString.Length - st1.ToString.Length) * 7

                            donoidoi = xx + dx + 5
                            oo = 0
                            h = 0
                            owari = 0
                            sy = 0
                            plusx = 0
                            For a = 0 To st1.Length - 1
                                ' A √ in the numerator starts an overline at h. It sets oo = 6 to
                                ' widen the fraction bar and sy = 2 to nudge the denominator
                                ' right.
                                If st1.Substring(a, 1) = "√" Then
                                    g3.DrawString("√", fnt, Brushes.Black, donoidoi + w, yyy - 12)
                                    h = donoidoi + w + 15 + 5
                                    donoidoi = donoidoi + 15 + 2
                                    oo = 6
                                    sy = 2
                                ElseIf st1.Substring(a, 1) = "Æ" Then
                                    g3.DrawString("+", fnt, Brushes.Black, donoidoi + w, yyy - 14)
                                    g3.DrawString("-", fnt, Brushes.Black, donoidoi + w, yyy - 4)
                                    donoidoi = donoidoi + 14
                                ElseIf st1.Substring(a, 1) = "^" Then
                                    g3.DrawString("2", fntt, Brushes.Black, donoidoi + w + 4, yyy - 12 + 2) '上付
                                    donoidoi = donoidoi + 14 - 4
                                ElseIf st1.Substring(a, 1) >= "a" And st1.Substring(a, 1) <= "z" Then
                                    g3.DrawString(st1.Substring(a, 1), fntcc, Brushes.Black, donoidoi + w, yyy - 12 - 5 + 2)
                                    donoidoi = donoidoi + 14
                                Else
                                    g3.DrawString(st1.Substring(a, 1), fnt, Brushes.Black, donoidoi + w, yyy - 12)
                                    donoidoi = donoidoi + 14
                                End If
                                ' Inside a radical, the position of the last "+" or "-" becomes
                                ' plusx, and the overline stops there instead of at the end of the
                                ' numerator.
                                If oo = 6 Then
                                    If st1.Substring(a, 1) = "+" Or st1.Substring(a, 1) = "-" Then
                                        plusx = donoidoi + 5 - 14
                                    End If

                                End If

                            Next
                            ' The overline sits 11 px above the baseline, over the numerator row.
                            ' It ends at plusx when one was found, otherwise 5 px past the last
                            ' numerator character.
                            If oo = 6 Then
                                owari = donoidoi + 5
                                If owari > plusx And plusx > 0 Then
                                    g3.DrawLine(pen1b, h, yyy - 11, plusx + w, yyy - 11)
                                Else
                                    g3.DrawLine(pen1b, h, yyy - 11, owari + w, yyy - 11)
                                End If
                            End If
                            ' Denominator characters sit on a fixed 15 px pitch, 23 px below the
                            ' numerator row, with letters raised for fntcc as on the main row.
                            For a = 0 To st2.Length - 1
                                If st2.Substring(a, 1) >= "a" And st2.Substring(a, 1) <= "z" Then
                                    g3.DrawString(st2.Substring(a, 1), fntcc, Brushes.Black, xx + dx + 5 + sy + 15 * a, 23 + yyy - 12 - 5 + 2)
                                ElseIf st2.Substring(a, 1) = "^" Then
                                    g3.DrawString("2", fntt, Brushes.Black, xx + dx + 5 + sy + 15 * a, 23 + yyy - 12 + 2) '上付2
                                ElseIf st2.Substring(a, 1) = "ß" Then
                                    g3.DrawString("√", fnt, Brushes.Black, xx + dx + 5 + sy + 15 * a, 23 + yyy - 8)
                                    moziok = True
                                    g3.DrawLine(pen1b, xx + dx + 15 + sy + 15 * (a + 1), 25 + yyy - 9, xx + dx + 15 + sy + 15 * (a + 1) + 10, 25 + yyy - 9)
                                ElseIf st2.Substring(a, 1) = "á" Then
                                    g3.DrawString("√", fnt, Brushes.Black, xx + dx + 5 + sy + 15 * a, 23 + yyy - 8)
                                    moziok = True
                                    g3.DrawLine(pen1b, xx + dx + 15 + sy + 15 * (a + 1), 25 + yyy - 9, xx + dx + 15 + sy + 15 * (a + 1) + 25, 25 + yyy - 9)
                                Else
                                    ' The drawing is 4 px lower when moziok is set, so plain
                                    ' characters line up under a √ drawn at that lower offset.
                                    If moziok = False Then
                                        g3.DrawString(st2.Substring(a, 1), fnt, Brushes.Black, xx + dx + 5 + sy + 15 * a, 23 + yyy - 12)
                                        g3.DrawString(st2.Substring(a, 1), fnt, Brushes.Black, xx + dx + 5 + sy + 15 * a, 23 + yyy - 12)
                                    Else
                                        g3.DrawString(st2.Substring(a, 1), fnt, Brushes.Black, xx + dx + 5 + sy + 15 * a, 23 + yyy - 8)
                                    End If
                                End If
                            Next
                            ' The fraction bar is 2 px below the denominator top. Its length
                            ' follows the denominator: 3 characters give 3*13+5 = 44 px, and the
                            ' line runs to 44+13 px past the start, plus oo when a √ is present.
                            w = st2.ToString.Length * 13 + 5
                            g3.DrawLine(pen1b, xx + dx + 5, 25 + yyy - 12, xx + dx + w + 13 + oo, 25 + yyy - 12)
                            dx = dx + w + 7 + 5 + oo
                            cou = cou + st2.ToString.Length + 1
                        Else
                            ' Here the numerator is at least as long as the denominator, so the
                            ' denominator is shifted instead. For "123" over "4", w = (3-1)*7 =
                            ' 14.
                            w = (st1.ToString.Length - st2.ToString.Length) * 7
                            donoidoi = xx + dx + 5
                            oo = 0
                            h = 0
                            owari = 0
                            sy = 0
                            plusx = 0
                            For a = 0 To st1.Length - 1
                                If st1.Substring(a, 1) = "√" Then
                                    g3.DrawString("√", fnt, Brushes.Black, donoidoi, yyy - 12)
                                    h = donoidoi + 15 + 5
                                    donoidoi = donoidoi + 15 + 2
                                    oo = 6
                                    sy = 2
                                ElseIf st1.Substring(a, 1) = "Æ" Then
                                    g3.DrawString("+", fnt, Brushes.Black, donoidoi, yyy - 14)
                                    g3.DrawString("-", fnt, Brushes.Black, donoidoi, yyy - 4)
                                    donoidoi = donoidoi + 14
                                ElseIf st1.Substring(a, 1) = "^" Then
                                    g3.DrawString("2", fntt, Brushes.Black, donoidoi + 4, yyy - 12) '上付
                                    donoidoi = donoidoi + 14 - 4
                                ElseIf st1.Substring(a, 1) >= "a" And st1.Substring(a, 1) <= "z" Then
                                    g3.DrawString(st1.Substring(a, 1), fntcc, Brushes.Black, donoidoi, yyy - 12 - 5 + 2)
                                    donoidoi = donoidoi + 14
                                Else
                                    g3.DrawString(st1.Substring(a, 1), fnt, Brushes.Black, donoidoi, yyy - 12)
                                    donoidoi = donoidoi + 14
                                End If
                                If oo = 6 Then
                                    If st1.Substring(a, 1) = "+" Or st1.Substring(a, 1) = "-" Then plusx = donoidoi + 5 - 14
                                End If
                            Next
                            If oo = 6 Then
                                owari = donoidoi + 5
                                If owari > plusx And plusx > 0 Then
                                    g3.DrawLine(pen1b, h, yyy - 11, plusx, yyy - 11)
                                Else
                                    g3.DrawLine(pen1b, h, yyy - 11, owari, yyy - 11)
                                End If
                            End If
                            For a = 0 To st2.Length - 1
                                If st2.Substring(a, 1) >= "a" And st2.Substring(a, 1) <= "z" Then
                                    g3.DrawString(st2.Substring(a, 1), fntcc, Brushes.Black, xx + dx + 5 + w + sy + 15 * a, 23 + yyy - 12 - 5 + 2)
                                ElseIf st2.Substring(a, 1) = "^" Then
                                    g3.DrawString("2", fntt, Brushes.Black, xx + dx + 5 + w + sy + 15 * a, 23 + yyy - 12 + 2) '上付2
                                ElseIf st2.Substring(a, 1) = "ß" Then
                                    g3.DrawString("√", fnt, Brushes.Black, xx + dx + 5 + w + sy + 15 * a, 23 + yyy - 8)
                                    moziok = True
                                    g3.DrawLine(pen1b, xx + dx + 15 + w + sy + 15 * (a + 1), 25 + yyy - 9, xx + dx + 15 + w + sy + 15 * (a + 1) + 10, 25 + yyy - 9)
                                ElseIf st2.Substring(a, 1) = "á" Then
                                    g3.DrawString("√", fnt, Brushes.Black, xx + dx + 5 + w + sy + 15 * a, 23 + yyy - 8)
                                    moziok = True
                                    g3.DrawLine(pen1b, xx + dx + 15 + w + sy + 15 * (a + 1), 25 + yyy - 9, xx + dx + 15 + w + sy + 15 * (a + 1) + 25, 25 + yyy - 9)
                                Else
                                    If moziok = False Then
                                        g3.DrawString(st2.Substring(a, 1), fnt, Brushes.Black, xx + dx + 5 + w + sy + 15 * a, 23 + yyy - 12)
                                    Else
                                        g3.DrawString(st2.Substring(a, 1), fnt, Brushes.Black, xx + dx + 5 + w + sy + 15 * a, 23 + yyy - 8)
                                    End If
                                End If
                            Next
                            ' The bar follows the numerator length at 14 px per character. For
                            ' "123", w = 47, so the bar ends 54 px past the start (plus oo), and
                            ' dx advances by 54 + oo.
                            w = st1.ToString.Length * 14 + 5
                            g3.DrawLine(pen1b, xx + dx + 5, 25 + yyy - 12, xx + dx + w + 7 + oo, 25 + yyy - 12)
                            dx = dx + w + 7 + 5 + oo - 5
                            cou = cou + st1.ToString.Length + 1
                        End If
                    End If
                Else
                    ' Any other character is drawn in fnt at the baseline.
                    g3.DrawString(Strings.Left(st, 1), fnt, Brushes.Black, xx + dx, yyy)
                    ' When LenB equals the length, the character counts as one cell and advances
                    ' 14 px. Otherwise it counts two cells and advances 28 px, except "°" at 12
                    ' px.
                    If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                        dx = dx + 14
                        cou = cou + 1
                    Else
                        If Strings.Left(st, 1) = "°" Then
                            dx = dx + 12
                        Else
                            dx = dx + 28
                        End If
                        cou = cou + 2
                    End If
                End If
            End If
            ' For su = 10, the line wraps once cou reaches 20 cells or dx passes 270 px.
            If cou >= su * 2 Or dx > 27 * su Then
                ' Closing punctuation that would begin the next line is drawn at the end of this
                ' one. Removing the current character here lets the end-of-pass removal drop the
                ' punctuation, and the added space keeps the pass count covered.
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g3.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, xx + dx, yyy)
                    st = st & " "
                    st = st.Remove(0, 1)
                End If
                h = dx
                cou = 0
                ' The next line starts kankaku (40) pixels lower at the left edge, with its cell
                ' count reset.
                yyy = yyy + kankaku
                dx = 0
            End If

            ' This removes the character just handled, so the next pass sees the following one.
            st = st.Remove(0, 1)

        Next
        ' The scratch graphics is released before the bitmap it draws on.
        gm1.Dispose()
        bmp1.Dispose()
    End Sub
End Class
