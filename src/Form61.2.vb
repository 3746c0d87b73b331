' Partial Form61 code that lays out and paints a marked-up formula string, turning marker
' characters into fractions, roots, superscripts, scaled brackets and inline text. Gyou2 walks the
' string one leading character at a time, drawing through g. It advances a horizontal pixel offset
' x2 and a width count y2, and these two values decide when to wrap to the next 40-pixel line.
' Kakko and Gkakko each paint a single vertically stretched brace and differ only in drawing
' through g3 or g. Each glyph image is built on a temporary bitmap that is disposed once the
' drawing is done.
Partial Public Class Form61
    Inherits Form

    ''' <summary>
    ''' Renders "{" on a white 30x60 bitmap, then stretches it to 30 wide by bai tall, so bai sets
    ''' the brace height. The image lands 10 px left of and 13 px above (xx, yy); for example, bai
    ''' 120 doubles the 60-px glyph vertically.
    ''' </summary>
    Sub Kakko(ByVal xx As Integer, ByVal yy As Integer, ByVal bai As Integer)
        Dim bmp As New Bitmap(30, 60)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        ' The white fill is copied along with the glyph, so the pasted rectangle hides whatever
        ' lies beneath it.
        gr.FillRectangle(Brushes.White, 0, 0, 30, 60)

        gr.DrawString("{", fntc, Brushes.Black, 0, 0)
        ' Draws through g3; Gkakko below is the same routine but draws through g.
        g3.DrawImage(bmp, xx - 10, yy - 13, 30, bai)
        ' The graphics object is released before the bitmap it draws on.
        gr.Dispose()
        bmp.Dispose()
    End Sub

    Sub Gkakko(ByVal xx As Integer, ByVal yy As Integer, ByVal bai As Integer)
        Dim bmp As New Bitmap(30, 60)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        gr.FillRectangle(Brushes.White, 0, 0, 30, 60)

        gr.DrawString("{", fntc, Brushes.Black, 0, 0)
        g.DrawImage(bmp, xx - 10, yy - 13, 30, bai)
        gr.Dispose()
        bmp.Dispose()
    End Sub

    ''' <summary>
    ''' Each pass reads only the first character of st and removes it at the end, so st shrinks as
    ''' it is drawn; multi-character tokens are cut out inside their own branch. su limits line
    ''' width: a line wraps once y2 reaches 2*su or x2 passes 27*su pixels.
    ''' </summary>
    Sub Gyou2(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)

        ' A 50x100 scratch bitmap is reused for every bracket glyph and cleared to white before
        ' each use.
        Dim bmp As New Bitmap(50, 100)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        Dim ue As Boolean = False

        Dim space As Integer
        Dim gx As Integer = 0
        Dim gy As Integer = 0
        Dim gend As Integer
        Dim r As Integer
        Dim x As Integer
        Dim lineH As Integer
        lineH = 40
        ' Shifts the baseline down 12 px; all later y offsets, such as yy-12 for numerators, are
        ' relative to this shifted value.
        yy = yy + 12
        Dim x2 As Integer = 0
        Dim y2 As Integer = 0
        Dim ii As Integer
        Dim bar As Integer
        Dim bunsi As String
        Dim bunbo As String
        Dim left As Integer
        Dim space1 As String
        ' The loop count is fixed from st's length at entry. Tokens that consume several
        ' characters append spaces so that st keeps enough characters for the remaining passes,
        ' and those extra passes just draw spaces.
        For s As Integer = 1 To st.Length
            ' Þ and Ý only toggle ue and leave x2 and y2 unchanged; ue later lowers plain
            ' denominator characters by 4 px.
            If Microsoft.VisualBasic.Left(st, 1) = "Þ" Then
                ue = True
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Ý" Then
                ue = False
            ElseIf Microsoft.VisualBasic.Left(st, 1) >= "a" And Microsoft.VisualBasic.Left(st, s) < "{" Then
                g.DrawString(Microsoft.VisualBasic.Left(st, 1), fntcc, Brushes.Black, xx + x2, yy - 6 + 2)
                If Microsoft.VisualBasic.Left(st, 1) = "m" Or Microsoft.VisualBasic.Left(st, 1) = "w" Then
                    x2 += 22
                Else
                    x2 = x2 + 15
                End If
                y2 += 1

            ElseIf Microsoft.VisualBasic.Left(st, 1) = "$" Then
                ' For a $...$ token, the code drops the opening $ and pads st, finds the closing
                ' $, and takes the text between. It then removes that text so the closing $ comes
                ' first and is dropped at the loop end. A missing closing $ makes IndexOf return
                ' -1, which Left rejects with an exception.
                st = st.Remove(0, 1) + "   "
                ii = st.IndexOf("$")
                bunbo = Microsoft.VisualBasic.Left(st, ii)
                space1 = ""
                For s2 As Integer = 1 To bunbo.Length + 2
                    space1 += " "
                Next
                st = st.Remove(0, ii) + space1
                g.DrawString(bunbo, fnti, Brushes.Black, xx + x2 + 3, yy)
                ' Text in fnti advances 32 px per character; for example, "ab" moves x2 by 64 and
                ' y2 by 2.
                x2 += bunbo.Length * 32
                y2 += bunbo.Length

            ElseIf Microsoft.VisualBasic.Left(st, 1) = "~" Then
                ' "~" and "¡" draw a small 3 or 4 in fntt on the baseline; "Ò" and "Ó" below draw
                ' a 2 or 3 raised 12 px.
                g.DrawString("3", fntt, Brushes.Black, xx + x2 + 3, yy)
                x2 = x2 + 12
                y2 += 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "¡" Then
                g.DrawString("4", fntt, Brushes.Black, xx + x2 + 3, yy)
                x2 = x2 + 12
                y2 += 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Í" Then
                ' Í, Ì, Ú and Ù draw (, ), { and } on the scratch bitmap at a negative x. The
                ' 50x100 image is then pasted at 50x200, which doubles its height.
                gr.FillRectangle(Brushes.White, 0, 0, 50, 100)
                gr.DrawString("(", fnt, Brushes.Black, -7, 0)
                g.DrawImage(bmp, xx + x2 + 5, yy - 12, 50, 200)
                x2 += 11
                y2 += 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Ì" Then
                gr.FillRectangle(Brushes.White, 0, 0, 50, 100)
                gr.DrawString(")", fnt, Brushes.Black, -4, 0)
                g.DrawImage(bmp, xx + x2 + 3, yy - 12, 50, 200)
                ' 14 - 5 + 3 gives a 12-px advance for closing brackets, one more than the 11 px
                ' for opening ones.
                x2 += 14 - 5 + 3
                y2 += 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Ú" Then
                gr.FillRectangle(Brushes.White, 0, 0, 50, 100)
                gr.DrawString("{", fnt, Brushes.Black, -7, 0)
                g.DrawImage(bmp, xx + x2 + 5, yy - 12, 50, 200)
                x2 += 11
                y2 += 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Ù" Then
                gr.FillRectangle(Brushes.White, 0, 0, 50, 100)
                gr.DrawString("}", fnt, Brushes.Black, -4, 0)
                g.DrawImage(bmp, xx + x2 + 3, yy - 12, 50, 200)
                x2 += 14 - 5 + 3
                y2 += 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "&" Then
                ' The & token encloses a radicand. It is cut out the same way as $...$, drawn
                ' after a √ sign, and then overlined.
                st = st.Remove(0, 1) + "   "
                ii = st.IndexOf("&")
                bunbo = Microsoft.VisualBasic.Left(st, ii)
                space1 = ""
                For s2 As Integer = 1 To bunbo.Length + 2
                    space1 += " "
                Next
                st = st.Remove(0, ii) + space1
                g.DrawString("√", fnt, Brushes.Black, xx + x2 + 3, yy)
                x2 += 22
                ' x3 remembers where the radicand begins, so the overline at the end spans from
                ' there to the final x2.
                Dim x3 = x2
                ' Radicand characters follow the top-level spacing: letters take 15 or 22 px, ^ is
                ' a 12-px superscript 2, and other characters take a 14-px or 28-px advance.
                For v As Integer = 1 To bunbo.Length
                    If Microsoft.VisualBasic.Left(bunbo, 1) >= "a" And Microsoft.VisualBasic.Left(bunbo, s) < "{" Then
                        g.DrawString(Microsoft.VisualBasic.Left(bunbo, 1), fntcc, Brushes.Black, xx + x2, yy - 6 + 2)
                        If Microsoft.VisualBasic.Left(bunbo, 1) = "m" Or Microsoft.VisualBasic.Left(bunbo, 1) = "w" Then
                            x2 += 22
                        Else
                            x2 = x2 + 15
                        End If
                        y2 += 1
                    ElseIf Microsoft.VisualBasic.Left(bunbo, 1) = "^" Then
                        g.DrawString("2", fntt, Brushes.Black, xx + x2 + 3, yy)
                        x2 = x2 + 12
                        y2 += 1
                    Else
                        g.DrawString(Microsoft.VisualBasic.Left(bunbo, 1), fnt, Brushes.Black, xx + x2, yy)

                        If Microsoft.VisualBasic.Left(bunbo, 1) >= "(" And Microsoft.VisualBasic.Left(bunbo, s) < ":" Then
                            x2 = x2 + 14
                            y2 += 1
                        Else
                            x2 = x2 + 28
                            y2 += 1
                        End If
                    End If
                    ' Drops the drawn character so that Left(bunbo, 1) reads the next one.
                    bunbo = bunbo.Remove(0, 1)
                Next
                ' The overline runs 1 px below the shifted baseline; for example, a radicand "ab"
                ' gives a line from x3 to x3+30.
                g.DrawLine(pen1b, xx + x3, yy + 1, xx + x2, yy + 1)
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "@" Then
                st = st.Remove(0, 1) + "   "
                ii = st.IndexOf("@")
                bunbo = Microsoft.VisualBasic.Left(st, ii)
                space1 = ""
                For s2 As Integer = 1 To bunbo.Length + 2
                    space1 += " "
                Next
                st = st.Remove(0, ii) + space1
                ' The @...@ text is drawn in fnt at 16 px per character.
                g.DrawString(bunbo, fnt, Brushes.Black, xx + x2 + 3, yy)
                x2 += bunbo.Length * 16
                y2 += bunbo.Length
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "¢" Then
                st = st.Remove(0, 1) + "   "
                ii = st.IndexOf("¢")
                bunbo = Microsoft.VisualBasic.Left(st, ii)
                space1 = ""
                For s2 As Integer = 1 To bunbo.Length + 2
                    space1 += " "
                Next
                st = st.Remove(0, ii) + space1
                g.DrawString(bunbo, fnt, Brushes.Black, xx + x2 + 3, yy)
                x2 += bunbo.Length * 16
                y2 += bunbo.Length
                ' ¢ adds an arc over the text. After x2 has advanced, xx+x2-len*8-8 is 8 px left
                ' of the text's midpoint, so the 24-px-wide arc sits centred above it. Angles from
                ' 185 sweeping 170 clockwise form the upper half of the ellipse. Example: "ab" at
                ' x2=0 moves x2 to 32 and puts the arc's left edge at xx+8.
                g.DrawArc(pen1b, xx + x2 - bunbo.Length * 8 - 8, yy - 2, 24, 10, 185, 170)
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Æ" Then
                ' Æ stacks + over - 10 px apart as one 17-px symbol.
                g.DrawString("+", fnt, Brushes.Black, xx + x2 + 3, yy - 2)
                g.DrawString("-", fnt, Brushes.Black, xx + x2 + 3, yy + 8)
                x2 += 17
                y2 += 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "^" Then
                g.DrawString("2", fntt, Brushes.Black, xx + x2 + 3, yy)
                x2 = x2 + 12
                y2 += 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Ò" Then
                g.DrawString("2", fntt, Brushes.Black, xx + x2 + 3, yy - 12)
                x2 = x2 + 12
                y2 += 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Ó" Then
                g.DrawString("3", fntt, Brushes.Black, xx + x2 + 3, yy - 12)
                x2 = x2 + 12
                y2 += 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "#" Then
                ' For a #numerator/denominator# fraction, bunsi is the text before "/" and bunbo
                ' is the text up to the closing #. Both are cut from st with space padding so the
                ' loop keeps running.
                st = st.Remove(0, 1) + "  "
                ii = st.IndexOf("/")
                bunsi = Microsoft.VisualBasic.Left(st, ii)
                st = st.Remove(0, ii + 1) + "                   　  "
                ii = st.IndexOf("#")
                bunbo = Microsoft.VisualBasic.Left(st, ii)
                st = st.Remove(0, ii) + "                    　 "
                x2 += 2
                ' A zero numerator prints just 0, and a denominator of 1 prints the numerator
                ' inline, so neither case draws a bar.
                If bunsi = "0" Then
                    g.DrawString("0", fnt, Brushes.Black, xx + x2, yy)
                    x2 += 15
                    y2 += 1
                ElseIf bunbo = "1" Then
                    g.DrawString(bunsi, fnt, Brushes.Black, xx + x2, yy)
                    x2 += bunsi.Length * 15
                    y2 += bunsi.ToString.Length
                Else
                    ' This branch handles a denominator longer than the numerator. The numerator
                    ' sits 12 px above the baseline, the denominator at yy+11 and the bar at
                    ' yy+13. The numerator is shifted right by space, 7 px per missing character,
                    ' which is half the 14-px advance and centres it.
                    If bunsi.ToString.Length < bunbo.ToString.Length Then

                        ' Example: bunsi "1" over bunbo "12" gives space 7.
                        space = (bunbo.ToString.Length - bunsi.ToString.Length) * 7
                        x = xx + x2 + 5
                        bar = 0
                        gx = 0
                        gy = 0
                        gend = 0
                        Dim sd As Integer = 0
                        For i = 0 To bunsi.Length - 1
                            ' For √ in the numerator, r records where the radicand starts. ii is
                            ' the count of characters from √ to the end and sets the overbar
                            ' length.
                            If bunsi.Substring(i, 1) = "√" Then
                                g.DrawString("√", fnt, Brushes.Black, x + space, yy - 12)
                                gx = x + 15 + 5
                                x = x + 15 + 2
                                bar = 6
                                sd = 2
                                r = x
                                ii = bunsi.Length - bunsi.IndexOf("√")
                            ElseIf bunsi.Substring(i, 1) = "Æ" Then
                                g.DrawString("+", fnt, Brushes.Black, x + space, yy - 14)
                                g.DrawString("-", fnt, Brushes.Black, x + space, yy - 4)
                                x = x + 14
                            ElseIf bunsi.Substring(i, 1) = "^" Then
                                g.DrawString("2", fntt, Brushes.Black, x + space + 4, yy - 12)
                                x = x + 10
                            ElseIf bunsi.Substring(i, 1) >= "a" And bunsi.Substring(i, 1) <= "z" Then
                                g.DrawString(bunsi.Substring(i, 1), fntcc, Brushes.Black, x + space, yy - 12 - 5 + 2)
                                x = x + 14
                            Else
                                g.DrawString(bunsi.Substring(i, 1), fnt, Brushes.Black, x + space, yy - 12)
                                x = x + 14
                            End If
                            If bar = 6 Then
                                If bunsi.Substring(i, 1) = "+" Or bunsi.Substring(i, 1) = "-" Then
                                    gy = x + 5 - 14
                                End If
                            End If
                        Next
                        If bunsi.IndexOf("√") >= 0 Then
                            ' The overbar is 15 px per character counted in ii, less 7; for
                            ' example, "√3" gives ii 2 and a 23-px line.
                            g.DrawLine(pen1b, r + space, yy - 11, r + space + 15 * ii - 7, yy - 11)
                        End If


                        For i = 0 To bunbo.Length - 1
                            ' Denominator characters sit on a fixed 15-px grid from xx+x2+5,
                            ' whatever the glyph width.
                            If bunbo.Substring(i, 1) >= "a" And bunbo.Substring(i, 1) <= "z" Then
                                g.DrawString(bunbo.Substring(i, 1), fntcc, Brushes.Black, xx + x2 + 5 + 15 * i, 23 + yy - 12 - 5 + 2)
                            ElseIf bunbo.Substring(i, 1) = "^" Then
                                g.DrawString("2", fntt, Brushes.Black, xx + x2 + 5 + 15 * i, 23 + yy - 12 + 2)
                            ElseIf bunbo.Substring(i, 1) = "ß" Then
                                g.DrawString("√", fnt, Brushes.Black, xx + x2 + 5 + 15 * i, 23 + yy - 8)
                                ue = True
                                g.DrawLine(pen1b, xx + x2 + 15 + 15 * (i + 1), 25 + yy - 9, xx + x2 + 15 + 15 * (i + 1) + 10, 25 + yy - 9)
                            ElseIf bunbo.Substring(i, 1) = "á" Then
                                g.DrawString("√", fnt, Brushes.Black, xx + x2 + 5 + 15 * i, 23 + yy - 8)
                                ue = True
                                g.DrawLine(pen1b, xx + x2 + 15 + 15 * (i + 1), 25 + yy - 9, xx + x2 + 15 + 15 * (i + 1) + 25, 25 + yy - 9)
                            Else
                                If ue = False Then
                                    g.DrawString(bunbo.Substring(i, 1), fnt, Brushes.Black, xx + x2 + 5 + 15 * i, 23 + yy - 12)
                                    g.DrawString(bunbo.Substring(i, 1), fnt, Brushes.Black, xx + x2 + 5 + 15 * i, 23 + yy - 12)
                                Else
                                    g.DrawString(bunbo.Substring(i, 1), fnt, Brushes.Black, xx + x2 + 5 + 15 * i, 23 + yy - 8)
                                End If
                            End If
                        Next
                        ' Bar width is 13 px per denominator character plus 5, and the line runs
                        ' 13 px past that. For example, "12" gives left 31, a 39-px bar starting
                        ' at xx+x2+5, and a 43-px advance of x2.
                        left = bunbo.ToString.Length * 13 + 5
                        g.DrawLine(pen1b, xx + x2 + 5, 25 + yy - 12, xx + x2 + left + 13, 25 + yy - 12)
                        x2 = x2 + left + 7 + 5
                        y2 += bunbo.ToString.Length + 1
                    Else
                        ' This branch handles a numerator at least as long as the denominator. The
                        ' numerator is drawn unshifted, and the denominator is shifted by space
                        ' plus s3, which adds 2 px when the numerator holds a √.
                        space = (bunsi.ToString.Length - bunbo.ToString.Length) * 7
                        x = xx + x2 + 5
                        bar = 0
                        gx = 0
                        gy = 0
                        gend = 0
                        Dim s3 As Integer = 0
                        For i = 0 To bunsi.Length - 1
                            ' gx marks the start of the numerator's overbar, and bar adds 6 px to
                            ' the fraction bar.
                            If bunsi.Substring(i, 1) = "√" Then
                                g.DrawString("√", fnt, Brushes.Black, x, yy - 12)
                                gx = x + 15 + 5
                                x = x + 15 + 2
                                bar = 6
                                s3 = 2
                            ElseIf bunsi.Substring(i, 1) = "Æ" Then
                                g.DrawString("+", fnt, Brushes.Black, x, yy - 14)
                                g.DrawString("-", fnt, Brushes.Black, x, yy - 4)
                                x = x + 14
                            ElseIf bunsi.Substring(i, 1) = "^" Then
                                g.DrawString("2", fntt, Brushes.Black, x + 4, yy - 12)
                                x = x + 10
                            ElseIf bunsi.Substring(i, 1) >= "a" And bunsi.Substring(i, 1) <= "z" Then
                                g.DrawString(bunsi.Substring(i, 1), fntcc, Brushes.Black, x, yy - 12 - 5)
                                x = x + 14
                            Else
                                g.DrawString(bunsi.Substring(i, 1), fnt, Brushes.Black, x, yy - 12)
                                x = x + 14
                            End If
                            ' After a √, each + or - moves gy to just before that sign so the
                            ' overbar stops there; the last such sign wins.
                            If bar = 6 Then
                                If bunsi.Substring(i, 1) = "+" Or bunsi.Substring(i, 1) = "-" Then
                                    gy = x + 5 - 14
                                End If
                            End If
                        Next
                        ' The overbar ends at gy when a sign followed the √, and otherwise at
                        ' gend, 5 px past the last numerator character.
                        If bar = 6 Then
                            gend = x + 5

                            If gend > gy And gy > 0 Then
                                g.DrawLine(pen1b, gx, yy - 11, gy, yy - 11)
                            Else
                                g.DrawLine(pen1b, gx, yy - 11, gend, yy - 11)
                            End If
                        End If
                        For i = 0 To bunbo.Length - 1
                            If bunbo.Substring(i, 1) >= "a" And bunbo.Substring(i, 1) <= "z" Then
                                g.DrawString(bunbo.Substring(i, 1), fntcc, Brushes.Black, xx + x2 + 5 + space + s3 + 15 * i, 23 + yy - 12 - 5 + 2)
                            ElseIf bunbo.Substring(i, 1) = "^" Then
                                g.DrawString("2", fntt, Brushes.Black, xx + x2 + 5 + space + s3 + 15 * i, 23 + yy - 12 + 2)
                            ElseIf bunbo.Substring(i, 1) = "ß" Then
                                g.DrawString("√", fnt, Brushes.Black, xx + x2 + 5 + space + s3 + 15 * i, 23 + yy - 8)
                                ue = True
                                g.DrawLine(pen1b, xx + x2 + 15 + space + s3 + 15 * (i + 1), 25 + yy - 9, xx + x2 + 15 + space + s3 + 15 * (i + 1) + 10, 25 + yy - 9)
                            ElseIf bunbo.Substring(i, 1) = "á" Then
                                g.DrawString("√", fnt, Brushes.Black, xx + x2 + 5 + space + s3 + 15 * i, 23 + yy - 8)
                                ue = True
                                g.DrawLine(pen1b, xx + x2 + 15 + space + s3 + 15 * (i + 1), 25 + yy - 9, xx + x2 + 15 + space + s3 + 15 * (i + 1) + 25, 25 + yy - 9)
                            Else
                                If ue = False Then
                                    g.DrawString(bunbo.Substring(i, 1), fnt, Brushes.Black, xx + x2 + 5 + space + s3 + 15 * i, 23 + yy - 12)
                                Else
                                    g.DrawString(bunbo.Substring(i, 1), fnt, Brushes.Black, xx + x2 + 5 + space + s3 + 15 * i, 23 + yy - 8)
                                End If
                            End If
                        Next
                        ' left is 14 px per numerator character plus 5, and the bar extends to
                        ' left+7+bar. For example, "123" over "4" gives left 47, a bar from
                        ' xx+x2+5 to xx+x2+54, and a 54-px advance of x2.
                        left = bunsi.ToString.Length * 14 + 5
                        g.DrawLine(pen1b, xx + x2 + 5, 25 + yy - 12, xx + x2 + left + 7 + bar, 25 + yy - 12)

                        x2 = x2 + left + 7 + 5 + bar - 5
                        y2 += bunsi.ToString.Length + 1
                    End If
                End If
            Else
                ' Any other character is drawn in fnt on the baseline.
                g.DrawString(Microsoft.VisualBasic.Left(st, 1), fnt, Brushes.Black, xx + x2, yy)
                ' When Length equals LenB, the character counts as narrow and takes 14 px and one
                ' width unit. Otherwise it takes 28 px, or 12 px for °, and two units.
                If (Microsoft.VisualBasic.Left(st, 1)).Length = LenB(Microsoft.VisualBasic.Left(st, 1)) Then
                    x2 = x2 + 14
                    y2 += 1
                Else
                    If Microsoft.VisualBasic.Left(st, 1) = "°" Then
                        x2 = x2 + 12
                    Else
                        x2 = x2 + 28
                    End If
                    y2 += 2
                End If
            End If
            ' The wrap check runs after each character; for example, su=10 wraps once y2 reaches
            ' 20 or x2 exceeds 270. Before wrapping, a following 。, ，, "," or ｡ is drawn at the
            ' line end and removed, with st += " " keeping the length, so punctuation does not
            ' open a new line.
            If y2 >= su * 2 Or x2 > 27 * su Then
                If Microsoft.VisualBasic.Mid(st, 2, 1) = "。" Or Microsoft.VisualBasic.Mid(st, 2, 1) = "，" Or Microsoft.VisualBasic.Mid(st, 2, 1) = "," Or Microsoft.VisualBasic.Mid(st, 2, 1) = "｡" Then
                    g.DrawString(Microsoft.VisualBasic.Mid(st, 2, 1), fnt, Brushes.Black, xx + x2, yy)
                    st += " "
                    st = st.Remove(0, 1)
                End If
                ' x2 returns to the left edge, yy moves down by lineH (40) and y2 restarts the
                ' width count.
                r = x2
                y2 = 0
                yy = yy + lineH
                x2 = 0
            End If
            ' Consumes the character handled in this pass; for cut-out tokens this removes the
            ' closing marker.
            st = st.Remove(0, 1)
        Next
        ' The scratch graphics and bitmap are released only after the loop, because the bracket
        ' branches reuse them on every pass.
        gr.Dispose()
        bmp.Dispose()


    End Sub
End Class
