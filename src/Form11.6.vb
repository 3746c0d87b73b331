' Builds geometry exercises as pictures. Sankaku2WToData draws a triangle centred on a 600 by 600
' canvas, optionally turned or mirrored, with vertex names, angles and side lengths. SankakuWData
' measures a triangle's sides and angles. mon1 builds a random angle problem on three lines
' crossing at one point. mon1 calls syoki first, which blanks both picture boxes, empties indices
' 1 to 20 of the shared public arrays and hides nine buttons; mon1 then refills those arrays with
' question text, answers and layout numbers.
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mon1 clears pic by its own size but draws and masks it as a 600 by 600 square through pg,
    ''' then copies it scaled to 550 by 550 onto PictureBox1's canvas.
    ''' </summary>
    Public pic As Bitmap
    Dim pg As Graphics
    Dim img As Bitmap
    Dim img3 As Bitmap
    ''' <summary>
    ''' In mon1, fnt1 writes the given degree values and fnte writes the unknown letters x, y and z.
    ''' </summary>
    Dim fnt1, fnte As Font
    ''' <summary>
    ''' Draws one arc in each case of mon1: on the angle vertically opposite ang2 in case 0, and
    ''' opposite ang3 in cases 1 to 3.
    ''' </summary>
    Dim pen4b As Pen
    '文字列
    Public mkota() As String
    ''' <summary>
    ''' Holds mon1's mondai strings; indices 10 to 20 end up Nothing rather than the empty strings
    ''' syoki wrote, since mondai is set only at 1 to 9.
    ''' </summary>
    Public monst() As String
    Public stkota() As String
    ''' <summary>
    ''' Both hold fixed layout numbers set by mon1; in miti, 17 to 19 repeat the size and position
    ''' used to place pic (550, 750, 50) and 20 repeats the text size 22.
    ''' </summary>
    Public itist() As Integer
    Public miti() As Integer

    Public Function Sankaku2WToData(ByVal xx1 As Integer, ByVal yy1 As Integer, ByVal xx2 As Integer, ByVal yy2 As Integer, ByVal xx3 As Integer, ByVal yy3 As Integer, ByVal s1 As Integer, ByVal s2 As Integer, ByVal s3 As Integer, ByVal k1 As Integer, ByVal k2 As Integer, ByVal k3 As Integer, ByVal st1 As String, ByVal st2 As String, ByVal st3 As String, ByVal h1 As Integer, ByVal h2 As Integer, ByVal h3 As Integer, ByVal bai As Integer, ByVal nh1 As Integer, ByVal nh2 As Integer, ByVal nh3 As Integer, ByVal sen As String, ByVal an As Integer, ByVal kai As Boolean) As Image
        Dim minX, maxX, minY, maxY, halfW, halfH, center As Integer
        ' Only elements 1 and 2 are read; the whole array is replaced by Naisin's result.
        Dim nai(3) As Integer
        Dim x1 As Integer = xx1
        Dim x2 As Integer = xx2
        Dim x3 As Integer = xx3
        Dim y1 As Integer = yy1
        Dim y2 As Integer = yy2
        Dim y3 As Integer = yy3
        ' Centring: each vertex is shifted so the middle of the triangle's bounding box lands on
        ' (300, 300).
        center = 300
        g2.FillRectangle(Brushes.White, 0, 0, 600, 600)
        maxX = x1
        If maxX < x2 Then maxX = x2
        If maxX < x3 Then maxX = x3
        minX = x1
        If minX > x2 Then minX = x2
        If minX > x3 Then minX = x3
        maxY = y1
        If maxY < y2 Then maxY = y2
        If maxY < y3 Then maxY = y3
        minY = y1
        If minY > y2 Then minY = y2
        If minY > y3 Then minY = y3
        ' CInt rounds halves to even, so a span of 101 gives 50, and the box centre can sit one
        ' pixel off.
        halfW = CInt((maxX - minX) / 2)
        halfH = CInt((maxY - minY) / 2)
        ' Example: vertices (0,0), (200,0), (0,100) give halfW 100 and halfH 50, so they move to
        ' (200,250), (400,250), (200,350), whose box centre is (300,300).
        x1 = center + x1 - halfW - minX
        x2 = center + x2 - halfW - minX
        x3 = center + x3 - halfW - minX
        y1 = center + y1 - halfH - minY
        y2 = center + y2 - halfH - minY
        y3 = center + y3 - halfH - minY
        Dim rx1, rx2, rx3, ry1, ry2, ry3 As Integer
        center = 300
        ' Turns each vertex by an degrees about (300,300). Because y grows downward, a positive an
        ' turns clockwise on screen: with an = 90, (400,300) goes to (300,400).
        If kai Then
            rx1 = CInt(center + (x1 - center) * Math.Cos(an * Math.PI / 180) - (y1 - center) * Math.Sin(an * Math.PI / 180))
            ry1 = CInt(center + (x1 - center) * Math.Sin(an * Math.PI / 180) + (y1 - center) * Math.Cos(an * Math.PI / 180))
            rx2 = CInt(center + (x2 - center) * Math.Cos(an * Math.PI / 180) - (y2 - center) * Math.Sin(an * Math.PI / 180))
            ry2 = CInt(center + (x2 - center) * Math.Sin(an * Math.PI / 180) + (y2 - center) * Math.Cos(an * Math.PI / 180))
            rx3 = CInt(center + (x3 - center) * Math.Cos(an * Math.PI / 180) - (y3 - center) * Math.Sin(an * Math.PI / 180))
            ry3 = CInt(center + (x3 - center) * Math.Sin(an * Math.PI / 180) + (y3 - center) * Math.Cos(an * Math.PI / 180))
        Else
            ' This matrix has determinant -1, so it mirrors as well as turns. With an = 0 it keeps
            ' x and maps y to 600 - y, turning the triangle upside down.
            rx1 = CInt(center + (x1 - center) * Math.Cos(an * Math.PI / 180) + (y1 - center) * Math.Sin(an * Math.PI / 180))
            ry1 = CInt(center + (x1 - center) * Math.Sin(an * Math.PI / 180) - (y1 - center) * Math.Cos(an * Math.PI / 180))
            rx2 = CInt(center + (x2 - center) * Math.Cos(an * Math.PI / 180) + (y2 - center) * Math.Sin(an * Math.PI / 180))
            ry2 = CInt(center + (x2 - center) * Math.Sin(an * Math.PI / 180) - (y2 - center) * Math.Cos(an * Math.PI / 180))
            rx3 = CInt(center + (x3 - center) * Math.Cos(an * Math.PI / 180) + (y3 - center) * Math.Sin(an * Math.PI / 180))
            ry3 = CInt(center + (x3 - center) * Math.Sin(an * Math.PI / 180) - (y3 - center) * Math.Cos(an * Math.PI / 180))
        End If
        x1 = rx1
        y1 = ry1
        x2 = rx2
        y2 = ry2
        x3 = rx3
        y3 = ry3
        center = 300
        g22.FillRectangle(Brushes.White, 0, 0, 600, 600)
        ' Turning moves the bounding box off centre, so the same centring runs again; every
        ' drawing call below uses these final coordinates.
        maxX = x1
        If maxX < x2 Then maxX = x2
        If maxX < x3 Then maxX = x3
        minX = x1
        If minX > x2 Then minX = x2
        If minX > x3 Then minX = x3
        maxY = y1
        If maxY < y2 Then maxY = y2
        If maxY < y3 Then maxY = y3
        minY = y1
        If minY > y2 Then minY = y2
        If minY > y3 Then minY = y3
        halfW = CInt((maxX - minX) / 2)
        halfH = CInt((maxY - minY) / 2)
        x1 = center + x1 - halfW - minX
        x2 = center + x2 - halfW - minX
        x3 = center + x3 - halfW - minX
        y1 = center + y1 - halfH - minY
        y2 = center + y2 - halfH - minY
        y3 = center + y3 - halfH - minY
        g22.DrawLine(pen2b, x1, y1, x2, y2)
        g22.DrawLine(pen2b, x1, y1, x3, y3)
        g22.DrawLine(pen2b, x2, y2, x3, y3)
        ' Each call names a different vertex as its middle point. Index 1 of st and k goes with
        ' the first vertex, 2 with the second and 3 with the third; the three vertex-name calls
        ' and the three angle calls use the same order.
        KakudegKigo22(x1, y1, x2, y2, x3, y3, st2)
        KakudegKigo22(x3, y3, x1, y1, x2, y2, st1)
        KakudegKigo22(x2, y2, x3, y3, x1, y1, st3)
        ' A flag draws only when it equals exactly 1. The printed value is k as passed, with a
        ' degree sign; it is not measured from the drawn triangle.
        If h2 = 1 Then Kakudeg22(x1, y1, x2, y2, x3, y3, 2, k2.ToString() & "°", 24, True)
        If h1 = 1 Then Kakudeg22(x3, y3, x1, y1, x2, y2, 2, k1.ToString() & "°", 24, True)
        If h3 = 1 Then Kakudeg22(x2, y2, x3, y3, x1, y1, 2, k3.ToString() & "°", 24, True)
        ' Computed after the final centring, so the point passed to every side label matches the
        ' triangle as drawn.
        nai = Naisin(x1, y1, x2, y2, x3, y3)
        ' Flag and value indices differ: nh3 gates s1 on side 1–2, nh2 gates s2 on side 1–3, and
        ' nh1 gates s3 on side 2–3. Each length is printed as given, followed by cm.
        If nh3 = 1 Then SenNum22(x2, y2, x1, y1, nai(1), nai(2), "auto", s1.ToString() & "cm", sen, 24, bai, True)
        If nh2 = 1 Then SenNum22(x1, y1, x3, y3, nai(1), nai(2), "auto", s2.ToString() & "cm", sen, 24, bai, True)
        If nh1 = 1 Then SenNum22(x2, y2, x3, y3, nai(1), nai(2), "auto", s3.ToString() & "cm", sen, 24, bai, True)
        ' Returned whatever the flags are, so a call with all flags off still yields the bare
        ' outline and vertex names.
        Return img22
    End Function

    ''' <summary>
    ''' The numbers SankakuW prints for the triangle, in the order Sankaku2WToData takes them: 1-3
    ''' the sides from the first vertex to the second, the first to the third and the second to
    ''' the third in cm (pixels / bai, rounded as SenNum22 rounds them), 4-6 the angles at the
    ''' first, second and third vertex (the third is 180 minus the other two, as Sankaku2W has it).
    ''' </summary>
    Public Function SankakuWData(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal x3 As Integer, ByVal y3 As Integer, ByVal bai As Integer) As Integer()
        ' Index 0 stays 0; indices 1 to 6 carry the results.
        Dim d(6) As Integer
        Dim ren As Integer
        ' ren is an Integer, so the length is rounded to whole pixels before the division. For
        ' (0,0) to (300,400) with bai 50, ren is 500 and d(1) is 10. Math.Round rounds halves to
        ' even, so 125 / 50 = 2.5 gives 2. A bai of 0 makes the conversion fail.
        ren = Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2)
        d(1) = Math.Round(ren / bai)
        ren = Math.Sqrt((x3 - x1) ^ 2 + (y3 - y1) ^ 2)
        d(2) = Math.Round(ren / bai)
        ren = Math.Sqrt((x3 - x2) ^ 2 + (y3 - y2) ^ 2)
        d(3) = Math.Round(ren / bai)
        ' Uses the same vertex order as the angle labels in Sankaku2WToData, but with 1, an empty
        ' text and False, keeping the returned value.
        d(4) = Kakudeg22(x3, y3, x1, y1, x2, y2, 1, "", 24, False)
        d(5) = Kakudeg22(x1, y1, x2, y2, x3, y3, 1, "", 24, False)
        ' Deriving the third angle keeps the three summing to 180 however the two measured values
        ' were rounded; for example, 50 and 60 give 70.
        d(6) = 180 - d(4) - d(5)
        Return d
    End Function

    Public Sub syoki()
        ' Paints each box's canvas white across the box's full size, then reattaches its image so
        ' the blank shows.
        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = img
        g3.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
        PictureBox3.Image = img3
        ' Clears only indices 1 to 20, so each array must already hold at least 21 elements; index
        ' 0 is left alone.
        For i As Integer = 1 To 20
            monst(i) = ""
        Next
        For i As Integer = 1 To 20
            mkota(i) = ""
            stkota(i) = ""
        Next
        For i As Integer = 1 To 20
            itist(i) = 0
            miti(i) = 0
        Next
        ' Hides every one of these buttons; each generator shows the ones it needs, as mon1 does
        ' with Button9.
        Button9.Hide()
        Button17.Hide()
        Button18.Hide()
        Button19.Hide()
        Button20.Hide()
        Button21.Hide()
        Button22.Hide()
        Button23.Hide()
        Button24.Hide()
    End Sub

    Public Sub mon1()
        ' syoki has to run first because the arrays below are only partly overwritten and would
        ' otherwise keep values from an earlier problem.
        syoki()
        Button9.Show()
        Dim mondai(20) As String
        Dim cx, cy As Integer
        Dim lx1(10) As Integer
        Dim ly1(10) As Integer
        Dim lx2(10) As Integer
        Dim ly2(10) As Integer
        Dim ang1, angSum, ang3, tai1, tai2, tai3, ang2 As Single
        Dim r1, r2, r3, r4, tx, ty, ans1, ans2, ans3 As Integer
        Dim hw As Integer = 300
        Dim hh As Integer = 300
        ' Next(20, 81) gives 20 to 80 inclusive, so angSum is 40 to 160 and ang3 = 180 - angSum is
        ' 20 to 140; none of the three is 0.
        ang1 = rnd.Next(20, 81)
        ang2 = rnd.Next(20, 81)
        angSum = ang2 + ang1
        ang3 = 180 - (ang1 + ang2)
        ' tai1 to tai3 equal ang1 to ang3, because vertically opposite angles are equal; they
        ' label the angles across the crossing point.
        tai1 = ang1
        tai2 = ang2
        tai3 = ang3
        cx = hw
        cy = hh
        lx1(1) = cx - hw
        ly1(1) = cy + 0
        lx2(1) = cx + hh
        ly2(1) = cy + 0
        If ang1 = 90 Then
            lx1(2) = cx
            ly1(2) = cy - hh
            lx2(2) = cx
            ly2(2) = cy + hh
        ElseIf ang1 = 270 Then
            lx1(2) = cx
            ly1(2) = cy - hh
            lx2(2) = cx
            ly2(2) = cy + hh
        Else
            ' The end points lie at x = 0 and x = 600 on the line through the centre that rises at
            ' ang1. For ang1 = 50, ly1(2) = 300 - 300·tan 50° ≈ -58; the canvas clips points above
            ' 0.
            lx1(2) = cx + hw
            ly1(2) = CInt(cy - hh * Math.Tan(ang1 / 180 * Math.PI))
            lx2(2) = cx - hw
            ly2(2) = CInt(cy + hh * Math.Tan(ang1 / 180 * Math.PI))
        End If
        ' tan 90° has no finite value, so an angSum of 90, for example 40 + 50, is drawn as a
        ' vertical line through the centre instead.
        If angSum = 90 Then
            lx1(3) = cx
            ly1(3) = cy - hh
            lx2(3) = cx
            ly2(3) = cy + hh
        ElseIf angSum = 270 Then
            lx1(3) = cx
            ly1(3) = cy - hh
            lx2(3) = cx
            ly2(3) = cy + hh
        Else
            lx1(3) = cx + hw
            ' For angSum over 90 the tangent is negative. With angSum = 110, ly1(3) ≈ 1124 and
            ' ly2(3) ≈ -524, so the line rises to the upper left.
            ly1(3) = CInt(cy - hh * Math.Tan(angSum / 180 * Math.PI))
            lx2(3) = cx - hw
            ly2(3) = CInt(cy + hh * Math.Tan(angSum / 180 * Math.PI))
        End If
        ' Radii for the arcs. r1 and r2 are drawn as a pair, making a double mark; labelR is the
        ' distance from the centre at which the labels sit along each angle's bisector.
        r1 = 50
        r2 = 54
        r3 = 60
        r4 = 60
        Dim labelR As Integer = 75
        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        pg.FillRectangle(Brushes.White, 0, 0, pic.Width, pic.Height)
        pg.DrawLine(pen2b, lx1(1), ly1(1), lx2(1), ly2(1))
        pg.DrawLine(pen2b, lx1(2), ly1(2), lx2(2), ly2(2))
        pg.DrawLine(pen2b, lx1(3), ly1(3), lx2(3), ly2(3))
        ' Four white bands, 50 wide, cover the line ends at every edge of the 600 square and leave
        ' a blank border.
        Dim margin As Integer = 50
        pg.FillRectangle(Brushes.White, 0, 0, hw * 2, margin)
        pg.FillRectangle(Brushes.White, 0, 0, margin, hh * 2)
        pg.FillRectangle(Brushes.White, hw * 2 - margin, 0, margin, hh * 2)
        pg.FillRectangle(Brushes.White, 0, hw * 2 - margin, hw * 2, margin)
        ' Draws six angle marks around the crossing: ang1, ang2 and ang3 above the horizontal line
        ' and their vertical opposites below. The case decides which two show numbers and which
        ' three are x, y and z.
        Select Case rnd.Next(0, 4)
            Case 0
                pg.DrawArc(pen2b, cx - r3, cy - r3, r3 * 2, r3 * 2, 0, -ang1)
                ' Each label's position is taken along the angle's bisector at labelR; the -23 and
                ' -28 pull the text box back toward that point.
                tx = CInt(cx + labelR * Math.Cos(-1 * ang1 / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy - labelR * Math.Sin(ang1 / 180 / 2 * Math.PI) - 28)
                pg.DrawString(ang1.ToString() & "°", fnt1, Brushes.Black, tx + 10, ty + 10)
                pg.DrawArc(pen2b, cx - r1, cy - r1, r1 * 2, r1 * 2, -ang1, -(angSum - ang1))
                pg.DrawArc(pen2b, cx - r2, cy - r2, r2 * 2, r2 * 2, -ang1, -(angSum - ang1))
                tx = CInt(cx + labelR * Math.Cos((ang1 + angSum) / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy - labelR * Math.Sin((ang1 + angSum) / 180 / 2 * Math.PI) - 28)
                pg.DrawString(ang2.ToString() & "°", fnt1, Brushes.Black, tx + 5, ty)
                pg.DrawArc(pen2b, cx - r4, cy - r4, r4 * 2, r4 * 2, -180, 180 - angSum)
                tx = CInt(cx - labelR * Math.Cos((180 - angSum) / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy - labelR * Math.Sin((180 - angSum) / 180 / 2 * Math.PI) - 28)
                pg.DrawString("x", fnte, Brushes.Black, tx, ty)
                pg.DrawArc(pen2b, cx - r1, cy - r1, r1 * 2, r1 * 2, -180, -ang1)
                tx = CInt(cx - labelR * Math.Cos(ang1 / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy + labelR * Math.Sin(ang1 / 180 / 2 * Math.PI) - 28)
                pg.DrawString("y", fnte, Brushes.Black, tx, ty)
                pg.DrawArc(pen4b, cx - r3, cy - r3, r3 * 2, r3 * 2, 180 - angSum, angSum - ang1)
                tx = CInt(cx - labelR * Math.Cos((ang1 + angSum) / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy + labelR * Math.Sin((ang1 + angSum) / 180 / 2 * Math.PI) - 28)
                pg.DrawString("z", fnte, Brushes.Black, tx, ty)
                ' Case 0 shows ang1 and ang2. x is ang3, y is opposite ang1 and z is opposite
                ' ang2. For 50 and 60 the answers are 70, 50 and 60.
                ans1 = CInt(ang3)
                ans2 = CInt(tai1)
                ans3 = CInt(tai2)
            Case 1
                pg.DrawArc(pen2b, cx - r3, cy - r3, r3 * 2, r3 * 2, 0, -ang1)
                tx = CInt(cx + labelR * Math.Cos(-1 * ang1 / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy - labelR * Math.Sin(ang1 / 180 / 2 * Math.PI) - 28)
                pg.DrawString(ang1.ToString() & "°", fnt1, Brushes.Black, tx + 10, ty + 10)
                pg.DrawArc(pen2b, cx - r1, cy - r1, r1 * 2, r1 * 2, -ang1, -(angSum - ang1))
                pg.DrawArc(pen2b, cx - r2, cy - r2, r2 * 2, r2 * 2, -ang1, -(angSum - ang1))
                tx = CInt(cx + labelR * Math.Cos((ang1 + angSum) / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy - labelR * Math.Sin((ang1 + angSum) / 180 / 2 * Math.PI) - 28)
                pg.DrawString("x", fnte, Brushes.Black, tx + 5, ty - 5)
                pg.DrawArc(pen2b, cx - r4, cy - r4, r4 * 2, r4 * 2, -180, 180 - angSum)
                tx = CInt(cx - labelR * Math.Cos((180 - angSum) / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy - labelR * Math.Sin((180 - angSum) / 180 / 2 * Math.PI) - 28)
                pg.DrawString(ang3.ToString() & "°", fnt1, Brushes.Black, tx - 10, ty + 10)
                pg.DrawArc(pen2b, cx - r1, cy - r1, r1 * 2, r1 * 2, -180, -ang1)
                tx = CInt(cx - labelR * Math.Cos(ang1 / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy + labelR * Math.Sin(ang1 / 180 / 2 * Math.PI) - 28)
                pg.DrawString("y", fnte, Brushes.Black, tx, ty)
                pg.DrawArc(pen2b, cx - r1, cy - r1, r1 * 2, r1 * 2, 0, 180 - angSum)
                pg.DrawArc(pen4b, cx - r2, cy - r2, r2 * 2, r2 * 2, 0, 180 - angSum)
                tx = CInt(cx + labelR * Math.Cos((180 - angSum) / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy + labelR * Math.Sin((180 - angSum) / 180 / 2 * Math.PI) - 28)
                pg.DrawString("z", fnte, Brushes.Black, tx, ty)
                ' Case 1 shows ang1 and ang3, so x is ang2, and y and z are the angles opposite
                ' ang1 and ang3.
                ans1 = CInt(ang2)
                ans2 = CInt(tai1)
                ans3 = CInt(tai3)
            Case 2
                pg.DrawArc(pen2b, cx - r3, cy - r3, r3 * 2, r3 * 2, 0, -ang1)
                tx = CInt(cx + labelR * Math.Cos(-1 * ang1 / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy - labelR * Math.Sin(ang1 / 180 / 2 * Math.PI) - 28)
                pg.DrawString("x", fnte, Brushes.Black, tx + 10, ty)
                pg.DrawArc(pen2b, cx - r1, cy - r1, r1 * 2, r1 * 2, -ang1, -(angSum - ang1))
                pg.DrawArc(pen2b, cx - r2, cy - r2, r2 * 2, r2 * 2, -ang1, -(angSum - ang1))
                tx = CInt(cx + labelR * Math.Cos((ang1 + angSum) / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy - labelR * Math.Sin((ang1 + angSum) / 180 / 2 * Math.PI) - 28)
                pg.DrawString(ang2.ToString() & "°", fnt1, Brushes.Black, tx + 5, ty - 5)
                pg.DrawArc(pen2b, cx - r4, cy - r4, r4 * 2, r4 * 2, -180, 180 - angSum)
                tx = CInt(cx - labelR * Math.Cos((180 - angSum) / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy - labelR * Math.Sin((180 - angSum) / 180 / 2 * Math.PI) - 28)
                pg.DrawString("y", fnte, Brushes.Black, tx, ty)
                pg.DrawArc(pen2b, cx - r1, cy - r1, r1 * 2, r1 * 2, -180, -ang1)
                tx = CInt(cx - labelR * Math.Cos(ang1 / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy + labelR * Math.Sin(ang1 / 180 / 2 * Math.PI) - 28)
                pg.DrawString(tai1.ToString() & "°", fnt1, Brushes.Black, tx - 10, ty + 10)
                pg.DrawArc(pen2b, cx - r1, cy - r1, r1 * 2, r1 * 2, 0, 180 - angSum)
                pg.DrawArc(pen4b, cx - r2, cy - r2, r2 * 2, r2 * 2, 0, 180 - angSum)
                tx = CInt(cx + labelR * Math.Cos((180 - angSum) / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy + labelR * Math.Sin((180 - angSum) / 180 / 2 * Math.PI) - 28)
                pg.DrawString("z", fnte, Brushes.Black, tx, ty)
                ' Case 2 shows ang2 and the angle opposite ang1. x is ang1, y is ang3 and z is the
                ' angle opposite ang3.
                ans1 = CInt(ang1)
                ans2 = CInt(ang3)
                ans3 = CInt(tai3)
            Case 3
                pg.DrawArc(pen2b, cx - r3, cy - r3, r3 * 2, r3 * 2, 0, -ang1)
                tx = CInt(cx + labelR * Math.Cos(-1 * ang1 / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy - labelR * Math.Sin(ang1 / 180 / 2 * Math.PI) - 28)
                pg.DrawString("x", fnte, Brushes.Black, tx + 10, ty)
                pg.DrawArc(pen2b, cx - r1, cy - r1, r1 * 2, r1 * 2, -ang1, -(angSum - ang1))
                pg.DrawArc(pen2b, cx - r2, cy - r2, r2 * 2, r2 * 2, -ang1, -(angSum - ang1))
                tx = CInt(cx + labelR * Math.Cos((ang1 + angSum) / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy - labelR * Math.Sin((ang1 + angSum) / 180 / 2 * Math.PI) - 28)
                pg.DrawString(ang2.ToString() & "°", fnt1, Brushes.Black, tx, ty)
                pg.DrawArc(pen2b, cx - r4, cy - r4, r4 * 2, r4 * 2, -180, 180 - angSum)
                tx = CInt(cx - labelR * Math.Cos((180 - angSum) / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy - labelR * Math.Sin((180 - angSum) / 180 / 2 * Math.PI) - 28)
                pg.DrawString("y", fnte, Brushes.Black, tx, ty)
                pg.DrawArc(pen2b, cx - r1, cy - r1, r1 * 2, r1 * 2, -180, -ang1)
                tx = CInt(cx - labelR * Math.Cos(ang1 / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy + labelR * Math.Sin(ang1 / 180 / 2 * Math.PI) - 28)
                pg.DrawString("z", fnte, Brushes.Black, tx, ty)
                pg.DrawArc(pen2b, cx - r1, cy - r1, r1 * 2, r1 * 2, 0, 180 - angSum)
                pg.DrawArc(pen4b, cx - r2, cy - r2, r2 * 2, r2 * 2, 0, 180 - angSum)
                tx = CInt(cx + labelR * Math.Cos((180 - angSum) / 180 / 2 * Math.PI) - 23)
                ty = CInt(cy + labelR * Math.Sin((180 - angSum) / 180 / 2 * Math.PI) - 28)
                pg.DrawString(tai3.ToString() & "°", fnt1, Brushes.Black, tx + 10, ty + 10)
                ' Case 3 shows ang2 and the angle opposite ang3. x is ang1, y is ang3 and z, lower
                ' left, is the angle opposite ang1.
                ans1 = CInt(ang1)
                ans2 = CInt(ang3)
                ans3 = CInt(tai1)
        End Select
        ' Places the 600 by 600 figure, scaled down to 550 by 550, at (750,50) to the right of the
        ' question text.
        g.DrawImage(pic, 750, 50, 550, 550)
        ' Answers in the order of the questions: (1) the term 対頂角, then ∠x, ∠y and ∠z in degrees.
        mkota(1) = "対頂角"
        mkota(2) = ans1.ToString() & "°"
        mkota(3) = ans2.ToString() & "°"
        mkota(4) = ans3.ToString() & "°"
        mondai(1) = "　2直線が交わっている左の図について以下の問いに答えなさい。"
        mondai(2) = "　2直線が交わっているとき，何が等しくなるか答えなさい。"
        mondai(3) = "　図の∠xは何度か求めなさい。"
        mondai(4) = "　図の∠yは何度か求めなさい。"
        mondai(5) = "　図の∠zは何度か求めなさい。"
        stkota(1) = "　2直線が交わっている左の図について以下の問いに答えなさい。"
        stkota(2) = "　2直線が交わっているとき，何が等しくなるか答えなさい。"
        stkota(3) = "　図の∠xは何度か求めなさい。"
        stkota(4) = "　図の∠yは何度か求めなさい。"
        stkota(5) = "　図の∠zは何度か求めなさい。"
        gyou2(0, 0, "問", 5)
        gyou2(20, 0, mondai(1), 45)
        mondai(6) = "(1)"
        mondai(7) = "(2)"
        mondai(8) = "(3)"
        mondai(9) = "(4)"
        stkota(6) = "(1)"
        stkota(7) = "(2)"
        stkota(8) = "(3)"
        stkota(9) = "(4)"
        ' Question numbers sit at x = 20 and their texts at x = 60, on the rows y = 80, 220, 340
        ' and 460.
        gyou2(20, 80, mondai(6), 22)
        gyou2(20, 220, mondai(7), 22)
        gyou2(20, 340, mondai(8), 22)
        gyou2(20, 460, mondai(9), 22)
        gyou2(60, 80, mondai(2), 22)
        gyou2(60, 220, mondai(3), 22)
        gyou2(60, 340, mondai(4), 22)
        gyou2(60, 460, mondai(5), 22)
        itist(1) = 0
        itist(2) = 300
        itist(3) = 600
        itist(4) = 1000
        itist(5) = 1300
        itist(6) = 1600
        itist(7) = 2000
        itist(8) = 2300
        ' Copies all 20 slots, so monst(10) to monst(20) become Nothing because mondai never sets
        ' them.
        For idx As Integer = 1 To 20
            monst(idx) = mondai(idx)
        Next
        miti(1) = 0
        ' miti(2) to miti(5) are 2000 more than the rows where question texts 2 to 5 are drawn;
        ' miti(6) to miti(9) equal the rows of the numbers (1) to (4).
        miti(2) = 2080
        miti(3) = 2220
        miti(4) = 2340
        miti(5) = 2460
        miti(6) = 80
        miti(7) = 220
        miti(8) = 340
        miti(9) = 460
        miti(16) = 2
        miti(17) = 550
        miti(18) = 750
        miti(19) = 50
        miti(20) = 22
        PictureBox1.Image = img
    End Sub

End Class
