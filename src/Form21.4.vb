Partial Public Class Form21
    Inherits Kumi

    ''' <summary>
    ''' Proof that the diagonals of a rhombus are perpendicular (Form71 item 24): △ABO≡△ADO by
    ''' three sides, so ∠AOB = ∠AOD, and they make 180°.
    ''' </summary>
    Public Overrides Sub mon7()
        Syoki()
        Button9.Show()
        Dim mon(20) As String
        Dim p As PointF() = Sikaku(240, 240, rnd.Next(11, 16) * 5, True)
        Sirusi(p, True, False)

        mon(1) = "　下の文は，ひし形ABCDの対角線の交点をOとするとき，AC⊥BDを証明したものである。(　　)に適語を入れなさい。"
        mon(20) = "　ひし形ABCDの対角線の交点をOとするとき，AC⊥BDを証明しなさい。"
        mon(2) = "△ABOと( 1 )で，"
        mon(3) = "ひし形の( 2 )より，AB=( 3 )・・・①"
        mon(4) = "ひし形は平行四辺形だから，対角線は"
        mon(5) = "それぞれの( 4 )で交わり，BO=( 5 )・・・②"
        mon(6) = "( 6 )な辺だから，AO=AO・・・③"
        mon(7) = "①,②,③より，( 7 )がそれぞれ等しいから，"
        mon(8) = "　△ABO≡△ADO"
        mon(9) = "合同な図形の対応する角は等しいから，"
        mon(10) = "　∠AOB=( 8 )・・・④"
        mon(11) = "∠AOB+∠AOD=( 9 )°と④より，∠AOB=( 10 )°"
        mon(12) = "したがって，AC⊥BD"
        mkota(1) = "△ADO" : mkota(2) = "定義" : mkota(3) = "AD" : mkota(4) = "中点" : mkota(5) = "DO"
        mkota(6) = "共通" : mkota(7) = "３組の辺" : mkota(8) = "∠AOD" : mkota(9) = "180" : mkota(10) = "90"
        Kumi3(mon)
    End Sub

    ''' <summary>
    ''' Proof that the diagonals of a rectangle are equal (Form71 item 25): △ABC≡△DCB by two sides
    ''' and the angle between.
    ''' </summary>
    Public Overrides Sub mon8()
        Syoki()
        Button9.Show()
        Dim mon(20) As String
        Dim p As PointF() = Sikaku(rnd.Next(30, 37) * 10, rnd.Next(18, 25) * 10, 90, False)
        pg.DrawLine(pen2b, p(0), p(2))
        pg.DrawLine(pen2b, p(1), p(3))
        Sirusi(p, False, True)

        mon(1) = "　下の文は，長方形ABCDで，AC=DBを証明したものである。(　　)に適語を入れなさい。"
        mon(20) = "　長方形ABCDで，AC=DBを証明しなさい。"
        mon(2) = "△ABCと( 1 )で，"
        mon(3) = "長方形は平行四辺形だから，( 2 )は等しく，"
        mon(4) = "　AB=( 3 )・・・①"
        mon(5) = "長方形の( 4 )より，∠ABC=( 5 )・・・②"
        mon(6) = "( 6 )な辺だから，BC=CB・・・③"
        mon(7) = "①,②,③より，( 7 )がそれぞれ等しいから，"
        mon(8) = "　( 8 )"
        mon(9) = "合同な図形の( 9 )は等しいから，"
        mon(10) = "　AC=DB"
        mkota(1) = "△DCB" : mkota(2) = "対辺" : mkota(3) = "DC" : mkota(4) = "定義" : mkota(5) = "∠DCB"
        mkota(6) = "共通" : mkota(7) = "２組の辺とその間の角" : mkota(8) = "△ABC≡△DCB" : mkota(9) = "対応する辺"
        Kumi3(mon)
    End Sub

    ''' <summary>
    ''' Proof that a parallelogram whose diagonals are perpendicular is a rhombus: △ABO≡△ADO by two
    ''' sides and the angle between, so AB = AD, and with the opposite sides all four are equal.
    ''' </summary>
    Public Overrides Sub mon9()
        Syoki()
        Button9.Show()
        Dim mon(20) As String
        Dim p As PointF() = Sikaku(240, 240, rnd.Next(11, 16) * 5, True)
        Tyokkaku(pg, p(4), p(0), p(1))

        mon(1) = "　下の文は，平行四辺形ABCDの対角線ACとBDが垂直に交わるとき，ABCDがひし形であることを証明したものである。(　　)に適語を入れなさい。"
        mon(20) = "　平行四辺形ABCDの対角線ACとBDが垂直に交わるとき，ABCDがひし形であることを証明しなさい。"
        mon(2) = "対角線の交点をOとする。△ABOと( 1 )で，"
        mon(3) = "平行四辺形の対角線はそれぞれの( 2 )で"
        mon(4) = "交わるから，BO=( 3 )・・・①"
        mon(5) = "仮定より，∠AOB=( 4 )=90°・・・②"
        mon(6) = "( 5 )な辺だから，AO=AO・・・③"
        mon(7) = "①,②,③より，( 6 )がそれぞれ等しいから，"
        mon(8) = "　△ABO≡△ADO　よって，AB=( 7 )・・・④"
        mon(9) = "平行四辺形の( 8 )は等しいから，"
        mon(10) = "　AB=DC，AD=BC・・・⑤"
        mon(11) = "④,⑤より，( 9 )が等しいから，"
        mon(12) = "　ABCDはひし形である。"
        mkota(1) = "△ADO" : mkota(2) = "中点" : mkota(3) = "DO" : mkota(4) = "∠AOD" : mkota(5) = "共通"
        mkota(6) = "２組の辺とその間の角" : mkota(7) = "AD" : mkota(8) = "対辺" : mkota(9) = "４つの辺"
        Kumi3(mon)
    End Sub

    ''' <summary>
    ''' Proof that a parallelogram whose diagonals are equal is a rectangle: △ABC≡△DCB by three
    ''' sides, so ∠ABC = ∠DCB, and as they make 180° (AB//DC) both are 90°.
    ''' </summary>
    Public Overrides Sub mon10()
        Syoki()
        Button9.Show()
        Dim mon(20) As String
        Dim p As PointF() = Sikaku(rnd.Next(30, 37) * 10, rnd.Next(18, 25) * 10, 90, False)
        pg.DrawLine(pen2b, p(0), p(2))
        pg.DrawLine(pen2b, p(1), p(3))

        mon(1) = "　下の文は，平行四辺形ABCDで，AC=DBならば，ABCDは長方形であることを証明したものである。(　　)に適語を入れなさい。"
        mon(20) = "　平行四辺形ABCDで，AC=DBならば，ABCDは長方形であることを証明しなさい。"
        mon(2) = "△ABCと( 1 )で，"
        mon(3) = "平行四辺形の( 2 )は等しいから，AB=DC・・・①"
        mon(4) = "仮定より，AC=( 3 )・・・②"
        mon(5) = "( 4 )な辺だから，BC=CB・・・③"
        mon(6) = "①,②,③より，( 5 )がそれぞれ等しいから，"
        mon(7) = "　△ABC≡△DCB　よって，∠ABC=( 6 )・・・④"
        mon(8) = "AB//DCだから，∠ABC+∠DCB=( 7 )°"
        mon(9) = "④より，∠ABC=∠DCB=( 8 )°"
        mon(10) = "平行四辺形の( 9 )は等しいから，４つの角は"
        mon(11) = "すべて90°で等しく，ABCDは( 10 )である。"
        mkota(1) = "△DCB" : mkota(2) = "対辺" : mkota(3) = "DB" : mkota(4) = "共通" : mkota(5) = "３組の辺"
        mkota(6) = "∠DCB" : mkota(7) = "180" : mkota(8) = "90" : mkota(9) = "対角" : mkota(10) = "長方形"
        Kumi3(mon)
    End Sub

    ''' <summary>
    ''' Rhombus ABCD with E, F on diagonal AC, AE = CF: EBFD is a parallelogram as its diagonals
    ''' halve each other (Form71 item 22), and a rhombus as they are perpendicular (item 24).
    ''' </summary>
    Public Overrides Sub mon11()
        Syoki()
        Button20.Show()
        Dim mon(20) As String
        ' ∠B is obtuse, so AC is the longer diagonal, with room for E and F.
        Dim p As PointF() = Sikaku(240, 240, rnd.Next(21, 26) * 5, True)
        Dim t As Single = rnd.Next(4, 7) / 10
        Dim e As PointF = Naibun(p(0), p(4), t)
        Dim f As PointF = Naibun(p(2), p(4), t)
        pg.DrawPolygon(pen2b, {e, p(1), f, p(3)})
        Touhen(pg, p(0), e, 1)
        Touhen(pg, p(2), f, 1)
        Kakudo(pg, e, p(0), p(3), 0, "E", fntc)
        Kakudo(pg, f, p(2), p(1), 0, "F", fntc)

        mon(1) = "　下の文は，ひし形ABCDの対角線AC上に，AE=CFとなる点E，Fをとるとき，四角形EBFDがひし形であることを証明したものである。(　　)に適語を入れなさい。"
        mon(20) = "　ひし形ABCDの対角線AC上に，AE=CFとなる点E，Fをとるとき，四角形EBFDがひし形であることを証明しなさい。"
        mon(2) = "対角線ACとBDの交点をOとする。"
        mon(3) = "ひし形は平行四辺形だから，対角線は"
        mon(4) = "それぞれの( 1 )で交わり，"
        mon(5) = "　OA=( 2 )，OB=( 3 )・・・①"
        mon(6) = "仮定より，AE=( 4 )・・・②"
        mon(7) = "①,②より，OE=OA-AE=OC-CF=( 5 )・・・③"
        mon(8) = "①,③より，四角形EBFDは( 6 )がそれぞれの"
        mon(9) = "中点で交わるから，( 7 )である。"
        mon(10) = "また，ひし形の対角線は( 8 )に交わるから，EF⊥BD"
        mon(11) = "対角線が垂直に交わる平行四辺形は( 9 )だから，"
        mon(12) = "　四角形EBFDはひし形である。"
        mkota(1) = "中点" : mkota(2) = "OC" : mkota(3) = "OD" : mkota(4) = "CF" : mkota(5) = "OF"
        mkota(6) = "対角線" : mkota(7) = "平行四辺形" : mkota(8) = "垂直" : mkota(9) = "ひし形"
        Kumi3(mon)
    End Sub

    ''' <summary>
    ''' Square ABCD with E on BC and F on CD, BE = CF: △ABE≡△BCF by two sides and the angle
    ''' between, so AE = BF, or in the other version ∠BAE = ∠CBF.
    ''' </summary>
    Public Overrides Sub mon12()
        Syoki()
        Button9.Show()
        Dim mon(20) As String
        Dim p As PointF() = Sikaku(300, 300, 90, False)
        Dim t As Single = rnd.Next(3, 7) / 10
        Dim e As PointF = Naibun(p(1), p(2), t)
        Dim f As PointF = Naibun(p(2), p(3), t)
        pg.DrawLine(pen2b, p(0), e)
        pg.DrawLine(pen2b, p(1), f)
        Moji(pg, "E", fntc, e.X, e.Y + 24)
        Moji(pg, "F", fntc, f.X + 24, f.Y)
        Touhen(pg, p(1), e, 1)
        Touhen(pg, p(2), f, 1)
        Tyokkaku(pg, p(1), p(0), p(2))
        Tyokkaku(pg, p(2), p(1), p(3))
        Dim ke As String() = {"AE=BF", "∠BAE=∠CBF"}
        Dim j As Integer = rnd.Next(0, 2)

        mon(1) = "　下の文は，正方形ABCDの辺BC上に点E，辺CD上に点Fを，BE=CFとなるようにとるとき，" & ke(j) & "を証明したものである。(　　)に適語を入れなさい。"
        mon(20) = "　正方形ABCDの辺BC上に点E，辺CD上に点Fを，BE=CFとなるようにとるとき，" & ke(j) & "を証明しなさい。"
        mon(2) = "△ABEと( 1 )で，"
        mon(3) = "正方形の( 2 )より，AB=( 3 )・・・①"
        mon(4) = "　∠ABE=( 4 )=90°・・・②"
        mon(5) = "仮定より，BE=( 5 )・・・③"
        mon(6) = "①,②,③より，( 6 )がそれぞれ等しいから，"
        mon(7) = "　( 7 )"
        mon(8) = "合同な図形の( 8 )は等しいから，"
        mon(9) = "　" & ke(j)
        mkota(1) = "△BCF" : mkota(2) = "定義" : mkota(3) = "BC" : mkota(4) = "∠BCF" : mkota(5) = "CF"
        mkota(6) = "２組の辺とその間の角" : mkota(7) = "△ABE≡△BCF" : mkota(8) = {"対応する辺", "対応する角"}(j)
        Kumi3(mon)
    End Sub
End Class
