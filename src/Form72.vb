' Lays out and prints a sheet of numbered items. On load the form copies 32 index/text pairs from
' Form71 and lists items 1–16 and 17–32 in two rich text boxes, and Button1 prints a snapshot of
' the form. PrintForm captures the client area into memoryImage with a GDI BitBlt and hands it to
' the PrintPage handler, so memoryImage must be set before Print runs and is disposed afterwards.
' The gyou routines draw a marked-up string one character at a time onto the off-screen bitmaps
' img or img3, moving a pixel cursor and a half-width count and wrapping to a new 40-pixel line at
' a width limit.
Imports System.Drawing.Printing

Public Class Form72
    ''' <summary>
    ''' Snapshot shared between PrintForm and the PrintPage handler; it is valid only between the
    ''' capture and the dispose at the end of PrintForm.
    ''' </summary>
    Private memoryImage As Bitmap
    ''' <summary>
    ''' Off-screen canvases, each with its own Graphics: gyou and gyou2 draw onto img through g, and
    ''' gyou23 draws onto img3 through g3; nothing here draws on img2 through g2.
    ''' </summary>
    Dim img As Bitmap = New Bitmap(800, 800)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim img2 As Bitmap = New Bitmap(100, 100)
    Dim g2 As Graphics = Graphics.FromImage(img2)
    Dim img3 As Bitmap = New Bitmap(650, 1935)
    Dim g3 As Graphics = Graphics.FromImage(img3)
    ''' <summary>
    ''' Lowercase Latin letters use the italic fntcc, superscripts use the small fntt, and
    ''' everything else uses fnt; the layout routines' fixed advances of 15, 12 and 28 pixels are
    ''' tuned to these sizes.
    ''' </summary>
    Dim fntc As New Font("Times New Roman", 26)
    Dim fntcc As New Font("Times New Roman", 23, FontStyle.Italic)
    Dim fnt As New Font("ＭＳ 明朝", 20)
    Dim fntt As New Font("ＭＳ Ｐゴシック", 12)
    Dim pen1b As New Pen(Color.Black, 1)
    Dim pen2b As New Pen(Color.Black, 2)
    ''' <summary>
    ''' Counts Shift_JIS bytes, so a one-character string gives 1 for a half-width character and 2
    ''' for a full-width one; the layout routines compare this with Length to pick the glyph
    ''' advance.
    ''' </summary>
    Public Shared Function LenB(ByVal stTarget As String) As Integer
        'LenBの実装
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function
    ''' <summary>
    ''' Returns the last iLength characters, e.g. sRight("abcde", 2) gives "de"; a count longer than
    ''' the string returns the whole string, and iLength must not be negative.
    ''' </summary>
    Public Shared Function sRight(ByVal stTarget As String, ByVal iLength As Integer) As String
        'sRightの実装

        '文字数より大きい場合は文字列をそのまま返す
        If iLength <= stTarget.Length Then
            Return stTarget.Substring(stTarget.Length - iLength)
        Else
            Return stTarget
        End If

    End Function
    ''' <summary>
    ''' Returns the first iLength characters, e.g. sLeft("abcde", 2) gives "ab", with the same rules
    ''' for long and negative counts as sRight.
    ''' </summary>
    Public Shared Function sLeft(ByVal stTarget As String, ByVal iLength As Integer) As String
        'sLeftの実装

        '文字数より大きい場合は文字列をそのまま返す
        If iLength <= stTarget.Length Then
            Return stTarget.Substring(0, iLength)
        Else
            Return stTarget
        End If

    End Function

    ''' <summary>
    ''' For each item number 1 to 32, kd holds an index into stkota; both arrays are filled from
    ''' Form71 on load, and kd(0) and the entries above 32 are not filled here.
    ''' </summary>
    Dim kd(35) As Integer, stkota(35) As String
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    ''' <summary>
    ''' Captures the form, lets the user pick a printer and prints one page; if the dialog is
    ''' cancelled nothing prints, but the snapshot and both objects are still disposed.
    ''' </summary>
    Public Sub PrintForm(ByVal frm As Form)

        'コントロールのイメージをメンバの変数に取得する
        memoryImage = CaptureControl(frm)

        'PrintDocumentオブジェクトを作成する
        Dim pd As New PrintDocument()
        '印刷に使用するイベントハンドラを指定する
        AddHandler pd.PrintPage, AddressOf PrintDocument1_PrintPage

        '印刷ダイアログボックスを作成する
        Dim ppd As New PrintDialog()
        'ダイアログの表示(OKなら出力)
        ppd.Document = pd
        If ppd.ShowDialog() = DialogResult.OK Then
            pd.Print()
        End If

        'イメージを解放する
        memoryImage.Dispose()
        ppd.Dispose()
        pd.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the pixels currently shown in ctrl's client area into a new bitmap made compatible
    ''' with the control's Graphics; the caller owns the result and must dispose it. Because it
    ''' reads what is on screen, the control must be painted first, which Button1_Click ensures with
    ''' Refresh.
    ''' </summary>
    Public Function CaptureControl(ByVal ctrl As Control) As Bitmap
        'コントロールの描画先を表すGraphicsオブジェクトを取得
        Dim srcg As Graphics = ctrl.CreateGraphics()
        '描画先とするImageオブジェクトを作成する
        Dim canvas As New Bitmap(ctrl.ClientRectangle.Width,
            ctrl.ClientRectangle.Height, srcg)
        '描画先とするGraphicsオブジェクトを作成する
        Dim g As Graphics = Graphics.FromImage(canvas)
        'コントロールを描画
        Dim hdc1 As IntPtr = srcg.GetHdc()
        ' Both device contexts are locked for a BitBlt with SRCCOPY, a plain copy, and they must
        ' be released before their Graphics objects are disposed or used again.
        Dim hdc2 As IntPtr = g.GetHdc()
        BitBlt(hdc2, 0, 0, canvas.Width, canvas.Height, hdc1, 0, 0, SRCCOPY)
        srcg.ReleaseHdc(hdc1)
        g.ReleaseHdc(hdc2)

        'リソースを解放する
        g.Dispose()
        srcg.Dispose()

        Return canvas
    End Function

    ''' <summary>
    ''' Draws the snapshot once at offset 75,75 in the printer's default hundredths of an inch;
    ''' HasMorePages stays false, so the job is a single page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        '印刷時のイベントハンドラ
        e.Graphics.DrawImage(memoryImage, 75, 75)

    End Sub

    Private Const SRCCOPY As Integer = &HCC0020

    ''' <summary>
    ''' Hides the button and whitens the background so the printout shows only the content; Refresh
    ''' repaints at once before the capture, and both changes are undone after PrintForm returns.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        Button1.Hide()
        Me.BackColor = Color.White
        Me.Refresh()
        PrintForm(Me)
        Me.BackColor = SystemColors.Control
        Button1.Show()

    End Sub
    ''' <summary>
    ''' Draws st onto img from the top-left, with su as the line width in full-width characters. su2
    ''' counts half-width units, where a full-width character counts 2, and the line wraps once su2
    ''' exceeds su*2; a '^' draws a superscript 2. For su = 10 and full-width text, su2 reaches 22
    ''' on the eleventh character, so each line holds 11 characters.
    ''' </summary>
    Sub gyou(ByVal st As String, ByVal su As Integer)
        Dim h As Integer = 40
        Dim x, m, su2 As Integer
        x = 0
        m = 0
        su2 = 0

        ' The For bound is read only once, and each pass removes the first character of st, so
        ' Left(st, 1) is always the current character.
        For i = 1 To st.Length
            If Microsoft.VisualBasic.Left(st, 1) >= "a" And Microsoft.VisualBasic.Left(st, 1) <= "z" Then
                g.DrawString(Microsoft.VisualBasic.Left(st, 1), fntcc, Brushes.Black, m, x - 6)
                m = m + 15
                su2 = su2 + 1

            ElseIf Microsoft.VisualBasic.Left(st, 1) = "^" Then '2乗
                g.DrawString("2", fntt, Brushes.Black, m + 3, x)
                m = m + 12
                su2 = su2 + 1
            Else
                g.DrawString(Microsoft.VisualBasic.Left(st, 1), fnt, Brushes.Black, m, x)
                ' If Shift_JIS uses one byte for the character, it is half-width and advances 15
                ' pixels and one unit; otherwise it advances 28 pixels and two units.
                If Microsoft.VisualBasic.Left(st, 1).Length = LenB(Microsoft.VisualBasic.Left(st, 1)) Then
                    m = m + 15
                    su2 = su2 + 1
                Else
                    m = m + 28
                    su2 = su2 + 2
                End If

            End If
            If su2 > su * 2 Then

                ' If the next character is a period or comma, it is hung at the end of this line
                ' instead of starting the next. Appending a space before removing the current
                ' character keeps st long enough for the remaining passes, and the removal at the
                ' end of the loop then drops the punctuation.
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, m, x)
                    st = st & " "
                    st = st.Remove(0, 1)
                End If
                su2 = 0
                x = x + h
                m = 0
            End If
            st = st.Remove(0, 1)
        Next

    End Sub
    Sub gyou2(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)
        Dim h As Integer = 40
        Dim m, su2 As Integer
        yy = 12 + yy
        m = 0
        su2 = 0

        For i = 1 To st.Length
            If Microsoft.VisualBasic.Left(st, 1) >= "a" And Microsoft.VisualBasic.Left(st, 1) <= "z" Then
                g.DrawString(Microsoft.VisualBasic.Left(st, 1), fntcc, Brushes.Black, xx + m, yy - 6)
                m = m + 15
                su2 = su2 + 1

            ElseIf Microsoft.VisualBasic.Left(st, 1) = "~" Then
                g.DrawString("3", fntt, Brushes.Black, xx + m + 3, yy)
                m = m + 12
                su2 = su2 + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "@" Then
                ' Drops the opening '@' and takes the text up to the closing '@', which must
                ' exist; the run is drawn as one string and counts one unit per character. Padding
                ' spaces keep st at least as long as the remaining passes, and any extra spaces
                ' are drawn as trailing blanks.
                st = st.Remove(0, 1) + "   "
                Dim a As Integer = st.IndexOf("@")
                Dim b As String = Microsoft.VisualBasic.Left(st, a)
                Dim c As String = ""
                For j As Integer = 1 To b.Length + 2
                    c = c + " "
                Next
                st = st.Remove(0, a) + c
                g.DrawString(b, fnt, Brushes.Black, xx + m + 3, yy)
                m = m + b.Length * 16
                su2 = su2 + b.Length
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "&" Then
                g.DrawString("+", fnt, Brushes.Black, xx + m + 3, yy - 2)
                g.DrawString("-", fnt, Brushes.Black, xx + m + 3, yy + 8)
                m = m + 17
                su2 = su2 + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "^" Then
                g.DrawString("2", fntt, Brushes.Black, xx + m + 3, yy)
                m = m + 12
                su2 = su2 + 1

            ElseIf Microsoft.VisualBasic.Left(st, 1) = "#" Then
                ' Splits '#num/den#' into b, the numerator, and d, the denominator; each removal
                ' is padded so later passes never run out of characters. st is left starting at
                ' the closing '#', which the removal at the end of the loop discards.
                st = st.Remove(0, 1) + " "

                Dim a As Integer = st.IndexOf("/")
                Dim b As String = Microsoft.VisualBasic.Left(st, a)
                st = st.Remove(0, a + 1) + "   　  " + New String(" "c, a)

                Dim c As Integer = st.IndexOf("#")
                Dim d As String = Microsoft.VisualBasic.Left(st, c)
                st = st.Remove(0, c) + "    　 " + New String(" "c, c)

                ' A numerator of 0 prints just 0, and a denominator of 1 prints the numerator
                ' inline. Otherwise the shorter part is centred by 7 pixels per character of
                ' difference over a bar sized to the longer part. For '#1/12#': mm = 7, l = 2*13+5
                ' = 31, the bar runs from m+5 to m+38, m advances 43 and su2 advances 3.
                If b = "0" Then
                    g.DrawString("0", fnt, Brushes.Black, xx + m, yy)
                    m = m + 15
                    su2 = su2 + 1
                ElseIf d = "1" Then
                    g.DrawString(b, fnt, Brushes.Black, xx + m, yy)
                    m = m + b.Length * 15
                    su2 = su2 + b.ToString.Length

                ElseIf b.ToString.Length < d.ToString.Length Then
                    Dim mm As Integer = (d.ToString.Length - b.ToString.Length) * 7
                    g.DrawString(b.ToString, fnt, Brushes.Black, xx + m + 5 + mm, yy - 12)
                    g.DrawString(d.ToString, fnt, Brushes.Black, xx + m + 5, yy + 23 - 12)
                    Dim l As Integer = d.ToString.Length * 13 + 5
                    g.DrawLine(pen1b, xx + m + 5, yy + 25 - 12, xx + m + l + 7, yy + 25 - 12)
                    m = m + l + 7 + 5
                    su2 = su2 + d.ToString.Length + 1

                Else
                    Dim mm As Integer = (b.ToString.Length - d.ToString.Length) * 7
                    g.DrawString(b.ToString, fnt, Brushes.Black, xx + m + 5, yy - 12)
                    g.DrawString(d.ToString, fnt, Brushes.Black, xx + m + 5 + mm, yy + 23 - 12)
                    Dim l As Integer = b.ToString.Length * 13 + 5
                    g.DrawLine(pen1b, xx + m + 5, yy + 25 - 12, xx + m + l + 7, yy + 25 - 12)
                    m = m + l + 7 + 5
                    su2 = su2 + b.ToString.Length + 1
                End If

            Else

                g.DrawString(Microsoft.VisualBasic.Left(st, 1), fnt, Brushes.Black, xx + m, yy)
                If Microsoft.VisualBasic.Left(st, 1).Length = LenB(Microsoft.VisualBasic.Left(st, 1)) Then
                    m = m + 15
                    su2 = su2 + 1
                Else
                    m = m + 28
                    su2 = su2 + 2
                End If

            End If

            ' With su = 10 and full-width text, both tests wrap after the tenth character: su2 =
            ' 20, and m = 280 > 270.
            If su2 >= su * 2 Or m > 27 * su Then

                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, xx + m, yy)
                    st = st & " "
                    st = st.Remove(0, 1)
                End If
                su2 = 0
                yy = yy + h
                m = 0
            End If
            st = st.Remove(0, 1)
        Next
    End Sub
    ''' <summary>
    ''' Uses the same layout and markup as gyou2, but draws through g3 onto the taller img3.
    ''' </summary>
    Sub gyou23(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)
        Dim h As Integer = 40
        Dim m, su2 As Integer
        yy = 12 + yy
        m = 0
        su2 = 0

        For i = 1 To st.Length
            If Microsoft.VisualBasic.Left(st, 1) >= "a" And Microsoft.VisualBasic.Left(st, 1) <= "z" Then
                g3.DrawString(Microsoft.VisualBasic.Left(st, 1), fntcc, Brushes.Black, xx + m, yy - 6)
                m = m + 15
                su2 = su2 + 1

            ElseIf Microsoft.VisualBasic.Left(st, 1) = "~" Then
                g3.DrawString("3", fntt, Brushes.Black, xx + m + 3, yy)
                m = m + 12
                su2 = su2 + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "@" Then
                st = st.Remove(0, 1) + "   "
                Dim a As Integer = st.IndexOf("@")
                Dim b As String = Microsoft.VisualBasic.Left(st, a)
                Dim c As String = ""
                For j As Integer = 1 To b.Length + 2
                    c = c + " "
                Next
                st = st.Remove(0, a) + c
                g3.DrawString(b, fnt, Brushes.Black, xx + m + 3, yy)
                m = m + b.Length * 16
                su2 = su2 + b.Length
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "&" Then
                g3.DrawString("+", fnt, Brushes.Black, xx + m + 3, yy - 2)
                g3.DrawString("-", fnt, Brushes.Black, xx + m + 3, yy + 8)
                m = m + 17
                su2 = su2 + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "^" Then
                g3.DrawString("2", fntt, Brushes.Black, xx + m + 3, yy)
                m = m + 12
                su2 = su2 + 1

            ElseIf Microsoft.VisualBasic.Left(st, 1) = "#" Then
                st = st.Remove(0, 1) + " "

                Dim a As Integer = st.IndexOf("/")
                Dim b As String = Microsoft.VisualBasic.Left(st, a)
                st = st.Remove(0, a + 1) + "   　  " + New String(" "c, a)

                Dim c As Integer = st.IndexOf("#")
                Dim d As String = Microsoft.VisualBasic.Left(st, c)
                st = st.Remove(0, c) + "    　 " + New String(" "c, c)

                If b = "0" Then
                    g3.DrawString("0", fnt, Brushes.Black, xx + m, yy)
                    m = m + 15
                    su2 = su2 + 1
                ElseIf d = "1" Then
                    g3.DrawString(b, fnt, Brushes.Black, xx + m, yy)
                    m = m + b.Length * 15
                    su2 = su2 + b.ToString.Length

                ElseIf b.ToString.Length < d.ToString.Length Then
                    Dim mm As Integer = (d.ToString.Length - b.ToString.Length) * 7
                    g3.DrawString(b.ToString, fnt, Brushes.Black, xx + m + 5 + mm, yy - 12)
                    g3.DrawString(d.ToString, fnt, Brushes.Black, xx + m + 5, yy + 23 - 12)
                    Dim l As Integer = d.ToString.Length * 13 + 5
                    g3.DrawLine(pen1b, xx + m + 5, yy + 25 - 12, xx + m + l + 7, yy + 25 - 12)
                    m = m + l + 7 + 5
                    su2 = su2 + d.ToString.Length + 1
                Else
                    Dim mm As Integer = (b.ToString.Length - d.ToString.Length) * 7
                    g3.DrawString(b.ToString, fnt, Brushes.Black, xx + m + 5, yy - 12)
                    g3.DrawString(d.ToString, fnt, Brushes.Black, xx + m + 5 + mm, yy + 23 - 12)
                    Dim l As Integer = b.ToString.Length * 13 + 5
                    g3.DrawLine(pen1b, xx + m + 5, yy + 25 - 12, xx + m + l + 7, yy + 25 - 12)
                    m = m + l + 7 + 5
                    su2 = su2 + b.ToString.Length + 1
                End If

            Else

                g3.DrawString(Microsoft.VisualBasic.Left(st, 1), fnt, Brushes.Black, xx + m, yy)
                If Microsoft.VisualBasic.Left(st, 1).Length = LenB(Microsoft.VisualBasic.Left(st, 1)) Then
                    m = m + 15
                    su2 = su2 + 1
                Else
                    m = m + 28
                    su2 = su2 + 2
                End If

            End If

            If su2 >= su * 2 Or m > 27 * su Then

                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g3.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, xx + m, yy)
                    st = st & " "
                    st = st.Remove(0, 1)
                End If
                su2 = 0
                yy = yy + h
                m = 0
            End If
            st = st.Remove(0, 1)
        Next
    End Sub

    ''' <summary>
    ''' Copies items 1 to 32 from Form71 and lists them as numbered lines; stkota(kd(i)) is the text
    ''' for item i, so each kd value must be a valid stkota index.
    ''' </summary>
    Private Sub Form72_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For i = 1 To 32
            kd(i) = Form71.kd(i)
            stkota(i) = Form71.stkota(i)
        Next

        RichTextBox2.Text = ""
        For i = 1 To 16
            ' Two leading spaces line single-digit numbers up with two-digit ones; RichTextBox3
            ' needs no padding because 17 to 32 all have two digits.
            If i < 10 Then
                RichTextBox2.Text = RichTextBox2.Text & "  " & i.ToString & ". " & stkota(kd(i)) & vbLf
            Else
                RichTextBox2.Text = RichTextBox2.Text & i.ToString & ". " & stkota(kd(i)) & vbLf
            End If
        Next
        RichTextBox3.Text = ""
        For i = 17 To 32
            RichTextBox3.Text = RichTextBox3.Text & i.ToString & ". " & stkota(kd(i)) & vbLf
        Next
    End Sub
End Class
