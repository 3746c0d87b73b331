''' <summary>
''' The print sheets of 3題印刷 and 選択印刷 (Form12/13, Form32/33, Form42/43, Form62/63, Form82/83):
''' on Load each reads its parent form once and composes one 1300x1935 page of three sections,
''' section s at y = 645(s-1), from the parent's mondai/monstkota/monkotas/moniti (1..60) and its
''' section bitmaps, and prints it as Form71 does.
''' </summary>
Public Class Sheet
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As New Button
    Friend WithEvents PictureBox1 As New PictureBox

    Public page As New Bitmap(1300, 1935)
    Dim pg As Graphics = Graphics.FromImage(page)

    Public Sub New()
        Button1.Location = New Point(748, 18)
        Button1.Size = New Size(77, 26)
        Button1.Text = "印刷"
        PictureBox1.Location = New Point(12, 50)
        PictureBox1.Size = New Size(1300, 1935)
        AutoScroll = True
        ClientSize = New Size(1117, 726)
        Controls.Add(Button1)
        Controls.Add(PictureBox1)
    End Sub

    ''' <summary>
    ''' kotae draws the answer sheet (monstkota and the "(k) monkotas(k)" answers) instead of the
    ''' questions (mondai); futo is 太字; nasi is 無, the task without blanks (mondai(20) of the
    ''' section) in place of the fill-in lines.
    ''' </summary>
    Protected Sub Compose(ByVal f As Object, ByVal kotae As Boolean, ByVal futo As Boolean, ByVal nasi As Boolean)
        Dim m As Integer() = f.moniti
        Dim t As String() = If(kotae, f.monstkota, f.mondai)
        Dim a As String() = f.monkotas
        Dim img5s As Image() = {Nothing, f.img51, f.img52, f.img53}
        Dim kan As Image() = {Nothing, f.g4kan1, f.g4kan2, f.g4kan3}
        Dim can As Image() = {Nothing, f.g4can1, f.g4can2, f.g4can3}
        Dim gy As New Gyou(pg, futo)
        Text = If(kotae, "解答", "問題")
        pg.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        ' All pictures first, so a figure placed above its section (negative y) covers no text.
        For s As Integer = 1 To 3
            Dim o As Integer = 20 * (s - 1), y0 As Integer = 645 * (s - 1)
            If m(o + 14) = 1 Then pg.DrawImage(img5s(s), 0, y0)
            If m(o + 15) > 0 Then pg.DrawImage(kan(s), m(o + 15), y0 + m(o + 19), m(o + 17), m(o + 17))
            If m(o + 18) > 0 Then pg.DrawImage(can(s), m(o + 18), y0 + m(o + 19), m(o + 17), m(o + 17))
        Next
        For s As Integer = 1 To 3
            Dim o As Integer = 20 * (s - 1), y0 As Integer = 645 * (s - 1)
            ' The first line spans the page unless img5 fills its right side.
            Dim w1 As Integer = If(m(o + 14) = 1, m(o + 20), 46)
            ' The answers go under the lowest text line (a line is 40 high), and no higher than 560.
            Dim yl As Integer = 524
            gy.Gyou2(0, y0, "問", 5)
            If nasi And Not kotae And t(o + 20) <> "" Then
                gy.Gyou2(20, y0 + m(o + 1), t(o + 20), w1)
                Continue For
            End If
            For k As Integer = 1 To 13
                Dim v As Integer = m(o + k)
                If t(o + k) = "" Then Continue For
                yl = Math.Max(yl, If(v >= 2000, v - 2000, v))
                If k = 1 Then
                    gy.Gyou2(20, y0 + v, t(o + k), w1)
                ElseIf v >= 2000 Then
                    ' A sub-question's text: 2000 + its y, indented as the set forms draw it.
                    gy.Gyou2(60, y0 + v - 2000, t(o + k), m(o + 20))
                ElseIf m(o + 16) = 3 Then
                    gy.Gyou2(60, y0 + v, t(o + k), m(o + 20))
                Else
                    gy.Gyou2(20, y0 + v, t(o + k), 22)
                End If
            Next
            If kotae Then
                Dim st As String = ""
                For k As Integer = 1 To 20
                    If a(o + k) <> "" Then st &= "(" & k.ToString & ") " & a(o + k) & "　"
                Next
                gy.Gyou2(20, y0 + yl + 36, st, 46)
            End If
        Next
        PictureBox1.Image = page
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim pd As New System.Drawing.Printing.PrintDocument()
        AddHandler pd.PrintPage, AddressOf pd_PrintPage
        Dim pDialog As New System.Windows.Forms.PrintDialog()
        pDialog.Document = pd
        Dim dlg As New System.Windows.Forms.PageSetupDialog()
        dlg.Document = pd
        dlg.PageSettings.Margins.Top = 150
        dlg.PageSettings.Margins.Bottom = 150
        dlg.PageSettings.Margins.Right = 150
        dlg.PageSettings.Margins.Left = 150
        If pDialog.ShowDialog() = DialogResult.OK Then
            If dlg.ShowDialog() = DialogResult.OK Then
                pd.Print()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The page's Graphics goes before the page: libgdiplus crashes finalizing a Graphics whose
    ''' printed bitmap it has already freed.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then pg.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        ev.Graphics.DrawImage(PictureBox1.Image, ev.MarginBounds)
        ev.HasMorePages = False
    End Sub
End Class
