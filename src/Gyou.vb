''' <summary>
''' The program's text layout (the set forms' Gyou2 markup: a-z italic, $..$, @..@, &..& root,
''' #a/b# fraction, ^ ~ small powers, brackets) drawn on any Graphics. The one copy that the print
''' sheets and the set forms Form21 and Form51 share.
''' </summary>
Public Class Gyou
    ''' <summary>
    ''' Every Gyou2 call draws onto this Graphics. The caller supplies it through the constructor,
    ''' and nothing in Gyou disposes it.
    ''' </summary>
    Dim g As Graphics
    ''' <summary>
    ''' Plain font, set once by the constructor. It draws ordinary characters, the √ and ± glyphs,
    ''' the bracket glyphs stretched through the scratch bitmap, and the digits of fractions.
    ''' </summary>
    Dim fnt As Font
    ''' <summary>
    ''' Bold italic font used only for $..$ runs, which advance 32 px per character.
    ''' </summary>
    Dim fnti As New Font("ＭＳ 明朝", 20, FontStyle.Bold Or FontStyle.Italic)
    ''' <summary>
    ''' Italic font for the single letters a to z, both in running text and inside roots and
    ''' fractions.
    ''' </summary>
    Dim fntcc As New Font("Times New Roman", 22, FontStyle.Italic)
    ''' <summary>
    ''' Small font for the raised digits 2, 3 and 4 that the power markers and the ^ inside roots
    ''' and fractions draw.
    ''' </summary>
    Dim fntt As New Font("ＭＳ Ｐゴシック", 12)
    ''' <summary>
    ''' One-pixel pen for every rule Gyou draws: root vinculums, fraction bars and the arc over a
    ''' ¢..¢ run.
    ''' </summary>
    Dim pen1b As New Pen(Color.Black, 1)

    ''' <summary>
    ''' futo draws the plain text bold, as the sheets' 太字 option asks.
    ''' </summary>
    Public Sub New(ByVal gr As Graphics, Optional ByVal futo As Boolean = False)
        g = gr
        ' Only the plain font depends on futo. The italic, small and bold italic fonts keep their
        ' fixed styles either way, so bold output changes ordinary characters, √, ± and fraction
        ' digits only.
        fnt = New Font("ＭＳ 明朝", 20, If(futo, FontStyle.Bold, FontStyle.Regular))
    End Sub

    ''' <summary>
    ''' Draws st from (xx, yy) on g. Each pass of the loop handles one character or one whole markup
    ''' unit, and rows wrap every 40 px. su is the row width in full-width characters: gg counts
    ''' half-width units, where a full-width character adds 2, and rr is the pen's pixel offset from
    ''' xx. A row breaks once gg reaches 2 × su or rr passes 27 × su, so su = 18 breaks at 36 units
    ''' or beyond 486 px. yy is where a fraction's numerator row lands, and plain text sits 12 px
    ''' lower.
    ''' </summary>
    Public Sub Gyou2(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)
        ' flg is set by Þ, ß or á and cleared by Ý. While it is set, plain denominator characters
        ' drop 4 px. It starts clear on every call.
        Dim flg As Boolean
        ' rr and gg are the row's pixel offset and unit count. ss, Ed and tt are scratch for the
        ' run markers: the cut-out run, the index of its closing marker, and the spaces appended
        ' in its place.
        Dim rr As Integer, gg As Integer, gy As Integer, ss As String, Ed As Integer, tt As String
        ' Fraction scratch: ssx is the numerator pen and tak the centring shift. ssw and tur are
        ' the extra bar width and the denominator shift that a √ adds when the numerator is the
        ' longer part. ttw and tug are the vinculum's ends, tag is the numerator's end, and ssy is
        ' the base of the bar length.
        Dim ssw As Integer, ssx As Integer, ssy As Integer, tak As Integer, tag As Integer, tug As Integer, tur As Integer, ttw As Integer
        ' st0 and st1 hold a fraction's numerator and denominator, cut from st at the / and the
        ' closing #.
        Dim st0 As String, st1 As String
        ' tuu keeps where a root's radicand starts, so the vinculum can be ruled from there to
        ' wherever rr ends.
        Dim ttx As Integer, tuu As Integer
        ' Scratch bitmap for the bracket markers. A bracket glyph is drawn into this 50 × 100
        ' image and then stretched to 50 × 200, so it spans a fraction's numerator and denominator
        ' rows.
        Dim bmp1 As New Bitmap(50, 100)
        Dim g1 As Graphics = Graphics.FromImage(bmp1)
        flg = False
        ' Row pitch: each wrap moves yy down 40 px.
        gy = 40
        ' Plain text is drawn at yy, while fraction numerators, upper powers and brackets are
        ' drawn at yy - 12. This 12 px shift puts the top of those at the caller's yy.
        yy = 12 + yy
        rr = 0
        gg = 0
        ' tax and tay record, for a √ in a numerator that is shorter than its denominator, where
        ' the radicand starts and how many characters run from the √ to the numerator's end.
        Dim tax As Integer, tay As Integer
        ' The bound is fixed at the starting length. Each pass reads the first character of st and
        ' drops it at the end of the pass. A multi-character unit removes its whole run in one
        ' pass and appends spaces, so st still has characters for every remaining pass. The passes
        ' left over draw those spaces, which show nothing but still advance rr and gg and can
        ' trigger a wrap.
        For ii As Integer = 1 To st.Length
            ' Þ and Ý only toggle flg and take no width or units.
            If Strings.Left(st, 1) = "Þ" Then
                flg = True
            Else
                If Strings.Left(st, 1) = "Ý" Then
                    flg = False
                Else
                    ' Letters a to z go out one at a time in the italic font, 2 px higher than
                    ' plain text. The wide m and w advance 22 px and the rest 15 px, and each
                    ' letter counts one unit toward the row limit.
                    If Strings.Left(st, 1) >= "a" And Strings.Left(st, ii) < "{" Then
                        g.DrawString(Strings.Left(st, 1), fntcc, Brushes.Black, xx + rr, yy - 6 + 2)
                        If Strings.Left(st, 1) = "m" Or Strings.Left(st, 1) = "w" Then
                            rr = rr + 22
                        Else
                            rr = rr + 15
                        End If
                        gg = gg + 1
                    Else
                        ' $..$ draws the enclosed run as one string in the bold italic font. The
                        ' opening $ is removed and 3 spaces appended, and Ed finds the closing $.
                        ' The run is then cut out and replaced by ss.Length + 2 trailing spaces,
                        ' leaving the closing $ first so the removal at the end of the pass drops
                        ' it. The closing $ must be present, because without it Ed is -1 and
                        ' Strings.Left rejects a negative length.
                        If Strings.Left(st, 1) = "$" Then
                            st = st.Remove(0, 1) + "   "
                            Ed = st.IndexOf("$")
                            ss = Strings.Left(st, Ed)
                            tt = ""
                            For jj As Integer = 1 To ss.Length + 2
                                tt = tt + " "
                            Next jj
                            st = st.Remove(0, Ed) + tt
                            g.DrawString(ss, fnti, Brushes.Black, xx + rr + 3, yy)
                            ' Each character advances 32 px but counts only one unit, so "$AB$"
                            ' moves rr by 64 and gg by 2.
                            rr = rr + ss.Length * 32
                            gg = gg + ss.Length
                        Else
                            ' ~ draws a small 3 top-aligned with the plain text, advancing 12 px
                            ' and one unit.
                            If Strings.Left(st, 1) = "~" Then
                                g.DrawString("3", fntt, Brushes.Black, xx + rr + 3, yy)
                                rr = rr + 12
                                gg = gg + 1
                            Else
                                ' ¡ draws a small 4 the same way, also 12 px and one unit.
                                If Strings.Left(st, 1) = "¡" Then
                                    g.DrawString("4", fntt, Brushes.Black, xx + rr + 3, yy)
                                    rr = rr + 12
                                    gg = gg + 1
                                Else
                                    ' The four bracket markers work the same way. The scratch
                                    ' bitmap is cleared to white, the glyph is drawn shifted 7 px
                                    ' left (opening) or 4 px left (closing), and the image is
                                    ' stretched to twice its height at yy - 12 so it covers both
                                    ' rows of a fraction. The bitmap is opaque, so this blanks a
                                    ' 50 × 200 px box. Characters to the right are drawn
                                    ' afterwards and land on top.
                                    If Strings.Left(st, 1) = "Í" Then
                                        g1.FillRectangle(Brushes.White, 0, 0, 50, 100)
                                        g1.DrawString("(", fnt, Brushes.Black, -7, 0)
                                        g.DrawImage(bmp1, xx + rr + 5, yy - 12, 50, 200)
                                        ' Opening brackets advance 11 px and closing ones 12 px
                                        ' (the 14 - 5 + 3 below), each counting one unit.
                                        rr = rr + 11
                                        gg = gg + 1
                                    Else
                                        If Strings.Left(st, 1) = "Ì" Then
                                            g1.FillRectangle(Brushes.White, 0, 0, 50, 100)
                                            g1.DrawString(")", fnt, Brushes.Black, -4, 0)
                                            g.DrawImage(bmp1, xx + rr + 3, yy - 12, 50, 200)
                                            rr = rr + (14 - 5) + 3
                                            gg = gg + 1
                                        Else
                                            If Strings.Left(st, 1) = "Ú" Then
                                                g1.FillRectangle(Brushes.White, 0, 0, 50, 100)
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
                                                    ' &..& draws a square root. The run is cut out the
                                                    ' same way as $..$, the √ glyph is drawn, and the
                                                    ' radicand follows 22 px later.
                                                    If Strings.Left(st, 1) = "&" Then
                                                        st = st.Remove(0, 1) + "   "
                                                        Ed = st.IndexOf("&")
                                                        ss = Strings.Left(st, Ed)
                                                        tt = ""
                                                        For jj As Integer = 1 To ss.Length + 2
                                                            tt = tt + " "
                                                        Next jj
                                                        st = st.Remove(0, Ed) + tt
                                                        g.DrawString("√", fnt, Brushes.Black, xx + rr + 3, yy)

                                                        rr = rr + 22
                                                        tuu = rr
                                                        ' Inside the radicand, a to z are italic as in
                                                        ' running text, ^ is a small 2 of 12 px, and other
                                                        ' characters use the plain font. ASCII ( through 9,
                                                        ' which covers the digits and signs such as + and -,
                                                        ' take 14 px and anything else 28 px. Each radicand
                                                        ' character counts one unit, and the √ itself adds
                                                        ' none.
                                                        For jj As Integer = 1 To ss.Length
                                                            If Strings.Left(ss, 1) >= "a" And Strings.Left(ss, ii) < "{" Then
                                                                g.DrawString(Strings.Left(ss, 1), fntcc, Brushes.Black, xx + rr, yy - 6 + 2)
                                                                If Strings.Left(ss, 1) = "m" Or Strings.Left(ss, 1) = "w" Then
                                                                    rr = rr + 22
                                                                Else
                                                                    rr = rr + 15
                                                                End If
                                                                gg = gg + 1
                                                            Else
                                                                If Strings.Left(ss, 1) = "^" Then
                                                                    g.DrawString("2", fntt, Brushes.Black, xx + rr + 3, yy)
                                                                    rr = rr + 12
                                                                    gg = gg + 1
                                                                Else
                                                                    g.DrawString(Strings.Left(ss, 1), fnt, Brushes.Black, xx + rr, yy)
                                                                    If Strings.Left(ss, 1) >= "(" And Strings.Left(ss, ii) < ":" Then
                                                                        rr = rr + 14
                                                                        gg = gg + 1
                                                                    Else
                                                                        rr = rr + 28
                                                                        gg = gg + 1
                                                                    End If
                                                                End If
                                                            End If
                                                            ' ss loses its first character on every step, so
                                                            ' Strings.Left(ss, 1) is always the character being
                                                            ' placed.
                                                            ss = ss.Remove(0, 1)
                                                        Next jj

                                                        ' The vinculum runs along the top of the plain text
                                                        ' from the radicand's start to its end. For "&2&"
                                                        ' the √ moves rr 22 px, the 2 takes 14 px, and the
                                                        ' rule covers those 14 px.
                                                        g.DrawLine(pen1b, xx + tuu, yy + 1, xx + rr, yy + 1)
                                                    Else
                                                        ' @..@ draws the run as one plain string, cut out
                                                        ' the same way as $..$, with 16 px and one unit per
                                                        ' character.
                                                        If Strings.Left(st, 1) = "@" Then
                                                            st = st.Remove(0, 1) + "   "
                                                            Ed = st.IndexOf("@")
                                                            ss = Strings.Left(st, Ed)
                                                            tt = ""
                                                            For jj As Integer = 1 To ss.Length + 2
                                                                tt = tt + " "
                                                            Next jj
                                                            st = st.Remove(0, Ed) + tt
                                                            g.DrawString(ss, fnt, Brushes.Black, xx + rr + 3, yy)
                                                            rr = rr + ss.Length * 16
                                                            gg = gg + ss.Length
                                                        Else
                                                            ' ¢..¢ draws its run exactly like @..@ and then adds
                                                            ' an arc over it.
                                                            If Strings.Left(st, 1) = "¢" Then

                                                                st = st.Remove(0, 1) + "   "
                                                                Ed = st.IndexOf("¢")
                                                                ss = Strings.Left(st, Ed)
                                                                tt = ""
                                                                For jj As Integer = 1 To ss.Length + 2
                                                                    tt = tt + " "
                                                                Next jj
                                                                st = st.Remove(0, Ed) + tt
                                                                g.DrawString(ss, fnt, Brushes.Black, xx + rr + 3, yy)
                                                                rr = rr + ss.Length * 16
                                                                gg = gg + ss.Length
                                                                ' The arc is the upper half of a 24 × 10 px ellipse
                                                                ' (185° to 355°), centred on the run. For a
                                                                ' two-character run rr grows by 32, and the arc
                                                                ' spans from 8 to 32 px past the run's start.
                                                                g.DrawArc(pen1b, xx + rr - ss.Length * 8 - 8, yy - 2, 24, 10, 185, 170)

                                                            Else
                                                                ' Æ stacks + over - to form ±, advancing 17 px and
                                                                ' one unit.
                                                                If Strings.Left(st, 1) = "Æ" Then
                                                                    g.DrawString("+", fnt, Brushes.Black, xx + rr + 3, yy - 2)
                                                                    g.DrawString("-", fnt, Brushes.Black, xx + rr + 3, yy + 8)
                                                                    rr = rr + 17
                                                                    gg = gg + 1
                                                                Else
                                                                    ' ^ is a small 2 at the plain text's top. Ò and Ó
                                                                    ' draw 2 and 3 a further 12 px up, level with a
                                                                    ' fraction's numerator row. Each advances 12 px and
                                                                    ' one unit.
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
                                                                                ' #a/b# draws a fraction: a is the text up to /, and
                                                                                ' b is the text up to the closing #. Both markers
                                                                                ' must be present, since a missing one gives a
                                                                                ' negative Ed to Strings.Left. Each cut appends
                                                                                ' spaces as the other runs do, and the closing # is
                                                                                ' left first for the end-of-pass removal.
                                                                                If Strings.Left(st, 1) = "#" Then
                                                                                    st = st.Remove(0, 1) + "  "
                                                                                    Ed = st.IndexOf("/")
                                                                                    st0 = Strings.Left(st, Ed)
                                                                                    st = st.Remove(0, Ed + 1) + "                   　  "
                                                                                    Ed = st.IndexOf("#")
                                                                                    st1 = Strings.Left(st, Ed)
                                                                                    st = st.Remove(0, Ed) + "                    　 "
                                                                                    ' A 2 px gap precedes every form a fraction can
                                                                                    ' take.
                                                                                    rr = rr + 2
                                                                                    ' A numerator of exactly 0 draws just 0 (15 px, one
                                                                                    ' unit) with no bar or denominator.
                                                                                    If st0 = "0" Then
                                                                                        g.DrawString("0", fnt, Brushes.Black, xx + rr, yy)
                                                                                        rr = rr + 15
                                                                                        gg = gg + 1
                                                                                    Else
                                                                                        ' A denominator of 1 draws only the numerator as
                                                                                        ' plain text, at 15 px and one unit per character.
                                                                                        If st1 = "1" Then
                                                                                            g.DrawString(st0, fnt, Brushes.Black, xx + rr, yy)
                                                                                            rr = rr + st0.Length * 15
                                                                                            gg = gg + st0.ToString.Length
                                                                                        Else
                                                                                            ' Shorter numerator: the numerator row at yy - 12 is
                                                                                            ' shifted right by tak, 7 px per character of length
                                                                                            ' difference. That is half the 14 px step, which
                                                                                            ' centres it over the denominator.
                                                                                            If st0.ToString.Length < st1.ToString.Length Then
                                                                                                tak = (st1.ToString.Length - st0.ToString.Length) * 7
                                                                                                ssx = xx + rr + 5
                                                                                                ssw = 0
                                                                                                ttw = 0
                                                                                                tag = 0
                                                                                                tur = 0
                                                                                                tug = 0
                                                                                                ' Numerator characters step 14 px. √ steps 17 px and
                                                                                                ' records tax and tay for its vinculum. ± is stacked
                                                                                                ' as in running text, and ^ is a small 2 that steps
                                                                                                ' 10 px. Letters sit 3 px above the other numerator
                                                                                                ' characters.
                                                                                                For ww As Integer = 0 To st0.Length - 1
                                                                                                    If st0.Substring(ww, 1) = "√" Then
                                                                                                        g.DrawString("√", fnt, Brushes.Black, ssx + tak, yy - 12)
                                                                                                        ttw = ssx + 15 + 5
                                                                                                        ssx = ssx + 15 + 2
                                                                                                        ssw = 6
                                                                                                        tur = 2
                                                                                                        tax = ssx
                                                                                                        tay = st0.Length - (st0.IndexOf("√"))

                                                                                                    Else
                                                                                                        If st0.Substring(ww, 1) = "Æ" Then
                                                                                                            g.DrawString("+", fnt, Brushes.Black, ssx + tak, yy - 14)
                                                                                                            g.DrawString("-", fnt, Brushes.Black, ssx + tak, yy - 4)
                                                                                                            ssx = ssx + 14
                                                                                                        Else
                                                                                                            If st0.Substring(ww, 1) = "^" Then
                                                                                                                g.DrawString("2", fntt, Brushes.Black, ssx + tak + 4, yy - 12)
                                                                                                                ssx = ssx + 10
                                                                                                            Else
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
                                                                                                    ' In this branch the vinculum runs from the radicand
                                                                                                    ' to the end of the numerator, tay × 15 - 7 px long.
                                                                                                    ' For a numerator √3, tay is 2 and the rule is 23
                                                                                                    ' px.
                                                                                                    g.DrawLine(pen1b, tax + tak, yy - 11, tax + tak + 15 * tay - 7, yy - 11)
                                                                                                End If

                                                                                                ' Denominator characters step 15 px from xx + rr + 5
                                                                                                ' with no shift, on a row 23 px below the numerator.
                                                                                                ' ß and á draw a √ with a 10 px or 25 px vinculum
                                                                                                ' and set flg. Every later plain character then
                                                                                                ' drops 4 px to the √'s row, and flg stays set for
                                                                                                ' the rest of the call unless a Ý clears it.
                                                                                                For ww As Integer = 0 To st1.Length - 1
                                                                                                    If st1.Substring(ww, 1) >= "a" And st1.Substring(ww, 1) <= "z" Then
                                                                                                        g.DrawString(st1.Substring(ww, 1), fntcc, Brushes.Black, xx + rr + 5 + 15 * ww, yy - 12 + 23 - 5 + 2)
                                                                                                    Else
                                                                                                        If st1.Substring(ww, 1) = "^" Then
                                                                                                            g.DrawString("2", fntt, Brushes.Black, xx + rr + 5 + 15 * ww, yy - 12 + 23 + 2)
                                                                                                        Else
                                                                                                            If st1.Substring(ww, 1) = "ß" Then
                                                                                                                g.DrawString("√", fnt, Brushes.Black, xx + rr + 5 + 15 * ww, yy + 23 - 8)
                                                                                                                flg = True
                                                                                                                g.DrawLine(pen1b, xx + rr + 15 + 15 * (ww + 1), 25 + yy - 9, xx + rr + 15 + 15 * (ww + 1) + 10, 25 + yy - 9)
                                                                                                            Else
                                                                                                                If st1.Substring(ww, 1) = "á" Then
                                                                                                                    g.DrawString("√", fnt, Brushes.Black, xx + rr + 5 + 15 * ww, yy + 23 - 8)
                                                                                                                    flg = True
                                                                                                                    g.DrawLine(pen1b, xx + rr + 15 + 15 * (ww + 1), 25 + yy - 9, xx + rr + 15 + 15 * (ww + 1) + 25, 25 + yy - 9)

                                                                                                                Else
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
                                                                                                ' The bar covers 13 px per denominator character
                                                                                                ' plus 13 px, from 5 px past rr. rr grows by 13 per
                                                                                                ' character plus 17, and gg by the denominator
                                                                                                ' length plus 1. For "#1/12#" the numerator shifts 7
                                                                                                ' px, the bar is 39 px, rr grows 43 (after the 2 px
                                                                                                ' gap), and gg grows 3.
                                                                                                ssy = st1.ToString.Length * 13 + 5
                                                                                                g.DrawLine(pen1b, xx + rr + 5, 25 + yy - 12, xx + rr + ssy + 13, 25 + yy - 12)
                                                                                                rr = rr + ssy + 7 + 5
                                                                                                gg = gg + st1.ToString.Length + 1
                                                                                            Else
                                                                                                ' Numerator at least as long as the denominator: the
                                                                                                ' denominator is now the part shifted by tak, and
                                                                                                ' the numerator starts unshifted at xx + rr + 5.
                                                                                                tak = (st0.ToString.Length - st1.ToString.Length) * 7

                                                                                                ssx = xx + rr + 5
                                                                                                ssw = 0
                                                                                                ttw = 0
                                                                                                tag = 0
                                                                                                tur = 0
                                                                                                tug = 0
                                                                                                ' Here a √ also sets ssw to 6, the extra width the
                                                                                                ' bar and advance allow, and tur to 2, a further
                                                                                                ' shift of the denominator. ttw marks where the
                                                                                                ' vinculum starts, 20 px past the √. Numerator
                                                                                                ' letters sit 5 px above the other characters.
                                                                                                For ww As Integer = 0 To st0.Length - 1
                                                                                                    If st0.Substring(ww, 1) = "√" Then
                                                                                                        g.DrawString("√", fnt, Brushes.Black, ssx, yy - 12)
                                                                                                        ttw = ssx + 15 + 5
                                                                                                        ssx = ssx + 15 + 2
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
                                                                                                                    g.DrawString(st0.Substring(ww, 1), fntcc, Brushes.Black, ssx, yy - 12 - 5)
                                                                                                                Else
                                                                                                                    g.DrawString(st0.Substring(ww, 1), fnt, Brushes.Black, ssx, yy - 12)
                                                                                                                End If
                                                                                                                ssx = ssx + 14
                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                    ' After a √, each + or - sets tug 5 px into that
                                                                                                    ' sign's glyph, so tug ends at the last sign seen.
                                                                                                    ' It is zeroed for each fraction, so it stays 0 when
                                                                                                    ' no sign follows.
                                                                                                    If ssw = 6 Then
                                                                                                        If st0.Substring(ww, 1) = "+" Or st0.Substring(ww, 1) = "-" Then
                                                                                                            tug = ssx + 5 - 14
                                                                                                        End If
                                                                                                    End If
                                                                                                Next ww
                                                                                                ' The vinculum runs from ttw to tug when a sign
                                                                                                ' followed the √, and otherwise to tag, 5 px past
                                                                                                ' the numerator's end. Trace "#√3+1/2#" from X = xx
                                                                                                ' + rr + 5: the √ gives ttw = X + 20, 3 ends at X +
                                                                                                ' 31, + sets tug to X + 36, 1 ends at X + 59, and
                                                                                                ' tag is X + 64. The rule therefore covers X + 20 to
                                                                                                ' X + 36, over the 3 alone.
                                                                                                If ssw = 6 Then
                                                                                                    tag = ssx + 5
                                                                                                    If tag > tug And tug > 0 Then
                                                                                                        g.DrawLine(pen1b, ttw, yy - 11, tug, yy - 11)
                                                                                                    Else
                                                                                                        g.DrawLine(pen1b, ttw, yy - 11, tag, yy - 11)

                                                                                                    End If

                                                                                                End If


                                                                                                ' Denominator characters follow the same rules as in
                                                                                                ' the shorter-numerator case but are shifted by tak
                                                                                                ' + tur. In the trace, tak = 21 and tur = 2, so the
                                                                                                ' 2 starts 23 px past X.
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
                                                                                                ' The bar base is 14 px per numerator character plus
                                                                                                ' 5, and the bar widens by ssw when there is a √. In
                                                                                                ' the trace ssy = 61, the bar runs from X to X + 69,
                                                                                                ' rr grows by 74 and gg by 5.
                                                                                                ssy = st0.ToString.Length * 14 + 5
                                                                                                g.DrawLine(pen1b, xx + rr + 5, 25 + yy - 12, xx + rr + ssy + 7 + ssw, 25 + yy - 12)
                                                                                                rr = rr + ssy + 7 + 5 + ssw - 5
                                                                                                gg = gg + st0.ToString.Length + 1
                                                                                            End If
                                                                                        End If
                                                                                    End If
                                                                                Else
                                                                                    ' Any other character is drawn in the plain font at
                                                                                    ' the pen.
                                                                                    g.DrawString(Strings.Left(st, 1), fnt, Brushes.Black, xx + rr, yy)
                                                                                    ' When LenB equals the character's Length, it takes
                                                                                    ' 14 px and one unit. Otherwise it counts two units
                                                                                    ' and takes 28 px, except ° at 12 px.
                                                                                    If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                                                                                        rr = rr + 14
                                                                                        gg = gg + 1
                                                                                    Else
                                                                                        If Strings.Left(st, 1) = "°" Then
                                                                                            rr = rr + 12
                                                                                        Else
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

            ' The row test runs once per pass, so a fraction, root or run is never split across
            ' rows and can carry rr past the limit by its own width. When the next character is 。,
            ' ，, , or ｡, it is drawn at the end of this row instead of opening the next. To
            ' consume it, st gains a space and loses its current character, and the removal below
            ' drops the mark.
            If gg >= su * 2 Or rr > 27 * su Then
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, xx + rr, yy)
                    st = st + " "
                    st = st.Remove(0, 1)
                End If
                ttx = rr
                gg = 0
                ' New row 40 px down. rr and gg restart at zero, and a hung mark counts toward
                ' neither.
                yy = yy + gy
                rr = 0

            End If
            ' Drops the character or closing marker this pass handled, leaving the next unit
            ' first.
            st = st.Remove(0, 1)
        Next ii
        ' Only the scratch bitmap and its Graphics made by this call are disposed. g and the fonts
        ' stay for later calls.
        g1.Dispose()
        bmp1.Dispose()
    End Sub
End Class

