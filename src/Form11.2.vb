' gyou2 draws an encoded line of text onto g, starting at point (xx, yy). Marker characters in the
' string select special layouts: small superscript digits, tall brackets drawn through a scratch
' bitmap, radicals with overbars, verbatim runs, capped runs and stacked fractions. Each pass
' handles the leading character of st and then removes it. Each pass also advances a pixel offset
' aa1 and a cell count bb1, and the text wraps 40 pixels lower when either passes a limit derived
' from su. fnt, fntcc, fntt and pen1b are read here but never assigned, so they must be set before
' gyou2 runs.
Imports System.Drawing.Imaging
Partial Public Class Form11
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Main font, used for ordinary characters, bracket glyphs, radical signs, verbatim runs and
    ''' fraction parts.
    ''' </summary>
    Dim fnt As Font
    ''' <summary>
    ''' Font for lowercase a to z, which are drawn a few pixels above the baseline used for fnt.
    ''' </summary>
    Dim fntcc As Font
    ''' <summary>
    ''' Font for the small digits 2, 3 and 4 placed as exponents.
    ''' </summary>
    Dim fntt As Font
    ''' <summary>
    ''' Pen for radical overbars, fraction bars and the arc drawn over a capped run.
    ''' </summary>
    Dim pen1b As Pen
    ''' <summary>
    ''' su sets the wrap limits: a line ends once bb1 reaches 2*su cells or aa1 exceeds 27*su
    ''' pixels. For example, su = 10 wraps after 20 cells or beyond 270 pixels.
    ''' </summary>
    Sub gyou2(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)
        ' aa1 is the pixel offset from xx on the current line, bb1 counts the cells used on it,
        ' and hh1 is the line pitch. The rest are scratch values reused across branches.
        Dim aa1, bb1, cc1, dd1, ee1, mm1, hh1, k, m, i, j, wid, wid1, w, x1, x2 As Integer
        ' The bitmap is 50x100 but is drawn stretched to 50x200, so bracket glyphs appear twice as
        ' tall as normal text. Its white fill is opaque and covers whatever is already drawn in
        ' that area.
        Dim bmp As New Bitmap(50, 100)
        Dim g0 As Graphics = Graphics.FromImage(bmp)
        ' When up is True, ordinary denominator characters are drawn 4 pixels lower. The flag
        ' persists across characters until a Ý marker clears it.
        Dim up As Boolean = False
        hh1 = 40
        ' Moves the baseline down 12 pixels, so that fraction numerators drawn at yy - 12 land on
        ' the caller's original row.
        yy = 12 + yy
        aa1 = 0
        bb1 = 0
        Dim 筆 As Integer
        Dim xx筆 As Integer
        ' The pass count is fixed from the starting length. Constructs that swallow several
        ' characters pad st with spaces so the Remove at the bottom still has a character to drop;
        ' later passes draw those spaces as blank cells.
        For kk2 As Integer = 1 To st.Length
            ' Þ and Ý only switch the up flag; they draw nothing and take no cell.
            If Strings.Left(st, 1) = "Þ" Then
                up = True
            ElseIf Strings.Left(st, 1) = "Ý" Then
                up = False
            ElseIf Strings.Left(st, 1) >= "a" And Strings.Left(st, kk2) < "{" Then
                g.DrawString(Strings.Left(st, 1), fntcc, Brushes.Black, xx + aa1, yy - 6 + 2)
                If Strings.Left(st, 1) = "m" Or Strings.Left(st, 1) = "w" Then
                    aa1 += 22
                Else
                    aa1 = aa1 + 15
                End If
                bb1 = bb1 + 1
            ElseIf Strings.Left(st, 1) = "~" Then
                ' ~ and ¡ draw a small 3 or 4 at the baseline, using 12 pixels and one cell.
                g.DrawString("3", fntt, Brushes.Black, xx + aa1 + 3, yy)
                aa1 += 12
                bb1 = bb1 + 1
            ElseIf Strings.Left(st, 1) = "¡" Then
                g.DrawString("4", fntt, Brushes.Black, xx + aa1 + 3, yy)
                aa1 += 12
                bb1 = bb1 + 1
            ElseIf Strings.Left(st, 1) = "Í" Then
                ' Clears the scratch bitmap, draws the bracket into it shifted left so the glyph
                ' sits at the bitmap's edge, then stamps it 12 pixels above the baseline.
                g0.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g0.DrawString("(", fnt, Brushes.Black, -7, 0)

                g.DrawImage(bmp, xx + aa1 + 5, yy - 12, 50, 200)
                aa1 = aa1 + 11
                bb1 = bb1 + 1
            ElseIf Strings.Left(st, 1) = "Ì" Then
                g0.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g0.DrawString(")", fnt, Brushes.Black, -4, 0)
                g.DrawImage(bmp, xx + aa1 + 3, yy - 12, 50, 200)
                ' The closing bracket advances 12 pixels in total, 1 more than the opening one.
                aa1 = aa1 + 14 - 5 + 3
                bb1 = bb1 + 1
            ElseIf Strings.Left(st, 1) = "Ú" Then
                g0.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g0.DrawString("{", fnt, Brushes.Black, -7, 0)
                g.DrawImage(bmp, xx + aa1 + 5, yy - 12, 50, 200)
                aa1 = aa1 + 11
                bb1 = bb1 + 1
            ElseIf Strings.Left(st, 1) = "Ù" Then
                g0.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g0.DrawString("}", fnt, Brushes.Black, -4, 0)
                g.DrawImage(bmp, xx + aa1 + 3, yy - 12, 50, 200)
                aa1 = aa1 + 14 - 5 + 3
                bb1 = bb1 + 1
            ElseIf Strings.Left(st, 1) = "&" Then
                ' Handles a radical written as &content&. For example, "&x^&+1" leaves 分 = "x^"
                ' and st starting at the closing &, which the bottom Remove then drops.
                st = st.Remove(0, 1) + "   "
                i = st.IndexOf("&")
                Dim 分 As String = Strings.Left(st, i)
                Dim 分削 As String = ""
                For kk22 As Integer = 1 To 分.Length + 2
                    分削 = 分削 + " "
                Next
                st = st.Remove(0, i) + 分削
                g.DrawString("√", fnt, Brushes.Black, xx + aa1 + 3, yy)
                aa1 = aa1 + 22
                Dim 筆a As Integer
                筆a = aa1
                ' The radicand is drawn one character at a time and 分 is trimmed each pass. ^
                ' becomes a small 2, characters from ( to 9 take 14 pixels, and others take 28.
                For kk3 As Integer = 1 To 分.Length
                    If Strings.Left(分, 1) >= "a" And Strings.Left(分, kk2) < "{" Then
                        g.DrawString(Strings.Left(分, 1), fntcc, Brushes.Black, xx + aa1, yy - 6 + 2)
                        If Strings.Left(分, 1) = "m" Or Strings.Left(分, 1) = "w" Then
                            aa1 += 22
                        Else
                            aa1 = aa1 + 15
                        End If
                        bb1 = bb1 + 1
                    ElseIf Strings.Left(分, 1) = "^" Then
                        g.DrawString("2", fntt, Brushes.Black, xx + aa1 + 3, yy)
                        aa1 += 12
                        bb1 = bb1 + 1
                    Else
                        g.DrawString(Strings.Left(分, 1), fnt, Brushes.Black, xx + aa1, yy)
                        If Strings.Left(分, 1) >= "(" And Strings.Left(分, kk2) < ":" Then
                            aa1 = aa1 + 14
                            bb1 = bb1 + 1
                        Else
                            aa1 = aa1 + 28
                            bb1 = bb1 + 1
                        End If
                    End If
                    分 = 分.Remove(0, 1)
                Next
                ' The overbar runs at yy + 1 from the start of the radicand to its end.
                g.DrawLine(pen1b, xx + 筆a, yy + 1, xx + aa1, yy + 1)
            ElseIf Strings.Left(st, 1) = "@" Then
                ' @text@ draws its text as one string, advancing 16 pixels and one cell per
                ' character.
                st = st.Remove(0, 1) + "   "
                i = st.IndexOf("@")
                Dim 分I As String = Strings.Left(st, i)
                Dim 分削 As String = ""
                For kk22 As Integer = 1 To 分I.Length + 2
                    分削 = 分削 + " "
                Next
                st = st.Remove(0, i) + 分削
                g.DrawString(分I, fnt, Brushes.Black, xx + aa1 + 3, yy)

                aa1 = aa1 + 分I.Length * 16
                bb1 = bb1 + 分I.Length
            ElseIf Strings.Left(st, 1) = "¢" Then
                ' ¢text¢ is drawn like @text@ and then capped with an arc.
                st = st.Remove(0, 1) + "   "
                i = st.IndexOf("¢")
                Dim 分I As String = Strings.Left(st, i)
                Dim 分削 As String = ""
                For kk22 As Integer = 1 To 分I.Length + 2
                    分削 = 分削 + " "
                Next
                st = st.Remove(0, i) + 分削
                g.DrawString(分I, fnt, Brushes.Black, xx + aa1 + 3, yy)

                aa1 = aa1 + 分I.Length * 16
                bb1 = bb1 + 分I.Length
                ' With a 185° start and a 170° sweep, the arc is the upper half of a 24x10
                ' ellipse. Its left edge is run start + 8*len - 8, which centres it over the run;
                ' for len = 2 the arc spans run start + 8 to run start + 32.
                g.DrawArc(pen1b, xx + aa1 - 分I.Length * 8 - 8, yy - 2, 24, 10, 185, 170)
            ElseIf Strings.Left(st, 1) = "Æ" Then
                ' Æ stacks a + over a - in one 17-pixel cell.
                g.DrawString("+", fnt, Brushes.Black, xx + aa1 + 3, yy - 2)
                g.DrawString("-", fnt, Brushes.Black, xx + aa1 + 3, yy + 8)
                aa1 = aa1 + 17
                bb1 = bb1 + 1
            ElseIf Strings.Left(st, 1) = "^" Then
                ' ^ draws a small 2 on the baseline. Ò and Ó draw a small 2 or 3 raised 12 pixels.
                g.DrawString("2", fntt, Brushes.Black, xx + aa1 + 3, yy)
                aa1 += 12
                bb1 = bb1 + 1
            ElseIf Strings.Left(st, 1) = "Ò" Then
                g.DrawString("2", fntt, Brushes.Black, xx + aa1 + 3, yy - 12)
                aa1 += 12
                bb1 = bb1 + 1
            ElseIf Strings.Left(st, 1) = "Ó" Then
                g.DrawString("3", fntt, Brushes.Black, xx + aa1 + 3, yy - 12)
                aa1 += 12
                bb1 = bb1 + 1
            ElseIf Strings.Left(st, 1) = "#" Then
                ' Parses #num/den#. For "#3/4#", 分子 = "3" and 分母 = "4", and st is left starting at
                ' the closing #, which the bottom Remove drops.
                st = st.Remove(0, 1) + "  "
                i = st.IndexOf("/")
                Dim 分子 As String = Strings.Left(st, i)
                st = st.Remove(0, i + 1) + "                   　  "
                i = st.IndexOf("#")
                Dim 分母 As String = Strings.Left(st, i)
                st = st.Remove(0, i) + "                    　 "
                aa1 = aa1 + 2
                ' A zero numerator prints only 0, and a denominator of 1 prints the numerator
                ' inline with no bar.
                If 分子 = "0" Then
                    g.DrawString("0", fnt, Brushes.Black, xx + aa1, yy)
                    aa1 = aa1 + 15
                    bb1 = bb1 + 1
                ElseIf 分母 = "1" Then
                    g.DrawString(分子, fnt, Brushes.Black, xx + aa1, yy)
                    aa1 = aa1 + 分子.Length * 15
                    bb1 = bb1 + 分子.ToString.Length
                ElseIf 分子.ToString.Length < 分母.ToString.Length Then
                    dd1 = (分母.ToString.Length - 分子.ToString.Length) * 7
                    ee1 = xx + aa1 + 5
                    For kk4 As Integer = 0 To 分子.Length - 1
                        ' A √ in the numerator records where its overbar starts and, in xx筆, how
                        ' many characters from the √ to the end of the numerator the bar must
                        ' cover.
                        If 分子.Substring(kk4, 1) = "√" Then
                            g.DrawString("√", fnt, Brushes.Black, ee1 + dd1, yy - 12)
                            ee1 = ee1 + 15 + 2
                            mm1 = 6
                            x1 = 2
                            筆 = ee1
                            xx筆 = 分子.Length - 分子.IndexOf("√")
                        ElseIf 分子.Substring(kk4, 1) = "Æ" Then
                            g.DrawString("+", fnt, Brushes.Black, ee1 + dd1, yy - 12 - 2)
                            g.DrawString("-", fnt, Brushes.Black, ee1 + dd1, yy - 12 + 8)
                            ee1 = ee1 + 14
                        ElseIf 分子.Substring(kk4, 1) = "^" Then
                            g.DrawString("2", fntt, Brushes.Black, ee1 + dd1 + 4, yy - 12)
                            ee1 = ee1 + 10
                        ElseIf 分子.Substring(kk4, 1) >= "a" And 分子.Substring(kk4, 1) <= "z" Then
                            g.DrawString(分子.Substring(kk4, 1), fntcc, Brushes.Black, ee1 + dd1, yy - 12 - 5 + 2)
                            ee1 = ee1 + 14
                        Else
                            g.DrawString(分子.Substring(kk4, 1), fnt, Brushes.Black, ee1 + dd1, yy - 12)
                            ee1 = ee1 + 14
                        End If
                        If mm1 = 6 Then
                            If 分子.Substring(kk4, 1) = "+" Or 分子.Substring(kk4, 1) = "-" Then
                                w = ee1 + 5 - 14
                            End If
                        End If
                    Next
                    If 分子.IndexOf("√") >= 0 Then
                        ' The overbar length is 15 pixels per character covered, less 7.
                        g.DrawLine(pen1b, 筆 + dd1, yy - 11, 筆 + dd1 + 15 * xx筆 - 7, yy - 11)
                    End If
                    ' Denominator characters sit at a fixed 15-pixel pitch, 23 pixels below the
                    ' numerator row.
                    For kk4 As Integer = 0 To 分母.Length - 1
                        If 分母.Substring(kk4, 1) >= "a" And 分母.Substring(kk4, 1) <= "z" Then
                            g.DrawString(分母.Substring(kk4, 1), fntcc, Brushes.Black, xx + aa1 + 5 + 15 * kk4, 23 + yy - 12 - 5 + 2)
                        ElseIf 分母.Substring(kk4, 1) = "^" Then
                            g.DrawString("2", fntt, Brushes.Black, xx + aa1 + 5 + 15 * kk4, 23 + yy - 12 + 2)
                        ElseIf 分母.Substring(kk4, 1) = "ß" Then
                            g.DrawString("√", fnt, Brushes.Black, xx + aa1 + 5 + 15 * kk4, 23 + yy - 8)
                            up = True
                            g.DrawLine(pen1b, xx + aa1 + 15 + 15 * (kk4 + 1), 25 + yy - 9, xx + aa1 + 15 + 15 * (kk4 + 1) + 10, 25 + yy - 9)
                        ElseIf 分母.Substring(kk4, 1) = "á" Then
                            g.DrawString("√", fnt, Brushes.Black, xx + aa1 + 5 + 15 * kk4, 23 + yy - 8)
                            up = True
                            g.DrawLine(pen1b, xx + aa1 + 15 + 15 * (kk4 + 1), 25 + yy - 9, xx + aa1 + 15 + 15 * (kk4 + 1) + 25, 25 + yy - 9)
                        Else
                            If Not up Then
                                g.DrawString(分母.Substring(kk4, 1), fnt, Brushes.Black, xx + aa1 + 5 + 15 * kk4, 23 + yy - 12)
                                g.DrawString(分母.Substring(kk4, 1), fnt, Brushes.Black, xx + aa1 + 5 + 15 * kk4, 23 + yy - 12)
                            Else
                                g.DrawString(分母.Substring(kk4, 1), fnt, Brushes.Black, xx + aa1 + 5 + 15 * kk4, 23 + yy - 8)
                            End If
                        End If
                    Next
                    ' The fraction bar is sized from the denominator. For "1"/"12", k = 31, the
                    ' bar is 39 pixels long and aa1 advances 43.
                    k = 分母.ToString.Length * 13 + 5
                    g.DrawLine(pen1b, xx + aa1 + 5, 25 + yy - 12, xx + aa1 + k + 13, 25 + yy - 12)
                    aa1 = aa1 + k + 7 + 5
                    bb1 = bb1 + 分母.ToString.Length + 1
                Else
                    ' When the numerator is as long or longer, the denominator is shifted right by
                    ' dd1 instead. The radical bookkeeping is reset here, since earlier fractions
                    ' may have set it.
                    dd1 = (分子.ToString.Length - 分母.ToString.Length) * 7
                    ee1 = xx + aa1 + 5
                    mm1 = 0
                    筆 = 0
                    x2 = 0
                    x1 = 0
                    w = 0
                    For kk4 As Integer = 0 To 分子.Length - 1
                        If 分子.Substring(kk4, 1) = "√" Then
                            g.DrawString("√", fnt, Brushes.Black, ee1, yy - 12)
                            筆 = ee1 + 15 + 5
                            ee1 = ee1 + 15 + 2
                            mm1 = 6
                            x1 = 2
                        ElseIf 分子.Substring(kk4, 1) = "Æ" Then
                            g.DrawString("+", fnt, Brushes.Black, ee1, yy - 12 - 2)
                            g.DrawString("-", fnt, Brushes.Black, ee1, yy - 12 + 8)
                            ee1 = ee1 + 14
                        ElseIf 分子.Substring(kk4, 1) = "^" Then
                            g.DrawString("2", fntt, Brushes.Black, ee1 + 4, yy - 12)
                            ee1 = ee1 + 10
                        ElseIf 分子.Substring(kk4, 1) >= "a" And 分子.Substring(kk4, 1) <= "z" Then
                            g.DrawString(分子.Substring(kk4, 1), fntcc, Brushes.Black, ee1, yy - 12 - 5)
                            ee1 = ee1 + 14
                        Else
                            g.DrawString(分子.Substring(kk4, 1), fnt, Brushes.Black, ee1, yy - 12)
                            ee1 = ee1 + 14
                        End If
                        ' After a √, a + or - marks w, just left of the sign, so the overbar can
                        ' stop before it.
                        If mm1 = 6 Then
                            If 分子.Substring(kk4, 1) = "+" Or 分子.Substring(kk4, 1) = "-" Then
                                w = ee1 + 5 - 14
                            End If
                        End If
                    Next
                    ' The overbar ends at w if a sign followed the √; otherwise it runs to the end
                    ' of the numerator at x2.
                    If mm1 = 6 Then
                        x2 = ee1 + 5
                        If x2 > w And w > 0 Then
                            g.DrawLine(pen1b, 筆, yy - 11, w, yy - 11)
                        Else
                            g.DrawLine(pen1b, 筆, yy - 11, x2, yy - 11)
                        End If
                    End If
                    ' x1 adds 2 pixels to the denominator offset when the numerator has a radical.
                    For kk4 As Integer = 0 To 分母.Length - 1
                        If 分母.Substring(kk4, 1) >= "a" And 分母.Substring(kk4, 1) <= "z" Then
                            g.DrawString(分母.Substring(kk4, 1), fntcc, Brushes.Black, xx + aa1 + 5 + dd1 + x1 + 15 * kk4, 23 + yy - 12 - 5 + 2)
                        ElseIf 分母.Substring(kk4, 1) = "^" Then
                            g.DrawString("2", fntt, Brushes.Black, xx + aa1 + 5 + dd1 + x1 + 15 * kk4, 23 + yy - 12 + 2)
                        ElseIf 分母.Substring(kk4, 1) = "ß" Then
                            g.DrawString("√", fnt, Brushes.Black, xx + aa1 + 5 + dd1 + x1 + 15 * kk4, 23 + yy - 8)
                            up = True
                            g.DrawLine(pen1b, xx + aa1 + 15 + dd1 + x1 + 15 * (kk4 + 1), 25 + yy - 9, xx + aa1 + 15 + dd1 + x1 + 15 * (kk4 + 1) + 10, 25 + yy - 9)
                        ElseIf 分母.Substring(kk4, 1) = "á" Then
                            g.DrawString("√", fnt, Brushes.Black, xx + aa1 + 5 + dd1 + x1 + 15 * kk4, 23 + yy - 8)
                            up = True
                            g.DrawLine(pen1b, xx + aa1 + 15 + dd1 + x1 + 15 * (kk4 + 1), 25 + yy - 9, xx + aa1 + 15 + dd1 + x1 + 15 * (kk4 + 1) + 25, 25 + yy - 9)
                        Else
                            If Not up Then
                                g.DrawString(分母.Substring(kk4, 1), fnt, Brushes.Black, xx + aa1 + 5 + dd1 + x1 + 15 * kk4, 23 + yy - 12)
                            Else
                                g.DrawString(分母.Substring(kk4, 1), fnt, Brushes.Black, xx + aa1 + 5 + dd1 + x1 + 15 * kk4, 23 + yy - 8)
                            End If
                        End If
                    Next
                    ' Here the bar is sized from the numerator, widened by mm1 when a radical is
                    ' present. For "12"/"3" with no √, k = 33, the bar spans xx + aa1 + 5 to xx +
                    ' aa1 + 40, and aa1 advances 40.
                    k = 分子.ToString.Length * 14 + 5
                    g.DrawLine(pen1b, xx + aa1 + 5, 25 + yy - 12, xx + aa1 + k + 7 + mm1, 25 + yy - 12)
                    aa1 = aa1 + k + 7 + 5 + mm1 - 5
                    bb1 = bb1 + 分子.ToString.Length + 1
                End If
            Else
                ' Other characters use fnt. If LenB equals the character's length, the character
                ' takes 14 pixels and one cell. Otherwise it takes two cells and 28 pixels, except
                ' ° at 12.
                g.DrawString(Strings.Left(st, 1), fnt, Brushes.Black, xx + aa1, yy)
                If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                    aa1 = aa1 + 14
                    bb1 = bb1 + 1
                Else
                    If Strings.Left(st, 1) = "°" Then
                        aa1 = aa1 + 12
                    Else
                        aa1 = aa1 + 28
                    End If
                    bb1 = bb1 + 2
                End If
            End If
            ' The cell count and the pixel width are checked separately, so wide glyphs or
            ' pixel-heavy constructs can force a wrap before the cell limit is reached.
            If bb1 >= su * 2 Or aa1 > 27 * su Then
                ' If the next character is a comma or full stop in any of the listed forms, it is
                ' drawn at the end of this line instead of starting the next. The padding plus
                ' Remove drops the current character, so the bottom Remove then consumes the
                ' punctuation.
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, xx + aa1, yy)
                    st = st + " "
                    st = st.Remove(0, 1)
                End If
                ' Stores the width of the line just ended before the offset is reset for the next
                ' row.
                wid = aa1
                bb1 = 0
                yy = yy + hh1
                aa1 = 0
            End If
            st = st.Remove(0, 1)
        Next
        ' The scratch bitmap and its Graphics are released here, because each call creates new
        ' ones.
        g0.Dispose()
        bmp.Dispose()
    End Sub
End Class
