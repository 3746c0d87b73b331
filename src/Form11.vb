Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button22 As Button
    Friend WithEvents Button23 As Button
    Friend WithEvents Button24 As Button

    Dim g, g3 As System.Drawing.Graphics

    Dim fntc As Font
    ''' <summary>
    ''' Counts Shift_JIS bytes, so full-width characters count 2 and ASCII 1; "あa" gives 3.
    ''' </summary>
    Public Shared Function LenB(ByVal stTarget As String) As Integer
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function
    ''' <summary>
    ''' Counts characters, not bytes; "12345" with 2 gives "45". A negative iLength makes Substring
    ''' throw.
    ''' </summary>
    Public Shared Function sRight(ByVal stTarget As String, ByVal iLength As Integer) As String
        If iLength <= stTarget.Length Then '取り出す文字数が対象より短い
            Return stTarget.Substring(stTarget.Length - iLength) '右から残したい文字数分を取り出す
        Else '取り出す文字列が対象より長い場合は元の文字列を返す
            Return stTarget
        End If
    End Function
    Public Shared Function sLeft(ByVal stTarget As String, ByVal iLength As Integer) As String
        If iLength <= stTarget.Length Then '取り出す文字数が総数より短い
            Return stTarget.Substring(0, iLength) '左から期待の文字数分を取り出す
        Else '取り出す文字数が総数より長い場合は元の文字列を返す
            Return stTarget
        End If
    End Function

    Public Sub kakko(ByVal xx As Integer, ByVal yy As Integer, ByVal bai As Integer)
        '-- 描画先とするImageオブジェクトを作成する
        Dim canvas As New Bitmap(30, 60)
        '-- ImageオブジェクトのGraphicsオブジェクトを作成する
        Dim g As Graphics = Graphics.FromImage(canvas)

        '-- 四角を描く

        g.FillRectangle(Brushes.White, 0, 0, 30, 60)
        ' fntc must be set before this is called.
        g.DrawString("{", fntc, Brushes.Black, 0, 0)

        ' The local g hides the field g, so this draws on g3. The white 30x60 image is stretched
        ' to height bai.
        g3.DrawImage(canvas, xx - 10, yy - 13, 30, bai)
    End Sub
    Public Sub gkakko(ByVal xx As Integer, ByVal yy As Integer, ByVal bai As Integer)
        '-- 描画先とするImageオブジェクトを作成する
        Dim canvas As New Bitmap(30, 60)
        '-- ImageオブジェクトのGraphicsオブジェクトを作成する
        Dim gc As Graphics = Graphics.FromImage(canvas)

        '-- 四角を描く

        gc.FillRectangle(Brushes.White, 0, 0, 30, 60)
        gc.DrawString("{", fntc, Brushes.Black, 0, 0)

        ' Same brace as kakko, but drawn on the field g instead of g3.
        g.DrawImage(canvas, xx - 10, yy - 13, 30, bai)
    End Sub

End Class
