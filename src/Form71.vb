''' <summary>
''' Builds a printable worksheet of 32 fill-in-the-blank geometry statements in random order,
''' drawing them in two numbered columns onto a 1300×1935 bitmap shown in PictureBox1. mon shuffles
''' the statement numbers into kd, then lays out each statement through gyou2, which renders one
''' string character by character with inline markup, wraps it, and advances by fixed pixel widths.
''' Row bookkeeping uses kota, the row count of each statement, so the left column fills before the
''' right one starts. The shared bitmap img is cleared and redrawn on every mon call, and printing
''' and clipboard copy both take PictureBox1.Image, so they reflect the latest draw.
''' </summary>
Public Class Form71

    Public canvas As New Bitmap(1300, 1935) ' 描画先とするImageオブジェクト
    Public gc As Graphics = Graphics.FromImage(canvas) ' ImageオブジェクトのGraphicsオブジェクト

    ''' <summary>
    ''' Page bitmap that mon clears and draws every statement onto, through g; it is the image
    ''' PictureBox1 shows, prints and copies.
    ''' </summary>
    Dim img As New Bitmap(1300, 1935)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim img2 As New Bitmap(440, 540)
    Dim g2 As Graphics = Graphics.FromImage(img2)
    ''' <summary>
    ''' Strip-sized target that gyou23 draws into, through g3.
    ''' </summary>
    Dim img3 As New Bitmap(1030, 91)
    Dim g3 As Graphics = Graphics.FromImage(img3)
    Dim img4 As New Bitmap(400, 50)
    Dim g4 As Graphics = Graphics.FromImage(img4)

    Dim pic As New Bitmap(600, 600)
    Dim pg As Graphics = Graphics.FromImage(pic)
    Dim fnts As New Font("ＭＳ Ｐ明朝", 16)
    ''' <summary>
    ''' Main text font for Japanese text and digits in the layout routines, which advance by fixed
    ''' pixel widths rather than measuring this font.
    ''' </summary>
    Dim fnt As New Font("ＭＳ 明朝", 20)
    Dim fntc As New Font("Times New Roman", 26)
    ''' <summary>
    ''' Italic font for lowercase Latin letters, drawn 6 px higher than fnt text to sit on the same
    ''' line.
    ''' </summary>
    Dim fntcc As New Font("Times New Roman", 23, FontStyle.Italic)
    Dim fnt1 As New Font("ＭＳ Ｐゴシック", 20)
    ''' <summary>
    ''' Small font for the superscript digits produced by ^ and ~.
    ''' </summary>
    Dim fntt As New Font("ＭＳ Ｐゴシック", 12)
    Dim fnte As New Font("Times New Roman", 32, FontStyle.Italic)
    Dim pen1b As New Pen(Color.Black, 1)
    Dim pen2b As New Pen(Color.Black, 2)
    Dim pen3b As New Pen(Color.Black, 3)
    Dim pen4b As New Pen(Color.Black, 4)
    Dim hpen As New Pen(Color.Black, 1)
    Dim npen As New Pen(Color.Black, 1)

    Dim pen1r As New Pen(Color.Red, 1)
    Dim rnd As New Random
    ''' <summary>
    ''' kd(n) is the statement number printed as item n; kd(0) stays 0 as a sentinel that no draw
    ''' from 1 to 32 can match.
    ''' </summary>
    Public kd(50) As Integer
    ''' <summary>
    ''' stkota(i) is the answer line for statement i, so the answer to printed item n is
    ''' stkota(kd(n)); mon fills it.
    ''' </summary>
    Public stkota(35) As String

    ''' <summary>
    ''' Shift_JIS byte count; the layout routines treat a character as half-width when this equals
    ''' its char count (1) and as full-width when it is 2.
    ''' </summary>
    Public Shared Function LenB(stTarget As String) As Integer

        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)

    End Function
    ''' <summary>
    ''' Returns the last iLength chars, or the whole string when it is shorter.
    ''' </summary>
    Public Shared Function sRight(stTarget As String, iLength As Integer) As String
        If iLength <= stTarget.Length Then
            Return stTarget.Substring(stTarget.Length - iLength)
        Else
            Return stTarget
        End If
    End Function

    ''' <summary>
    ''' Returns the first iLength chars, or the whole string when it is shorter.
    ''' </summary>
    Public Shared Function sLeft(stTarget As String, iLength As Integer) As String
        If iLength <= stTarget.Length Then
            Return stTarget.Substring(0, iLength)
        Else
            Return stTarget
        End If
    End Function

    ''' <summary>
    ''' Draws st from the top-left of img, one character per pass, wrapping once more than su*2
    ''' half-width units are used; lowercase letters are italic and ^ becomes a superscript 2.
    ''' Half-width glyphs advance 15 px and count 1, full-width ones 28 px and count 2.
    ''' </summary>
    Public Sub gyou(st As String, ByVal su As Integer)
        Dim x, y, w, c, asc As Integer

        Dim ht As Integer = 40
        Dim k As Integer
        w = 0
        c = 0
        y = 0
        ' The bound is fixed at st.Length on entry; each pass removes the first char, so st
        ' shrinks while the loop count does not.
        For k = 1 To st.Length

            If Strings.Left(st, 1) >= "a" And Strings.Left(st, 1) <= "z" Then
                g.DrawString(Strings.Left(st, 1), fntcc, System.Drawing.Brushes.Black, w, y - 6)
                w += 15
                c += 1
            Else
                If Strings.Left(st, 1) = "^" Then
                    g.DrawString("2", fntt, System.Drawing.Brushes.Black, w + 3, y)
                    w += 12
                    c += 1
                Else
                    g.DrawString(Strings.Left(st, 1), fnt, System.Drawing.Brushes.Black, w, y)
                    If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                        w += 15
                        c += 1
                    Else
                        w += 28
                        c += 2
                    End If
                End If
            End If
            ' At a wrap, a following full stop or comma is drawn at the end of the current line
            ' instead of starting the next one.
            If c > (su * 2) Then
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g.DrawString(Mid(st, 2, 1), fnt, System.Drawing.Brushes.Black, w, y)
                    ' Two chars leave st in this pass (the current one here, the punctuation at
                    ' the loop end), so one space is added to keep enough chars for the fixed loop
                    ' count.
                    st = st & " "
                    st = st.Remove(0, 1)
                End If
                x = w
                c = 0
                y += ht
                w = 0
            End If
            st = st.Remove(0, 1)
        Next
    End Sub
    Public Sub gyou2(ByVal xx As Integer, ByVal yy As Integer, st As String, ByVal su As Integer)
        Dim x, y, c, asc As Integer

        Dim ht As Integer = 40
        Dim k As Integer
        ' Shifts the baseline down 12 px so a fraction numerator, drawn at yy - 12, lands on the
        ' caller's y.
        yy = 12 + yy
        x = 0
        c = 0
        Dim p, i As Integer, top As String, fra As String, bottom As String
        Dim k2, k3 As Integer
        Dim top2, bottom2, l, m As String

        ' Markup that consumes several chars in one pass pads st with spaces, so the remaining
        ' fixed passes still have chars to remove; they draw as blanks past the text.
        For k = 1 To st.Length

            If Strings.Left(st, 1) >= "a" And Strings.Left(st, 1) <= "z" Then
                g.DrawString(Strings.Left(st, 1), fntcc, System.Drawing.Brushes.Black, xx + x, yy - 6)
                ' m and w advance 22 px instead of 15, giving these two letters more room than the
                ' other italic letters.
                If Strings.Left(st, 1) = "m" Or Strings.Left(st, 1) = "w" Then
                    x += 22
                Else
                    x += 15
                End If
                c += 1

            Else
                If Strings.Left(st, 1) = "~" Then
                    g.DrawString("3", fntt, System.Drawing.Brushes.Black, xx + x + 3, yy)
                    x += 12
                    c += 1
                Else
                    If Strings.Left(st, 1) = "@" Then
                        ' @text@ draws the enclosed text as one string. Example: for "@AB@C",
                        ' after removing the first mark p = 2, bottom2 = "AB", and st keeps "@C"
                        ' plus padding, so the loop-end Remove drops the closing mark.
                        st = st.Remove(0, 1) & "   "
                        p = st.IndexOf("@")
                        bottom2 = Strings.Left(st, p)
                        m = ""
                        For i = 1 To bottom2.Length + 2
                            m &= " "
                        Next
                        st = st.Remove(0, p) & m
                        g.DrawString(bottom2, fnt, System.Drawing.Brushes.Black, xx + x + 3, yy)
                        ' The run advances 16 px and counts 1 per char whatever each char's width.
                        x += bottom2.Length * 16
                        c += bottom2.Length

                    Else
                        If Strings.Left(st, 1) = "&" Then
                            ' A plus drawn 2 px up and a minus 8 px down at the same x stack into
                            ' a plus-minus sign.
                            g.DrawString("+", fnt, System.Drawing.Brushes.Black, xx + x + 3, yy - 2)
                            g.DrawString("-", fnt, System.Drawing.Brushes.Black, xx + x + 3, yy + 8)
                            x += 17
                            c += 1
                        Else
                            If Strings.Left(st, 1) = "^" Then
                                g.DrawString("2", fntt, System.Drawing.Brushes.Black, xx + x + 3, yy)
                                x += 12
                                c += 1
                            Else
                                If Strings.Left(st, 1) = "#" Then
                                    ' Example "#3/4#": after removing the first mark, p = 1 and
                                    ' top = "3"; st then starts "4#", so p = 1, fra = "4", and the
                                    ' closing mark stays in front for the loop-end Remove. Both
                                    ' paddings add spaces for the chars consumed beyond this one
                                    ' pass.
                                    st = st.Remove(0, 1) & " "
                                    p = st.IndexOf("/")
                                    top = Strings.Left(st, p)
                                    st = st.Remove(0, p + 1) & "   　  " & New String(" "c, p)
                                    p = st.IndexOf("#")
                                    fra = Strings.Left(st, p)
                                    st = st.Remove(0, p) & "    　 " & New String(" "c, p)
                                    ' A numerator of "0" is drawn as a plain 0 and a denominator
                                    ' of "1" as the numerator alone; these are exact string
                                    ' comparisons, so "00" or "01" still take the stacked path.
                                    If top = "0" Then
                                        g.DrawString("0", fnt, System.Drawing.Brushes.Black, xx + x, yy)
                                        x += 15
                                        c += 1
                                    Else
                                        If fra = "1" Then
                                            g.DrawString(top, fnt, System.Drawing.Brushes.Black, xx + x, yy)
                                            x += top.Length * 15
                                            c += top.ToString.Length
                                        Else
                                            ' Stacked fraction: the shorter part shifts right 7 px
                                            ' per extra digit to centre it, and the bar spans 13
                                            ' px per digit of the longer part plus 5. Example
                                            ' 1/12: k3 = 7, top at x+12, bar from x+5 to x+38, x
                                            ' advances 43 px and c by 3.
                                            If top.ToString.Length < fra.ToString.Length Then
                                                k3 = ((fra.ToString.Length - top.ToString.Length) * 7)
                                                g.DrawString(top.ToString, fnt, System.Drawing.Brushes.Black, xx + x + 5 + k3, yy - 12)
                                                g.DrawString(fra.ToString, fnt, System.Drawing.Brushes.Black, xx + x + 5, yy - 12 + 23)
                                                k2 = (fra.ToString.Length * 13) + 5
                                                g.DrawLine(pen1b, xx + x + 5, yy - 12 + 25, xx + x + k2 + 7, yy - 12 + 25)
                                                x += k2 + 7 + 5
                                                c += fra.ToString.Length + 1

                                            Else
                                                k3 = ((top.ToString.Length - fra.ToString.Length) * 7)
                                                g.DrawString(top.ToString, fnt, System.Drawing.Brushes.Black, xx + x + 5, yy - 12)
                                                g.DrawString(fra.ToString, fnt, System.Drawing.Brushes.Black, xx + x + 5 + k3, yy - 12 + 23)
                                                k2 = (top.ToString.Length * 13) + 5
                                                g.DrawLine(pen1b, xx + x + 5, yy - 12 + 25, xx + x + k2 + 7, yy - 12 + 25)
                                                x += k2 + 7 + 5
                                                c += top.ToString.Length + 1
                                            End If
                                        End If
                                    End If
                                Else
                                    g.DrawString(Strings.Left(st, 1), fnt, System.Drawing.Brushes.Black, xx + x, yy)
                                    ' Half-width chars advance 14 px here, against 15 in gyou and
                                    ' gyou23.
                                    If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                                        x += 14
                                        c += 1
                                    Else
                                        ' The degree sign is two bytes in Shift_JIS, so it counts
                                        ' 2 like a full-width char but advances only 12 px.
                                        If Strings.Left(st, 1) = "°" Then
                                            x += 12
                                        Else
                                            x += 28
                                        End If
                                        c += 2
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' Wraps when the half-width count reaches su*2 or the pen passes 27 px per unit of su.
            ' With su = 20, nineteen full-width chars give c = 38 and x = 532, and the twentieth
            ' gives c = 40 and x = 560, so a line holds 20.
            If c >= (su * 2) Or x > 27 * su Then
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g.DrawString(Mid(st, 2, 1), fnt, System.Drawing.Brushes.Black, xx + x, yy)
                    st = st & " "
                    st = st.Remove(0, 1)
                End If
                y = x
                c = 0
                yy += ht
                x = 0
            End If
            st = st.Remove(0, 1)
        Next
    End Sub
    ''' <summary>
    ''' Same layout and markup as gyou2, but drawing into img3 through g3; every half-width char, m
    ''' and w included, advances 15 px, and the degree sign gets no narrower advance.
    ''' </summary>
    Public Sub gyou23(ByVal xx As Integer, ByVal yy As Integer, st As String, ByVal su As Integer)
        Dim x, y, c, asc As Integer

        Dim ht As Integer = 40
        Dim k As Integer
        yy = 12 + yy
        x = 0
        c = 0
        Dim p, i As Integer, top As String, fra As String, bottom As String
        Dim k2, k3 As Integer
        Dim top2, bottom2, l, m As String

        For k = 1 To st.Length

            If Strings.Left(st, 1) >= "a" And Strings.Left(st, 1) <= "z" Then
                g3.DrawString(Strings.Left(st, 1), fntcc, System.Drawing.Brushes.Black, xx + x, yy - 6)
                x += 15
                c += 1

            Else
                If Strings.Left(st, 1) = "~" Then
                    g3.DrawString("3", fntt, System.Drawing.Brushes.Black, xx + x + 3, yy)
                    x += 12
                    c += 1
                Else
                    If Strings.Left(st, 1) = "@" Then
                        st = st.Remove(0, 1) & "   "
                        p = st.IndexOf("@")
                        bottom2 = Strings.Left(st, p)
                        m = ""
                        For i = 1 To bottom2.Length + 2
                            m &= " "
                        Next
                        st = st.Remove(0, p) & m
                        g3.DrawString(bottom2, fnt, System.Drawing.Brushes.Black, xx + x + 3, yy)
                        x += bottom2.Length * 16
                        c += bottom2.Length

                    Else
                        If Strings.Left(st, 1) = "&" Then
                            g3.DrawString("+", fnt, System.Drawing.Brushes.Black, xx + x + 3, yy - 2)
                            g3.DrawString("-", fnt, System.Drawing.Brushes.Black, xx + x + 3, yy + 8)
                            x += 17
                            c += 1
                        Else
                            If Strings.Left(st, 1) = "^" Then
                                g3.DrawString("2", fntt, System.Drawing.Brushes.Black, xx + x + 3, yy)
                                x += 12
                                c += 1
                            Else
                                If Strings.Left(st, 1) = "#" Then
                                    st = st.Remove(0, 1) & " "
                                    p = st.IndexOf("/")
                                    top = Strings.Left(st, p)
                                    st = st.Remove(0, p + 1) & "   　  " & New String(" "c, p)
                                    p = st.IndexOf("#")
                                    fra = Strings.Left(st, p)
                                    st = st.Remove(0, p) & "    　 " & New String(" "c, p)
                                    If top = "0" Then
                                        g3.DrawString("0", fnt, System.Drawing.Brushes.Black, xx + x, yy)
                                        x += 15
                                        c += 1
                                    Else
                                        If fra = "1" Then
                                            g3.DrawString(top, fnt, System.Drawing.Brushes.Black, xx + x, yy)
                                            x += top.Length * 15
                                            c += top.ToString.Length
                                        Else
                                            If top.ToString.Length < fra.ToString.Length Then
                                                k3 = ((fra.ToString.Length - top.ToString.Length) * 7)
                                                g3.DrawString(top.ToString, fnt, System.Drawing.Brushes.Black, xx + x + 5 + k3, yy - 12)
                                                g3.DrawString(fra.ToString, fnt, System.Drawing.Brushes.Black, xx + x + 5, yy - 12 + 23)
                                                k2 = (fra.ToString.Length * 13) + 5
                                                g3.DrawLine(pen1b, xx + x + 5, yy - 12 + 25, xx + x + k2 + 7, yy - 12 + 25)
                                                x += k2 + 7 + 5
                                                c += fra.ToString.Length + 1

                                            Else
                                                k3 = ((top.ToString.Length - fra.ToString.Length) * 7)
                                                g3.DrawString(top.ToString, fnt, System.Drawing.Brushes.Black, xx + x + 5, yy - 12)
                                                g3.DrawString(fra.ToString, fnt, System.Drawing.Brushes.Black, xx + x + 5 + k3, yy - 12 + 23)
                                                k2 = (top.ToString.Length * 13) + 5
                                                g3.DrawLine(pen1b, xx + x + 5, yy - 12 + 25, xx + x + k2 + 7, yy - 12 + 25)
                                                x += k2 + 7 + 5
                                                c += top.ToString.Length + 1
                                            End If
                                        End If
                                    End If
                                Else
                                    g3.DrawString(Strings.Left(st, 1), fnt, System.Drawing.Brushes.Black, xx + x, yy)
                                    If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                                        x += 15
                                        c += 1
                                    Else
                                        x += 28
                                        c += 2
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            If c >= (su * 2) Or x > 27 * su Then
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g3.DrawString(Mid(st, 2, 1), fnt, System.Drawing.Brushes.Black, xx + x, yy)
                    st = st & " "
                    st = st.Remove(0, 1)
                End If
                y = x
                c = 0
                yy += ht
                x = 0
            End If
            st = st.Remove(0, 1)
        Next
    End Sub
    ''' <summary>
    ''' Closes Form72 and redraws the sheet with a new random order.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form72.Close()
        mon()
    End Sub
    ''' <summary>
    ''' Rebuilds the whole sheet: fills the statement and answer tables, shuffles the order into kd,
    ''' clears img, and lays out items 1 to 32 in two columns.
    ''' </summary>
    Sub mon()

        ' mon(i) is statement i with lettered blanks; kota(i) is the number of 40 px rows it takes
        ' when gyou2 wraps it at 20 full-width chars, and the column bookkeeping relies on it, so
        ' a changed statement needs its kota changed too.
        Dim mon(35) As String
        Dim kota(35) As Integer
        mon(1) = "２直線が交わるとき，( ア )は等しい。"
        mon(2) = "平行な２直線に１つの直線が交わってできる( ア )や( イ )は等しい。"
        mon(3) = "２直線に１つの直線が交わってできる( ア )，または( イ )が等しければ，その２直線は( ウ )である。"
        mon(4) = "三角形の( ア )の和は( イ )である。"
        mon(5) = "三角形の( ア )は，それと隣り合わない2つの( イ )の和に等しい。"
        mon(6) = "n角形の( ア )の和は( イ )である。"
        mon(7) = "多角形の( ア )の和は( イ )である。"

        mon(8) = "( ア )な図形では，( イ )する( ウ )の長さや( エ )の大きさは等しい。"
        mon(9) = "２つの三角形で，( ア )がそれぞれ等しければ合同である。"
        mon(10) = "２つの三角形で，２組の( ア )と( イ )がそれぞれ等しければ合同である。"
        mon(11) = "２つの三角形で，１組の( ア )と( イ )がそれぞれ等しければ合同である。"
        mon(12) = "二等辺三角形の( ア )は等しい。"
        mon(13) = "二等辺三角形の( ア )の( イ )は，底辺を( ウ )に２等分する。"
        mon(14) = "( ア )が等しい三角形は，それらの角を( イ )とする( ウ )である。"
        mon(15) = "２つの( ア )で，斜辺と１つの( イ )がそれぞれ等しければ( ウ )である。"
        mon(16) = "２つの( ア )で，斜辺と他の( イ )がそれぞれ等しければ( ウ )である。"
        mon(17) = "平行四辺形の( ア )はそれぞれ等しい。(長さ)"
        mon(18) = "平行四辺形の( ア )はそれぞれ等しい。(角度)"
        mon(19) = "平行四辺形の( ア )はそれぞれの( イ )で交わる。"

        mon(20) = "四角形で，( ア )がそれぞれ等しければ( イ )である。(長さ)"
        mon(21) = "四角形で，( ア )がそれぞれ等しければ( イ )である。(角度)"
        mon(22) = "四角形で，( ア )がそれぞれの( イ )で交われば( ウ )である。"
        mon(23) = "四角形で，( ア )が( イ )で( ウ )が等しければ平行四辺形である。"
        mon(24) = "ひし形の( ア )は( イ )に交わる。"
        mon(25) = "長方形の( ア )の( イ )は等しい。"
        mon(26) = "正方形の( ア )は，( イ )に交わり，( ウ )が等しい。"
        mon(27) = "( ア )の定義は，４つの辺が等しい四角形である。"
        mon(28) = "( ア )の定義は，４つの角が等しい四角形である。"
        mon(29) = "( ア )の定義は，４つの辺が等しく，４つの角が等しい四角形である。"
        mon(30) = "( ア )の定義は，２つの辺が等しい三角形である。"
        mon(31) = "( ア )の定義は，( イ )がそれぞれ平行な四角形である。"
        mon(32) = "0°より大きく90°より小さい角を( ア )，90°より大きく180°より小さい角を( イ )という。"

        kota(1) = 1
        kota(2) = 2
        kota(3) = 3
        kota(4) = 1
        kota(5) = 2
        kota(6) = 1
        kota(7) = 1
        kota(8) = 2
        kota(9) = 2
        kota(10) = 2
        kota(11) = 2
        kota(12) = 1
        kota(13) = 2
        kota(14) = 2
        kota(15) = 2
        kota(16) = 2
        kota(17) = 2
        kota(18) = 2
        kota(19) = 2
        kota(20) = 2
        kota(21) = 2
        kota(22) = 2
        kota(23) = 2
        kota(24) = 1
        kota(25) = 1
        kota(26) = 2
        kota(27) = 2
        kota(28) = 2
        kota(29) = 2
        kota(30) = 2
        kota(31) = 2
        kota(32) = 3

        ' Answer text for each statement, indexed like mon, listing the word for each lettered
        ' blank.
        stkota(1) = "ア: 対頂角"
        stkota(2) = "ア: 同位角  イ: 錯角"
        stkota(3) = "ア: 同位角  イ: 錯角  ウ: 平行"

        stkota(4) = "ア: 内角  イ: 180°"
        stkota(5) = "ア: 外角  イ: 内角"
        stkota(6) = "ア: 内角  イ: 180°×(n－2)"
        stkota(7) = "ア: 外角  イ: 360°"

        stkota(8) = "ア: 合同  イ: 対応  ウ: 線分  エ: 角"
        stkota(9) = "ア: ３組の辺"
        stkota(10) = "ア: 辺  イ: その間の角"
        stkota(11) = "ア: 辺  イ: その両端の角"
        stkota(12) = "ア: 底角"
        stkota(13) = "ア: 頂角  イ: 二等分線  ウ: 垂直"
        stkota(14) = "ア: 二つの角  イ: 底角  ウ: 二等辺三角形"
        stkota(15) = "ア: 直角三角形  イ: 鋭角  ウ: 合同"
        stkota(16) = "ア: 直角三角形  イ: １辺  ウ: 合同"

        stkota(17) = "ア: ２組の対辺"
        stkota(18) = "ア: ２組の対角"
        stkota(19) = "ア: 対角線  イ: 中点"
        stkota(20) = "ア: ２組の対辺  イ: 平行四辺形"
        stkota(21) = "ア: ２組の対角  イ: 平行四辺形"
        stkota(22) = "ア: 対角線  イ: 中点  ウ: 平行四辺形"
        stkota(23) = "ア: １組の対辺  イ: 平行  ウ: 長さ"
        stkota(24) = "ア: 対角線  イ: 垂直"
        stkota(25) = "ア: 対角線  イ: 長さ"
        stkota(26) = "ア: 対角線  イ: 垂直  ウ: 長さ"
        stkota(27) = "ア: ひし形"
        stkota(28) = "ア: 長方形"
        stkota(29) = "ア: 正方形"
        stkota(30) = "ア: 二等辺三角形"
        stkota(31) = "ア: 平行四辺形  イ: ２組の対辺"
        stkota(32) = "ア: 鋭角  イ: 鈍角"

        ' img is reused across calls, so the whole page is cleared before drawing.
        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)

        Dim k, m, x As Integer
        Dim h As Integer = 0
        Dim h2 As Integer
        Dim fr As Boolean = True
        ' Column divider at x = 650, where the right column's numbers start.
        g.DrawLine(pen1b, 650, 10, 650, 1925)

        x = 1
        ' Sentinel entry checked by the first comparison of every draw.
        kd(0) = 0

        ' Draws candidates until x reaches 33. A value is stored only when it matches none of
        ' kd(0) to kd(x - 1), so kd(1) to kd(32) ends as an ordering of 1 to 32 with no repeats.
        Do
            '已往の数値チェック
            Dim h0 As Integer = 0
            ' k counts how many of kd(0) to kd(x - 1) equal the candidate m.
            k = 0
            '未使用ナンバー決定
            m = rnd.Next(1, 33)
            Do
                If kd(h0) = m Then
                    k += 1
                End If
                h0 += 1
            Loop Until h0 = x
            ' Only an unseen candidate is stored and advances x; a repeat is discarded and another
            ' number drawn.
            If k = 0 Then
                '値代入
                kd(x) = m
                x += 1
            End If

        Loop Until x = 33
        If fr = True Then
            Dim n As Integer
            Dim h1 As Integer
            ' Left column: each item takes its kota rows plus one blank row; once h reaches 46
            ' rows (1840 px of the 1935 px page), the next item number goes into h1 and the right
            ' column starts there.
            For n = 1 To 20
                gyou2(0, 40 * h, n.ToString & ".", 5)
                gyou2(50, 40 * h, mon(kd(n)), 20)
                h += kota(kd(n)) + 1
                If h >= 46 Then
                    h1 = n + 1
                    Exit For
                End If
            Next


            ' Row counter restarts so the right column begins at the top of the page.
            h = 0

            ' The right column runs from h1 to item 32 with no height check.
            For h2 = h1 To 32
                gyou2(650, 40 * h, h2.ToString & ".", 5)
                gyou2(700, 40 * h, mon(kd(h2)), 20)
                h += kota(kd(h2)) + 1
            Next
        End If
        ' Showing img makes it the source for printing and clipboard copy.
        PictureBox1.Image = img
    End Sub


    ''' <summary>
    ''' Shows the printer dialog and then page setup; printing starts only if both return OK.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim pd As New System.Drawing.Printing.PrintDocument()

        '印刷イベントハンドラを追加
        AddHandler pd.PrintPage, New _
           System.Drawing.Printing.PrintPageEventHandler(AddressOf pd_PrintPage)

        Dim dr As DialogResult
        'プリンタの選択ダイアログを作成
        Dim pDialog As New System.Windows.Forms.PrintDialog()
        pDialog.Document = pd

        'ページ設定ダイアログを作成する
        Dim dlg As New System.Windows.Forms.PageSetupDialog()
        dlg.Document = pd

        ' Margins are in hundredths of an inch, so 150 gives 1.5 inches on each side as the page
        ' setup dialog's starting values.
        dlg.PageSettings.Margins.Top = 150
        dlg.PageSettings.Margins.Bottom = 150
        dlg.PageSettings.Margins.Right = 150
        dlg.PageSettings.Margins.Left = 150
        'ダイアログを表示する
        dr = pDialog.ShowDialog()
        If dr = DialogResult.OK Then
            'プリンタドキュメントの印刷開始
            'PrintPageイベントハンドラが呼ばれる
            If dlg.ShowDialog() = DialogResult.OK Then
                pd.Print()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prints the picture as a single page stretched to fill the margin rectangle, so its aspect
    ''' ratio follows the page rather than the 1300×1935 bitmap.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, _
        ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim rect As Rectangle = ev.MarginBounds

        'PictureBox1から画像イメージを取得する
        ev.Graphics.DrawImage(PictureBox1.Image, rect)
        '次ページなし
        ev.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Asks before copying the displayed sheet to the clipboard.
    ''' </summary>
    Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseClick
        Dim result As DialogResult _
          = MessageBox.Show("クリックボードにコピーしますか？", _
          "", _
          MessageBoxButtons.YesNo, _
          MessageBoxIcon.Asterisk)

        If (result = DialogResult.Yes) Then


            With PictureBox1

                If (.Image IsNot Nothing) Then
                    ' Passing True asks the clipboard to keep the image after the application
                    ' exits.
                    Clipboard.SetDataObject(New DataObject(.Image), True)
                End If
            End With
            MessageBox.Show("クリックボードにコピーしました。")

        End If


    End Sub

    ''' <summary>
    ''' Closes any open Form72, then shows it.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Form72.Close()
        Form72.Show()
    End Sub


    ''' <summary>
    ''' Draws the sheet once at load, so PictureBox1 has an image before any print or copy.
    ''' </summary>
    Private Sub Form71_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mon()

    End Sub
End Class
