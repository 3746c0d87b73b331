' Gyou23 lays out a marked-up string on g3 starting at (xx, yy), reading one character per pass
' and moving a horizontal pen offset ss and a column count syo. Marker characters switch to
' special layouts: delimited runs, superscripts, stacked plus-minus, radicals, stretched brackets
' and stacked fractions written as #numerator/denominator#. Delimited handlers consume a whole run
' in one pass and pad st with spaces, so later passes read blanks. When syo or ss passes the limit
' set by su, the pen returns to the left edge and drops gy pixels to the next line.
Imports System
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Partial Public Class Form61
    Inherits Form

    ''' <summary>
    ''' su is the line width in narrow columns: a line wraps once syo reaches su*2 or ss passes
    ''' 27*su pixels. The flag hh persists across the whole string, so Þ, Ý, ß or á affect every
    ''' later denominator.
    ''' </summary>
    Public Sub Gyou23(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)
        Dim i, ii, gy, ss, syo As Integer
        Dim ssa, ssb, sa, sb As String
        ' Scratch bitmap for the bracket markers. A glyph is drawn into it and then painted into
        ' g3 stretched to 50x200, twice the bitmap's height, with its white background included.
        Dim bb As New Bitmap(50, 100)
        Dim bbg As Graphics = Graphics.FromImage(bb)
        gy = 40
        ' Fraction numerators are drawn at yy-12, so this shift puts the numerator row at the
        ' caller's y and ordinary text 12 pixels lower.
        yy = 12 + yy
        ss = 0 : syo = 0
        Dim hh As Boolean
        ' The bound is taken from st.Length once, at entry. Handlers that shorten st pad it with
        ' spaces, so the remaining passes still find characters to read.
        For ii = 1 To st.Length
            If Strings.Left(st, 1) = "Þ" Then
                hh = True

            ElseIf Strings.Left(st, 1) = "Ý" Then
                hh = False

            ElseIf Strings.Left(st, 1) >= "a" And Strings.Left(st, ii) < "{" Then
                ' Lowercase letters use fntcc, raised 4 pixels. m and w advance 22 pixels and
                ' other letters advance 15.
                g3.DrawString(Strings.Left(st, 1), fntcc, Brushes.Black, xx + ss, yy - 6 + 2)
                If Strings.Left(st, 1) = "m" Or Strings.Left(st, 1) = "w" Then
                    ss = ss + 22
                Else
                    ss = ss + 15
                End If
                syo = syo + 1
            ElseIf Strings.Left(st, 1) = "$" Then
                ' $text$ run: the opening marker is dropped, i is the length of the text up to the
                ' closing $, and the text is replaced by sa.Length+2 spaces. The closing $ stays
                ' at the front and is removed at the end of the pass. The run is drawn in fnti and
                ' advances 32 pixels per character.
                st = st.Remove(0, 1) + "   "
                i = st.IndexOf("$")
                sa = Strings.Left(st, i)
                sb = ""
                For i2 As Integer = 1 To sa.Length + 2
                    sb = sb + " "
                Next
                st = st.Remove(0, i) + sb
                g.DrawString(sa, fnti, Brushes.Black, xx + ss + 3, yy)
                ss = ss + (sa.Length * 32)
                syo = syo + sa.Length
            ElseIf Strings.Left(st, 1) = "~" Then
                ' ~, ¡ and ^ draw the digits 3, 4 and 2 in fntt on the baseline. Ò and Ó draw 2
                ' and 3 raised 12 pixels.
                g3.DrawString("3", fntt, Brushes.Black, xx + ss + 3, yy)
                ss = ss + 12
                syo = syo + 1
            ElseIf Strings.Left(st, 1) = "¡" Then
                g3.DrawString("4", fntt, Brushes.Black, xx + ss + 3, yy)
                ss = ss + 12
                syo = syo + 1
            ElseIf Strings.Left(st, 1) = "Í" Then
                ' Clearing to white first stops the previous bracket from showing through. The
                ' negative x offsets pull the glyph to the bitmap's left edge before it is scaled.
                bbg.FillRectangle(Brushes.White, 0, 0, 50, 100)
                bbg.DrawString("(", fnt, Brushes.Black, -7, 0)
                g3.DrawImage(bb, xx + ss + 5, yy - 12, 50, 200)
                ss = ss + 11
                syo = syo + 1
            ElseIf Strings.Left(st, 1) = "Ì" Then
                bbg.FillRectangle(Brushes.White, 0, 0, 50, 100)
                bbg.DrawString(")", fnt, Brushes.Black, -4, 0)
                g3.DrawImage(bb, xx + ss + 3, yy - 12, 50, 200)
                ' Closing brackets advance 12 pixels (14-5+3), one more than the 11 used for
                ' opening brackets.
                ss = ss + 14 - 5 + 3
                syo = syo + 1
            ElseIf Strings.Left(st, 1) = "Ú" Then
                bbg.FillRectangle(Brushes.White, 0, 0, 50, 100)
                bbg.DrawString("{", fnt, Brushes.Black, -7, 0)
                g3.DrawImage(bb, xx + ss + 5, yy - 12, 50, 200)
                ss = ss + 11
                syo = syo + 1
            ElseIf Strings.Left(st, 1) = "Ù" Then
                bbg.FillRectangle(Brushes.White, 0, 0, 50, 100)
                bbg.DrawString("}", fnt, Brushes.Black, -4, 0)
                g3.DrawImage(bb, xx + ss + 3, yy - 12, 50, 200)
                ss = ss + 14 - 5 + 3
                syo = syo + 1
            ElseIf Strings.Left(st, 1) = "&" Then
                ' &text& run: a √ is drawn, then each character of the text. Letters follow the
                ' main letter widths, ^ becomes a superscript 2, and other characters advance 14
                ' or 28. A rule at yy+1 then spans from sss, the pen position after the √, to the
                ' end of the text.
                st = st.Remove(0, 1) + "   "
                i = st.IndexOf("&")
                sa = Strings.Left(st, i)
                sb = ""
                For i2 As Integer = 1 To sa.Length + 2
                    sb = sb + " "
                Next
                st = st.Remove(0, i) + sb
                g3.DrawString("√", fnt, Brushes.Black, xx + ss + 3, yy)
                ss = ss + 22
                Dim sss As Integer = ss
                For i2 As Integer = 1 To sa.Length
                    If Strings.Left(sa, 1) >= "a" And Strings.Left(sa, i2) < "{" Then
                        g3.DrawString(Strings.Left(sa, 1), fntcc, Brushes.Black, xx + ss, yy - 6 + 2)
                        If Strings.Left(sa, 1) = "m" Or Strings.Left(sa, 1) = "w" Then
                            ss = ss + 22
                        Else
                            ss = ss + 15
                        End If
                        syo = syo + 1
                    ElseIf Strings.Left(sa, 1) = "^" Then
                        g3.DrawString("2", fntt, Brushes.Black, xx + ss + 3, yy)
                        ss = ss + 12
                        syo = syo + 1
                    Else
                        g3.DrawString(Strings.Left(sa, 1), fnt, Brushes.Black, xx + ss, yy)
                        If Strings.Left(sa, 1) >= "(" And Strings.Left(sa, i2) < ":" Then
                            ss = ss + 14
                            syo = syo + 1
                        Else
                            ss = ss + 28
                            syo = syo + 1
                        End If
                    End If
                    ' sa is eaten from the front, so Strings.Left(sa, 1) is always the current
                    ' character.
                    sa = sa.Remove(0, 1)
                Next
                g3.DrawLine(pen1b, xx + sss, yy + 1, xx + ss, yy + 1)
            ElseIf Strings.Left(st, 1) = "@" Then
                st = st.Remove(0, 1) + "   "
                i = st.IndexOf("@")
                sa = Strings.Left(st, i)
                sb = ""
                For i2 As Integer = 1 To sa.Length + 2
                    sb = sb + " "
                Next
                st = st.Remove(0, i) + sb
                g3.DrawString(sa, fnt, Brushes.Black, xx + ss + 3, yy)
                ' @text@ run in fnt, 16 pixels per character.
                ss = ss + (sa.Length * 16)
                syo = syo + sa.Length
            ElseIf Strings.Left(st, 1) = "¢" Then
                st = st.Remove(0, 1) + "   "
                i = st.IndexOf("¢")
                sa = Strings.Left(st, i)
                sb = ""
                For i2 As Integer = 1 To sa.Length + 2
                    sb = sb + " "
                Next
                st = st.Remove(0, i) + sb
                g3.DrawString(sa, fnt, Brushes.Black, xx + ss + 3, yy)
                ss = ss + (sa.Length * 16)
                syo = syo + sa.Length
                ' The arc starts after the pen has moved past the run and is stepped back by half
                ' the run width plus 8. With start angle 185 and a 170° sweep it draws the upper
                ' half of a 24x10 ellipse, over the middle of the run. Example: for a 2-character
                ' run ss grows by 32, and the arc's left edge sits 24 pixels before the new ss.
                g3.DrawArc(pen1b, xx + ss - sa.Length * 8 - 8, yy - 2, 24, 10, 185, 170)
            ElseIf Strings.Left(st, 1) = "Æ" Then
                ' Æ stacks + over - as a plus-minus sign 17 pixels wide.
                g3.DrawString("+", fnt, Brushes.Black, xx + ss + 3, yy - 2)
                g3.DrawString("-", fnt, Brushes.Black, xx + ss + 3, yy + 8)
                ss = ss + 17
                syo = syo + 1
            ElseIf Strings.Left(st, 1) = "^" Then
                g3.DrawString("2", fntt, Brushes.Black, xx + ss + 3, yy)
                ss = ss + 12
                syo = syo + 1
            ElseIf Strings.Left(st, 1) = "Ò" Then
                g3.DrawString("2", fntt, Brushes.Black, xx + ss + 3, yy - 12)
                ss = ss + 12
                syo = syo + 1
            ElseIf Strings.Left(st, 1) = "Ó" Then
                g3.DrawString("3", fntt, Brushes.Black, xx + ss + 3, yy - 12)
                ss = ss + 12
                syo = syo + 1
            ElseIf Strings.Left(st, 1) = "#" Then
                ' Fraction #a/b#: ssa is the text before the first "/" and ssb is the text up to
                ' the next "#". Both removals pad st with spaces, and the closing # is removed at
                ' the end of the pass.
                st = st.Remove(0, 1) + "  "
                i = st.IndexOf("/")
                ssa = Strings.Left(st, i)
                st = st.Remove(0, i + 1) + "                                       　  "
                i = st.IndexOf("#")
                ssb = Strings.Left(st, i)
                st = st.Remove(0, i) + "                                    　 "
                ss = ss + 2
                ' A numerator of "0" is drawn as a plain 0, and a denominator of "1" draws the
                ' numerator inline. Only other cases stack the parts.
                If ssa = "0" Then
                    g3.DrawString("0", fnt, Brushes.Black, xx + ss, yy)
                    ss = ss + 15
                    syo = syo + 1
                ElseIf ssb = "1" Then
                    g3.DrawString(ssa, fnt, Brushes.Black, xx + ss, yy)
                    ss = ss + ssa.Length * 15
                    syo = syo + ssa.ToString.Length
                Else
                    Dim k, z, f, g, kk, ff, gg As Integer
                    ' Denominator longer: k, 7 pixels per extra character, shifts the numerator
                    ' right to centre it. Example: ssa "3" and ssb "12" give k = 7.
                    If ssa.ToString.Length < ssb.ToString.Length Then
                        k = (ssb.ToString.Length - ssa.ToString.Length) * 7
                        z = xx + ss + 5
                        f = 0 : ff = 0 : g = 0 : gg = 0 : kk = 0
                        For i = 0 To ssa.Length - 1
                            If ssa.Substring(i, 1) = "√" Then
                                g3.DrawString("√", fnt, Brushes.Black, z + k, yy - 12)
                                ' A √ in the numerator starts an overline at ff, sets f = 6 to
                                ' widen the fraction bar, and sets gg = 2 to nudge the
                                ' denominator.
                                ff = z + 15 + 5 : z = z + 15 + 2 : f = 6 : gg = 2
                            ElseIf ssa.Substring(i, 1) = "Æ" Then
                                g3.DrawString("+", fnt, Brushes.Black, z + k, yy - 14)
                                g3.DrawString("-", fnt, Brushes.Black, z + k, yy - 4)
                                z = z + 14
                            ElseIf ssa.Substring(i, 1) = "^" Then
                                g3.DrawString("2", fntt, Brushes.Black, z + k + 4, yy - 12 + 2)
                                z = z + 10
                            ElseIf (ssa.Substring(i, 1) >= "a" And ssa.Substring(i, 1) <= "z") Then
                                g3.DrawString(ssa.Substring(i, 1), fntcc, Brushes.Black, z + k, yy - 12 - 5 + 2)
                                z = z + 14
                            Else
                                g3.DrawString(ssa.Substring(i, 1), fnt, Brushes.Black, z + k, yy - 12)
                                z = z + 14
                            End If
                            ' After a √, each + or - records g, the x just before that sign. The
                            ' overline then ends at the last sign instead of running to the end of
                            ' the numerator.
                            If f = 6 Then
                                If ssa.Substring(i, 1) = "+" Or ssa.Substring(i, 1) = "-" Then
                                    g = z + 5 - 14
                                End If
                            End If
                        Next
                        If f = 6 Then
                            kk = z + 5
                            ' g stays 0 when no sign follows the root, so the overline then runs
                            ' to kk, 5 pixels past the numerator.
                            If kk > g And g > 0 Then
                                g3.DrawLine(pen1b, ff + k, yy - 11, g + k, yy - 11)
                            Else
                                g3.DrawLine(pen1b, ff + k, yy - 11, kk + k, yy - 11)
                            End If
                        End If
                        ' gg is added only while the denominator is drawn and is taken back off
                        ' before the bar and advance are computed.
                        ss = ss + gg
                        For i = 0 To ssb.Length - 1
                            If ssb.Substring(i, 1) >= "a" And ssb.Substring(i, 1) <= "z" Then
                                g3.DrawString(ssb.Substring(i, 1), fntcc, Brushes.Black, xx + ss + 5 + 15 * i, 23 + yy - 12 - 5 + 2)
                            ElseIf ssb.Substring(i, 1) = "^" Then
                                g3.DrawString("2", fntt, Brushes.Black, xx + ss + 5 + 15 * i, 23 + yy - 12 + 2)
                            ElseIf ssb.Substring(i, 1) = "ß" Then
                                g3.DrawString("√", fnt, Brushes.Black, xx + ss + 5 + 15 * i, 23 + yy - 8)
                                hh = True
                                g3.DrawLine(pen1b, xx + ss + 15 + 15 * (i + 1), 25 + yy - 9, xx + ss + 15 + 15 * (i + 1) + 10, 25 + yy - 9)
                            ElseIf ssb.Substring(i, 1) = "á" Then
                                g3.DrawString("√", fnt, Brushes.Black, xx + ss + 5 + 15 * i, 23 + yy - 8)
                                hh = True
                                g3.DrawLine(pen1b, xx + ss + 15 + 15 * (i + 1), 25 + yy - 9, xx + ss + 15 + 15 * (i + 1) + 25, 25 + yy - 9)
                            ElseIf hh = False Then
                                g3.DrawString(ssb.Substring(i, 1), fnt, Brushes.Black, xx + ss + 5 + 15 * i, 23 + yy - 12)
                                g3.DrawString(ssb.Substring(i, 1), fnt, Brushes.Black, xx + ss + 5 + 15 * i, 23 + yy - 12)
                            Else
                                g3.DrawString(ssb.Substring(i, 1), fnt, Brushes.Black, xx + ss + 5 + 15 * i, 23 + yy - 8)
                            End If
                        Next
                        ss = ss - gg
                        ' The bar is sized from the denominator at 13 pixels per character plus 5.
                        ' Example: a 2-character ssb gives kk = 31, a bar from ss+5 to ss+44+f,
                        ' and an advance of 43+f.
                        kk = ssb.ToString.Length * 13 + 5
                        g3.DrawLine(pen1b, xx + ss + 5, 25 + yy - 12, xx + ss + kk + 13 + f, 25 + yy - 12)
                        ss = ss + kk + 7 + 5 + f
                        ' The whole fraction counts as its longer part plus one column.
                        syo = syo + ssb.ToString.Length + 1
                    Else
                        ' Numerator at least as long: the numerator stays put and the denominator
                        ' is shifted right by k+gg instead.
                        k = (ssa.ToString.Length - ssb.ToString.Length) * 7
                        z = xx + ss + 5
                        f = 0 : ff = 0 : g = 0 : gg = 0 : kk = 0
                        For i = 0 To ssa.Length - 1
                            If ssa.Substring(i, 1) = "√" Then
                                g3.DrawString("√", fnt, Brushes.Black, z, yy - 12)
                                ff = z + 15 + 5 : z = z + 15 + 2 : f = 6 : gg = 2
                            ElseIf ssa.Substring(i, 1) = "Æ" Then
                                g3.DrawString("+", fnt, Brushes.Black, z, yy - 14)
                                g3.DrawString("-", fnt, Brushes.Black, z, yy - 4)
                                z = z + 14
                            ElseIf ssa.Substring(i, 1) = "^" Then
                                g3.DrawString("2", fntt, Brushes.Black, z + 4, yy - 12)
                                z = z + 10
                            ElseIf ssa.Substring(i, 1) >= "a" And ssa.Substring(i, 1) <= "z" Then
                                g3.DrawString(ssa.Substring(i, 1), fntcc, Brushes.Black, z, yy - 12 - 5 + 2)
                                z = z + 14
                            Else
                                g3.DrawString(ssa.Substring(i, 1), fnt, Brushes.Black, z, yy - 12)
                                z = z + 14
                            End If
                            If f = 6 Then
                                If ssa.Substring(i, 1) = "+" Or ssa.Substring(i, 1) = "-" Then
                                    g = z + 5 - 14
                                End If
                            End If
                        Next
                        If f = 6 Then
                            kk = z + 5
                            If kk > g And g > 0 Then
                                g3.DrawLine(pen1b, ff, yy - 11, g, yy - 11)
                            Else
                                g3.DrawLine(pen1b, ff, yy - 11, kk, yy - 11)
                            End If
                        End If
                        For i = 0 To ssb.Length - 1
                            If ssb.Substring(i, 1) >= "a" And ssb.Substring(i, 1) <= "z" Then
                                g3.DrawString(ssb.Substring(i, 1), fntcc, Brushes.Black, xx + ss + 5 + k + gg + 15 * i, 23 + yy - 12 - 5 + 2)
                            ElseIf ssb.Substring(i, 1) = "^" Then
                                g3.DrawString("2", fntt, Brushes.Black, xx + ss + 5 + k + gg + 15 * i, 23 + yy - 12 + 2)
                            ElseIf ssb.Substring(i, 1) = "ß" Then
                                g3.DrawString("√", fnt, Brushes.Black, xx + ss + 5 + k + gg + 15 * i, 23 + yy - 8)
                                hh = True
                                g3.DrawLine(pen1b, xx + ss + 15 + k + gg + 15 * (i + 1), 25 + yy - 9, xx + ss + 15 + k + gg + 15 * (i + 1) + 10, 25 + yy - 9)
                            ElseIf ssb.Substring(i, 1) = "á" Then
                                g3.DrawString("√", fnt, Brushes.Black, xx + ss + 5 + k + gg + 15 * i, 23 + yy - 8)
                                hh = True
                                g3.DrawLine(pen1b, xx + ss + 15 + k + gg + 15 * (i + 1), 25 + yy - 9, xx + ss + 15 + k + gg + 15 * (i + 1) + 25, 25 + yy - 9)
                            Else
                                If Not hh = True Then
                                    g3.DrawString(ssb.Substring(i, 1), fnt, Brushes.Black, xx + ss + 5 + k + gg + 15 * i, 23 + yy - 12)
                                Else
                                    g3.DrawString(ssb.Substring(i, 1), fnt, Brushes.Black, xx + ss + 5 + k + gg + 15 * i, 23 + yy - 8)
                                End If
                            End If
                        Next
                        ' Here the bar is sized from the numerator at 14 pixels per character, and
                        ' the advance is 5 pixels shorter than in the other branch.
                        kk = ssa.ToString.Length * 14 + 5
                        g3.DrawLine(pen1b, xx + ss + 5, 25 + yy - 12, xx + ss + kk + 7 + f, 25 + yy - 12)
                        ss = ss + kk + 7 + 5 + f - 5
                        syo = syo + ssa.ToString.Length + 1
                    End If
                End If
            Else
                g3.DrawString(Strings.Left(st, 1), fnt, Brushes.Black, xx + ss, yy)
                ' A character whose Length equals its LenB counts as one narrow column of 14
                ' pixels. Others count as two columns, 28 pixels wide, except ° which advances 12.
                If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                    ss = ss + 14
                    syo = syo + 1
                Else
                    If Strings.Left(st, 1) = "°" Then
                        ss = ss + 12
                    Else
                        ss = ss + 28
                    End If
                    syo = syo + 2
                End If
            End If
            ' Example: with su = 10 a line breaks after 20 columns or once ss exceeds 270 pixels.
            If syo >= su * 2 Or ss > 27 * su Then
                ' If the next character is a period or comma, it is drawn at the end of this line
                ' rather than starting the next. Appending a space and removing one character,
                ' together with the removal below, consumes both characters while keeping st's
                ' length.
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g3.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, xx + ss, yy)
                    st = st + " "
                    st = st.Remove(0, 1)
                End If
                ' Each new line resets syo and ss and moves down gy (40) pixels.
                i = ss : syo = 0 : yy = yy + gy : ss = 0
            End If
            st = st.Remove(0, 1)
        Next
        ' Only the scratch bitmap and its Graphics are disposed here. g3 and the fonts belong to
        ' the form and are left alone.
        bbg.Dispose()
        bb.Dispose()
    End Sub

End Class
