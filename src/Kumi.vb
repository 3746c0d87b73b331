''' <summary>
''' What the problem sets Form21 and Form51 share: the bitmaps and arrays of the set conventions,
''' the buttons 問1..問C running mon1..mon12, 答え, and the layout of an exercise with its answers.
''' The controls declared here are made by New; each form's designer adds its own ヒント buttons,
''' which Syoki hides.
''' </summary>
Public MustInherit Class Kumi
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox

    ''' <summary>
    ''' Each Graphics is bound to the bitmap declared just before it, and each Gyou to its Graphics:
    ''' field initializers run in declaration order. img4 and img5 stay blank; Form81 reads them
    ''' with pic.
    ''' </summary>
    Public pic As New Bitmap(600, 600)
    Protected pg As Graphics = Graphics.FromImage(pic)
    Public img4 As New Bitmap(600, 600)
    Public img5 As New Bitmap(1300, 600)
    Dim img As New Bitmap(1300, 600)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim img3 As New Bitmap(1090, 140)
    Dim g3 As Graphics = Graphics.FromImage(img3)
    Dim gy As New Gyou(g)
    Dim gy3 As New Gyou(g3)

    Protected fnt1 As New Font("ＭＳ Ｐゴシック", 20)
    Protected fntc As New Font("Times New Roman", 26)
    Protected fnte As New Font("Times New Roman", 32, FontStyle.Italic)

    Protected pen2b As New Pen(Color.Black, 2)
    Protected rnd As New Random()

    Public mkota(20) As String
    Public monst(20) As String
    Public stkota(20) As String
    Public itist(20) As Integer
    Public miti(20) As Integer

    ''' <summary>
    ''' Lays out the controls both forms have where Form31's designer puts them: 問1..問C, 答え,
    ''' 表示, PictureBox1 (the exercise) and PictureBox3 (the answers).
    ''' </summary>
    Public Sub New()
        Button1 = Botan("問1", 7, 6, 34) : Button2 = Botan("問2", 47, 6, 34) : Button3 = Botan("問3", 87, 6, 34)
        Button6 = Botan("問4", 7, 39, 34) : Button5 = Botan("問5", 47, 39, 34) : Button4 = Botan("問6", 87, 39, 34)
        Button12 = Botan("問7", 7, 71, 34) : Button11 = Botan("問8", 47, 71, 34) : Button10 = Botan("問9", 87, 71, 34)
        Button15 = Botan("問A", 7, 103, 34) : Button14 = Botan("問B", 47, 103, 34) : Button13 = Botan("問C", 87, 103, 34)
        Button7 = Botan("答え", 1237, 163, 86)
        Button16 = Botan("表示", 1283, 133, 39)
        PictureBox3 = New PictureBox With {.Location = New Point(133, 8), .Size = New Size(1090, 140)}
        PictureBox1 = New PictureBox With {.BackColor = Color.White, .Location = New Point(15, 199), .Size = New Size(1300, 600)}
        Controls.Add(PictureBox3)
        Controls.Add(PictureBox1)
        ClientSize = New Size(1341, 805)
    End Sub

    ''' <summary>
    ''' A button titled st at (x, y), w wide, on the form. The ヒント buttons all take the place
    ''' left of 表示.
    ''' </summary>
    Protected Function Botan(ByVal st As String, Optional ByVal x As Integer = 1238, Optional ByVal y As Integer = 133, Optional ByVal w As Integer = 39) As Button
        Dim b As New Button With {.Text = st, .Location = New Point(x, y), .Size = New Size(w, 26), .UseVisualStyleBackColor = True}
        Controls.Add(b)
        Return b
    End Function

    Public MustOverride Sub mon1()
    Public MustOverride Sub mon2()
    Public MustOverride Sub mon3()
    Public MustOverride Sub mon4()
    Public MustOverride Sub mon5()
    Public MustOverride Sub mon6()
    Public MustOverride Sub mon7()
    Public MustOverride Sub mon8()
    Public MustOverride Sub mon9()
    Public MustOverride Sub mon10()
    Public MustOverride Sub mon11()
    Public MustOverride Sub mon12()

    ''' <summary>
    ''' Clears both pictures and entries 1-20 of the arrays and hides the ヒント buttons, as every
    ''' monN does first.
    ''' </summary>
    Public Sub Syoki()
        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = img
        g3.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
        PictureBox3.Image = img3
        For i As Integer = 1 To 20
            monst(i) = ""
            mkota(i) = ""
            stkota(i) = ""
            itist(i) = 0
            miti(i) = 0
        Next
        For Each b As Button In Controls.OfType(Of Button)()
            If b.Text = "ヒント" Then b.Hide()
        Next
    End Sub

    Sub Gyou2(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)
        gy.Gyou2(xx, yy, st, su)
    End Sub

    Sub Gyou23(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)
        gy3.Gyou2(xx, yy, st, su)
    End Sub

    ''' <summary>
    ''' The point t of the way from p to q.
    ''' </summary>
    Function Naibun(ByVal p As PointF, ByVal q As PointF, ByVal t As Single) As PointF
        Return New PointF(p.X + (q.X - p.X) * t, p.Y + (q.Y - p.Y) * t)
    End Function

    ''' <summary>
    ''' How many lines Gyou2 makes of st at width su (it breaks a line past 27·su px, a full-width
    ''' character being 28 px and two bytes).
    ''' </summary>
    Function Gyousuu(ByVal st As String, ByVal su As Integer) As Integer
        Return -Int(-LenB(st) / (2 * (27 * su \ 28 + 1)))
    End Function

    ''' <summary>
    ''' Lays out a type-2 exercise (miti(16) = 2): the task mon(1) across the top, the n
    ''' sub-questions mon(2..n+1) at x 60 with their labels "(1)".."(n)" put in mon(n+2..2n+1) at
    ''' x 20, and the figure at (750, 50) in 500 px. The answers are mkota(1..n).
    ''' </summary>
    Sub Kumi2(ByVal mon As String(), ByVal n As Integer)
        g.DrawImage(pic, 750, 50, 500, 500)
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, mon(1), 45)
        Dim y0 As Integer = 40 * Gyousuu(mon(1), 45) + 40
        For k As Integer = 1 To n
            Dim y As Integer = y0 + (k - 1) * ((560 - y0) \ n)
            mon(n + 1 + k) = "(" & k.ToString & ")"
            Gyou2(20, y, mon(n + 1 + k), 22)
            Gyou2(60, y, mon(k + 1), 24)
            ' The sub-question's text line is stored as 2000 + its y, its label as the plain y.
            miti(k + 1) = 2000 + y
            miti(n + 1 + k) = y
        Next
        For i As Integer = 1 To 20
            monst(i) = mon(i)
            stkota(i) = mon(i)
        Next
        miti(16) = 2 : miti(17) = 500 : miti(18) = 750 : miti(19) = 50 : miti(20) = 24
        Kotaiti()
        PictureBox1.Image = img
    End Sub

    ''' <summary>
    ''' Lays out a type-3 exercise (miti(16) = 3), a proof with blanks: the task mon(1), the proof
    ''' lines mon(2..13) with blanks "( k )" at x 60, the figure at (790, 50) in 500 px. mon(20) is
    ''' the task without blanks. stkota gets the same lines with each blank filled by mkota(k).
    ''' </summary>
    Sub Kumi3(ByVal mon As String())
        g.DrawImage(pic, 790, 50, 500, 500)
        Gyou2(0, 0, "問", 5)
        Gyou2(20, 0, mon(1), 45)
        Dim y As Integer = 40 * Gyousuu(mon(1), 45) + 20
        For i As Integer = 2 To 13
            If mon(i) = "" Then Exit For
            Gyou2(60, y, mon(i), 25)
            miti(i) = y
            y += 40 * Gyousuu(mon(i), 25)
        Next
        For i As Integer = 1 To 20
            monst(i) = mon(i)
            If i < 20 Then stkota(i) = mon(i)
            For k As Integer = 1 To 20
                If mkota(k) <> "" And stkota(i) <> "" Then stkota(i) = stkota(i).Replace("( " & k.ToString & " )", mkota(k))
            Next
        Next
        miti(16) = 3 : miti(17) = 500 : miti(18) = 790 : miti(19) = 50 : miti(20) = 25
        Kotaiti()
        PictureBox1.Image = img
    End Sub

    ''' <summary>
    ''' Places the answers "(k) mkota(k)" for 答え one after another, row by row across the 1090 px
    ''' of PictureBox3: itist(k) = row * 1000 + x.
    ''' </summary>
    Sub Kotaiti()
        Dim x, r As Integer
        For k As Integer = 1 To 20
            If mkota(k) = "" Then Continue For
            Dim w As Integer = LenB("(" & k.ToString & ") " & mkota(k)) * 14 + 30
            If (x + w > 1090 And x > 0) Or x >= 1000 Then
                r += 1
                x = 0
            End If
            itist(k) = r * 1000 + x
            x += w
        Next
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        For i As Integer = 1 To 20
            ' itist packs the row (0, 1, 2 at y 0, 50, 100) times 1000 plus x; from 3000 on
            ' nothing is drawn.
            If mkota(i) <> "" And itist(i) < 3000 Then
                Gyou23(itist(i) Mod 1000, (itist(i) \ 1000) * 50, "(" & i.ToString & ") " & mkota(i), 44)
            End If
        Next
        PictureBox3.Image = img3
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        mon1()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        mon2()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        mon3()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        mon4()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        mon5()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        mon6()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        mon7()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        mon8()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        mon9()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        mon10()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        mon11()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        mon12()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
