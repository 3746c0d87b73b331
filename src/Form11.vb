' Keeps a set of off-screen bitmaps, each paired with a Graphics object. It also holds the fonts,
' pens, random generator and arrays that the form's drawing code shares. The constructor creates
' all of them before the designer controls exist, so any drawing call made after construction
' finds its targets ready. The two brace helpers render "{" onto a small white canvas, then
' stretch it onto img3 through g3 or onto img through g. The two shared string helpers measure and
' trim text.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button22 As Button
    Friend WithEvents Button23 As Button
    Friend WithEvents Button24 As Button

    ''' <summary>
    ''' g draws onto img and g3 onto img3; both are assigned in New, and gkakko and kakko write
    ''' through them.
    ''' </summary>
    Dim g, g3 As System.Drawing.Graphics

    ''' <summary>
    ''' Set in New to 26pt Times New Roman; both brace helpers draw their glyph with it.
    ''' </summary>
    Dim fntc As Font

    ''' <summary>
    ''' The pieces declare the bitmaps, Graphics, fonts, pens and arrays without creating them, so
    ''' they are made here, each bitmap before its Graphics, before InitializeComponent.
    ''' </summary>
    Public Sub New()
        img = New Bitmap(1300, 600)
        g = Graphics.FromImage(img)
        img2 = New Bitmap(600, 600)
        g2 = Graphics.FromImage(img2)
        img22 = New Bitmap(600, 600)
        g22 = Graphics.FromImage(img22)
        img3 = New Bitmap(1090, 140)
        g3 = Graphics.FromImage(img3)
        img4 = New Bitmap(600, 600)
        g4 = Graphics.FromImage(img4)
        img5 = New Bitmap(1300, 600)
        g5 = Graphics.FromImage(img5)
        pic = New Bitmap(600, 600)
        pg = Graphics.FromImage(pic)
        g4can1 = New Bitmap(600, 600)
        g4c1 = Graphics.FromImage(g4can1)
        g4can2 = New Bitmap(600, 600)
        g4c2 = Graphics.FromImage(g4can2)
        g4can3 = New Bitmap(600, 600)
        g4c3 = Graphics.FromImage(g4can3)
        g4kan1 = New Bitmap(600, 600)
        g4k1 = Graphics.FromImage(g4kan1)
        g4kan2 = New Bitmap(600, 600)
        g4k2 = Graphics.FromImage(g4kan2)
        g4kan3 = New Bitmap(600, 600)
        g4k3 = Graphics.FromImage(g4kan3)
        img51 = New Bitmap(1300, 600)
        g51 = Graphics.FromImage(img51)
        img52 = New Bitmap(1300, 600)
        g52 = Graphics.FromImage(img52)
        img53 = New Bitmap(1300, 600)
        g53 = Graphics.FromImage(img53)
        fntc = New Font("Times New Roman", 26)
        fnt = New Font("ＭＳ 明朝", 20)
        fntcc = New Font("Times New Roman", 22, FontStyle.Italic)
        fntt = New Font("ＭＳ Ｐゴシック", 12)
        fnt1 = New Font("ＭＳ Ｐゴシック", 20)
        fnte = New Font("Times New Roman", 32, FontStyle.Italic)
        pen1b = New Pen(Color.Black, 1)
        pen2b = New Pen(Color.Black, 2)
        pen3b = New Pen(Color.Black, 3)
        pen4b = New Pen(Color.Black, 4)
        rnd = New Random()
        ' An upper bound of 20 gives 21 elements (0 to 20), and 60 gives 61.
        ReDim monst(20), stkota(20), mkota(20), itist(20), miti(20)
        ReDim mondai(60), monstkota(60), monkotas(60), moniti(60)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Counts Shift_JIS bytes, not characters: "a" counts 1 and "あ" counts 2, so "aあ" gives 3.
    ''' </summary>
    Public Shared Function LenB(ByVal stTarget As String) As Integer
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function
    ''' <summary>
    ''' Counts UTF-16 characters: sRight("abcde", 2) gives "de", and sRight("abcde", 9) returns
    ''' "abcde" unchanged.
    ''' </summary>
    Public Shared Function sRight(ByVal stTarget As String, ByVal iLength As Integer) As String
        If iLength <= stTarget.Length Then '取り出す文字数が対象より短い
            Return stTarget.Substring(stTarget.Length - iLength) '右から残したい文字数分を取り出す
        Else '取り出す文字列が対象より長い場合は元の文字列を返す
            Return stTarget
        End If
    End Function
    ''' <summary>
    ''' Same character counting as sRight: sLeft("abcde", 2) gives "ab".
    ''' </summary>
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
        ' The white fill comes first, so the stretched copy carries an opaque white box behind the
        ' brace.
        g.DrawString("{", fntc, Brushes.Black, 0, 0)

        ' Width stays 30 while height becomes bai. For xx=100, yy=50, bai=120 the canvas lands at
        ' (90,37) stretched to 30x120, twice its height. The local g above shadows the field, so
        ' this helper can only target g3.
        g3.DrawImage(canvas, xx - 10, yy - 13, 30, bai)
        g.Dispose()
        canvas.Dispose()
    End Sub
    Public Sub gkakko(ByVal xx As Integer, ByVal yy As Integer, ByVal bai As Integer)
        '-- 描画先とするImageオブジェクトを作成する
        Dim canvas As New Bitmap(30, 60)
        '-- ImageオブジェクトのGraphicsオブジェクトを作成する
        Dim gc As Graphics = Graphics.FromImage(canvas)

        '-- 四角を描く

        gc.FillRectangle(Brushes.White, 0, 0, 30, 60)
        gc.DrawString("{", fntc, Brushes.Black, 0, 0)

        ' The local here is named gc, so g refers to the form's field and the brace goes onto img.
        g.DrawImage(canvas, xx - 10, yy - 13, 30, bai)
        gc.Dispose()
        ' Each call creates a new canvas, so both objects are released here to keep repeated calls
        ' from piling up GDI handles.
        canvas.Dispose()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Contained components are released only on an explicit Dispose, not when called from
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
