Partial Public Class Form21
    Inherits Kumi

    ''' <summary>
    ''' Rhombus ABCD with diagonal BD, AB = k cm and ∠BAD = c° (50-80 or 100-130, even): its
    ''' definition, the perimeter 4k, ∠x = ∠ABD = (180 - c) / 2 (AB = AD) and ∠y = ∠BCD = c.
    ''' </summary>
    Public Overrides Sub mon1()
        Syoki()
        Button9.Show()
        Dim mon(20) As String
        Dim c As Integer = 2 * rnd.Next(25, 41)
        If rnd.Next(0, 2) = 1 Then c = 180 - c
        Dim k As Integer = rnd.Next(4, 10)
        Dim p As PointF() = Sikaku(250, 250, 180 - c, False)
        pg.DrawLine(pen2b, p(1), p(3))
        Sirusi(p, True, False)
        SenNum(pg, p(0).X, p(0).Y, p(1).X, p(1).Y, p(2).X, p(2).Y, "auto", k.ToString & "cm", "MS", 18, 10, True)
        Kakudo(pg, p(0), p(1), p(3), 30, c.ToString & "°", fnt1)
        Kakudo(pg, p(1), p(0), p(3), 30, "x", fnte)
        Kakudo(pg, p(2), p(1), p(3), 30, "y", fnte)

        mon(1) = "　右の図のひし形ABCDについて，次の問いに答えなさい。"
        mon(2) = "ひし形の定義を答えなさい。"
        mon(3) = "AB=" & k.ToString & "@cm@のとき，ひし形ABCDの周の長さを求めなさい。"
        mon(4) = "∠BAD=" & c.ToString & "°のとき，∠xの大きさを求めなさい。"
        mon(5) = "∠yの大きさを求めなさい。"
        mkota(1) = "４つの辺が等しい四角形"
        mkota(2) = (4 * k).ToString & "@cm@"
        mkota(3) = ((180 - c) \ 2).ToString & "°"
        mkota(4) = c.ToString & "°"
        Kumi2(mon, 4)
    End Sub

    ''' <summary>
    ''' Rhombus ABCD with its diagonals meeting at O, ∠OAB = b° (25-40) and OA = k cm: ∠x =
    ''' ∠AOB = 90°, ∠y = ∠ABO = 90 - b, ∠ABC = 180 - 2b (AC halves ∠A, AD//BC) and AC = 2k.
    ''' </summary>
    Public Overrides Sub mon2()
        Syoki()
        Button17.Show()
        Dim mon(20) As String
        ' A wider ∠OAB would bring A near O, with no room for both marks.
        Dim b As Integer = rnd.Next(25, 41)
        Dim k As Integer = rnd.Next(3, 9)
        Dim p As PointF() = Sikaku(250, 250, 180 - 2 * b, True)
        Sirusi(p, True, False)
        SenNum(pg, p(0).X, p(0).Y, p(4).X, p(4).Y, p(1).X, p(1).Y, "auto", k.ToString & "cm", "MS", 18, 10, True)
        Kakudo(pg, p(0), p(1), p(4), 30, b.ToString & "°", fnt1)
        Kakudo(pg, p(4), p(0), p(1), 20, "x", fnte)
        Kakudo(pg, p(1), p(0), p(4), 30, "y", fnte)

        mon(1) = "　右の図のひし形ABCDで，対角線の交点をOとする。次の問いに答えなさい。"
        mon(2) = "∠xの大きさを求めなさい。"
        mon(3) = "∠OAB=" & b.ToString & "°のとき，∠yの大きさを求めなさい。"
        mon(4) = "∠ABCの大きさを求めなさい。"
        mon(5) = "OA=" & k.ToString & "@cm@のとき，対角線ACの長さを求めなさい。"
        mkota(1) = "90°"
        mkota(2) = (90 - b).ToString & "°"
        mkota(3) = (180 - 2 * b).ToString & "°"
        mkota(4) = (2 * k).ToString & "@cm@"
        Kumi2(mon, 4)
    End Sub

    ''' <summary>
    ''' Rectangle ABCD with its diagonals meeting at O, AC = 2k cm and ∠OBC = a° (25-40 or 50-65):
    ''' BD = 2k, OB = k (the diagonals are equal and halve each other), ∠x = ∠OCB = a (OB = OC) and
    ''' ∠y = ∠AOB = 2a (the exterior angle of △OBC).
    ''' </summary>
    Public Overrides Sub mon3()
        Syoki()
        Button18.Show()
        Dim mon(20) As String
        Dim a As Integer = rnd.Next(25, 41)
        If rnd.Next(0, 2) = 1 Then a = 90 - a
        Dim k As Integer = rnd.Next(4, 9)
        Dim p As PointF() = Sikaku(420 * Math.Cos(a * Math.PI / 180), 420 * Math.Sin(a * Math.PI / 180), 90, True)
        Sirusi(p, False, True)
        Kakudo(pg, p(1), p(2), p(4), 40, a.ToString & "°", fnt1)
        Kakudo(pg, p(2), p(1), p(4), 40, "x", fnte)
        Kakudo(pg, p(4), p(0), p(1), 20, "y", fnte)

        mon(1) = "　右の図の長方形ABCDで，対角線の交点をOとする。AC=" & (2 * k).ToString & "@cm@，∠OBC=" & a.ToString & "°のとき，次の問いに答えなさい。"
        mon(2) = "対角線BDの長さを求めなさい。"
        mon(3) = "線分OBの長さを求めなさい。"
        mon(4) = "∠xの大きさを求めなさい。"
        mon(5) = "∠yの大きさを求めなさい。"
        mkota(1) = (2 * k).ToString & "@cm@"
        mkota(2) = k.ToString & "@cm@"
        mkota(3) = a.ToString & "°"
        mkota(4) = (2 * a).ToString & "°"
        Kumi2(mon, 4)
    End Sub

    ''' <summary>
    ''' Square ABCD with its diagonals meeting at O, E on BC with ∠AEB = d° (55-68), F where AE
    ''' meets BD, AC = 2k cm: BD = 2k, ∠AOB = 90°, ∠x = ∠BAE = 90 - d and ∠y = ∠AFB = 45 + d
    ''' (∠ABD = 45°).
    ''' </summary>
    Public Overrides Sub mon4()
        Syoki()
        Button19.Show()
        Dim mon(20) As String
        Dim d As Integer = rnd.Next(55, 69)
        Dim k As Integer = rnd.Next(4, 9)
        Dim p As PointF() = Sikaku(320, 320, 90, True)
        Dim t As Single = Math.Tan((90 - d) * Math.PI / 180)
        Dim e As PointF = Naibun(p(1), p(2), t)
        ' F lies on BD (y = x seen from B), which AE crosses 1 / (1 + tan∠BAE) of the way from A.
        Dim f As PointF = Naibun(p(0), e, 1 / (1 + t))
        pg.DrawLine(pen2b, p(0), e)
        Moji(pg, "E", fntc, e.X, e.Y + 24)
        Kakudo(pg, f, p(0), p(3), 0, "F", fntc)
        Sirusi(p, True, True)
        Kakudo(pg, e, p(0), p(1), 30, d.ToString & "°", fnt1)
        Kakudo(pg, p(0), p(1), e, 40, "x", fnte)
        Kakudo(pg, f, p(0), p(1), 20, "y", fnte)

        mon(1) = "　右の図の正方形ABCDで，対角線の交点をO，辺BC上の点をE，AEとBDの交点をFとする。AC=" & (2 * k).ToString & "@cm@，∠AEB=" & d.ToString & "°のとき，次の問いに答えなさい。"
        mon(2) = "対角線BDの長さを求めなさい。"
        mon(3) = "∠AOBの大きさを求めなさい。"
        mon(4) = "∠xの大きさを求めなさい。"
        mon(5) = "∠yの大きさを求めなさい。"
        mkota(1) = (2 * k).ToString & "@cm@"
        mkota(2) = "90°"
        mkota(3) = (90 - d).ToString & "°"
        mkota(4) = (45 + d).ToString & "°"
        Kumi2(mon, 4)
    End Sub

    ''' <summary>
    ''' The definitions of the rhombus, rectangle and square (Form71 items 27-29) with blanks, and
    ''' which of the three a random figure is, told by its marks: equal sides by ticks, right angles
    ''' by their marks.
    ''' </summary>
    Public Overrides Sub mon5()
        Syoki()
        Button9.Show()
        Dim mon(20) As String
        Dim p As PointF()
        Select Case rnd.Next(0, 3)
            Case 0
                p = Sikaku(230, 230, rnd.Next(11, 16) * 5 + 50 * rnd.Next(0, 2), False)
                mkota(4) = "ひし形"
            Case 1
                p = Sikaku(rnd.Next(30, 37) * 10, rnd.Next(17, 24) * 10, 90, False)
                mkota(4) = "長方形"
            Case Else
                p = Sikaku(270, 270, 90, False)
                mkota(4) = "正方形"
        End Select
        Sirusi(p, mkota(4) <> "長方形", mkota(4) <> "ひし形")

        mon(1) = "　次の(1)～(3)の( ア )～( エ )に適語を入れ，(4)の問いに答えなさい。"
        mon(2) = "ひし形の定義は，( ア )が等しい四角形である。"
        mon(3) = "長方形の定義は，( イ )が等しい四角形である。"
        mon(4) = "正方形の定義は，( ウ )が等しく，( エ )が等しい四角形である。"
        mon(5) = "右の図の四角形ABCDは何という四角形か答えなさい。"
        mkota(1) = "ア)４つの辺"
        mkota(2) = "イ)４つの角"
        mkota(3) = "ウ)４つの辺，エ)４つの角"
        Kumi2(mon, 4)
    End Sub

    ''' <summary>
    ''' Conditions (Form71 items 24-26 and their converses): four of eleven conditions, at random,
    ''' that make parallelogram ABCD a rhombus, a rectangle or a square.
    ''' </summary>
    Public Overrides Sub mon6()
        Syoki()
        Button21.Show()
        Dim mon(20) As String
        Dim jo As String() = {"AB=BC", "AC⊥BD", "∠AOB=90°", "AB=AD", "∠ABC=90°", "AC=BD", "OA=OB", "∠A=∠B",
                              "AC⊥BD，AC=BD", "AB=BC，∠ABC=90°", "AB=AD，AC=BD"}
        Dim na As String() = {"ひし形", "ひし形", "ひし形", "ひし形", "長方形", "長方形", "長方形", "長方形", "正方形", "正方形", "正方形"}
        Sikaku(rnd.Next(28, 33) * 10, rnd.Next(18, 23) * 10, rnd.Next(11, 15) * 5, True)
        Dim n As New List(Of Integer)
        Do Until n.Count = 4
            Dim j As Integer = rnd.Next(0, jo.Length)
            If Not n.Contains(j) Then n.Add(j)
        Loop

        mon(1) = "　右の図の平行四辺形ABCDで，対角線の交点をOとする。次の条件を加えると，平行四辺形ABCDはどんな四角形になるか答えなさい。"
        For k As Integer = 1 To 4
            mon(k + 1) = jo(n(k - 1))
            mkota(k) = na(n(k - 1))
        Next
        Kumi2(mon, 4)
    End Sub
End Class
