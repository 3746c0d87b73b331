'2023/04/03 かな処理
Partial Public Class Form41
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the marked-up text st starting at (xx, yy). Each loop pass takes the leading character
    ''' of st and moves a horizontal pen offset, gx, by that glyph's width. Single marker characters
    ''' pick special glyphs such as stacked ±, tall brackets and small digits. The paired markers
    ''' ($, &amp;, @, ¢) and the #numerator/denominator# form are each read whole in one pass. After
    ''' every pass the row wraps 40 pixels down once the unit count reaches su * 2 or gx passes 27 *
    ''' su. Drawing uses the form members g, fnt, fntcc, fnti, fntt and pen1b, so they must already
    ''' be set.
    ''' </summary>
    Public Sub Gyou2(xx As Integer, yy As Integer, st As String, su As Integer)

        '2021/02/03 "(",")"の修正　√の修正　■と※の修正
        'su=行数
        Dim i As Integer, j As Integer, iDI As Integer, xxx As Integer
        ' linexx keeps the x where a root's radicand starts, so the bar over it can be drawn once
        ' the radicand's end is known. The & branch stores it relative to xx, and the fraction
        ' numerator stores it as an absolute x.
        Dim k As Integer, linexx As Integer
        ' pic1 is the absolute pen x while a numerator is drawn. pic3 is where a numerator root
        ' bar starts, 20 pixels past the √. pic5 is the numerator's right end plus 5. pic2 becomes
        ' 6 once a √ appears in the numerator, and in the longer-numerator layout it also
        ' lengthens the fraction bar.
        Dim pic1 As Integer, pic2 As Integer, pic3 As Integer, pic5 As Integer
        ' gx is the pen offset from xx on the current row. moziko2 counts width units on that row
        ' and drives wrapping. dataxk first holds a 2-pixel shift after a numerator root and is
        ' then reused as the fraction bar width. moziko2ku is the row pitch.
        Dim gx As Integer, n As Integer, moziko2 As Integer, dataxk As Integer, moziko2ku As Integer
        ' s1 and s2 carry the enclosed text of a paired marker, or the numerator and denominator
        ' of a fraction. In the paired-marker branches, s2 is first built as the run of padding
        ' spaces. pic4 is the x just after the last + or - that follows a numerator √.
        Dim s1 As String, s2 As String, pic4 As Integer

        '** 描画用 Bitmap 作成
        Dim face As New System.Drawing.Bitmap(50, 100)
        '** 描画用 Graphics オブジェクト
        Dim tempGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(face)

        ' mo3a is switched by the Þ and Ý markers and also set by the root markers ß and á inside
        ' a denominator. It is read only in the denominator loops, where True draws plain
        ' characters at yy + 15 instead of yy + 11. Because it persists across passes, a Þ earlier
        ' in st also lowers the characters of later denominators.
        Dim mo3a As Boolean = False
        ' Vertical distance in pixels from one text row to the next when the line wraps.
        moziko2ku = 40

        ' Moves the first row down 12 pixels, so numerators and raised digits drawn at yy - 12
        ' land at the caller's yy rather than above it.
        yy = 12 + yy
        ' Pen offset and unit count start at zero for the first row and are reset to zero again on
        ' each wrap.
        gx = 0
        moziko2 = 0

        ' The bound is fixed at the starting length of st, and each pass removes one leading
        ' character at the end of the loop body. Branches that read several characters at once
        ' remove them early and append spaces, so st never runs empty. The passes left over then
        ' draw those spaces through the ordinary-character branch. Example: "$ab$c" takes five
        ' passes: one for $ab$, one for c and three for padding spaces.
        For moziko = 1 To st.Length
            ' Þ and Ý only set or clear mo3a. They draw nothing and do not move the pen, but the
            ' wrap test below still runs after them.
            If Strings.Left(st, 1) = "Þ" Then    'かな表示開始
                mo3a = True
            Else
                If Strings.Left(st, 1) = "Ý" Then    'かな表示終了
                    mo3a = False
                Else
                    ' Characters that pass this range test are drawn in fntcc and count as one
                    ' unit.
                    If Strings.Left(st, 1) >= CChar("a") And Strings.Left(st, moziko) < CChar("{") Then

                        ' Drawn 4 pixels above the row top (yy - 6 + 2), with no extra left gap,
                        ' unlike most other glyphs, which start 3 pixels right of the pen.
                        g.DrawString(Strings.Left(st, 1), fntcc, Brushes.Black, CSng(xx + gx), CSng(yy - 6 + 2))

                        ' m and w get a 22-pixel advance, and every other letter in this branch
                        ' gets 15.
                        If Strings.Left(st, 1) = "m" Or Strings.Left(st, 1) = "w" Then
                            gx = gx + 22
                        Else
                            gx = gx + 15
                        End If
                        moziko2 = moziko2 + 1
                    Else

                        ' $text$ is drawn whole in fnti. After the opening $ is dropped and three
                        ' spaces appended, i is the index of the closing $, so s1 is the enclosed
                        ' text. If there is no closing $, i is -1 and Strings.Left throws.
                        If Strings.Left(st, 1) = "$" Then
                            st = st.Remove(0, 1) + "   "
                            i = st.IndexOf("$")
                            s1 = Strings.Left(st, i)
                            s2 = ""
                            ' s1.Length + 2 spaces replace the characters consumed in this pass,
                            ' keeping st long enough for the fixed number of passes.
                            For k = 1 To s1.Length + 2
                                s2 = s2 + " "
                            Next

                            ' Removing only i characters leaves the closing $ at the front, where
                            ' the removal at the end of the pass takes it off.
                            st = st.Remove(0, i) + s2
                            ' Drawn 3 pixels right of the pen. The advance is 32 pixels and one
                            ' unit per enclosed character, so $xy$ moves gx by 64 and moziko2 by
                            ' 2.
                            g.DrawString(s1, fnti, Brushes.Black, CSng(xx + gx + 3), CSng(yy))

                            gx = gx + s1.Length * 16 * 2
                            moziko2 = moziko2 + s1.Length
                        Else
                            ' ~ draws a 3 and ¡ a 4 in fntt at the row top. Each uses a 12-pixel,
                            ' one-unit cell, like the 2 drawn for ^ further down.
                            If Strings.Left(st, 1) = "~" Then
                                g.DrawString("3", fntt, Brushes.Black, CSng(xx + gx + 3), CSng(yy))
                                gx = gx + 12

                                moziko2 = moziko2 + 1

                            Else
                                If Strings.Left(st, 1) = "¡" Then
                                    g.DrawString("4", fntt, Brushes.Black, CSng(xx + gx + 3), CSng(yy))
                                    gx = gx + 12

                                    moziko2 = moziko2 + 1
                                Else
                                    ' Brackets are drawn into the 50 x 100 bitmap face and then
                                    ' output at 50 x 200, doubling their height while keeping
                                    ' their width. The white fill first erases the glyph left
                                    ' there by an earlier bracket. Because the bitmap is opaque,
                                    ' the whole 50 x 200 block, starting 12 pixels above yy,
                                    ' covers whatever already lies under it.
                                    If Strings.Left(st, 1) = "Í" Then

                                        tempGraphics.FillRectangle(Brushes.White, 0, 0, 50, 100)
                                        ' The opening bracket sits 7 pixels left of the bitmap
                                        ' origin and is placed 5 pixels right of the pen, then
                                        ' advances 11 pixels.
                                        tempGraphics.DrawString("(", fnt, Brushes.Black, -7, 0)
                                        g.DrawImage(face, xx + gx + 5, yy - 12, 50, 200)

                                        gx = gx + 11
                                        moziko2 = moziko2 + 1
                                    Else

                                        ' The closing bracket sits 4 pixels left inside the bitmap
                                        ' and is placed 3 pixels right of the pen. The advance of
                                        ' 14 - 5 + 3 comes to 12 pixels.
                                        If Strings.Left(st, 1) = "Ì" Then

                                            tempGraphics.FillRectangle(Brushes.White, 0, 0, 50, 100)
                                            tempGraphics.DrawString(")", fnt, Brushes.Black, -4, 0)
                                            g.DrawImage(face, xx + gx + 3, yy - 12, 50, 200)

                                            gx = gx + 14 - 5 + 3
                                            moziko2 = moziko2 + 1
                                        Else
                                            ' Ú and Ù repeat the same bracket layout with { and }
                                            ' in place of ( and ).
                                            If Strings.Left(st, 1) = "Ú" Then

                                                tempGraphics.FillRectangle(Brushes.White, 0, 0, 50, 100)
                                                tempGraphics.DrawString("{", fnt, Brushes.Black, -7, 0)
                                                g.DrawImage(face, xx + gx + 5, yy - 12, 50, 200)

                                                gx = gx + 11
                                                moziko2 = moziko2 + 1
                                            Else

                                                If Strings.Left(st, 1) = "Ù" Then

                                                    tempGraphics.FillRectangle(Brushes.White, 0, 0, 50, 100)
                                                    tempGraphics.DrawString("}", fnt, Brushes.Black, -4, 0)
                                                    g.DrawImage(face, xx + gx + 3, yy - 12, 50, 200)

                                                    gx = gx + 14 - 5 + 3
                                                    moziko2 = moziko2 + 1
                                                Else
                                                    'ルート開始
                                                    If Strings.Left(st, 1) = "&" Then
                                                        ' &radicand& draws a √ and then the radicand one
                                                        ' character at a time. Extraction and padding work
                                                        ' as for the $ marker, and a missing closing & makes
                                                        ' Strings.Left throw.
                                                        st = st.Remove(0, 1) + "   "
                                                        i = st.IndexOf("&")
                                                        s1 = Strings.Left(st, i)
                                                        s2 = ""
                                                        For k = 1 To s1.Length + 2
                                                            s2 = s2 + " "
                                                        Next

                                                        st = st.Remove(0, i) + s2
                                                        ' The radicand begins 22 pixels after the pen
                                                        ' position of the √. linexx records that point for
                                                        ' the bar.
                                                        g.DrawString("√", fnt, Brushes.Black, CSng(xx + gx + 3), CSng(yy))
                                                        gx = gx + 22
                                                        linexx = gx

                                                        ' Each pass reads the front of s1, which loses one
                                                        ' character at the end of the pass. Every radicand
                                                        ' character counts one unit, even one that advances
                                                        ' 28 pixels.
                                                        For n = 1 To s1.Length
                                                            ' Letters passing the range test use fntcc raised 4
                                                            ' pixels, with m and w taking 22 pixels and others
                                                            ' 15, as in the main letter branch.
                                                            If Strings.Left(s1, 1) >= CChar("a") And Strings.Left(s1, moziko) < CChar("{") Then

                                                                g.DrawString(Strings.Left(s1, 1), fntcc, Brushes.Black, CSng(xx + gx), CSng(yy - 6 + 2))

                                                                If Strings.Left(s1, 1) = "m" Or Strings.Left(s1, 1) = "w" Then
                                                                    gx = gx + 22
                                                                Else
                                                                    gx = gx + 15
                                                                End If

                                                                moziko2 = moziko2 + 1
                                                            Else
                                                                ' ^ inside a radicand draws a small 2 in a 12-pixel
                                                                ' cell.
                                                                If Strings.Left(s1, 1) = "^" Then
                                                                    g.DrawString("2", fntt, Brushes.Black, CSng(xx + gx + 3), CSng(yy))
                                                                    gx = gx + 12

                                                                    moziko2 = moziko2 + 1
                                                                Else

                                                                    ' Other radicand characters are drawn in fnt at the
                                                                    ' row top. Those passing the test against ( and :
                                                                    ' advance 14 pixels, and the rest advance 28.
                                                                    g.DrawString(Strings.Left(s1, 1), fnt, Brushes.Black, CSng(xx + gx), CSng(yy))

                                                                    If Strings.Left(s1, 1) >= CChar("(") And Strings.Left(s1, moziko) < CChar(":") Then

                                                                        gx = gx + 14

                                                                        moziko2 = moziko2 + 1

                                                                    Else

                                                                        gx = gx + 14 * 2

                                                                        moziko2 = moziko2 + 1
                                                                    End If
                                                                End If
                                                            End If

                                                            s1 = s1.Remove(0, 1)
                                                        Next

                                                        ' The bar lies 1 pixel below the row top and runs
                                                        ' from the radicand start to the pen after the last
                                                        ' radicand character. Example: &2x& as the first
                                                        ' thing in st puts the √ at 3 and the radicand at
                                                        ' 22; 2 advances 14 and x advances 15, so the bar
                                                        ' spans xx + 22 to xx + 51.
                                                        g.DrawLine(pen1b, xx + linexx, yy + 1, xx + gx, yy + 1)

                                                    Else

                                                        ' @text@ is drawn whole in fnt, 3 pixels right of
                                                        ' the pen, at 16 pixels and one unit per enclosed
                                                        ' character. Extraction and padding follow the $
                                                        ' marker.
                                                        If Strings.Left(st, 1) = "@" Then
                                                            st = st.Remove(0, 1) + "   "
                                                            i = st.IndexOf("@")
                                                            s1 = Strings.Left(st, i)
                                                            s2 = ""
                                                            For k = 1 To s1.Length + 2
                                                                s2 = s2 + " "
                                                            Next

                                                            st = st.Remove(0, i) + s2
                                                            g.DrawString(s1, fnt, Brushes.Black, CSng(xx + gx + 3), CSng(yy))

                                                            gx = gx + s1.Length * 16
                                                            moziko2 = moziko2 + s1.Length
                                                        Else
                                                            ' ¢text¢ is laid out exactly like @text@ and then
                                                            ' gets an arc over the text.
                                                            If Strings.Left(st, 1) = "¢" Then
                                                                st = st.Remove(0, 1) + "   "
                                                                i = st.IndexOf("¢")
                                                                s1 = Strings.Left(st, i)
                                                                s2 = ""
                                                                For k = 1 To s1.Length + 2
                                                                    s2 = s2 + " "
                                                                Next

                                                                st = st.Remove(0, i) + s2
                                                                g.DrawString(s1, fnt, Brushes.Black, CSng(xx + gx + 3), CSng(yy))

                                                                gx = gx + s1.Length * 16
                                                                moziko2 = moziko2 + s1.Length
                                                                ' The arc's bounding box is 24 x 10, starting at yy
                                                                ' - 2. With y pointing down, a 185-degree start and
                                                                ' a 170-degree sweep trace its upper half. The left
                                                                ' edge is measured back from the advanced gx, 8
                                                                ' pixels left of the middle of the text's advance.
                                                                ' Example: two characters from gx = 0 give gx = 32
                                                                ' and an arc from xx + 8 to xx + 32, over text
                                                                ' starting at xx + 3.
                                                                g.DrawArc(pen1b, xx + gx - s1.Length * 8 - 8, yy - 2, 24, 10, 180 + 5, 170)
                                                            Else
                                                                ' Æ stacks + (2 pixels above the row top) over - (8
                                                                ' pixels below it) in one 17-pixel, one-unit cell.
                                                                If Strings.Left(st, 1) = "Æ" Then
                                                                    g.DrawString("+", fnt, Brushes.Black, CSng(xx + gx + 3), CSng(yy - 2))
                                                                    g.DrawString("-", fnt, Brushes.Black, CSng(xx + gx + 3), CSng(yy + 8))

                                                                    gx = gx + 17
                                                                    moziko2 = moziko2 + 1
                                                                Else
                                                                    ' ^ draws a small 2 in fntt at the row top, 12
                                                                    ' pixels and one unit wide.
                                                                    If Strings.Left(st, 1) = "^" Then

                                                                        g.DrawString("2", fntt, Brushes.Black, CSng(xx + gx + 3), CSng(yy))

                                                                        gx = gx + 12

                                                                        moziko2 = moziko2 + 1
                                                                    Else
                                                                        ' Ò and Ó draw 2 and 3 twelve pixels higher than ^
                                                                        ' does, in the same 12-pixel, one-unit cell.
                                                                        If Strings.Left(st, 1) = "Ò" Then

                                                                            g.DrawString("2", fntt, Brushes.Black, CSng(xx + gx + 3), CSng(yy - 12))

                                                                            gx = gx + 12

                                                                            moziko2 = moziko2 + 1
                                                                        Else
                                                                            If Strings.Left(st, 1) = "Ó" Then

                                                                                g.DrawString("3", fntt, Brushes.Black, CSng(xx + gx + 3), CSng(yy - 12))

                                                                                gx = gx + 12

                                                                                moziko2 = moziko2 + 1
                                                                            Else

                                                                                '******************分数開始　　#1/{1-a}#

                                                                                If Strings.Left(st, 1) = "#" Then
                                                                                    ' After the # is dropped, s1 takes everything up to
                                                                                    ' the first /, and the / is removed with it. s2 then
                                                                                    ' takes everything up to the next #, which is left
                                                                                    ' at the front for the end of the pass to remove. A
                                                                                    ' missing / or closing # makes i -1, and
                                                                                    ' Strings.Left throws.
                                                                                    st = st.Remove(0, 1) + "  "
                                                                                    i = st.IndexOf("/")
                                                                                    s1 = Strings.Left(st, i)
                                                                                    ' Fixed runs of spaces are appended here and below.
                                                                                    ' They replace the consumed fraction characters for
                                                                                    ' the remaining passes.
                                                                                    st = st.Remove(0, i + 1) + "                   　  "
                                                                                    i = st.IndexOf("#")
                                                                                    s2 = Strings.Left(st, i)
                                                                                    st = st.Remove(0, i) + "                    　 "

                                                                                    ' Every fraction form starts 2 pixels to the right
                                                                                    ' of the pen.
                                                                                    gx = gx + 2
                                                                                    ' A numerator of exactly "0" draws a single 0 as one
                                                                                    ' unit, 15 pixels wide. The denominator is not
                                                                                    ' drawn.
                                                                                    If s1 = "0" Then
                                                                                        g.DrawString("0", fnt, Brushes.Black, CSng(xx + gx), CSng(yy))
                                                                                        gx = gx + 15
                                                                                        moziko2 = moziko2 + 1
                                                                                    Else
                                                                                        ' A denominator of exactly "1" draws only the
                                                                                        ' numerator, inline in fnt, at 15 pixels and one
                                                                                        ' unit per character.
                                                                                        If s2 = "1" Then
                                                                                            g.DrawString(s1, fnt, Brushes.Black, CSng(xx + gx), CSng(yy))
                                                                                            gx = gx + s1.Length * 15 '分数の幅
                                                                                            moziko2 += s1.ToString.Length
                                                                                        Else
                                                                                            '****************整列位置調整
                                                                                            '分数表示
                                                                                            If s1.ToString.Length < s2.ToString.Length Then

                                                                                                ' When the denominator is longer, xxx shifts the
                                                                                                ' numerator right by half the length difference at
                                                                                                ' 14 pixels per character, which centres it over the
                                                                                                ' denominator. Example: 1 over x+1 gives xxx = 14.
                                                                                                xxx = (s2.ToString.Length - s1.ToString.Length) * 7

                                                                                                ' pic1 starts 5 pixels into the fraction. With xxx
                                                                                                ' added at draw time, it walks across the numerator
                                                                                                ' row, 12 pixels above yy.
                                                                                                pic1 = xx + gx + 5
                                                                                                pic2 = 0
                                                                                                pic3 = 0
                                                                                                pic5 = 0
                                                                                                dataxk = 0
                                                                                                pic4 = 0

                                                                                                For j = 0 To s1.Length - 1

                                                                                                    ' For a √ in the numerator, the next character
                                                                                                    ' starts 17 pixels on, and linexx marks that point
                                                                                                    ' as the start of the root bar.
                                                                                                    If s1.Substring(j, 1) = "√" Then
                                                                                                        g.DrawString("√", fnt, Brushes.Black, CSng(pic1 + xxx), CSng(yy - 12))
                                                                                                        pic3 = pic1 + 15 + 5
                                                                                                        pic1 = pic1 + 15 + 2
                                                                                                        pic2 = 6
                                                                                                        dataxk = 2
                                                                                                        linexx = pic1
                                                                                                        ' iDI counts the characters from the first √ to the
                                                                                                        ' end of the numerator, the √ included. For example,
                                                                                                        ' s1 = "√2" gives iDI = 2.
                                                                                                        iDI = s1.Length - s1.IndexOf("√")
                                                                                                    Else
                                                                                                        ' Æ stacks + and - in the numerator, 14 pixels wide.
                                                                                                        If s1.Substring(j, 1) = "Æ" Then
                                                                                                            g.DrawString("+", fnt, Brushes.Black, CSng(pic1 + xxx), CSng(yy - 14))
                                                                                                            g.DrawString("-", fnt, Brushes.Black, CSng(pic1 + xxx), CSng(yy - 4))
                                                                                                            pic1 = pic1 + 14
                                                                                                        Else
                                                                                                            ' ^ draws a small 2 nudged 4 pixels right, taking 10
                                                                                                            ' pixels.
                                                                                                            If s1.Substring(j, 1) = "^" Then

                                                                                                                g.DrawString("2", fntt, Brushes.Black, CSng(pic1 + xxx + 4), CSng(yy - 12))

                                                                                                                pic1 = pic1 + 10
                                                                                                            Else

                                                                                                                ' Letters are drawn in fntcc 3 pixels higher than
                                                                                                                ' other characters in fnt, and both advance 14
                                                                                                                ' pixels.
                                                                                                                If s1.Substring(j, 1) >= CChar("a") And s1.Substring(j, 1) <= CChar("z") Then
                                                                                                                    g.DrawString(s1.Substring(j, 1), fntcc, Brushes.Black, CSng(pic1 + xxx), CSng(yy - 12 - 5 + 2))
                                                                                                                Else
                                                                                                                    g.DrawString(s1.Substring(j, 1), fnt, Brushes.Black, CSng(pic1 + xxx), CSng(yy - 12))
                                                                                                                End If

                                                                                                                pic1 = pic1 + 14
                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                    If pic2 = 6 Then
                                                                                                        If s1.Substring(j, 1) = "+" Or s1.Substring(j, 1) = "-" Then
                                                                                                            pic4 = pic1 + 5 - 14
                                                                                                        End If
                                                                                                    End If
                                                                                                Next

                                                                                                ' The root bar starts at the radicand (linexx plus
                                                                                                ' the centring shift), 11 pixels above yy, and spans
                                                                                                ' 15 pixels per character counted in iDI, less 7.
                                                                                                ' Example: √2 over a three-character denominator has
                                                                                                ' xxx = 7 and iDI = 2, so the bar runs 23 pixels
                                                                                                ' from linexx + 7.
                                                                                                If s1.IndexOf("√") >= 0 Then
                                                                                                    'root行
                                                                                                    g.DrawLine(pen1b, linexx + xxx, yy - 11, linexx + xxx + 15 * iDI - 7, yy - 11)
                                                                                                End If

                                                                                                '分子の下書

                                                                                                For n = 0 To s2.Length - 1
                                                                                                    ' Denominator characters are spaced 15 pixels apart,
                                                                                                    ' starting 5 pixels into the fraction, below the
                                                                                                    ' bar. Letters go in fntcc at yy + 8, and the small
                                                                                                    ' 2 for ^ at yy + 13.
                                                                                                    If s2.Substring(n, 1) >= CChar("a") And s2.Substring(n, 1) <= CChar("z") Then

                                                                                                        g.DrawString(s2.Substring(n, 1), fntcc, Brushes.Black, CSng(xx + gx + 5 + 15 * n) _
                                                                                                              , CSng(23 + yy - 12 - 5 + 2))

                                                                                                    Else
                                                                                                        If s2.Substring(n, 1) = "^" Then
                                                                                                            g.DrawString("2", fntt, Brushes.Black, CSng(xx + gx + 5 + 15 * n) _
                                                                                                                  , CSng(23 + yy - 12 + 2))
                                                                                                        Else
                                                                                                            ' ß and á draw a √ lowered to yy + 15 and start a
                                                                                                            ' bar at yy + 16, 10 pixels into the next character
                                                                                                            ' slot. The bar is 10 pixels long for ß and 25 for
                                                                                                            ' á.
                                                                                                            If s2.Substring(n, 1) = "ß" Then

                                                                                                                'ルート
                                                                                                                g.DrawString("√", fnt, Brushes.Black, CSng(xx + gx + 5 + 15 * n) _
                                                                                                                        , CSng(23 + yy - 8))

                                                                                                                ' Setting mo3a drops the characters that follow, in
                                                                                                                ' this and later denominators, to the height under
                                                                                                                ' the root bar.
                                                                                                                mo3a = True

                                                                                                                g.DrawLine(pen1b, xx + gx + 15 + 15 * (n + 1) _
                                                                                                                      , 25 + yy - 9, xx + gx + 15 + 15 * (n + 1) + 10 _
                                                                                                                      , 25 + yy - 9)
                                                                                                            Else
                                                                                                                If s2.Substring(n, 1) = "á" Then
                                                                                                                    'ルート
                                                                                                                    g.DrawString("√", fnt, Brushes.Black, CSng(xx + gx + 5 + 15 * n) _
                                                                                                                            , CSng(23 + yy - 8))

                                                                                                                    mo3a = True

                                                                                                                    g.DrawLine(pen1b, xx + gx + 15 + 15 * (n + 1) _
                                                                                                                          , 25 + yy - 9, xx + gx + 15 + 15 * (n + 1) + 25 _
                                                                                                                          , 25 + yy - 9)

                                                                                                                Else

                                                                                                                    ' Plain denominator characters go at yy + 11 while
                                                                                                                    ' mo3a is False, and at yy + 15 once a root marker
                                                                                                                    ' or Þ has set it.
                                                                                                                    If mo3a = False Then
                                                                                                                        g.DrawString(s2.Substring(n, 1), fnt, Brushes.Black, CSng(xx + gx + 5 + 15 * n) _
                                                                                                                              , CSng(23 + yy - 12))
                                                                                                                        g.DrawString(s2.Substring(n, 1), fnt, Brushes.Black, CSng(xx + gx + 5 + 15 * n) _
                                                                                                                              , CSng(23 + yy - 12))
                                                                                                                    Else

                                                                                                                        'ルート
                                                                                                                        g.DrawString(s2.Substring(n, 1), fnt, Brushes.Black, CSng(xx + gx + 5 + 15 * n) _
                                                                                                                              , CSng(23 + yy - 8))
                                                                                                                    End If

                                                                                                                End If
                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                Next

                                                                                                ' The bar width is 13 pixels per denominator
                                                                                                ' character plus 5. The bar is drawn 13 pixels below
                                                                                                ' yy, starting 5 pixels into the fraction.
                                                                                                dataxk = s2.ToString.Length * 13 + 5
                                                                                                g.DrawLine(pen1b, xx + gx + 5, 25 + yy - 12 _
                                                                                                      , xx + gx + dataxk + 13, 25 + yy - 12)

                                                                                                ' The pen moves past the bar by its width plus 12,
                                                                                                ' and the fraction counts the denominator length
                                                                                                ' plus one units. Example: x+1 gives dataxk = 44, a
                                                                                                ' bar from gx + 5 to gx + 57 and an advance of 56.
                                                                                                gx = gx + dataxk + 7 + 5
                                                                                                moziko2 += s2.ToString.Length + 1

                                                                                            Else
                                                                                                ' When the numerator is at least as long, the
                                                                                                ' denominator gets xxx instead: half the length
                                                                                                ' difference at 14 pixels per character. The
                                                                                                ' numerator starts at pic1 with no shift.
                                                                                                xxx = (s1.ToString.Length - s2.ToString.Length) * 7

                                                                                                pic1 = xx + gx + 5

                                                                                                ' The root state is cleared here because these
                                                                                                ' variables may still hold values from an earlier
                                                                                                ' fraction in this call. pic2 and dataxk set the bar
                                                                                                ' length and the denominator offset below.
                                                                                                pic2 = 0
                                                                                                pic3 = 0
                                                                                                pic5 = 0
                                                                                                dataxk = 0
                                                                                                pic4 = 0
                                                                                                For n = 0 To s1.Length - 1
                                                                                                    ' A √ here records pic3, 20 pixels past the √, as
                                                                                                    ' the bar's left end. It sets pic2 to 6 and dataxk
                                                                                                    ' to 2, the extra shift given to the denominator.
                                                                                                    If s1.Substring(n, 1) = "√" Then
                                                                                                        g.DrawString("√", fnt, Brushes.Black, CSng(pic1), CSng(yy - 12))
                                                                                                        pic3 = pic1 + 15 + 5
                                                                                                        pic1 = pic1 + 15 + 2
                                                                                                        pic2 = 6
                                                                                                        dataxk = 2
                                                                                                    Else
                                                                                                        If s1.Substring(n, 1) = "Æ" Then
                                                                                                            g.DrawString("+", fnt, Brushes.Black, CSng(pic1), CSng(yy - 14))
                                                                                                            g.DrawString("-", fnt, Brushes.Black, CSng(pic1), CSng(yy - 4))
                                                                                                            pic1 = pic1 + 14
                                                                                                        Else
                                                                                                            If s1.Substring(n, 1) = "^" Then
                                                                                                                g.DrawString("2", fntt, Brushes.Black, CSng(pic1 + 4), CSng(yy - 12))

                                                                                                                pic1 = pic1 + 10
                                                                                                            Else

                                                                                                                If s1.Substring(n, 1) >= CChar("a") And s1.Substring(n, 1) <= CChar("z") Then
                                                                                                                    ' Letters sit 5 pixels above the other numerator
                                                                                                                    ' characters in this layout. Every character
                                                                                                                    ' advances 14 pixels except the small 2 for ^, which
                                                                                                                    ' takes 10.
                                                                                                                    g.DrawString(s1.Substring(n, 1), fntcc, Brushes.Black, CSng(pic1), CSng(yy - 12 - 5))
                                                                                                                Else
                                                                                                                    g.DrawString(s1.Substring(n, 1), fnt, Brushes.Black, CSng(pic1), CSng(yy - 12))
                                                                                                                End If

                                                                                                                pic1 = pic1 + 14
                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                    ' After a √, each + or - moves pic4 to 5 pixels
                                                                                                    ' right of where that sign was drawn, so the last
                                                                                                    ' such sign decides where the bar may stop.
                                                                                                    If pic2 = 6 Then

                                                                                                        If s1.Substring(n, 1) = "+" Or s1.Substring(n, 1) = "-" Then
                                                                                                            pic4 = pic1 + 5 - 14
                                                                                                        End If
                                                                                                    End If
                                                                                                Next
                                                                                                ' The bar ends at pic4 when a sign followed the √,
                                                                                                ' and otherwise at pic5, 5 pixels past the
                                                                                                ' numerator. Example: √3+1 starting at P puts the
                                                                                                ' bar from P + 20 to P + 36, over the 3 alone.
                                                                                                If pic2 = 6 Then
                                                                                                    pic5 = pic1 + 5
                                                                                                    If pic5 > pic4 And pic4 > 0 Then
                                                                                                        g.DrawLine(pen1b, pic3 _
                                                                                                              , yy - 11, pic4 _
                                                                                                              , yy - 11) '外枠
                                                                                                    Else
                                                                                                        g.DrawLine(pen1b, pic3 _
                                                                                                              , yy - 11, pic5 _
                                                                                                              , yy - 11) '外枠
                                                                                                    End If
                                                                                                End If

                                                                                                ' Denominator characters use the same glyph rules as
                                                                                                ' the other layout. They are shifted right by xxx
                                                                                                ' and by dataxk, which is 2 after a numerator root
                                                                                                ' and 0 otherwise.
                                                                                                For n = 0 To s2.Length - 1
                                                                                                    If s2.Substring(n, 1) >= CChar("a") And s2.Substring(n, 1) <= CChar("z") Then

                                                                                                        g.DrawString(s2.Substring(n, 1), fntcc, Brushes.Black, CSng(xx + gx + 5 + xxx + dataxk + (15) * n) _
                                                                                                              , CSng(23 + yy - 12 - 5 + 2))

                                                                                                    Else
                                                                                                        If s2.Substring(n, 1) = "^" Then
                                                                                                            g.DrawString("2", fntt, Brushes.Black, CSng(xx + gx + 5 + xxx + dataxk + (15) * n) _
                                                                                                                  , CSng(23 + yy - 12 + 2))
                                                                                                        Else
                                                                                                            If s2.Substring(n, 1) = "ß" Then

                                                                                                                'ルート
                                                                                                                g.DrawString("√", fnt, Brushes.Black, CSng(xx + gx + 5 + xxx + dataxk + (15) * n) _
                                                                                                                        , CSng(23 + yy - 8))

                                                                                                                ' The ß and á roots keep the same bar geometry as in
                                                                                                                ' the other layout, offset by xxx and dataxk.
                                                                                                                mo3a = True

                                                                                                                g.DrawLine(pen1b, xx + gx + 15 + xxx + dataxk + 15 * (n + 1) _
                                                                                                                      , 25 + yy - 9, xx + gx + 15 + xxx + dataxk + 15 * (n + 1) + 10 _
                                                                                                                      , 25 + yy - 9)
                                                                                                            Else

                                                                                                                If s2.Substring(n, 1) = "á" Then
                                                                                                                    'ルート
                                                                                                                    g.DrawString("√", fnt, Brushes.Black, CSng(xx + gx + 5 + xxx + dataxk + (15) * n) _
                                                                                                                            , CSng(23 + yy - 8))

                                                                                                                    mo3a = True
                                                                                                                    g.DrawLine(pen1b, xx + gx + 15 + xxx + dataxk + 15 * (n + 1) _
                                                                                                                          , 25 + yy - 9, xx + gx + 15 + xxx + dataxk + 15 * (n + 1) + 25 _
                                                                                                                          , 25 + yy - 9)
                                                                                                                Else

                                                                                                                    If mo3a = False Then
                                                                                                                        g.DrawString(s2.Substring(n, 1), fnt, Brushes.Black, CSng(xx + gx + 5 + xxx + dataxk + (15) * n) _
                                                                                                                              , CSng(23 + yy - 12))
                                                                                                                    Else
                                                                                                                        'ルート

                                                                                                                        g.DrawString(s2.Substring(n, 1), fnt, Brushes.Black, CSng(xx + gx + 5 + xxx + dataxk + (15) * n) _
                                                                                                                              , CSng(23 + yy - 8))
                                                                                                                    End If
                                                                                                                End If
                                                                                                            End If
                                                                                                        End If
                                                                                                    End If
                                                                                                Next
                                                                                                ' dataxk is now reused as the bar width: 14 pixels
                                                                                                ' per numerator character plus 5.
                                                                                                dataxk = s1.ToString.Length * 14 + 5

                                                                                                ' The bar is lengthened by pic2 when the numerator
                                                                                                ' has a root.
                                                                                                g.DrawLine(pen1b, xx + gx + 5, 25 + yy - 12 _
                                                                                                      , xx + gx + dataxk + 7 + pic2, 25 + yy - 12)

                                                                                                ' The pen advance works out to dataxk + 7 + pic2.
                                                                                                ' Example: √3+1 over 2 gives xxx = 21, dataxk = 61,
                                                                                                ' a bar from gx + 5 to gx + 74 and an advance of 74.
                                                                                                gx = gx + dataxk + 7 + 5 + pic2 - 5
                                                                                                ' The fraction counts the numerator length plus one
                                                                                                ' units toward wrapping.
                                                                                                moziko2 += s1.ToString.Length + 1
                                                                                            End If

                                                                                        End If
                                                                                    End If

                                                                                Else '*************************通常文字

                                                                                    ' Any other character is drawn in fnt at the row
                                                                                    ' top, and its size depends on how LenB compares
                                                                                    ' with its length.
                                                                                    g.DrawString(Strings.Left(st, 1), fnt, Brushes.Black, CSng(xx + gx), CSng(yy))

                                                                                    ' When LenB equals the length, the glyph is 14
                                                                                    ' pixels wide and counts one unit. Otherwise it
                                                                                    ' counts two units.
                                                                                    If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                                                                                        gx = gx + 14
                                                                                        moziko2 = moziko2 + 1
                                                                                    Else
                                                                                        If Strings.Left(st, 1) = "°" Then
                                                                                            '°は下付き文字

                                                                                            gx = gx + 14 + 2 - 4
                                                                                        Else
                                                                                            ' Characters in the two-unit case other than ° take
                                                                                            ' 28 pixels; ° takes 14 + 2 - 4 = 12.
                                                                                            gx = gx + 14 * 2

                                                                                        End If

                                                                                        moziko2 = moziko2 + 2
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
            ' This wrap test runs after every pass, checking units against su * 2 and width
            ' against 27 pixels per su. Example: su = 10 wraps once 20 units are used or gx
            ' exceeds 270.
            If moziko2 >= su * 2 Or gx > 27 * su Then

                ' The current character is still at index 1 of st, so Mid(st, 2, 1) is the next
                ' one. A following comma or full stop, in any of the four listed forms, is drawn
                ' at the end of this row so it does not open the next row.
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, CSng(xx + gx), CSng(yy))
                    ' Appending a space and then removing the current character shifts the
                    ' punctuation to the front, so the end-of-pass removal drops it while st keeps
                    ' its length.
                    st = st + " "
                    st = st.Remove(0, 1)
                End If

                '2022/12/1
                j = gx
                ' The new row starts with no units and no offset, one row pitch lower.
                moziko2 = 0
                yy = yy + moziko2ku

                gx = 0

            End If
            ' Drops the character just handled. For multi-character forms, this is the closing
            ' marker left at the front of st.
            st = st.Remove(0, 1)

        Next

        ' The Graphics made from face is disposed before face itself; both were created in this
        ' call.
        tempGraphics.Dispose()
        face.Dispose()

    End Sub

End Class
