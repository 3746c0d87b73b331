Partial Public Class Form51
    Inherits Kumi

    ''' <summary>
    ''' Draws isosceles triangle ABC (AB = AC) on a cleared pic: apex angle a° at A on top, BC
    ''' level, as large as fits a box w px wide and 400 px high centred on (cx, 340), with its
    ''' labels: A above its vertex, B and C below theirs, clear of lines drawn on from them.
    ''' Returns A, B, C and the midpoint of BC in p(0)..p(3).
    ''' </summary>
    Function Nitou(ByVal a As Single, ByVal w As Single, ByVal cx As Single) As PointF()
        Dim t As Double = a / 360 * Math.PI
        Dim l As Double = Math.Min(w / 2 / Math.Sin(t), 400 / Math.Cos(t))
        Dim hw As Single = l * Math.Sin(t), hh As Single = l * Math.Cos(t)
        Dim p As PointF() = {New PointF(cx, 340 - hh / 2), New PointF(cx - hw, 340 + hh / 2), New PointF(cx + hw, 340 + hh / 2), New PointF(cx, 340 + hh / 2)}
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        pg.DrawPolygon(pen2b, {p(0), p(1), p(2)})
        For i As Integer = 0 To 2
            Moji(pg, "ABC"(i), fntc, p(i).X, p(i).Y + If(i = 0, -24, 24))
        Next
        Return p
    End Function

    ''' <summary>
    ''' The segment AD from the apex of the triangle Nitou returned to the midpoint D of BC, with
    ''' maru the two halves of ∠A marked equal.
    ''' </summary>
    Sub Suisen(ByVal p As PointF(), ByVal maru As Boolean)
        pg.DrawLine(pen2b, p(0), p(3))
        Moji(pg, "D", fntc, p(3).X, p(3).Y + 24)
        If maru Then
            Kakudo(pg, p(0), p(1), p(3), 40, "○", fnt1)
            Kakudo(pg, p(0), p(3), p(2), 40, "○", fnt1)
        End If
    End Sub

    ''' <summary>
    ''' Ticks on AB and AC of the triangle Nitou returned.
    ''' </summary>
    Sub Touhen2(ByVal p As PointF())
        Touhen(pg, p(0), p(1), 1)
        Touhen(pg, p(0), p(2), 1)
    End Sub

    ''' <summary>
    ''' Isosceles ABC (AB = AC), ∠A = a° (30-98, even), BC extended past C to D: the definition, the
    ''' name 頂角, ∠x = ∠B = (180 - a) / 2 and the exterior angle ∠y = ∠ACD = (180 + a) / 2.
    ''' </summary>
    Public Overrides Sub mon1()
        Syoki()
        Button9.Show()
        Dim mon(20) As String
        Dim a As Integer = 2 * rnd.Next(15, 50)
        Dim p As PointF() = Nitou(a, 380, 250)
        Dim d As PointF = Naibun(p(1), p(2), 1.3)
        pg.DrawLine(pen2b, p(2), d)
        Moji(pg, "D", fntc, d.X, d.Y + 24)
        Touhen2(p)
        Kakudo(pg, p(0), p(1), p(2), 30, a.ToString & "°", fnt1)
        Kakudo(pg, p(1), p(0), p(2), 30, "x", fnte)
        Kakudo(pg, p(2), p(0), d, 30, "y", fnte)

        mon(1) = "　右の図で，△ABCはAB=ACの二等辺三角形，Dは辺BCをCの方に延長した直線上の点である。次の問いに答えなさい。"
        mon(2) = "二等辺三角形の定義を答えなさい。"
        mon(3) = "∠Aのように，等しい２つの辺の間の角を何というか答えなさい。"
        mon(4) = "∠BAC=" & a.ToString & "°のとき，∠xの大きさを求めなさい。"
        mon(5) = "∠yの大きさを求めなさい。"
        mkota(1) = "２つの辺が等しい三角形"
        mkota(2) = "頂角"
        mkota(3) = ((180 - a) \ 2).ToString & "°"
        mkota(4) = ((180 + a) \ 2).ToString & "°"
        Kumi2(mon, 4)
    End Sub

    ''' <summary>
    ''' Isosceles ABC (AB = AC), CB extended past B to D with the exterior angle ∠ABD = e° (100-145):
    ''' the name 底角, ∠ABC = 180 - e, ∠x = ∠ACB = 180 - e (base angles) and ∠y = ∠BAC = 2e - 180.
    ''' </summary>
    Public Overrides Sub mon2()
        Syoki()
        Button9.Show()
        Dim mon(20) As String
        Dim e As Integer = rnd.Next(100, 146)
        Dim p As PointF() = Nitou(2 * e - 180, 380, 330)
        Dim d As PointF = Naibun(p(2), p(1), 1.3)
        pg.DrawLine(pen2b, p(1), d)
        Moji(pg, "D", fntc, d.X, d.Y + 24)
        Touhen2(p)
        Kakudo(pg, p(1), p(0), d, 30, e.ToString & "°", fnt1)
        Kakudo(pg, p(2), p(0), p(1), 30, "x", fnte)
        Kakudo(pg, p(0), p(1), p(2), 30, "y", fnte)

        mon(1) = "　右の図で，△ABCはAB=ACの二等辺三角形，Dは辺CBをBの方に延長した直線上の点である。∠ABD=" & e.ToString & "°のとき，次の問いに答えなさい。"
        mon(2) = "∠Bや∠Cのように，底辺の両端の角を何というか答えなさい。"
        mon(3) = "∠ABCの大きさを求めなさい。"
        mon(4) = "∠xの大きさを求めなさい。"
        mon(5) = "∠yの大きさを求めなさい。"
        mkota(1) = "底角"
        mkota(2) = (180 - e).ToString & "°"
        mkota(3) = (180 - e).ToString & "°"
        mkota(4) = (2 * e - 180).ToString & "°"
        Kumi2(mon, 4)
    End Sub

    ''' <summary>
    ''' Isosceles ABC (AB = AC), ∠A = a° (24-52, even), D on AC with BD = BC, so △BCD is isosceles
    ''' too: ∠ABC = b = (180 - a) / 2, ∠x = ∠BDC = b, ∠y = ∠ABD = b - a (∠DBC = 180 - 2b = a) and
    ''' ∠ADB = 180 - b.
    ''' </summary>
    Public Overrides Sub mon3()
        Syoki()
        Button9.Show()
        Dim mon(20) As String
        Dim a As Integer = 2 * rnd.Next(12, 27)
        Dim b As Integer = (180 - a) \ 2
        Dim p As PointF() = Nitou(a, 440, 300)
        ' D is C turned a° about B, up towards A.
        Dim l As Single = p(2).X - p(1).X
        Dim d As New PointF(p(1).X + l * Math.Cos(a * Math.PI / 180), p(1).Y - l * Math.Sin(a * Math.PI / 180))
        pg.DrawLine(pen2b, p(1), d)
        Kakudo(pg, d, p(2), Naibun(p(1), d, 2), 0, "D", fntc)
        Touhen2(p)
        Touhen(pg, p(1), d, 2)
        Touhen(pg, p(1), p(2), 2)
        Kakudo(pg, p(0), p(1), p(2), 40, a.ToString & "°", fnt1)
        Kakudo(pg, d, p(1), p(2), 30, "x", fnte)
        Kakudo(pg, p(1), p(0), d, 50, "y", fnte)

        mon(1) = "　右の図で，△ABCはAB=ACの二等辺三角形，Dは辺AC上の点で，BD=BCである。∠BAC=" & a.ToString & "°のとき，次の問いに答えなさい。"
        mon(2) = "∠ABCの大きさを求めなさい。"
        mon(3) = "∠xの大きさを求めなさい。"
        mon(4) = "∠yの大きさを求めなさい。"
        mon(5) = "∠ADBの大きさを求めなさい。"
        mkota(1) = b.ToString & "°"
        mkota(2) = b.ToString & "°"
        mkota(3) = (b - a).ToString & "°"
        mkota(4) = (180 - b).ToString & "°"
        Kumi2(mon, 4)
    End Sub

    ''' <summary>
    ''' Isosceles ABC (AB = AC) with the bisector AD of the apex angle, ∠BAD = c° (20-40), BC = 2k
    ''' cm: ∠x = ∠ADB = 90°, BD = k (Form71 item 13), ∠y = ∠ABC = 90 - c and ∠BAC = 2c.
    ''' </summary>
    Public Overrides Sub mon4()
        Syoki()
        Button17.Show()
        Dim mon(20) As String
        Dim c As Integer = rnd.Next(20, 41)
        Dim k As Integer = rnd.Next(3, 9)
        Dim p As PointF() = Nitou(2 * c, 440, 300)
        Suisen(p, False)
        Touhen2(p)
        Kakudo(pg, p(0), p(1), p(3), 50, c.ToString & "°", fnt1)
        Kakudo(pg, p(0), p(3), p(2), 50, "", fnt1)
        Kakudo(pg, p(3), p(0), p(1), 20, "x", fnte)
        Kakudo(pg, p(1), p(0), p(2), 30, "y", fnte)

        mon(1) = "　右の図で，△ABCはAB=ACの二等辺三角形，ADは頂角∠Aの二等分線である。∠BAD=" & c.ToString & "°，BC=" & (2 * k).ToString & "@cm@のとき，次の問いに答えなさい。"
        mon(2) = "∠xの大きさを求めなさい。"
        mon(3) = "線分BDの長さを求めなさい。"
        mon(4) = "∠yの大きさを求めなさい。"
        mon(5) = "∠BACの大きさを求めなさい。"
        mkota(1) = "90°"
        mkota(2) = k.ToString & "@cm@"
        mkota(3) = (90 - c).ToString & "°"
        mkota(4) = (2 * c).ToString & "°"
        Kumi2(mon, 4)
    End Sub

    ''' <summary>
    ''' △ABC with the bisector BD of ∠B, ∠ABD = c° (25-40), and DE // BC (E on AB), BE = k cm:
    ''' ∠x = ∠EDB = ∠DBC = c (alternate angles), so △EBD has two equal angles and is isosceles
    ''' (Form71 item 14): ED = EB = k, and ∠BED = 180 - 2c.
    ''' </summary>
    Public Overrides Sub mon5()
        Syoki()
        Button18.Show()
        Dim mon(20) As String
        Dim c As Integer = rnd.Next(25, 41)
        Dim k As Integer = rnd.Next(3, 9)
        Dim q As Double = 2 * c * Math.PI / 180
        Dim b As New PointF(70, 500), cc As New PointF(530, 500)
        Dim a As New PointF(70 + 380 / Math.Tan(q), 120)
        ' The bisector cuts AC in the ratio AB : BC, and DE // BC cuts AB in the same ratio.
        Dim t As Single = (380 / Math.Sin(q)) / (380 / Math.Sin(q) + 460)
        Dim d As PointF = Naibun(a, cc, t), e As PointF = Naibun(a, b, t)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        Zukei(pg, {a, b, cc}, "ABC", fntc)
        pg.DrawLine(pen2b, b, d)
        pg.DrawLine(pen2b, e, d)
        Kakudo(pg, d, cc, Naibun(b, d, 2), 0, "D", fntc)
        Kakudo(pg, e, a, Naibun(d, e, 2), 0, "E", fntc)
        Kakudo(pg, b, a, d, 60, c.ToString & "°", fnt1)
        Kakudo(pg, b, d, cc, 60, "", fnt1)
        Kakudo(pg, d, e, b, 40, "x", fnte)

        mon(1) = "　右の図の△ABCで，∠ABCの二等分線と辺ACとの交点をD，Dを通りBCに平行な直線と辺ABとの交点をEとする。∠ABD=" & c.ToString & "°，BE=" & k.ToString & "@cm@のとき，次の問いに答えなさい。"
        mon(2) = "∠xの大きさを求めなさい。"
        mon(3) = "△EBDはどんな三角形か答えなさい。"
        mon(4) = "線分EDの長さを求めなさい。"
        mon(5) = "∠BEDの大きさを求めなさい。"
        mkota(1) = c.ToString & "°"
        mkota(2) = "EB=EDの二等辺三角形"
        mkota(3) = k.ToString & "@cm@"
        mkota(4) = (180 - 2 * c).ToString & "°"
        Kumi2(mon, 4)
    End Sub

    ''' <summary>
    ''' Right triangles ABC and DEF (∠C = ∠F = 90°) with AB = DE and either ∠A = ∠D or BC = EF,
    ''' ∠A = a° (25-65), AC = m cm: △ABC≡△DEF by the hypotenuse and an acute angle or another side
    ''' (Form71 items 15, 16), ∠E = 90 - a and DF = m.
    ''' </summary>
    Public Overrides Sub mon6()
        Syoki()
        Button19.Show()
        Dim mon(20) As String
        Dim a As Integer = rnd.Next(25, 66)
        Dim m As Integer = rnd.Next(3, 10)
        Dim j As Integer = rnd.Next(0, 2)
        Dim s As Single = 290 * Math.Sin(a * Math.PI / 180), h As Single = 290 * Math.Cos(a * Math.PI / 180)
        ' DEF is ABC turned over, and set lower.
        Dim p As PointF() = {New PointF(50, 400 - h), New PointF(50 + s, 400), New PointF(50, 400),
                             New PointF(550, 530 - h), New PointF(550 - s, 530), New PointF(550, 530)}
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        Zukei(pg, {p(0), p(1), p(2)}, "ABC", fntc)
        Zukei(pg, {p(3), p(4), p(5)}, "DEF", fntc)
        For i As Integer = 0 To 3 Step 3
            Tyokkaku(pg, p(i + 2), p(i), p(i + 1))
            Touhen(pg, p(i), p(i + 1), 1)
            If j = 1 Then Touhen(pg, p(i + 1), p(i + 2), 2)
            If i = 0 Or j = 0 Then Kakudo(pg, p(i), p(i + 2), p(i + 1), 40, a.ToString & "°", fnt1)
        Next
        Dim jo As String() = {"∠A=∠D", "BC=EF"}
        Dim na As String() = {"斜辺と１つの鋭角がそれぞれ等しい", "斜辺と他の１辺がそれぞれ等しい"}

        mon(1) = "　右の図の△ABCと△DEFで，∠C=∠F=90°，AB=DE，" & jo(j) & "である。∠A=" & a.ToString & "°，AC=" & m.ToString & "@cm@のとき，次の問いに答えなさい。"
        mon(2) = "△ABCと合同な三角形を，記号≡を使って表しなさい。"
        mon(3) = "(1)の合同条件を答えなさい。"
        mon(4) = "∠Eの大きさを求めなさい。"
        mon(5) = "辺DFの長さを求めなさい。"
        mkota(1) = "△ABC≡△DEF"
        mkota(2) = na(j)
        mkota(3) = (90 - a).ToString & "°"
        mkota(4) = m.ToString & "@cm@"
        Kumi2(mon, 4)
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Form54.Close()
        Form54.Show()
    End Sub

    ''' <summary>
    ''' The hint windows are default instances: they close with this form.
    ''' </summary>
    Private Sub Form51_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Form18.Close()
        Form19.Close()
        Form105.Close()
        Form106.Close()
        Form107.Close()
        Form103.Close()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Form18.Close()
        Form18.Show()
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Form19.Close()
        Form19.Show()
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Form105.Close()
        Form105.Show()
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Form106.Close()
        Form106.Show()
        Form107.Close()
        Form107.Show()
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Form103.Close()
        Form103.Show()
    End Sub
End Class
