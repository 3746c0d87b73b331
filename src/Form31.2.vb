Imports System.Drawing.Drawing2D
Partial Public Class Form31
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the markup string st as wrapped lines of text and math, starting at xx and yy. Each
    ''' pass looks only at the first character of st. It draws that character, or the run it opens,
    ''' at xx + rr, adds its pixel width to rr and its column count to gg, then removes it. Run
    ''' marks ($, &amp;, @, ¢, #) consume their whole contents in one pass. All parameters are
    ''' ByVal, so the changes to st and yy stay inside the method, and its only effect is what it
    ''' draws.
    ''' </summary>
    Sub Gyou2(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)
        Dim flg As Boolean
        ' rr is the pixel offset of the next glyph from xx, and gg counts the columns used on the
        ' current line; both restart at 0 on each break. ss holds the contents of a run, Ed the
        ' index of its closing mark, and tt the blanks that replace the consumed characters.
        Dim rr As Integer, gg As Integer, gy As Integer, ss As String, Ed As Integer, tt As String
        ' Fraction layout state, reset before each numerator loop: ssx is the absolute pen x in
        ' the numerator, tak the shift of the shorter part, ssw 6 once the numerator has a √ and
        ' tur 2 in that case, ttw and tag the ends of the numerator overline, tug its end at a
        ' sign, and ssy the base bar width.
        Dim ssw As Integer, ssx As Integer, ssy As Integer, tak As Integer, tag As Integer, tug As Integer, tur As Integer, ttw As Integer
        ' st0 and st1 hold the numerator and denominator text of the current "#...#" fraction,
        ' split at the first "/".
        Dim st0 As String, st1 As String
        ' tuu keeps rr at the start of a root's contents, so the overline can be drawn from there
        ' once the contents have been laid out.
        Dim ttx As Integer, tuu As Integer
        ' This is the scratch bitmap for the brackets. g1 draws into it, and it is then stretched
        ' onto the page.
        Dim bmp1 As New Bitmap(50, 100)
        ' g1 draws only into bmp1, and both are disposed once the loop ends.
        Dim g1 As Graphics = Graphics.FromImage(bmp1)
        ' flg starts False on every call, so a denominator is drawn at its normal height until a
        ' Þ, ß or á sets it.
        flg = False
        ' gy is the vertical step between lines. It is applied at each break and not changed
        ' anywhere else in the method.
        gy = 40
        ' All drawing is relative to this shifted yy. If yy = 100 is passed in, yy becomes 112. A
        ' fraction numerator at yy - 12 then lands at 100, its bar at 25 + yy - 12 = 125, and
        ' plain denominator characters at yy - 12 + 23 = 123.
        yy = 12 + yy
        rr = 0
        gg = 0
        ' tax and tay hold the start and the character count for a numerator root's overline, and
        ' only the layout for a shorter numerator uses them.
        Dim tax As Integer, tay As Integer
        ' The loop bound is read once, from the length st has now, and every pass removes the
        ' leading character at the bottom, so the character being handled is always the first one
        ' of st. A pass that consumes a whole run must leave blanks behind for the remaining
        ' passes, since String.Remove(0, 1) on an empty string throws.
        For ii As Integer = 1 To st.Length
            ' "Þ" and "Ý" only switch flg: they draw nothing and take no width. flg is read only
            ' when a fraction denominator is drawn. A root in a denominator also leaves it set.
            If Strings.Left(st, 1) = "Þ" Then
                ' The setting survives line breaks and carries into every later fraction in this
                ' call until a Ý clears it.
                flg = True
            Else
                If Strings.Left(st, 1) = "Ý" Then
                    ' Clearing flg changes only fractions drawn after this point; one already
                    ' drawn keeps its denominator height.
                    flg = False
                Else
                    ' This branch draws the first character with fntcc at yy - 4, starting exactly
                    ' at rr with no 3 px offset. Regular-font text sits 4 px lower, on yy.
                    If Strings.Left(st, 1) >= "a" And Strings.Left(st, ii) < "{" Then
                        g.DrawString(Strings.Left(st, 1), fntcc, Brushes.Black, xx + rr, yy - 6 + 2)
                        ' Among letters, only "m" and "w" get the wider 22 px advance; every other
                        ' letter moves the pen 15 px.
                        If Strings.Left(st, 1) = "m" Or Strings.Left(st, 1) = "w" Then
                            rr = rr + 22
                        Else
                            rr = rr + 15
                        End If
                        ' Each letter counts as one column whatever its width, so a line of wide
                        ' letters breaks on pixels first. With su = 20, twenty-five "m" reach 550
                        ' px, past the 540 px limit, while gg is only 25.
                        gg = gg + 1
                    Else
                        ' A "$...$" run is drawn in fnti as one string and consumed in a single
                        ' pass.
                        If Strings.Left(st, 1) = "$" Then
                            ' The closing "$" must be present. Without it IndexOf gives -1 and
                            ' Strings.Left throws on a negative length. The three blanks here and
                            ' the ss.Length + 2 blanks below replace the characters this pass
                            ' consumes, so later passes find blanks instead of an empty string.
                            ' Each blank is drawn as a narrow character and moves the pen on.
                            st = st.Remove(0, 1) + "   "
                            ' Ed counts from the start of the shortened st, so it equals the
                            ' length of the run's contents. "$ab$" gives Ed = 2 and ss = "ab".
                            Ed = st.IndexOf("$")
                            ss = Strings.Left(st, Ed)
                            tt = ""
                            ' Tracing st = "$ab$": after the first Remove it is "ab$" plus three
                            ' blanks, and tt is four blanks. After the next Remove, st is "$"
                            ' followed by seven blanks, and the bottom Remove drops the "$".
                            For jj As Integer = 1 To ss.Length + 2
                                tt = tt + " "
                            Next jj
                            ' st now starts at the closing "$", which the Remove at the bottom of
                            ' the loop drops.
                            st = st.Remove(0, Ed) + tt
                            ' The run starts 3 px right of rr and sits on yy, unlike single
                            ' letters, which are raised 4 px.
                            g.DrawString(ss, fnti, Brushes.Black, xx + rr + 3, yy)
                            ' An italic run advances 32 px per character, so three characters move
                            ' the pen 96 px. Each character counts as one column.
                            rr = rr + ss.Length * 32
                            gg = gg + ss.Length
                        Else
                            If Strings.Left(st, 1) = "~" Then
                                ' "~" and "¡" draw a small "3" or "4" in fntt on the text line.
                                ' "Ò" and "Ó" draw a "2" or "3" 12 px higher.
                                g.DrawString("3", fntt, Brushes.Black, xx + rr + 3, yy)
                                ' The small digit takes 12 px, less than any letter, and counts as
                                ' one column.
                                rr = rr + 12
                                gg = gg + 1
                            Else
                                If Strings.Left(st, 1) = "¡" Then
                                    ' "¡" is handled exactly like "~" except for the digit it
                                    ' draws.
                                    g.DrawString("4", fntt, Brushes.Black, xx + rr + 3, yy)
                                    rr = rr + 12
                                    gg = gg + 1
                                Else
                                    If Strings.Left(st, 1) = "Í" Then
                                        ' bmp1 is reused for every bracket, so it is cleared to
                                        ' white before each glyph. Drawing the 50 x 100 bitmap
                                        ' into a 50 x 200 box doubles its height, so the bracket
                                        ' spans a fraction's numerator and denominator. Its white
                                        ' background covers that whole box on the page.
                                        g1.FillRectangle(Brushes.White, 0, 0, 50, 100)
                                        ' An opening bracket is drawn at x = -7 inside the bitmap,
                                        ' the bitmap is placed 5 px right of rr, and the pen then
                                        ' advances 11 px.
                                        g1.DrawString("(", fnt, Brushes.Black, -7, 0)
                                        ' The box starts at yy - 12, the same top as a fraction
                                        ' numerator, and reaches 188 px below yy. With yy = 112,
                                        ' it covers 100 to 300.
                                        g.DrawImage(bmp1, xx + rr + 5, yy - 12, 50, 200)
                                        rr = rr + 11
                                        gg = gg + 1
                                    Else
                                        If Strings.Left(st, 1) = "Ì" Then
                                            g1.FillRectangle(Brushes.White, 0, 0, 50, 100)
                                            ' A closing bracket sits further right in the bitmap,
                                            ' at x = -4, and the bitmap is placed only 3 px right
                                            ' of rr.
                                            g1.DrawString(")", fnt, Brushes.Black, -4, 0)
                                            g.DrawImage(bmp1, xx + rr + 3, yy - 12, 50, 200)
                                            ' (14 - 5) + 3 is 12 px, one more than the opening
                                            ' bracket's 11.
                                            rr = rr + (14 - 5) + 3
                                            gg = gg + 1
                                        Else
                                            If Strings.Left(st, 1) = "Ú" Then
                                                g1.FillRectangle(Brushes.White, 0, 0, 50, 100)
                                                ' Braces use the same bitmap offsets, placement and
                                                ' advances as the round brackets, with only the
                                                ' drawn glyph changed.
                                                g1.DrawString("{", fnt, Brushes.Black, -7, 0)
                                                g.DrawImage(bmp1, xx + rr + 5, yy - 12, 50, 200)
                                                rr = rr + 11
                                                gg = gg + 1
                                            Else
                                                If Strings.Left(st, 1) = "Ù" Then
                                                    g1.FillRectangle(Brushes.White, 0, 0, 50, 100)
                                                    g1.DrawString("}", fnt, Brushes.Black, -4, 0)
                                                    g.DrawImage(bmp1, xx + rr + 3, yy - 12, 50, 200)
                                                    rr = rr + (14 - 5) + 3
                                                    gg = gg + 1
                                                Else
                                                    ' A root run is consumed in one pass like the "$"
                                                    ' run, with the same blank padding, before anything
                                                    ' is drawn.
                                                    If Strings.Left(st, 1) = "&" Then
                                                        st = st.Remove(0, 1) + "   "
                                                        ' The closing "&" is the first one after the opening
                                                        ' mark, so a second "&" inside the contents would
                                                        ' end the run there.
                                                        Ed = st.IndexOf("&")
                                                        ss = Strings.Left(st, Ed)
                                                        tt = ""
                                                        For jj As Integer = 1 To ss.Length + 2
                                                            tt = tt + " "
                                                        Next jj
                                                        ' After this Remove, st starts at the closing "&";
                                                        ' the contents are drawn from ss, not from st.
                                                        st = st.Remove(0, Ed) + tt
                                                        ' Root markup is "&...&". The overline is drawn
                                                        ' after the contents, from tuu, where they start, to
                                                        ' rr, where they end, so it spans them at any
                                                        ' length.
                                                        g.DrawString("√", fnt, Brushes.Black, xx + rr + 3, yy)

                                                        ' The √ sign takes 22 px, and the contents start
                                                        ' right after it.
                                                        rr = rr + 22
                                                        tuu = rr
                                                        ' ss loses its first character each pass, so
                                                        ' Strings.Left(ss, 1) is the character being drawn.
                                                        For jj As Integer = 1 To ss.Length
                                                            ' Inside a root, each character still adds to gg and
                                                            ' rr. The break test runs only after the whole run,
                                                            ' so a long root can carry the line past its limit
                                                            ' before it wraps.
                                                            If Strings.Left(ss, 1) >= "a" And Strings.Left(ss, ii) < "{" Then
                                                                g.DrawString(Strings.Left(ss, 1), fntcc, Brushes.Black, xx + rr, yy - 6 + 2)
                                                                ' "m" and "w" get 22 px; other letters get 15 px.
                                                                If Strings.Left(ss, 1) = "m" Or Strings.Left(ss, 1) = "w" Then
                                                                    rr = rr + 22
                                                                Else
                                                                    rr = rr + 15
                                                                End If
                                                                gg = gg + 1
                                                            Else
                                                                ' A "^" inside a root draws the same small "2" on
                                                                ' the text line as a top-level "^", 12 px wide.
                                                                If Strings.Left(ss, 1) = "^" Then
                                                                    g.DrawString("2", fntt, Brushes.Black, xx + rr + 3, yy)
                                                                    rr = rr + 12
                                                                    gg = gg + 1
                                                                Else
                                                                    ' Any other character in a root is drawn in fnt on
                                                                    ' yy at rr, without the 3 px offset the run marks
                                                                    ' use.
                                                                    g.DrawString(Strings.Left(ss, 1), fnt, Brushes.Black, xx + rr, yy)
                                                                    ' This test splits the widths: the characters it
                                                                    ' accepts advance 14 px and the rest 28 px, but each
                                                                    ' adds only one column.
                                                                    If Strings.Left(ss, 1) >= "(" And Strings.Left(ss, ii) < ":" Then
                                                                        rr = rr + 14
                                                                        gg = gg + 1
                                                                    Else
                                                                        rr = rr + 28
                                                                        gg = gg + 1
                                                                    End If
                                                                End If
                                                            End If
                                                            ss = ss.Remove(0, 1)
                                                        Next jj

                                                        ' For "&ab&", tuu = rr + 22 and each letter adds 15,
                                                        ' so the line at yy + 1 is 30 px long and covers the
                                                        ' contents but not the √.
                                                        g.DrawLine(pen1b, xx + tuu, yy + 1, xx + rr, yy + 1)
                                                    Else
                                                        ' "@...@" draws its contents in the plain font as
                                                        ' one string, at 16 px per character.
                                                        If Strings.Left(st, 1) = "@" Then
                                                            st = st.Remove(0, 1) + "   "
                                                            ' As in the "$" run, Ed is the length of the
                                                            ' contents, and tt replaces them with ss.Length + 2
                                                            ' blanks.
                                                            Ed = st.IndexOf("@")
                                                            ss = Strings.Left(st, Ed)
                                                            tt = ""
                                                            For jj As Integer = 1 To ss.Length + 2
                                                                tt = tt + " "
                                                            Next jj
                                                            st = st.Remove(0, Ed) + tt
                                                            ' The run is drawn by one DrawString call, while rr
                                                            ' moves a fixed 16 px per character whatever the
                                                            ' glyphs are, and gg adds one column each.
                                                            g.DrawString(ss, fnt, Brushes.Black, xx + rr + 3, yy)
                                                            rr = rr + ss.Length * 16
                                                            gg = gg + ss.Length
                                                        Else
                                                            ' A "¢...¢" run is drawn and measured like "@...@",
                                                            ' and an arc is then drawn over it.
                                                            If Strings.Left(st, 1) = "¢" Then

                                                                ' The contents run up to the next "¢", which must be
                                                                ' present for Strings.Left to get a non-negative
                                                                ' length.
                                                                st = st.Remove(0, 1) + "   "
                                                                Ed = st.IndexOf("¢")
                                                                ss = Strings.Left(st, Ed)
                                                                tt = ""
                                                                For jj As Integer = 1 To ss.Length + 2
                                                                    tt = tt + " "
                                                                Next jj
                                                                st = st.Remove(0, Ed) + tt
                                                                g.DrawString(ss, fnt, Brushes.Black, xx + rr + 3, yy)
                                                                ' For a one-character run, rr moves 16 px and the
                                                                ' arc's x becomes rr - 8 - 8, exactly where the run
                                                                ' began. For two characters, the arc starts 8 px in.
                                                                rr = rr + ss.Length * 16
                                                                gg = gg + ss.Length
                                                                ' The arc's x is rr, less half the run width (8 px
                                                                ' per character), less 8. Sweeping 170 degrees from
                                                                ' 185 draws the upper half of a 24 x 10 ellipse.
                                                                g.DrawArc(pen1b, xx + rr - ss.Length * 8 - 8, yy - 2, 24, 10, 185, 170)

                                                            Else
                                                                If Strings.Left(st, 1) = "Æ" Then
                                                                    ' The plus is drawn 10 px above the minus in the
                                                                    ' same column to form one ± sign.
                                                                    g.DrawString("+", fnt, Brushes.Black, xx + rr + 3, yy - 2)
                                                                    g.DrawString("-", fnt, Brushes.Black, xx + rr + 3, yy + 8)
                                                                    ' The ± pair takes 17 px and one column.
                                                                    rr = rr + 17
                                                                    gg = gg + 1
                                                                Else
                                                                    ' A top-level "^" draws a small "2" on yy, 12 px
                                                                    ' wide, the same as "^" inside a root.
                                                                    If Strings.Left(st, 1) = "^" Then
                                                                        g.DrawString("2", fntt, Brushes.Black, xx + rr + 3, yy)
                                                                        rr = rr + 12
                                                                        gg = gg + 1
                                                                    Else
                                                                        If Strings.Left(st, 1) = "Ò" Then
                                                                            g.DrawString("2", fntt, Brushes.Black, xx + rr + 3, yy - 12)
                                                                            rr = rr + 12
                                                                            gg = gg + 1
                                                                        Else
                                                                            If Strings.Left(st, 1) = "Ó" Then
                                                                                g.DrawString("3", fntt, Brushes.Black, xx + rr + 3, yy - 12)
                                                                                rr = rr + 12
                                                                                gg = gg + 1
                                                                            Else
                                                                                If Strings.Left(st, 1) = "#" Then
                                                                                    ' Fraction markup is "#numerator/denominator#". The
                                                                                    ' "/" and the closing "#" must both be present, or
                                                                                    ' Strings.Left gets -1 and throws. Both removals are
                                                                                    ' padded with blanks for the same reason as the runs
                                                                                    ' above.
                                                                                    st = st.Remove(0, 1) + "  "
                                                                                    ' IndexOf finds the first "/" after the opening "#",
                                                                                    ' so the numerator cannot contain "/", and st0 is
                                                                                    ' everything before it.
                                                                                    Ed = st.IndexOf("/")
                                                                                    st0 = Strings.Left(st, Ed)
                                                                                    ' Removing Ed + 1 characters drops the numerator and
                                                                                    ' the "/", so st now starts with the denominator.
                                                                                    st = st.Remove(0, Ed + 1) + "                   　  "
                                                                                    ' The first "#" after the "/" closes the fraction,
                                                                                    ' so the denominator cannot contain "#".
                                                                                    Ed = st.IndexOf("#")
                                                                                    st1 = Strings.Left(st, Ed)
                                                                                    ' st is left starting at the closing "#", which the
                                                                                    ' Remove at the bottom of the loop drops.
                                                                                    st = st.Remove(0, Ed) + "                    　 "
                                                                                    ' Every fraction form, including the bare 0 and the
                                                                                    ' whole-number case, begins 2 px right of the
                                                                                    ' previous glyph.
                                                                                    rr = rr + 2
                                                                                    ' A numerator of "0" draws a single 0 with no bar.
                                                                                    ' st1 is read but not drawn.
                                                                                    If st0 = "0" Then
                                                                                        ' The 0 takes 15 px and one column, the same as a
                                                                                        ' one-digit whole number.
                                                                                        g.DrawString("0", fnt, Brushes.Black, xx + rr, yy)
                                                                                        rr = rr + 15
                                                                                        gg = gg + 1
                                                                                    Else
                                                                                        ' A denominator of "1" draws the numerator alone as
                                                                                        ' a whole number, with no bar.
                                                                                        If st1 = "1" Then
                                                                                            ' The whole number is drawn as one string on yy,
                                                                                            ' with no 3 px offset.
                                                                                            g.DrawString(st0, fnt, Brushes.Black, xx + rr, yy)
                                                                                            ' Whole numbers use 15 px and one column per
                                                                                            ' character, so "12" over "1" advances 30 px and
                                                                                            ' adds 2 columns.
                                                                                            rr = rr + st0.Length * 15
                                                                                            gg = gg + st0.ToString.Length
                                                                                        Else
                                                                                            ' Equal lengths take the Else branch, so a one-digit
                                                                                            ' fraction such as "1/2" uses the layout where the
                                                                                            ' bar follows the numerator.
                                                                                            If st0.ToString.Length < st1.ToString.Length Then
                                                                                                ' When the numerator is shorter than the
                                                                                                ' denominator, it is shifted right by 7 px per
                                                                                                ' missing character so it sits centred over the
                                                                                                ' denominator. With "3" over "12", tak = 7.
                                                                                                tak = (st1.ToString.Length - st0.ToString.Length) * 7
                                                                                                ' ssx is an absolute x that includes xx, unlike rr.
                                                                                                ' It starts 5 px into the fraction, where the bar
                                                                                                ' also starts.
                                                                                                ssx = xx + rr + 5
                                                                                                ' These are reset for each fraction, because the
                                                                                                ' same variables still hold the previous fraction's
                                                                                                ' values.
                                                                                                ssw = 0
                                                                                                ttw = 0
                                                                                                tag = 0
                                                                                                tur = 0
                                                                                                tug = 0
                                                                                                ' ssx advances 14 px per plain glyph, 10 px per "^"
                                                                                                ' and 17 px per √, so it tracks the unshifted pen
                                                                                                ' across the numerator.
                                                                                                For ww As Integer = 0 To st0.Length - 1
                                                                                                    ' The √ moves the pen 17 px. ttw marks where its
                                                                                                    ' overline starts, 3 px further on.
                                                                                                    If st0.Substring(ww, 1) = "√" Then
                                                                                                        ' In this branch every numerator glyph is drawn at
                                                                                                        ' ssx + tak, so the shift moves the whole numerator
                                                                                                        ' while ssx itself advances unshifted.
                                                                                                        g.DrawString("√", fnt, Brushes.Black, ssx + tak, yy - 12)
                                                                                                        ttw = ssx + 15 + 5
                                                                                                        ssx = ssx + 15 + 2
                                                                                                        ssw = 6
                                                                                                        tur = 2
                                                                                                        ' tax keeps the pen position just after the √, where
                                                                                                        ' its overline starts before the tak shift is added.
                                                                                                        tax = ssx
                                                                                                        ' tay counts the √ and every character after it. The
                                                                                                        ' overline below runs 15 px per such character, less
                                                                                                        ' 7. For example, "2√3" gives tay = 2 and a 23 px
                                                                                                        ' line.
                                                                                                        tay = st0.Length - (st0.IndexOf("√"))

                                                                                                    Else
                                                                                                        ' The numerator ± keeps the same 10 px gap between
                                                                                                        ' its signs as the top-level one, sits 12 px higher,
                                                                                                        ' and advances 14 px.
                                                                                                        If st0.Substring(ww, 1) = "Æ" Then
                                                                                                            g.DrawString("+", fnt, Brushes.Black, ssx + tak, yy - 14)
                                                                                                            g.DrawString("-", fnt, Brushes.Black, ssx + tak, yy - 4)
                                                                                                            ssx = ssx + 14
                                                                                                        Else
                                                                                                            If st0.Substring(ww, 1) = "^" Then
                                                                                                                ' The small "2" in a numerator sits 4 px right of
                                                                                                                ' the pen at numerator height and advances only 10
                                                                                                                ' px.
                                                                                                                g.DrawString("2", fntt, Brushes.Black, ssx + tak + 4, yy - 12)
                                                                                                                ssx = ssx + 10
                                                                                                            Else
                                                                                                                ' Numerator letters here use fntcc at yy - 15, 3 px
                                                                                                                ' above the numerator line; the other fraction
                                                                                                                ' branch raises them 5 px.
                                                                                                                If st0.Substring(ww, 1) >= "a" And st0.Substring(ww, 1) <= "z" Then
                                                                                                                    g.DrawString(st0.Substring(ww, 1), fntcc, Brushes.Black, ssx + tak, yy - 12 - 5 + 2)
                                                                                                                Else
                                                                                                                    g.DrawString(st0.Substring(ww, 1), fnt, Brushes.Black, ssx + tak, yy - 12)
                                                                                                                End If
                                                                                                                ssx = ssx + 14
                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                    If ssw = 6 Then
                                                                                                        If st0.Substring(ww, 1) = "+" Or st0.Substring(ww, 1) = "-" Then
                                                                                                            tug = ssx + 5 - 14
                                                                                                        End If
                                                                                                    End If

                                                                                                Next ww
                                                                                                If st0.IndexOf("√") >= 0 Then
                                                                                                    ' The overline sits at yy - 11, 1 px below the
                                                                                                    ' numerator's top, and is shifted by tak like the
                                                                                                    ' glyphs.
                                                                                                    g.DrawLine(pen1b, tax + tak, yy - 11, tax + tak + 15 * tay - 7, yy - 11)
                                                                                                End If

                                                                                                ' The denominator is not shifted here. Character ww
                                                                                                ' sits at xx + rr + 5 + 15 * ww, a fixed slot per
                                                                                                ' index whatever the glyph's width.
                                                                                                For ww As Integer = 0 To st1.Length - 1
                                                                                                    If st1.Substring(ww, 1) >= "a" And st1.Substring(ww, 1) <= "z" Then
                                                                                                        ' Denominator characters sit 23 px below the
                                                                                                        ' numerator, at 15 px steps. Lower-case letters use
                                                                                                        ' fntcc and are raised 3 px.
                                                                                                        g.DrawString(st1.Substring(ww, 1), fntcc, Brushes.Black, xx + rr + 5 + 15 * ww, yy - 12 + 23 - 5 + 2)
                                                                                                    Else
                                                                                                        If st1.Substring(ww, 1) = "^" Then
                                                                                                            ' The small "2" sits 2 px lower than plain
                                                                                                            ' denominator characters, at yy + 13.
                                                                                                            g.DrawString("2", fntt, Brushes.Black, xx + rr + 5 + 15 * ww, yy - 12 + 23 + 2)
                                                                                                        Else
                                                                                                            ' "ß" and "á" draw a √ in the denominator with a 10
                                                                                                            ' px or 25 px overline. They also set flg, which
                                                                                                            ' lowers the denominator characters drawn after them
                                                                                                            ' by 4 px.
                                                                                                            If st1.Substring(ww, 1) = "ß" Then
                                                                                                                ' The √ is drawn 4 px lower than plain denominator
                                                                                                                ' text, at yy + 15.
                                                                                                                g.DrawString("√", fnt, Brushes.Black, xx + rr + 5 + 15 * ww, yy + 23 - 8)
                                                                                                                flg = True
                                                                                                                ' The overline starts 25 px after the √ slot's x and
                                                                                                                ' sits at yy + 16; ß gives it 10 px and á gives it
                                                                                                                ' 25 px.
                                                                                                                g.DrawLine(pen1b, xx + rr + 15 + 15 * (ww + 1), 25 + yy - 9, xx + rr + 15 + 15 * (ww + 1) + 10, 25 + yy - 9)
                                                                                                            Else
                                                                                                                If st1.Substring(ww, 1) = "á" Then
                                                                                                                    g.DrawString("√", fnt, Brushes.Black, xx + rr + 5 + 15 * ww, yy + 23 - 8)
                                                                                                                    flg = True
                                                                                                                    g.DrawLine(pen1b, xx + rr + 15 + 15 * (ww + 1), 25 + yy - 9, xx + rr + 15 + 15 * (ww + 1) + 25, 25 + yy - 9)

                                                                                                                Else
                                                                                                                    ' flg may come from an earlier Þ, or from a ß or á
                                                                                                                    ' earlier in this or a previous denominator, since
                                                                                                                    ' nothing clears it after a fraction.
                                                                                                                    If flg = False Then
                                                                                                                        g.DrawString(st1.Substring(ww, 1), fnt, Brushes.Black, xx + rr + 5 + 15 * ww, yy - 12 + 23)
                                                                                                                        g.DrawString(st1.Substring(ww, 1), fnt, Brushes.Black, xx + rr + 5 + 15 * ww, yy - 12 + 23)

                                                                                                                    Else
                                                                                                                        g.DrawString(st1.Substring(ww, 1), fnt, Brushes.Black, xx + rr + 5 + 15 * ww, yy - 8 + 23)
                                                                                                                    End If
                                                                                                                End If
                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                Next ww
                                                                                                ' The bar width follows the denominator at 13 px per
                                                                                                ' character. For "12", ssy = 31, the bar runs from
                                                                                                ' rr + 5 to rr + 44, and the pen moves 43 px. The
                                                                                                ' fraction counts as one column more than the
                                                                                                ' denominator.
                                                                                                ssy = st1.ToString.Length * 13 + 5
                                                                                                g.DrawLine(pen1b, xx + rr + 5, 25 + yy - 12, xx + rr + ssy + 13, 25 + yy - 12)
                                                                                                rr = rr + ssy + 7 + 5
                                                                                                gg = gg + st1.ToString.Length + 1
                                                                                            Else
                                                                                                ' When the numerator is at least as long as the
                                                                                                ' denominator, the denominator moves right instead.
                                                                                                ' The shift is 7 px per extra numerator character,
                                                                                                ' plus tur, which is 2 when the numerator holds a √.
                                                                                                tak = (st0.ToString.Length - st1.ToString.Length) * 7

                                                                                                ' Here the numerator starts unshifted at xx + rr +
                                                                                                ' 5, and the shift goes to the denominator instead.
                                                                                                ssx = xx + rr + 5
                                                                                                ssw = 0
                                                                                                ttw = 0
                                                                                                tag = 0
                                                                                                tur = 0
                                                                                                tug = 0
                                                                                                ' Each pass advances ssx by 14 px for a plain glyph
                                                                                                ' or ±, 10 px for "^" and 17 px for √, so ssx ends
                                                                                                ' at the numerator's right edge.
                                                                                                For ww As Integer = 0 To st0.Length - 1
                                                                                                    If st0.Substring(ww, 1) = "√" Then
                                                                                                        g.DrawString("√", fnt, Brushes.Black, ssx, yy - 12)
                                                                                                        ttw = ssx + 15 + 5
                                                                                                        ssx = ssx + 15 + 2
                                                                                                        ' ssw = 6 marks that the numerator holds a root. It
                                                                                                        ' widens the bar and the advance by 6 px and turns
                                                                                                        ' on the overline below.
                                                                                                        ssw = 6
                                                                                                        tur = 2
                                                                                                    Else
                                                                                                        If st0.Substring(ww, 1) = "Æ" Then
                                                                                                            g.DrawString("+", fnt, Brushes.Black, ssx, yy - 14)
                                                                                                            g.DrawString("-", fnt, Brushes.Black, ssx, yy - 4)
                                                                                                            ssx = ssx + 14

                                                                                                        Else
                                                                                                            If st0.Substring(ww, 1) = "^" Then
                                                                                                                g.DrawString("2", fntt, Brushes.Black, ssx + 4, yy - 12)
                                                                                                                ssx = ssx + 10
                                                                                                            Else
                                                                                                                If st0.Substring(ww, 1) >= "a" And st0.Substring(ww, 1) <= "z" Then
                                                                                                                    ' Letters use fntcc at yy - 17, 5 px above the
                                                                                                                    ' numerator line, with no horizontal offset.
                                                                                                                    g.DrawString(st0.Substring(ww, 1), fntcc, Brushes.Black, ssx, yy - 12 - 5)
                                                                                                                Else
                                                                                                                    g.DrawString(st0.Substring(ww, 1), fnt, Brushes.Black, ssx, yy - 12)
                                                                                                                End If
                                                                                                                ssx = ssx + 14
                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                    ' Each "+" or "-" after the root moves tug to that
                                                                                                    ' sign, so the overline ends at the last such sign.
                                                                                                    ' With no sign, tug stays 0 and the line runs to the
                                                                                                    ' end of the numerator.
                                                                                                    If ssw = 6 Then
                                                                                                        If st0.Substring(ww, 1) = "+" Or st0.Substring(ww, 1) = "-" Then
                                                                                                            ' ssx has already moved 14 px past the sign, so tug
                                                                                                            ' lands 5 px right of the sign's own x. A sign drawn
                                                                                                            ' at x = 200 gives tug = 205.
                                                                                                            tug = ssx + 5 - 14
                                                                                                        End If
                                                                                                    End If
                                                                                                Next ww
                                                                                                ' tag is the right end of the numerator. The
                                                                                                ' overline stops at tug only when a sign was found
                                                                                                ' before that end.
                                                                                                If ssw = 6 Then
                                                                                                    ' Tracing "√2+1" from pen x S: ttw = S + 20, the "+"
                                                                                                    ' sets tug = S + 36, and tag = S + 64. The overline
                                                                                                    ' therefore runs from S + 20 to S + 36, over the "2"
                                                                                                    ' only.
                                                                                                    tag = ssx + 5
                                                                                                    If tag > tug And tug > 0 Then
                                                                                                        g.DrawLine(pen1b, ttw, yy - 11, tug, yy - 11)
                                                                                                    Else
                                                                                                        g.DrawLine(pen1b, ttw, yy - 11, tag, yy - 11)

                                                                                                    End If

                                                                                                End If


                                                                                                ' Each denominator slot is shifted by tak + tur. For
                                                                                                ' "√2+1" over "3", tak = (4 - 1) * 7 = 21 and tur =
                                                                                                ' 2, so the "3" is drawn at xx + rr + 28.
                                                                                                For ww As Integer = 0 To st1.Length - 1
                                                                                                    If st1.Substring(ww, 1) >= "a" And st1.Substring(ww, 1) <= "z" Then
                                                                                                        g.DrawString(st1.Substring(ww, 1), fntcc, Brushes.Black, xx + rr + 5 + tak + tur + 15 * ww, yy - 12 + 23 - 5 + 2)
                                                                                                    Else
                                                                                                        If st1.Substring(ww, 1) = "^" Then
                                                                                                            g.DrawString("2", fntt, Brushes.Black, xx + rr + 5 + tak + tur + 15 * ww, yy - 12 + 23 + 2)
                                                                                                        Else
                                                                                                            If st1.Substring(ww, 1) = "ß" Then
                                                                                                                g.DrawString("√", fnt, Brushes.Black, xx + rr + 5 + tak + tur + 15 * ww, yy + 23 - 8)
                                                                                                                flg = True
                                                                                                                ' The denominator √ overlines use the same geometry
                                                                                                                ' as in the shorter-numerator branch, moved right by
                                                                                                                ' tak + tur.
                                                                                                                g.DrawLine(pen1b, xx + rr + 15 + tak + tur + 15 * (ww + 1), 25 + yy - 9, xx + rr + 15 + tak + tur + 15 * (ww + 1) + 10, 25 + yy - 9)
                                                                                                            Else
                                                                                                                If st1.Substring(ww, 1) = "á" Then
                                                                                                                    g.DrawString("√", fnt, Brushes.Black, xx + rr + 5 + tak + tur + 15 * ww, yy + 23 - 8)
                                                                                                                    flg = True
                                                                                                                    g.DrawLine(pen1b, xx + rr + 15 + tak + tur + 15 * (ww + 1), 25 + yy - 9, xx + rr + 15 + tak + tur + 15 * (ww + 1) + 25, 25 + yy - 9)

                                                                                                                Else
                                                                                                                    If flg = False Then
                                                                                                                        g.DrawString(st1.Substring(ww, 1), fnt, Brushes.Black, xx + rr + 5 + tak + tur + 15 * ww, yy - 12 + 23)
                                                                                                                    Else
                                                                                                                        g.DrawString(st1.Substring(ww, 1), fnt, Brushes.Black, xx + rr + 5 + tak + tur + 15 * ww, yy - 8 + 23)
                                                                                                                    End If
                                                                                                                End If
                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                Next ww
                                                                                                ' Here the bar follows the numerator at 14 px per
                                                                                                ' character, plus ssw. For "12" with no root, ssy =
                                                                                                ' 33, the bar runs from rr + 5 to rr + 40, and the
                                                                                                ' advance is 40 px.
                                                                                                ssy = st0.ToString.Length * 14 + 5
                                                                                                ' With "√2+1", ssy = 4 * 14 + 5 = 61 and ssw = 6, so
                                                                                                ' the bar runs from rr + 5 to rr + 74.
                                                                                                g.DrawLine(pen1b, xx + rr + 5, 25 + yy - 12, xx + rr + ssy + 7 + ssw, 25 + yy - 12)
                                                                                                ' The two 5s cancel, so the advance equals the bar's
                                                                                                ' right end: ssy + 7 + ssw, which is 74 px for
                                                                                                ' "√2+1".
                                                                                                rr = rr + ssy + 7 + 5 + ssw - 5
                                                                                                ' A fraction counts its numerator length plus one,
                                                                                                ' so "√2+1" over "3" adds five columns.
                                                                                                gg = gg + st0.ToString.Length + 1
                                                                                            End If
                                                                                        End If
                                                                                    End If
                                                                                Else
                                                                                    ' Characters with no markup meaning, including the
                                                                                    ' blanks left by consumed runs, are drawn in fnt on
                                                                                    ' yy at rr with no offset.
                                                                                    g.DrawString(Strings.Left(st, 1), fnt, Brushes.Black, xx + rr, yy)
                                                                                    ' A character whose LenB equals its length counts as
                                                                                    ' one narrow column at 14 px. Any other character
                                                                                    ' takes two columns and 28 px, except "°", which
                                                                                    ' advances only 12 px.
                                                                                    If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                                                                                        ' With su = 20, narrow characters hit the pixel
                                                                                        ' limit before the column limit: the 39th brings rr
                                                                                        ' to 546, past 540, while gg is 39.
                                                                                        rr = rr + 14
                                                                                        gg = gg + 1
                                                                                    Else
                                                                                        If Strings.Left(st, 1) = "°" Then
                                                                                            rr = rr + 12
                                                                                        Else
                                                                                            ' With su = 20, the 20th two-column character meets
                                                                                            ' both limits at once, at 560 px and 40 columns.
                                                                                            rr = rr + 28
                                                                                        End If
                                                                                        gg = gg + 2
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' gg counts half-width columns and su is the line width in full-width characters. A
            ' line breaks after su * 2 columns or past 27 * su pixels, whichever comes first. With
            ' su = 20 that is 40 columns or 540 px.
            If gg >= su * 2 Or rr > 27 * su Then
                ' The current character is still first in st, so position 2 holds the next one. A
                ' closing mark there is drawn at the end of this line instead of starting the next
                ' line.
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    ' The mark is drawn at the current rr, just past the last glyph, even though
                    ' the line is already at its limit. rr is reset right after, so the mark's
                    ' width is never added.
                    g.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, xx + rr, yy)
                    ' Appending a blank and removing the current character here, together with the
                    ' Remove at the bottom of the loop, drops both characters in one pass. The
                    ' blank keeps st long enough for the remaining passes.
                    st = st + " "
                    st = st.Remove(0, 1)
                End If
                ttx = rr
                ' gg restarts at 0, so column counting begins again for the next line.
                gg = 0
                ' Lines are gy = 40 px apart, and rr and gg restart at the left margin.
                yy = yy + gy
                rr = 0

            End If
            ' This drops the character just handled. After a run it drops the closing mark, and
            ' the padding blanks keep st from running empty before the loop's last pass.
            st = st.Remove(0, 1)
        Next ii
        ' g1 is disposed before bmp1, so the drawing surface is released before the bitmap it
        ' draws into.
        g1.Dispose()
        bmp1.Dispose()


    End Sub
End Class
