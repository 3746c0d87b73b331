' Draws a labelled triangle figure. Sankaku2W centres three given points on (300, 300), then turns
' or mirrors them and centres them again. It draws the sides, puts a letter at each point, and
' adds angle marks and side-length labels through Kakudeg22, KakudegKigo22 and SenNum22. Kakudeg22
' and KakudegKigo22 both return whole-degree angles, so Sankaku2W first calls Kakudeg22 with kei
' False to measure the angles and then calls it again to draw the chosen marks. SenNum2 draws a
' bracket arc beside a segment, on the side away from a reference point, with a turned text label
' at the arc's top, and returns the length in pixels.
Partial Public Class Form11
    Inherits Form

    ''' <summary>
    ''' Returned as the result of Sankaku2W.
    ''' </summary>
    Dim img22 As Bitmap 'Imageオブジェクト作成
    ''' <summary>
    ''' Pen for the three triangle sides drawn by Sankaku2W.
    ''' </summary>
    Dim pen2b As Pen
    '線分の長さを求める
    Public Function SenNum2(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal x3 As Integer, ByVal y3 As Integer, ByVal us As String, ByVal st As String, ByVal fs As String, ByVal size As Integer, ByVal bai As Integer, ByVal write As Boolean) As Integer
        ' When write is True, draws a bracket arc beside (x1,y1)-(x2,y2), away from (x3,y3), with
        ' st centred on the arc top and turned to the segment direction; it always returns the
        ' pixel length rounded to an Integer (a 3-4-5 segment gives 5), whatever bai is.
        Dim x22a, x22c, y22a, x22, gyo, kakudo, mx, my As Integer
        Dim ang, r1, r2, r3, r4, x, y As Single
        Dim x4, y4 As Integer
        ' Indexed in tenths of a degree; only 300 to 1500 or 2100 to 3300 are ever filled.
        Dim p(3600), q(3600) As Integer
        Dim m(3600), n(3600) As Integer
        Dim senn As Integer
        Dim f1 As Font = New Font("MSゴシック", size)
        Dim f2 As Font = New Font("Times New Roman", size, FontStyle.Italic)
        Dim f3 As Font = New Font("ＭＳ 明朝", size)
        Dim f4 As Font
        Dim img23 As Bitmap 'Imageオブジェクト作成
        Dim gra23 As Graphics
        Dim img23Width As Integer
        Dim img23Height As Integer
        Dim img As Bitmap
        Dim gra As Graphics
        Dim x44, y44, x45, y45, x46, y46, x47, y47 As Single
        Dim cenx, ceny As Integer
        Dim picsPoint() As PointF
        ' us fixes the endpoint order, and so ang and the way the label reads: "true" keeps it,
        ' "false" swaps the ends, "auto" swaps unless x2 > x1, so x1 <= x2 afterwards; any other
        ' text keeps it.
        Select Case us
            Case "true"
            Case "false"
                x22a = x1
                y22a = y1
                x1 = x2
                y1 = y2
                x2 = x22a
                y2 = y22a
            Case "auto"
                If x2 > x1 Then
                Else
                    x22a = x1
                    y22a = y1
                    x1 = x2
                    y1 = y2
                    x2 = x22a
                    y2 = y22a
                End If
        End Select
        ' Direction from the first to the second endpoint in degrees, from -180 to 180.
        ang = Math.Atan2(y2 - y1, x2 - x1) * 180.0 / Math.PI
        ' kakudo holds the length, not an angle; gyo is half of it rounded to even, so a length of
        ' 5 gives 2 and 6 gives 3.
        kakudo = Math.Sqrt((x2 - x1) * (x2 - x1) + (y2 - y1) * (y2 - y1))
        gyo = kakudo / 2
        ' In "real1" and "real2" st is replaced by the length divided by bai, e.g. 200 pixels with
        ' bai 20 gives "10cm" or "10"; bai 0 makes the quotient infinite and the Integer
        ' conversion throws.
        Select Case fs
            Case "MS"
                f4 = f1
            Case "Rom"
                f4 = f2
            Case "real1"
                f4 = f1
                senn = kakudo / bai
                st = senn.ToString() + "cm"
            Case "real2"
                f4 = f1
                senn = kakudo / bai
                st = senn.ToString()
            Case Else
                f4 = f3
        End Select

        ' Midpoint, rounded to whole pixels.
        mx = (x1 + x2) / 2.0
        my = (y1 + y2) / 2.0
        ' Height in pixels of the bracket arc's bulge.
        x22c = 30
        ' Cos(π/2) is about 0, so (x, y) is the point gyo pixels from the midpoint at right angles
        ' to the segment on one side, and r1 is the reference point's distance to it; the next
        ' block does the same for the other side into r2.
        r3 = gyo * Math.Cos(Math.PI / 2)
        r4 = gyo * Math.Sin(Math.PI / 2)
        x = r3 * Math.Cos(ang / 180.0F * Math.PI) - r4 * Math.Sin(ang / 180.0F * Math.PI) + mx
        y = r3 * Math.Sin(ang / 180.0F * Math.PI) + r4 * Math.Cos(ang / 180.0F * Math.PI) + my
        r1 = Math.Sqrt((x3 - x) * (x3 - x) + (y3 - y) * (y3 - y))
        r3 = gyo * Math.Cos(Math.PI * 3 / 2)
        r4 = gyo * Math.Sin(Math.PI * 3 / 2)
        x = r3 * Math.Cos(ang / 180.0F * Math.PI) - r4 * Math.Sin(ang / 180.0F * Math.PI) + mx
        y = r3 * Math.Sin(ang / 180.0F * Math.PI) + r4 * Math.Cos(ang / 180.0F * Math.PI) + my
        r2 = Math.Sqrt((x3 - x) * (x3 - x) + (y3 - y) * (y3 - y))
        ' The arc goes to the side whose perpendicular point is farther from (x3, y3): r1 > r2
        ' takes 30° to 150°, bulging toward the π/2 side; otherwise, ties included, 210° to 330°
        ' bulges toward the 3π/2 side.
        If r1 > r2 Then
            For x22 = 300 To 1500
                ' In the segment's frame m runs from +gyo at 30° to -gyo at 150°, since cos 30°
                ' times 2/√3 is 1, and n = 60·sin(t) − 30 is 0 at both ends and 30 at 90°: an arc
                ' joining the endpoints. gyo cancels in n, but gyo 0 makes it 0/0 and the
                ' conversion throws.
                m(x22) = (gyo * Math.Cos(x22 / 1800.0 * Math.PI)) * 2 / Math.Sqrt(3)
                n(x22) = (gyo * Math.Sin(x22 / 1800.0 * Math.PI)) * 2 * x22c / gyo - x22c
                ' Turns (m, n) by ang (ang*10/1800*π is ang in radians) and moves it onto the
                ' midpoint.
                p(x22) = m(x22) * Math.Cos(ang * 10.0F / 1800.0F * Math.PI) - n(x22) * Math.Sin(ang * 10.0F / 1800.0F * Math.PI) + mx
                q(x22) = m(x22) * Math.Sin(ang * 10.0F / 1800.0F * Math.PI) + n(x22) * Math.Cos(ang * 10.0F / 1800.0F * Math.PI) + my
                If write Then
                    ' Each of the 1201 samples is a one-pixel dot.
                    g2.FillRectangle(Brushes.Black, p(x22), q(x22), 1, 1)
                End If
            Next
            ' The arc top at 90° is where the label is anchored.
            x4 = p(900)
            y4 = q(900)
            r1 = Math.Sqrt((x3 - x4) * (x3 - x4) + (y3 - y4) * (y3 - y4))
        Else
            For x22 = 2100 To 3300
                m(x22) = (gyo * Math.Cos(x22 / 1800.0 * Math.PI)) * 2 / Math.Sqrt(3)
                ' Adding x22c mirrors the bulge: n is 0 at 210° and 330° and -30 at 270°.
                n(x22) = (gyo * Math.Sin(x22 / 1800.0 * Math.PI)) * 2 * x22c / gyo + x22c
                p(x22) = m(x22) * Math.Cos(ang * 10.0F / 1800.0F * Math.PI) - n(x22) * Math.Sin(ang * 10.0F / 1800.0F * Math.PI) + mx
                q(x22) = m(x22) * Math.Sin(ang * 10.0F / 1800.0F * Math.PI) + n(x22) * Math.Cos(ang * 10.0F / 1800.0F * Math.PI) + my
                If write Then
                    g2.FillRectangle(Brushes.Black, p(x22), q(x22), 1, 1)
                End If
            Next
            ' The arc top at 270° is where the label is anchored.
            x4 = p(2700)
            y4 = q(2700)
            r2 = Math.Sqrt((x3 - x4) * (x3 - x4) + (y3 - y4) * (y3 - y4))
        End If

        '画像オブジェクトを作成、描画先のGraphicsオブジェクトを取得
        img23 = New Bitmap(1, 1)
        ' The 1x1 bitmap only supplies a Graphics to measure st in f4; the label bitmap then gets
        ' that width and line height.
        gra23 = Graphics.FromImage(img23)
        img23Width = gra23.MeasureString(st, f4).Width
        img23Height = f4.GetHeight(gra23)
        '文字列を描画するImageオブジェクト作成
        img = New Bitmap(img23Width, img23Height)
        gra = Graphics.FromImage(img)
        '残りをImageオブジェクトで行う
        gra.FillRectangle(Brushes.White, 0, 0, img.Width, img.Height)
        gra.DrawString(st, f4, Brushes.Black, 0, 0)

        '回転の中心x、yプロット1
        x44 = x4
        ' With its top-left on the arc top and turned by ang, the label's top-left, top-right and
        ' bottom-left corners are points 44, 45 and 46; point 47, the middle of 45 and 46, is the
        ' turned centre.
        y44 = y4
        'x45,y45 2の移動先
        x45 = x44 + img.Width * CSng(Math.Cos(ang / 180.0F * Math.PI))
        y45 = y44 + img.Width * CSng(Math.Sin(ang / 180.0F * Math.PI))
        'x46,y46 3の移動先
        x46 = x44 - img.Height * CSng(Math.Sin(ang / 180.0F * Math.PI))
        y46 = y44 + img.Height * CSng(Math.Cos(ang / 180.0F * Math.PI))
        'x47,y47 45
        x47 = (x45 + x46) / 2.0F
        y47 = (y45 + y46) / 2.0F
        ' cenx, ceny is the offset from top-left to centre; subtracting it from the three corners
        ' centres the label on the arc top. Example: ang 0, label 40x20, top (100,50): corners
        ' (100,50), (140,50), (100,70), centre (120,60), offset (20,10), final (80,40), (120,40),
        ' (80,60).
        cenx = (x47)
        ceny = (y47)
        cenx = (cenx - x4)
        ceny = (ceny - y4)

        'Image2における回転版の文字列の3点定義
        picsPoint = New PointF() {
            New PointF(x44 - cenx, y44 - ceny),
            New PointF(x45 - cenx, y45 - ceny),
            New PointF(x46 - cenx, y46 - ceny)
        }

        If write Then
            ' DrawImage with three points maps the bitmap's top-left, top-right and bottom-left
            ' corners onto them, which turns it.
            g2.DrawImage(img, picsPoint)
        End If
        ' f4 is one of f1, f2 or f3, not a font of its own.
        f4.Dispose()
        gra23.Dispose()
        img23.Dispose()
        img.Dispose()
        gra.Dispose()
        f4.Dispose()
        f1.Dispose()
        f2.Dispose()
        f3.Dispose()
        ' Pixel length, even when st was replaced by a scaled value.
        Return kakudo
    End Function
    '角度
    Public Function Kakudeg22(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal x3 As Integer, ByVal y3 As Integer, ByVal hyouji As Integer, ByVal st As String, ByVal size As Integer, ByVal kei As Boolean) As Integer
        ' Returns the angle at (x2, y2) between the rays to (x1, y1) and (x3, y3) in whole
        ' degrees, 0 to 180. When kei is True it also draws through g22 the mark chosen by hyouji:
        ' below 0 none, 0 an arc, 1 an arc with the measured degrees, 2 the same with st, 3 an arc
        ' with st in italic; any other value draws nothing.
        Dim pen23 As Pen = New Pen(Color.Black, 2)
        Dim f1 As Font = New Font("ＭＳ Ｐゴシック", size)
        Dim f2 As Font = New Font("times New Roman", 24, FontStyle.Italic)
        Dim Ang1, Ang2, deg, deg1, deg2, rad, Deg3 As Single
        Dim kigou As String
        Dim h, f As Integer
        Dim hu, hu1, hu2, h1, h2 As Integer
        Dim Height, x12xyou, y12yyou As Integer
        ' h is the base arc radius; f and hu pull the label's top-left back by about half its
        ' height and width. Above size 20 they grow with size, e.g. size 24 gives h 46, f 12, hu
        ' 21.
        If size <= 20 Then
            h = 40
            f = 9
            hu = 15
        Else
            h = 40 + (size - 18)
            f = size / 2
            hu = 15 + (size - 18)
        End If
        Ang1 = Math.Atan2(y1 - y2, x1 - x2) * 180.0 / Math.PI
        Ang2 = Math.Atan2(y3 - y2, x3 - x2) * 180.0 / Math.PI
        ' 返値が0度から360度の範囲になるよう補正
        If Ang1 < 0 Then Ang1 = 360 + Ang1
        If Ang2 < 0 Then Ang2 = 360 + Ang2
        ' 開始角・終了角を求める
        If Ang2 > Ang1 Then
            deg = Ang2 - Ang1
            deg1 = Ang1
            deg2 = Ang2
        Else
            deg = Ang1 - Ang2
            deg1 = Ang2
            deg2 = Ang1
        End If
        ' degを劣角(180度より小さい角度)に変換
        If (deg > 180) Then
            deg = 360 - deg
            deg1 = Deg3
            deg1 = deg2 - 360
            deg2 = Deg3
        End If
        ' With kei False nothing is drawn; the call only yields the angle.
        If (kei = True) Then
            kigou = st
            Select Case hyouji
                Case Is < 0
                'なし
                Case 0
                    '自動取得
                    Select Case Math.Abs(deg)
                        Case Is <= 30
                            h = h * 4 / 3
                            g22.DrawArc(pen23, x2 - h, y2 - h, h * 2, h * 2, deg1, deg)
                        Case 30 To 50
                            h = h - 5
                            g22.DrawArc(pen23, x2 - h, y2 - h, h * 2, h * 2, deg1, deg)
                        Case Is >= 50
                            h = h * 3 / 5
                            g22.DrawArc(pen23, x2 - h, y2 - h, h * 2, h * 2, deg1, deg)
                    End Select
                Case 1
                    '文字列を取得
                    kigou = Math.Round(Math.Abs(deg)).ToString()
                    Select Case kigou
                        Case "90"
                            ' Two lines meet at a corner h·1.42 (about √2·h) out along deg1 + 45
                            ' and join points at radius h on each ray, outlining a square in the
                            ' angle.
                            h = h / 2
                            x12xyou = x2 + h * Math.Cos(deg1 / 180.0F * Math.PI)
                            y12yyou = y2 + h * Math.Sin(deg1 / 180.0F * Math.PI)
                            h1 = x2 + (h * 1.42) * Math.Cos((deg1 + 45) / 180.0F * Math.PI)
                            hu1 = y2 + (h * 1.42) * Math.Sin((deg1 + 45) / 180.0F * Math.PI)
                            h2 = x2 + h * Math.Cos((deg1 + deg) / 180.0F * Math.PI)
                            hu2 = y2 + h * Math.Sin((deg1 + deg) / 180.0F * Math.PI)
                            g22.DrawLine(pen23, x12xyou, y12yyou, h1, hu1)
                            g22.DrawLine(pen23, h2, hu2, h1, hu1)
                        Case Else
                            Select Case Math.Abs(deg)
                                Case Is <= 30
                                    h = h * 4 / 3
                                    ' Height is how far along the bisector the label sits: a raw
                                    ' gap of Ang1 to Ang2 below 20 puts it 40 past the arc,
                                    ' otherwise 20 past plus twice the size above 18. Example,
                                    ' size 24 at 60°: h 28, Height 28 + 20 + 12 = 60.
                                    If Math.Abs(Ang2 - Ang1) < 20 Then
                                        '反対の時
                                        Height = h + 40
                                    Else
                                        Height = h + 20 + (size - 18) * 2
                                    End If
                                    g22.DrawArc(pen23, x2 - h, y2 - h, h * 2, h * 2, deg1, deg)
                                Case 30 To 50
                                    h = h - 5
                                    g22.DrawArc(pen23, x2 - h, y2 - h, h * 2, h * 2, deg1, deg)
                                    Height = h + 20 + (size - 18) * 2
                                Case Is >= 50
                                    h = h * 3 / 5
                                    g22.DrawArc(pen23, x2 - h, y2 - h, h * 2, h * 2, deg1, deg)
                                    Height = h + 20 + (size - 18) * 2
                            End Select
                            ' The label goes on the bisector deg1 + deg/2, pulled back by hu and f
                            ' so it sits about centred there.
                            x12xyou = x2 + Height * Math.Cos((deg1 + deg / 2.0F) / 180.0F * Math.PI)
                            y12yyou = y2 + Height * Math.Sin((deg1 + deg / 2.0F) / 180.0F * Math.PI)
                            g22.DrawString(kigou + "°", f1, Brushes.Black, x12xyou - hu, y12yyou - f)
                    End Select
                Case 2
                    '記号が入力
                    kigou = st
                    ' Same layout as mode 1, but st is written as given, and only the exact text
                    ' "90°" gets the square mark.
                    Select Case kigou
                        Case "90°"
                            h = h / 2
                            x12xyou = x2 + h * Math.Cos(deg1 / 180.0F * Math.PI)
                            y12yyou = y2 + h * Math.Sin(deg1 / 180.0F * Math.PI)
                            h1 = x2 + (h * 1.42) * Math.Cos((deg1 + 45) / 180.0F * Math.PI)
                            hu1 = y2 + (h * 1.42) * Math.Sin((deg1 + 45) / 180.0F * Math.PI)
                            h2 = x2 + h * Math.Cos((deg1 + deg) / 180.0F * Math.PI)
                            hu2 = y2 + h * Math.Sin((deg1 + deg) / 180.0F * Math.PI)
                            g22.DrawLine(pen23, x12xyou, y12yyou, h1, hu1)
                            g22.DrawLine(pen23, h2, hu2, h1, hu1)
                        Case Else
                            Select Case Math.Abs(deg)
                                Case Is <= 30
                                    h = h * 4 / 3
                                    If Math.Abs(Ang2 - Ang1) < 20 Then
                                        '反対の時
                                        Height = h + 40
                                    Else
                                        Height = h + 20 + (size - 18) * 2
                                    End If
                                    g22.DrawArc(pen23, x2 - h, y2 - h, h * 2, h * 2, deg1, deg)
                                Case 30 To 50
                                    h = h - 5
                                    g22.DrawArc(pen23, x2 - h, y2 - h, h * 2, h * 2, deg1, deg)
                                    Height = h + 20 + (size - 18) * 2
                                Case Is >= 50
                                    h = h * 3 / 5
                                    g22.DrawArc(pen23, x2 - h, y2 - h, h * 2, h * 2, deg1, deg)
                                    Height = h + 20 + (size - 18) * 2
                            End Select
                            x12xyou = x2 + Height * Math.Cos((deg1 + deg / 2.0F) / 180.0F * Math.PI)
                            y12yyou = y2 + Height * Math.Sin((deg1 + deg / 2.0F) / 180.0F * Math.PI)
                            g22.DrawString(kigou, f1, Brushes.Black, x12xyou - hu, y12yyou - f)
                    End Select
                Case 3
                    '斜線を取得
                    Select Case Math.Abs(deg)
                        Case Is <= 30
                            h = h * 4 / 3
                            If Math.Abs(Ang2 - Ang1) < 20 Then
                                '反対の時
                                Height = h + 40
                            Else
                                Height = h + 20
                            End If
                            g22.DrawArc(pen23, x2 - h, y2 - h, h * 2, h * 2, deg1, deg)
                        Case 30 To 50
                            h = h - 5
                            g22.DrawArc(pen23, x2 - h, y2 - h, h * 2, h * 2, deg1, deg)
                            Height = h + 20
                        Case Is >= 50
                            h = h * 3 / 5
                            g22.DrawArc(pen23, x2 - h, y2 - h, h * 2, h * 2, deg1, deg)
                            Height = h + 20
                    End Select
                    kigou = st
                    x12xyou = x2 + (Height - 5) * Math.Cos((deg1 + deg / 2.0F) / 180.0F * Math.PI)
                    y12yyou = y2 + (Height - 5) * Math.Sin((deg1 + deg / 2.0F) / 180.0F * Math.PI)
                    g22.DrawString(kigou, f2, Brushes.Black, x12xyou - 10, y12yyou - 20)
            End Select
        End If  'kei
        pen23.Dispose()
        f1.Dispose()
        f2.Dispose()
        ' Rounds halves to even, so 44.5 returns 44.
        rad = Math.Round(Math.Abs(deg))
        Kakudeg22 = rad
    End Function
    '角度
    Public Function KakudegKigo22(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal x3 As Integer, ByVal y3 As Integer, ByVal st As String) As Integer
        ' Writes st 20 pixels from (x2, y2) on the far side from the bisector, just outside the
        ' angle, and returns that angle in whole degrees.
        Dim f1 As Font = New Font("Times New Roman", 24)
        Dim Ang1, Ang2, deg, deg1, deg2, rad As Single
        Dim x1xyou, y1yyou As Integer
        '角度計算用直線
        Ang1 = Math.Atan2(y1 - y2, x1 - x2) * 180.0 / Math.PI
        Ang2 = Math.Atan2(y3 - y2, x3 - x2) * 180.0 / Math.PI
        ' Atan2 gives −180 to 180. When the two directions differ by more than 180, adding 360 to
        ' the smaller one shifts their average by 180, so it points into the angle. Example: −170 and 170
        ' become 190 and 170, giving 180 instead of 0.
        If Math.Abs(Ang2 - Ang1) > 180 Then
            If Ang1 < Ang2 Then
                Ang1 = 360 + Ang1
            Else
                Ang2 = 360 + Ang2
            End If
        End If
        ' 開始角・終了角を求める
        If Ang1 > Ang2 Then
            deg = Ang1
            deg1 = Ang2
            deg2 = Ang1 - Ang2
        Else
            deg = Ang2
            deg1 = Ang1
            deg2 = Ang2 - Ang1
        End If
        ' Subtracting along the bisector (deg1 + deg)/2 puts the point outside the angle, and −15
        ' centres the 24 point text near it. Example: vertex (100,100), rays at 0 and 90: bisector
        ' 45, point (86,86), text from (71,71).
        x1xyou = x2 - 20 * (Math.Cos((deg1 + deg) / 2.0F / 180.0F * Math.PI))
        y1yyou = y2 - 20 * (Math.Sin((deg1 + deg) / 2.0F / 180.0F * Math.PI))
        g22.DrawString(st, f1, Brushes.Black, x1xyou - 15, y1yyou - 15)
        f1.Dispose()
        rad = Math.Round(Math.Abs(deg2))
        KakudegKigo22 = rad
    End Function
    Public Function Sankaku2W(ByVal xx1 As Integer, ByVal yy1 As Integer, ByVal xx2 As Integer, ByVal yy2 As Integer, ByVal xx3 As Integer, ByVal yy3 As Integer, ByVal st1 As String, ByVal st2 As String, ByVal st3 As String, ByVal h1 As Integer, ByVal h2 As Integer, ByVal h3 As Integer, ByVal bai As Integer, ByVal nh1 As Integer, ByVal nh2 As Integer, ByVal nh3 As Integer, ByVal sen As Integer, ByVal an As Integer, ByVal kai As Boolean) As Image
        ' Points 1 to 3 come from xx and yy. h1 to h3 choose the angles drawn at points 1 to 3.
        ' nh1, nh2 and nh3 choose the labels on sides 2-3, 1-3 and 1-2. bai is passed on, and an
        ' and kai turn or mirror the figure.
        Dim mxmia, mxmib, mxmic, mymia, mymib, mymic As Integer
        Dim xmiaa, ymiaa As Integer
        Dim naisinXY(3), senA, senB, senC, angA, angB, kakudo As Integer
        Dim cx As Integer
        Dim mxmiaL, mxmiaD, mymiaL, mymiaD As Integer
        Dim senLength As Integer
        mxmia = xx1
        mxmib = xx2
        mxmic = xx3
        mymia = yy1
        mymib = yy2
        mymic = yy3
        ' cx serves as the centre on both axes.
        cx = 300
        g2.FillRectangle(Brushes.White, 0, 0, 600, 600)
        '三角形の幅と高さを求めて、三角形を移動させる
        '各座標において最大と最小を求める
        mxmiaL = mxmia
        If mxmiaL < mxmib Then
            mxmiaL = mxmib
        End If
        If mxmiaL < mxmic Then
            mxmiaL = mxmic
        End If
        mxmiaD = mxmia
        If mxmiaD > mxmib Then
            mxmiaD = mxmib
        End If
        If mxmiaD > mxmic Then
            mxmiaD = mxmic
        End If
        mymiaL = mymia
        If mymiaL < mymib Then
            mymiaL = mymib
        End If
        If mymiaL < mymic Then
            mymiaL = mymic
        End If
        mymiaD = mymia
        If mymiaD > mymib Then
            mymiaD = mymib
        End If
        If mymiaD > mymic Then
            mymiaD = mymic
        End If
        ' Shifting by cx minus the box minimum minus half its extent puts the box centre on (300,
        ' 300). Example: (0,0), (100,0), (0,60) have half extents 50 and 30 and become (250,270),
        ' (350,270), (250,330).
        xmiaa = (mxmiaL - mxmiaD) / 2
        ymiaa = (mymiaL - mymiaD) / 2
        mxmia = cx + mxmia - xmiaa - mxmiaD
        mxmib = cx + mxmib - xmiaa - mxmiaD
        mxmic = cx + mxmic - xmiaa - mxmiaD
        mymia = cx + mymia - ymiaa - mymiaD
        mymib = cx + mymib - ymiaa - mymiaD
        mymic = cx + mymic - ymiaa - mymiaD

        Dim xmiaaaa, xmiaaaa2, xmiaaaa3, ymiaaaa2, ymiaaaa3, ymiaaaa4 As Integer
        Dim xmiaaaaa(6) As Integer
        cx = 300
        ' kai True turns each point by an degrees about (300, 300). kai False negates the y part
        ' after turning, a reflection: with an 0 it maps y to 600 − y, so 270 becomes 330.
        If kai = True Then
            xmiaaaa = cx + (mxmia - cx) * Math.Cos(an * Math.PI / 180.0) - (mymia - cx) * Math.Sin(an * Math.PI / 180.0)
            ymiaaaa2 = cx + (mxmia - cx) * Math.Sin(an * Math.PI / 180.0) + (mymia - cx) * Math.Cos(an * Math.PI / 180.0)
            xmiaaaa2 = cx + (mxmib - cx) * Math.Cos(an * Math.PI / 180.0) - (mymib - cx) * Math.Sin(an * Math.PI / 180.0)
            ymiaaaa3 = cx + (mxmib - cx) * Math.Sin(an * Math.PI / 180.0) + (mymib - cx) * Math.Cos(an * Math.PI / 180.0)
            xmiaaaa3 = cx + (mxmic - cx) * Math.Cos(an * Math.PI / 180.0) - (mymic - cx) * Math.Sin(an * Math.PI / 180.0)
            ymiaaaa4 = cx + (mxmic - cx) * Math.Sin(an * Math.PI / 180.0) + (mymic - cx) * Math.Cos(an * Math.PI / 180.0)
        Else
            xmiaaaa = cx + (mxmia - cx) * Math.Cos(an * Math.PI / 180.0) + (mymia - cx) * Math.Sin(an * Math.PI / 180.0)
            ymiaaaa2 = cx + (mxmia - cx) * Math.Sin(an * Math.PI / 180.0) - (mymia - cx) * Math.Cos(an * Math.PI / 180.0)
            xmiaaaa2 = cx + (mxmib - cx) * Math.Cos(an * Math.PI / 180.0) + (mymib - cx) * Math.Sin(an * Math.PI / 180.0)
            ymiaaaa3 = cx + (mxmib - cx) * Math.Sin(an * Math.PI / 180.0) - (mymib - cx) * Math.Cos(an * Math.PI / 180.0)
            xmiaaaa3 = cx + (mxmic - cx) * Math.Cos(an * Math.PI / 180.0) + (mymic - cx) * Math.Sin(an * Math.PI / 180.0)
            ymiaaaa4 = cx + (mxmic - cx) * Math.Sin(an * Math.PI / 180.0) - (mymic - cx) * Math.Cos(an * Math.PI / 180.0)
        End If

        mxmia = xmiaaaa
        mymia = ymiaaaa2
        mxmib = xmiaaaa2
        mymib = ymiaaaa3
        mxmic = xmiaaaa3
        mymic = ymiaaaa4

        Dim st23 As String
        st23 = ""
        ' sen 0 gives "real2", anything else "real1"; the text is passed to the labelled SenNum22
        ' calls.
        If sen = 0 Then
            '実線の場合
            st23 = "real2"
        Else
            '補助の場合
            st23 = "real1"
        End If
        ' Turning or mirroring moves the box, so it is centred on (300, 300) again.
        cx = 300
        g22.FillRectangle(Brushes.White, 0, 0, 600, 600)
        '三角形の幅と高さを求めて、三角形を移動させる
        '各座標において最大と最小を求める
        mxmiaL = mxmia
        If mxmiaL < mxmib Then
            mxmiaL = mxmib
        End If
        If mxmiaL < mxmic Then
            mxmiaL = mxmic
        End If
        mxmiaD = mxmia
        If mxmiaD > mxmib Then
            mxmiaD = mxmib
        End If
        If mxmiaD > mxmic Then
            mxmiaD = mxmic
        End If
        mymiaL = mymia
        If mymiaL < mymib Then
            mymiaL = mymib
        End If
        If mymiaL < mymic Then
            mymiaL = mymic
        End If
        mymiaD = mymia
        If mymiaD > mymib Then
            mymiaD = mymib
        End If
        If mymiaD > mymic Then
            mymiaD = mymic
        End If
        xmiaa = (mxmiaL - mxmiaD) / 2
        ymiaa = (mymiaL - mymiaD) / 2
        mxmia = cx + mxmia - xmiaa - mxmiaD
        mxmib = cx + mxmib - xmiaa - mxmiaD
        mxmic = cx + mxmic - xmiaa - mxmiaD
        mymia = cx + mymia - ymiaa - mymiaD
        mymib = cx + mymib - ymiaa - mymiaD
        mymic = cx + mymic - ymiaa - mymiaD
        '三角形を描く
        g22.DrawLine(pen2b, mxmia, mymia, mxmib, mymib)
        g22.DrawLine(pen2b, mxmia, mymia, mxmic, mymic)
        g22.DrawLine(pen2b, mxmib, mymib, mxmic, mymic)
        senA = Math.Sqrt((mxmic - mxmib) ^ 2 + (mymic - mymib) ^ 2)
        senB = Math.Sqrt((mxmic - mxmia) ^ 2 + (mymic - mymia) ^ 2)
        senC = Math.Sqrt((mxmib - mxmia) ^ 2 + (mymib - mymia) ^ 2)
        ' Each call writes its last argument at its middle point, so st1, st2 and st3 land at
        ' points 1, 2 and 3.
        KakudegKigo22(mxmia, mymia, mxmib, mymib, mxmic, mymic, st2)
        KakudegKigo22(mxmic, mymic, mxmia, mymia, mxmib, mymib, st1)
        KakudegKigo22(mxmib, mymib, mxmic, mymic, mxmia, mymia, st3)
        ' These kei False calls only measure: angA at point 2, kakudo at point 1. Mode 1 ignores
        ' st, so kakudo still being 0 in the first label text has no effect.
        angA = Kakudeg22(mxmia, mymia, mxmib, mymib, mxmic, mymic, 1, kakudo.ToString + "°", 24, False)
        kakudo = Kakudeg22(mxmic, mymic, mxmia, mymia, mxmib, mymib, 1, angA.ToString + "°", 24, False)
        ' The drawing call repeats the measuring one with kei True; the same points give the same
        ' angle.
        If h2 = 1 Then
            angA = Kakudeg22(mxmia, mymia, mxmib, mymib, mxmic, mymic, 1, kakudo.ToString + "°", 24, True)
        Else
        End If
        If h1 = 1 Then
            kakudo = Kakudeg22(mxmic, mymic, mxmia, mymia, mxmib, mymib, 1, angA.ToString + "°", 24, True)
        End If
        '第3の角度
        If h3 = 1 Then
            angB = 180 - kakudo - angA
            Kakudeg22(mxmib, mymib, mxmic, mymic, mxmia, mymia, 2, angB.ToString + "°", 24, True)
        End If
        '内心0、ー、+
        naisinXY = Naisin(mxmia, mymia, mxmib, mymib, mxmic, mymic)
        If nh3 = 1 Then
            ' Each side takes two calls: the first, ending in False, supplies senLength, and the
            ' second writes a tenth of it with "cm", e.g. 123 gives "12.3cm".
            senLength = SenNum22(mxmib, mymib, mxmia, mymia, naisinXY(1), naisinXY(2), False, "20", "MS", 24, bai, False)
            SenNum22(mxmib, mymib, mxmia, mymia, naisinXY(1), naisinXY(2), "auto", (senLength / 10).ToString + "cm", st23, 24, bai, True)
        End If
        If nh2 = 1 Then
            senLength = SenNum22(mxmia, mymia, mxmic, mymic, naisinXY(1), naisinXY(2), False, "20", "MS", 24, bai, False)
            SenNum22(mxmia, mymia, mxmic, mymic, naisinXY(1), naisinXY(2), "auto", (senLength / 10).ToString + "cm", st23, 24, bai, True)
        End If
        If nh1 = 1 Then
            senLength = SenNum22(mxmib, mymib, mxmic, mymic, naisinXY(1), naisinXY(2), False, "20", "MS", 24, bai, False)
            SenNum22(mxmib, mymib, mxmic, mymic, naisinXY(1), naisinXY(2), "auto", (senLength / 10).ToString + "cm", st23, 24, bai, True)
        End If

        Return img22
    End Function

    ''' <summary>
    ''' Sankaku2W without the turn (an = 0): the triangle centred in img2, with its vertex letters,
    ''' the angles h1 to h3 and the side lengths nh1 to nh3 in cm; kai False mirrors it top to
    ''' bottom. Returns img2.
    ''' </summary>
    Public Function SankakuW(ByVal xx1 As Integer, ByVal yy1 As Integer, ByVal xx2 As Integer, ByVal yy2 As Integer, ByVal xx3 As Integer, ByVal yy3 As Integer, ByVal st1 As String, ByVal st2 As String, ByVal st3 As String, ByVal h1 As Integer, ByVal h2 As Integer, ByVal h3 As Integer, ByVal bai As Integer, ByVal nh1 As Integer, ByVal nh2 As Integer, ByVal nh3 As Integer, ByVal kai As Boolean) As Image
        ' sen 1 selects "real1", and an 0 leaves only kai's mirror, since cos 0 is 1 and sin 0 is
        ' 0.
        g2.DrawImage(Sankaku2W(xx1, yy1, xx2, yy2, xx3, yy3, st1, st2, st3, h1, h2, h3, bai, nh1, nh2, nh3, 1, 0, kai), 0, 0)
        Return img2
    End Function
End Class
