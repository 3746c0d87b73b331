Partial Public Class Form51
    Inherits Kumi

    ''' <summary>
    ''' Isosceles ABC (AB = AC) with the bisector AD of ∠A, and the start of mon7's and mon8's proofs
    ''' in mon(2..7): △ABD≡△ACD by two sides and the angle between, blanks 1-5.
    ''' </summary>
    Sub Nitou2(ByVal mon As String())
        Dim p As PointF() = Nitou(rnd.Next(8, 19) * 5, 440, 300)
        Suisen(p, True)
        Touhen2(p)

        mon(2) = "△ABDと( 1 )で，"
        mon(3) = "仮定より，AB=( 2 )・・・①"
        mon(4) = "ADは∠Aの二等分線だから，∠BAD=( 3 )・・・②"
        mon(5) = "( 4 )な辺だから，AD=AD・・・③"
        mon(6) = "①,②,③より，( 5 )がそれぞれ等しいから，"
        mon(7) = "　△ABD≡△ACD"
        mkota(1) = "△ACD" : mkota(2) = "AC" : mkota(3) = "∠CAD" : mkota(4) = "共通" : mkota(5) = "２組の辺とその間の角"
    End Sub

    ''' <summary>
    ''' Proof that the base angles of an isosceles triangle are equal (Form71 item 12) through the
    ''' bisector of the apex angle.
    ''' </summary>
    Public Overrides Sub mon7()
        Syoki()
        Button20.Show()
        Dim mon(20) As String
        Nitou2(mon)

        mon(1) = "　下の文は，AB=ACの二等辺三角形ABCで，∠Aの二等分線と辺BCとの交点をDとするとき，∠B=∠Cを証明したものである。(　　)に適語を入れなさい。"
        mon(20) = "　AB=ACの二等辺三角形ABCで，∠Aの二等分線と辺BCとの交点をDとするとき，∠B=∠Cを証明しなさい。"
        mon(8) = "合同な図形の( 6 )は等しいから，"
        mon(9) = "　∠B=∠C"
        mkota(6) = "対応する角"
        Kumi3(mon)
    End Sub

    ''' <summary>
    ''' Proof that the bisector of the apex angle meets the base at right angles in its midpoint
    ''' (Form71 item 13): from △ABD≡△ACD, BD = CD and ∠ADB = ∠ADC, which make 180°.
    ''' </summary>
    Public Overrides Sub mon8()
        Syoki()
        Button20.Show()
        Dim mon(20) As String
        Nitou2(mon)

        mon(1) = "　下の文は，AB=ACの二等辺三角形ABCで，∠Aの二等分線と辺BCとの交点をDとするとき，AD⊥BC，BD=CDを証明したものである。(　　)に適語を入れなさい。"
        mon(20) = "　AB=ACの二等辺三角形ABCで，∠Aの二等分線と辺BCとの交点をDとするとき，AD⊥BC，BD=CDを証明しなさい。"
        mon(8) = "合同な図形の対応する辺や角は等しいから，"
        mon(9) = "　BD=( 6 )・・・④，∠ADB=( 7 )・・・⑤"
        mon(10) = "∠ADB+∠ADC=( 8 )°と⑤より，∠ADB=( 9 )°"
        mon(11) = "よって，AD⊥BC，BD=CDとなり，二等辺三角形の"
        mon(12) = "( 10 )の二等分線は，底辺を垂直に２等分する。"
        mkota(6) = "CD" : mkota(7) = "∠ADC" : mkota(8) = "180" : mkota(9) = "90" : mkota(10) = "頂角"
        Kumi3(mon)
    End Sub

    ''' <summary>
    ''' Proof of the converse (Form71 item 14): in △ABC with ∠B = ∠C, the bisector AD of ∠A gives
    ''' ∠ADB = ∠ADC by the angle sum, so △ABD≡△ACD by a side and the angles at its ends, and AB = AC.
    ''' </summary>
    Public Overrides Sub mon9()
        Syoki()
        Button18.Show()
        Dim mon(20) As String
        Dim p As PointF() = Nitou(rnd.Next(8, 19) * 5, 440, 300)
        Suisen(p, True)
        Kakudo(pg, p(1), p(0), p(2), 40, "●", fnt1)
        Kakudo(pg, p(2), p(1), p(0), 40, "●", fnt1)

        mon(1) = "　下の文は，∠B=∠Cである△ABCで，AB=ACを証明したものである。(　　)に適語を入れなさい。"
        mon(20) = "　∠B=∠Cである△ABCで，AB=ACを証明しなさい。"
        mon(2) = "∠Aの二等分線をひき，辺BCとの交点をDとする。"
        mon(3) = "△ABDと( 1 )で，"
        mon(4) = "仮定より，∠B=( 2 )・・・①"
        mon(5) = "ADは∠Aの二等分線だから，∠BAD=( 3 )・・・②"
        mon(6) = "三角形の内角の和は( 4 )°だから，①,②より，"
        mon(7) = "　∠ADB=( 5 )・・・③"
        mon(8) = "( 6 )な辺だから，AD=AD・・・④"
        mon(9) = "②,③,④より，( 7 )がそれぞれ等しいから，"
        mon(10) = "　△ABD≡△ACD"
        mon(11) = "合同な図形の( 8 )は等しいから，AB=AC"
        mon(12) = "したがって，△ABCは( 9 )である。"
        mkota(1) = "△ACD" : mkota(2) = "∠C" : mkota(3) = "∠CAD" : mkota(4) = "180" : mkota(5) = "∠ADC"
        mkota(6) = "共通" : mkota(7) = "１組の辺とその両端の角" : mkota(8) = "対応する辺" : mkota(9) = "二等辺三角形"
        Kumi3(mon)
    End Sub

    ''' <summary>
    ''' Isosceles ABC (AB = AC, ∠A 40-80°) with the perpendiculars BD to AC and CE to AB: △EBC≡△DCB
    ''' by the hypotenuse and an acute angle (Form71 item 15), so BD = CE.
    ''' </summary>
    Public Overrides Sub mon10()
        Syoki()
        Button19.Show()
        Dim mon(20) As String
        Dim a As Integer = rnd.Next(8, 17) * 5
        Dim p As PointF() = Nitou(a, 440, 300)
        ' AD = AB cos A in the right triangle ABD, and AE likewise.
        Dim d As PointF = Naibun(p(0), p(2), Math.Cos(a * Math.PI / 180))
        Dim e As PointF = Naibun(p(0), p(1), Math.Cos(a * Math.PI / 180))
        pg.DrawLine(pen2b, p(1), d)
        pg.DrawLine(pen2b, p(2), e)
        Kakudo(pg, d, p(2), Naibun(p(1), d, 2), 0, "D", fntc)
        Kakudo(pg, e, p(1), Naibun(p(2), e, 2), 0, "E", fntc)
        Tyokkaku(pg, d, p(1), p(2))
        Tyokkaku(pg, e, p(2), p(1))
        Touhen2(p)

        mon(1) = "　下の文は，AB=ACの二等辺三角形ABCで，頂点B，Cから辺AC，ABにそれぞれ垂線BD，CEをひくとき，BD=CEを証明したものである。(　　)に適語を入れなさい。"
        mon(20) = "　AB=ACの二等辺三角形ABCで，頂点B，Cから辺AC，ABにそれぞれ垂線BD，CEをひくとき，BD=CEを証明しなさい。"
        mon(2) = "△EBCと( 1 )で，"
        mon(3) = "仮定より，∠BEC=( 2 )=90°・・・①"
        mon(4) = "( 3 )な辺だから，BC=CB・・・②"
        mon(5) = "二等辺三角形の( 4 )は等しいから，"
        mon(6) = "　∠EBC=( 5 )・・・③"
        mon(7) = "①,②,③より，直角三角形の( 6 )と( 7 )が"
        mon(8) = "それぞれ等しいから，△EBC≡△DCB"
        mon(9) = "合同な図形の( 8 )は等しいから，"
        mon(10) = "　CE=BD"
        mkota(1) = "△DCB" : mkota(2) = "∠CDB" : mkota(3) = "共通" : mkota(4) = "底角" : mkota(5) = "∠DCB"
        mkota(6) = "斜辺" : mkota(7) = "１つの鋭角" : mkota(8) = "対応する辺"
        Kumi3(mon)
    End Sub

    ''' <summary>
    ''' Isosceles ABC (AB = AC) with the perpendicular AD to BC: △ABD≡△ACD by the hypotenuse and
    ''' another side (Form71 item 16), so BD = CD, or in the other version ∠BAD = ∠CAD.
    ''' </summary>
    Public Overrides Sub mon11()
        Syoki()
        Button19.Show()
        Dim mon(20) As String
        Dim p As PointF() = Nitou(rnd.Next(8, 21) * 5, 440, 300)
        Suisen(p, False)
        Tyokkaku(pg, p(3), p(0), p(2))
        Touhen2(p)
        Dim ke As String() = {"BD=CD", "∠BAD=∠CAD"}
        Dim j As Integer = rnd.Next(0, 2)

        mon(1) = "　下の文は，AB=ACの二等辺三角形ABCで，頂点Aから辺BCに垂線ADをひくとき，" & ke(j) & "を証明したものである。(　　)に適語を入れなさい。"
        mon(20) = "　AB=ACの二等辺三角形ABCで，頂点Aから辺BCに垂線ADをひくとき，" & ke(j) & "を証明しなさい。"
        mon(2) = "△ABDと( 1 )で，"
        mon(3) = "仮定より，∠ADB=( 2 )=90°・・・①"
        mon(4) = "　AB=( 3 )・・・②"
        mon(5) = "( 4 )な辺だから，AD=AD・・・③"
        mon(6) = "①,②,③より，直角三角形の( 5 )と( 6 )が"
        mon(7) = "それぞれ等しいから，△ABD≡△ACD"
        mon(8) = "合同な図形の( 7 )は等しいから，"
        mon(9) = "　" & ke(j)
        mkota(1) = "△ACD" : mkota(2) = "∠ADC" : mkota(3) = "AC" : mkota(4) = "共通" : mkota(5) = "斜辺"
        mkota(6) = "他の１辺" : mkota(7) = {"対応する辺", "対応する角"}(j)
        Kumi3(mon)
    End Sub

    ''' <summary>
    ''' P inside ∠XOY (36-60°) with the perpendiculars PA to OX and PB to OY: if OP bisects the angle
    ''' then PA = PB (hypotenuse and an acute angle), and in the other version if PA = PB then OP
    ''' bisects it (hypotenuse and another side).
    ''' </summary>
    Public Overrides Sub mon12()
        Syoki()
        Button19.Show()
        Dim mon(20) As String
        Dim j As Integer = rnd.Next(0, 2)
        Dim t As Double = rnd.Next(18, 31) * Math.PI / 180
        Dim o As New PointF(60, 480)
        Dim x As New PointF(570, 480), y As New PointF(60 + 440 * Math.Cos(2 * t), 480 - 440 * Math.Sin(2 * t))
        Dim p As New PointF(60 + 400 * Math.Cos(t), 480 - 400 * Math.Sin(t))
        ' The feet lie OP cos t from O.
        Dim a As PointF = Naibun(o, x, 400 * Math.Cos(t) / 510), b As PointF = Naibun(o, y, 400 * Math.Cos(t) / 440)
        Dim s As Single = 1 + 24 / (400 * Math.Sin(t))
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        pg.DrawLines(pen2b, {x, o, y})
        pg.DrawLine(pen2b, o, p)
        pg.DrawLines(pen2b, {a, p, b})
        Moji(pg, "O", fntc, o.X - 20, o.Y + 14)
        Moji(pg, "X", fntc, x.X, x.Y + 24)
        Moji(pg, "Y", fntc, y.X + 24 * Math.Cos(2 * t), y.Y - 24 * Math.Sin(2 * t))
        Moji(pg, "P", fntc, p.X + 22 * Math.Cos(t), p.Y - 22 * Math.Sin(t))
        Dim la As PointF = Naibun(p, a, s), lb As PointF = Naibun(p, b, s)
        Moji(pg, "A", fntc, la.X, la.Y)
        Moji(pg, "B", fntc, lb.X, lb.Y)
        Tyokkaku(pg, a, o, p)
        Tyokkaku(pg, b, o, p)
        If j = 0 Then
            Kakudo(pg, o, a, p, 90, "○", fnt1)
            Kakudo(pg, o, p, b, 90, "○", fnt1)
        Else
            Touhen(pg, p, a, 1)
            Touhen(pg, p, b, 1)
        End If
        Dim ka As String() = {"∠AOP=∠BOP", "PA=PB"}
        Dim ke As String() = {"PA=PB", "∠AOP=∠BOP"}

        mon(1) = "　下の文は，∠XOYの内部の点Pから，辺OX，OYにそれぞれ垂線PA，PBをひくとき，" & ka(j) & "ならば，" & ke(j) & "であることを証明したものである。(　　)に適語を入れなさい。"
        mon(20) = "　∠XOYの内部の点Pから，辺OX，OYにそれぞれ垂線PA，PBをひくとき，" & ka(j) & "ならば，" & ke(j) & "であることを証明しなさい。"
        mon(2) = "△AOPと( 1 )で，"
        mon(3) = "仮定より，∠OAP=( 2 )=90°・・・①"
        mon(4) = "( 3 )な辺だから，OP=OP・・・②"
        mon(5) = "仮定より，" & {"∠AOP", "PA"}(j) & "=( 4 )・・・③"
        mon(6) = "①,②,③より，直角三角形の( 5 )と( 6 )が"
        mon(7) = "それぞれ等しいから，△AOP≡△BOP"
        mon(8) = "合同な図形の( 7 )は等しいから，"
        mon(9) = "　" & ke(j)
        mkota(1) = "△BOP" : mkota(2) = "∠OBP" : mkota(3) = "共通" : mkota(4) = {"∠BOP", "PB"}(j) : mkota(5) = "斜辺"
        mkota(6) = {"１つの鋭角", "他の１辺"}(j) : mkota(7) = {"対応する辺", "対応する角"}(j)
        Kumi3(mon)
    End Sub
End Class
