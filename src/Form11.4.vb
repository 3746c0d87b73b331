' Helpers for drawing triangle figures, all kept as members of one form. Kakudeg2 measures the
' interior angle at a vertex and can mark it on g2 with an arc, a right-angle mark or a label.
' Naisin finds a point from two angle bisectors, using Kouten and then TenSenDis for its distance
' to the third side. okisa picks random vertices on a 10-pixel grid using rnd, and SenNum22
' forwards to Kyoutsu.SenNum on g22. The fields g2, g22 and rnd are not assigned here, so they
' must be set before these methods draw or draw random numbers.
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.Devices
Imports System.Drawing.Drawing2D

Partial Public Class Form11
    Inherits Form

    ''' <summary>
    ''' Drawing surface for every arc, mark and label that Kakudeg2 produces.
    ''' </summary>
    Dim g2 As Graphics
    ''' <summary>
    ''' Surface handed to Kyoutsu.SenNum by SenNum22.
    ''' </summary>
    Dim g22 As Graphics
    ''' <summary>
    ''' Random source for okisa; it must be created before okisa is called.
    ''' </summary>
    Dim rnd As Random

    ''' <summary>
    ''' Returns the interior angle at (x2,y2) between the rays to (x1,y1) and (x3,y3), rounded to
    ''' whole degrees (0 to 180). The angle is returned whether or not kei asks for drawing. hyouji
    ''' selects the marking: below 0 draws nothing, 0 an arc only, 1 an arc with the measured
    ''' degrees, 2 an arc with the text st, and 3 an arc with st in an italic font.
    ''' </summary>
    Function Kakudeg2(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal x3 As Integer, ByVal y3 As Integer, ByVal hyouji As Integer, ByVal st As String, ByVal size As Integer, ByVal kei As Boolean) As Integer '計算&文字書く関数
        '文字の大きさによって文字・円弧の書く位置が変わる

        Dim d, e, f, h, i, j, k As Single
        Dim l As String

        Dim x5, y5, x6, y6, x7, y7, ax, ay, ar, kyori As Integer
        Dim penkaku As New Pen(Color.Black, 2)
        Dim font As New Font("ＭＳ Ｐゴシック", size)
        Dim font2 As New Font("times New Roman", 24, FontStyle.Italic)


        ' Arc radius and label offsets grow with the font size once it passes 20; for example,
        ' size 24 gives ar 46, ax 12 and ay 21.
        If size <= 20 Then
            ar = 40
            ax = 9
            ay = 15
        Else
            ar = 40 + (size - 18)
            ax = size / 2
            ay = 15 + (size - 18)
        End If

        ' Both ray directions are taken in degrees and moved into 0 to 360, so they can be
        ' compared and subtracted directly.
        e = Math.Atan2(y1 - y2, x1 - x2) * 180.0 / Math.PI '直前の直線を基準
        f = Math.Atan2(y3 - y2, x3 - x2) * 180.0 / Math.PI
        If e < 0 Then e += 360
        If f < 0 Then f += 360

        If f > e Then   '角度の大きい方が常に先になるようにする
            k = f - e
            h = e
            i = f
        Else
            k = e - f
            h = f
            i = e
        End If


        ' A gap over 180 is the outer angle, so it is folded to 360 minus the gap and the start
        ' moves to the larger direction minus 360. For example, e 350 and f 10 give k 340, which
        ' becomes k 20 with a start of -10, an arc over 350 to 10.
        If k > 180 Then '反対を取って内側に(外角を取らない)
            k = 360 - k
            h = j
            h = i - 360
            i = j
        End If


        If kei = True Then   '角度を書く場合の処理

            l = st


            Select Case hyouji
                Case < 0 'その他

                Case 0
                    ' Select Case takes the first match, so exactly 30 uses the first branch and
                    ' exactly 50 the second. With ar 40 the radius becomes 53, 35 or 24, so
                    ' smaller angles get larger arcs.
                    Select Case Math.Abs(k)

                        Case <= 30
                            ar = ar * 4.0 / 3
                            g2.DrawArc(penkaku, x2 - ar, y2 - ar, ar * 2, ar * 2, h, k)
                        Case 30 To 50
                            ar = ar - 5
                            g2.DrawArc(penkaku, x2 - ar, y2 - ar, ar * 2, ar * 2, h, k)
                        Case >= 50
                            ar = ar * 3.0 / 5
                            g2.DrawArc(penkaku, x2 - ar, y2 - ar, ar * 2, ar * 2, h, k)
                    End Select

                Case 1
                    l = Math.Round(Math.Abs(k)).ToString
                    ' The text is the rounded angle, so an angle of 89.6 also counts as a right
                    ' angle and gets the square mark instead of an arc and label.
                    If l = "90" Then
                        ar = ar / 2
                        x5 = x2 + ar * Math.Cos(h / 180 * Math.PI)
                        y5 = y2 + ar * Math.Sin(h / 180 * Math.PI)
                        ' The corner point lies at about √2 times the half radius along the 45°
                        ' line, so the two segments from the ray points meet it as a small square
                        ' corner.
                        x6 = x2 + ar * 1.42 * Math.Cos((h + 45) / 180 * Math.PI)
                        y6 = y2 + ar * 1.42 * Math.Sin((h + 45) / 180 * Math.PI)
                        x7 = x2 + ar * Math.Cos((h + k) / 180 * Math.PI)
                        y7 = y2 + ar * Math.Sin((h + k) / 180 * Math.PI)
                        g2.DrawLine(penkaku, x5, y5, x6, y6)
                        g2.DrawLine(penkaku, x7, y7, x6, y6)
                    Else
                        Select Case Math.Abs(k)
                            Case <= 30
                                ar = ar * 4.0 / 3
                                ' A narrow angle puts its label 40 beyond the arc so the text
                                ' clears the two close rays; otherwise the distance also grows by
                                ' twice the size above 18.
                                If Math.Abs(f - e) < 20 Then
                                    kyori = ar + 40
                                Else
                                    kyori = ar + 20 + (size - 18) * 2
                                End If
                                g2.DrawArc(penkaku, x2 - ar, y2 - ar, ar * 2, ar * 2, h, k)


                            Case 30 To 50
                                ar = ar - 5
                                g2.DrawArc(penkaku, x2 - ar, y2 - ar, ar * 2, ar * 2, h, k)
                                kyori = ar + 20 + (size - 18) * 2


                            Case >= 50
                                ar = ar * 3.0 / 5
                                g2.DrawArc(penkaku, x2 - ar, y2 - ar, ar * 2, ar * 2, h, k)
                                kyori = ar + 20 + (size - 18) * 2
                        End Select

                        ' The label is centred on the angle bisector (start plus half the sweep).
                        ' It is shifted back by ay horizontally and ax vertically so the text box
                        ' sits around that point.
                        x5 = x2 + kyori * Math.Cos(((h + k / 2) / 180 * Math.PI))
                        y5 = y2 + kyori * Math.Sin(((h + k / 2) / 180 * Math.PI)) '文字を書く位置
                        g2.DrawString(l & "°", font, Brushes.Black, x5 - ay, y5 - ax) '特殊な書き方?
                    End If
                Case 2
                    l = st
                    ' Here the caller's text decides the right-angle mark, so only st equal to
                    ' "90°" draws the square corner, whatever the measured angle.
                    If l = "90°" Then
                        ar = ar / 2
                        x5 = x2 + ar * Math.Cos(h / 180 * Math.PI)
                        y5 = y2 + ar * Math.Sin(h / 180 * Math.PI)
                        x6 = x2 + ar * 1.42 * Math.Cos((h + 45) / 180 * Math.PI)
                        y6 = y2 + ar * 1.42 * Math.Sin((h + 45) / 180 * Math.PI)
                        x7 = x2 + ar * Math.Cos((h + k) / 180 * Math.PI)
                        y7 = y2 + ar * Math.Sin((h + k) / 180 * Math.PI)
                        g2.DrawLine(penkaku, x5, y5, x6, y6)
                        g2.DrawLine(penkaku, x7, y7, x6, y6)
                    Else
                        Select Case Math.Abs(k)
                            Case <= 30
                                ar = ar * 4.0 / 3
                                If Math.Abs(f - e) < 20 Then
                                    kyori = ar + 40
                                Else
                                    kyori = ar + 20 + (size - 18) * 2
                                End If
                                g2.DrawArc(penkaku, x2 - ar, y2 - ar, ar * 2, ar * 2, h, k)

                            Case 30 To 50
                                ar = ar - 5
                                g2.DrawArc(penkaku, x2 - ar, y2 - ar, ar * 2, ar * 2, h, k)
                                kyori = ar + 20 + (size - 18) * 2
                            Case >= 50
                                ar = ar * 3.0 / 5
                                g2.DrawArc(penkaku, x2 - ar, y2 - ar, ar * 2, ar * 2, h, k)
                                kyori = ar + 20 + (size - 18) * 2
                        End Select

                        x5 = x2 + kyori * Math.Cos(((h + k / 2) / 180 * Math.PI))
                        y5 = y2 + kyori * Math.Sin(((h + k / 2) / 180 * Math.PI)) '文字を書く位置
                        g2.DrawString(l, font, Brushes.Black, x5 - ay, y5 - ax) '特殊な書き方？
                    End If
                ' Style 3 ignores the font size when placing the label. It uses the fixed 24-point
                ' italic font, pulled 5 in from kyori and offset by 10 and 20.
                Case 3
                    Select Case Math.Abs(k)
                        Case <= 30
                            ar = ar * 4.0 / 3
                            If Math.Abs(f - e) < 20 Then
                                kyori = ar + 40
                            Else
                                kyori = ar + 20
                            End If
                            g2.DrawArc(penkaku, x2 - ar, y2 - ar, ar * 2, ar * 2, h, k)


                        Case 30 To 50
                            ar = ar - 5
                            g2.DrawArc(penkaku, x2 - ar, y2 - ar, ar * 2, ar * 2, h, k)
                            kyori = ar + 20

                        Case >= 50
                            ar = ar * 3.0 / 5
                            g2.DrawArc(penkaku, x2 - ar, y2 - ar, ar * 2, ar * 2, h, k)
                            kyori = ar + 20
                    End Select


                    l = st
                    x5 = x2 + (kyori - 5) * Math.Cos(((h + k / 2) / 180 * Math.PI))
                    y5 = y2 + (kyori - 5) * Math.Sin(((h + k / 2) / 180 * Math.PI)) '文字を書く位置
                    g2.DrawString(l, font2, Brushes.Black, x5 - 10, y5 - 20)
            End Select '角度を常に書く


        End If


        ' The pen and both fonts are created on every call, so they are released here before the
        ' angle is returned.
        penkaku.Dispose()
        font.Dispose()
        font2.Dispose()

        d = Math.Round(Math.Abs(k))
        Kakudeg2 = d

    End Function

    ''' <summary>
    ''' Returns an array whose elements 1 and 2 are the point Kouten gives for two bisector
    ''' segments, one from (x0,y0) and one from (x1,y1). Element 3 is that point's distance to the
    ''' side from (x1,y1) to (x2,y2), from TenSenDis. Element 0 is not used.
    ''' </summary>
    Function Naisin(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x0 As Integer, ByVal y0 As Integer, ByVal x2 As Integer, ByVal y2 As Integer) As Integer() '内心の座標を求める(内心1、x0y0

        Dim kaku, kaku2, kaku3 As Single
        Dim ren, ren0, ren2, r, ren01, r2, ren02, k As Integer

        Dim Ten1(3), Ten2(3), Ten3(3) As Integer
        ren = Math.Sqrt((x1 - x0) * (x1 - x0) + (y1 - y0) * (y1 - y0))

        ' Each bisector segment is made 15 longer than the longer side at its vertex, so it
        ' reaches past any point inside the triangle.
        ren2 = Math.Sqrt((x2 - x0) * (x2 - x0) + (y2 - y0) * (y2 - y0))
        If ren < ren2 Then
            ren0 = ren2 + 15
        Else
            ren0 = ren + 15
        End If

        kaku = (Math.Atan2(y1 - y0, x1 - x0)) * 180.0 / Math.PI
        If kaku < 0 Then
            kaku = 360 + kaku

        End If
        kaku2 = (Math.Atan2(y2 - y0, x2 - x0)) * 180.0 / Math.PI
        If kaku2 < 0 Then
            kaku2 = 360 + kaku2

        End If

        k = Math.Round((kaku2 - kaku))

        ' Averaging the two directions points inward only when they differ by at most 180.
        ' Otherwise 180 is added; kaku 10 and kaku2 350 give a difference of 340 and an average of
        ' 180, turned to 360, which is the inward bisector.
        Select Case k
            Case Is < -180 'その他
                kaku3 = (kaku + kaku2) / 2 + 180
            Case -180 To 0

                kaku3 = (kaku + kaku2) / 2

            Case 1 To 180
                kaku3 = (kaku + kaku2) / 2
            Case Is > 180


                kaku3 = (kaku + kaku2) / 2 + 180

        End Select

        ' End point of the first bisector; r holds its x and ren01 its y.
        r = x0 + ren0 * Math.Cos(kaku3 / 180 * Math.PI)
        ren01 = y0 + ren0 * Math.Sin(kaku3 / 180 * Math.PI)


        '結果

        ren = Math.Sqrt((x0 - x1) * (x0 - x1) + (y0 - y1) * (y0 - y1))
        ' The same bisector construction is repeated at (x1,y1), using the sides toward (x0,y0)
        ' and (x2,y2).
        ren2 = Math.Sqrt((x2 - x1) * (x2 - x1) + (y2 - y1) * (y2 - y1))
        If ren < ren2 Then
            ren0 = ren2 + 15
        Else
            ren0 = ren + 15
        End If


        kaku = (Math.Atan2(y0 - y1, x0 - x1)) * 180.0 / Math.PI
        If kaku < 0 Then
            kaku = 360 + kaku

        End If
        kaku2 = (Math.Atan2(y2 - y1, x2 - x1)) * 180.0 / Math.PI
        If kaku2 < 0 Then
            kaku2 = 360 + kaku2
        End If


        k = Math.Round((kaku2 - kaku))

        Select Case k
            Case Is < -180 'その他
                kaku3 = (kaku + kaku2) / 2 + 180
            Case -180 To 0
                kaku3 = (kaku + kaku2) / 2

            Case 1 To 180
                kaku3 = (kaku + kaku2) / 2

            Case Is > 180


                kaku3 = (kaku + kaku2) / 2 + 180

        End Select

        r2 = x1 + ren0 * Math.Cos(kaku3 / 180 * Math.PI)
        ren02 = y1 + ren0 * Math.Sin(kaku3 / 180 * Math.PI)

        Ten1 = Kouten(x0, y0, r, ren01, x1, y1, r2, ren02)
        ' The distance uses the side that joins the two vertices not used for the bisectors, so it
        ' is measured from the point to the third side.
        Ten2 = TenSenDis(x1, y1, x2, y2, Ten1(1), Ten1(2))


        Ten3(1) = Ten1(1)
        Ten3(2) = Ten1(2)
        Ten3(3) = Ten2(1)

        Return Ten3
    End Function
    ''' <summary>
    ''' Drops a perpendicular from (x0,y0) onto the line through (x1,y1) and (x2,y2). It returns the
    ''' distance in element 1 and the foot's x and y in elements 2 and 3, with every value rounded
    ''' to Integer.
    ''' </summary>
    Function TenSenDis(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal x0 As Integer, ByVal y0 As Integer) As Integer()

        Dim x3, y3 As Integer 'x3,y3は直線上にある母点xy0から下ろした垂線

        Dim Ten(3) As Integer
        ' A vertical or horizontal line is handled directly, which also keeps the general formula
        ' from dividing by x2 - x1 = 0.
        If x2 = x1 Then

            Ten(1) = Math.Abs(x0 - x1)
            Ten(2) = x1
            Ten(3) = y0
        Else
            If y2 = y1 Then
                Ten(1) = Math.Abs(y0 - y1)
                Ten(2) = x0
                Ten(3) = y1
            Else


                ' The foot is the projection onto the line. For the line (0,0) to (10,10) and the
                ' point (10,0), x3 = 1000/200 = 5 and then y3 = 5, giving a distance of √50,
                ' rounded to 7.
                x3 = ((x2 - x1) * (y2 - y1) * (y0 - y1) + (y2 - y1) * (y2 - y1) * x1 + (x2 - x1) * (x2 - x1) * x0) / ((y2 - y1) * (y2 - y1) + (x2 - x1) * (x2 - x1))
                y3 = ((y2 - y1) * (x3 - x1) + (x2 - x1) * y1) / (x2 - x1)


                Ten(1) = Math.Sqrt((x3 - x0) * (x3 - x0) + (y3 - y0) * (y3 - y0))
                Ten(2) = x3
                Ten(3) = y3
            End If
        End If
        Return Ten
    End Function


    ''' <summary>
    ''' Returns three random vertices as (Aru(1),Aru(2)), (Aru(3),Aru(4)) and (Aru(5),Aru(6)); the
    ''' third vertex is (y3,x3). All values are multiples of 10 from 0 to 490, and y1 is always 0.
    ''' tii must not exceed dai and the range must hold such values, or the loops never end, and bai
    ''' must not be zero.
    ''' </summary>
    Function okisa(ByVal tii As Integer, ByVal dai As Integer, ByVal bai As Integer) As Integer()

        Dim x1, y1, x2, y2, x3, y3, ren01, ren02, ren03 As Integer
        Dim Aru(6) As Integer
        x1 = rnd.Next(0, 50) * 10
        y1 = 0

        ' Chooses x2 at most x1, keeps the vertical gap y2 between tii and dai, then keeps the
        ' horizontal gap between x2 and y3 in the same range.
        Do
            Do
                Do

                    x2 = rnd.Next(0, 50) * 10

                Loop While x2 > x1

                y2 = rnd.Next(0, 50) * 10
            Loop Until Math.Abs(y1 - y2) >= tii And Math.Abs(y1 - y2) <= dai
            y3 = rnd.Next(0, 50) * 10
        Loop Until Math.Abs(x2 - y3) >= tii And Math.Abs(x2 - y3) <= dai

        Dim cnt As Integer

        cnt = 0

        Do
            ' After more than 50 failed tries for x3, the first two vertices and y3 are chosen
            ' again, since they may allow no valid x3.
            If cnt > 50 Then
                x1 = rnd.Next(0, 50) * 10
                y1 = 0

                Do
                    Do
                        Do

                            x2 = rnd.Next(0, 50) * 10

                        Loop While x2 > x1

                        y2 = rnd.Next(0, 50) * 10
                    Loop Until Math.Abs(y1 - y2) >= tii And Math.Abs(y1 - y2) <= dai
                    y3 = rnd.Next(0, 50) * 10
                Loop Until Math.Abs(x2 - y3) >= tii And Math.Abs(x2 - y3) <= dai

                cnt = 0

            End If


            ' x3 is the third vertex's y. The loop repeats until it is 250 to 350 and the three
            ' side lengths, divided by bai and rounded, are all different.
            x3 = rnd.Next(0, 50) * 10

            ren01 = Math.Sqrt((x2 - y3) ^ 2 + (y2 - x3) ^ 2) / bai
            ren02 = Math.Sqrt((x1 - y3) ^ 2 + (y1 - x3) ^ 2) / bai
            ren03 = Math.Sqrt((x1 - x2) ^ 2 + (y1 - y2) ^ 2) / bai

            cnt = cnt + 1
        Loop While Not (Math.Abs(y1 - x3) >= 250 And Math.Abs(y1 - x3) <= 350) Or ren01 = ren02 Or ren01 = ren03 Or ren02 = ren03


        Aru(1) = x1
        Aru(2) = y1
        Aru(3) = x2
        Aru(4) = y2
        Aru(5) = y3
        Aru(6) = x3


        Return Aru
    End Function
    ''' <summary>
    ''' Kyoutsu.SenNum drawn on g22, the triangle picture of Sankaku2W and Sankaku2WToData.
    ''' </summary>
    Function SenNum22(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal x3 As Integer, ByVal y3 As Integer, ByVal us As String, ByVal st As String, ByVal fs As String, ByVal size As Integer, ByVal bai As Integer, ByVal write As Boolean) As Integer
        ' The result of Kyoutsu.SenNum is returned unchanged, and g22 must already be assigned.
        Return Kyoutsu.SenNum(g22, x1, y1, x2, y2, x3, y3, us, st, fs, size, bai, write)
    End Function

End Class
