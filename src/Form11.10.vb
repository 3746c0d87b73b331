' Builds one random worksheet problem about two congruent pentagons and stores its question and
' answer text in shared arrays. mon6 places the five vertices of ABCDE at random within fixed
' ranges and derives four direction angles from them. It then draws the sides, vertex letters,
' angle arcs and side lengths on g4, with the lengths going through SenNum4. Next it draws the
' congruent FGHIJ on pg, either in the same orientation or mirrored across x = 300, with a
' different set of angles printed and one angle marked y. Finally it copies img4 and pic onto g
' and fills mon, monst, stkota, mkota, itist and miti, laying the text out through gyou2.
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bitmap that is copied to g at (550,190), scaled to 400 by 400, after the first pentagon has
    ''' been drawn.
    ''' </summary>
    Public img4 As Bitmap
    ''' <summary>
    ''' Surface that every part of pentagon ABCDE is drawn on, including the side labels from
    ''' SenNum4. Neither mon6 nor SenNum4 assigns it, so it must be ready before either one runs;
    ''' mon6 clears its 600 by 600 area.
    ''' </summary>
    Dim g4 As Graphics

    ''' <summary>
    ''' Kyoutsu.SenNum drawn on g4. us True turns each label to read left to right ("auto"), as mon6
    ''' needs for the sides of its pentagon; False keeps the order of the two points.
    ''' </summary>
    Function SenNum4(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal x3 As Integer, ByVal y3 As Integer, ByVal us As Boolean, ByVal st As String, ByVal fs As String, ByVal size As Integer, ByVal bai As Integer, ByVal write As Boolean) As Integer
        Return Kyoutsu.SenNum(g4, x1, y1, x2, y2, x3, y3, If(us, "auto", "true"), st, fs, size, bai, write)
    End Function

    ''' <summary>
    ''' Each call makes a new problem: the vertices, the layout choice deg, the scale size, the
    ''' orientation of FGHIJ and the side asked for all come from rnd.
    ''' </summary>
    Public Sub mon6()
        syoki()
        Button21.Show()
        Dim mon(20) As String
        monnum = 6
        Dim i As Integer
        Dim x(10), y(10) As Integer
        Dim a, b, c, d, f As Single
        Dim eksA, eksB, eksX, eksY As Integer

        Dim ost As String
        Dim okre As Integer

        Dim recs As New Rectangle(0, 0, 600, 600)
        Dim recAs As New Rectangle(0, 0, recs.Width, recs.Height)

        Dim rec2s As New Rectangle(0, 0, 600, 600)
        Dim rec2As As New Rectangle(0, 0, rec2s.Width, rec2s.Height)

        Dim A_x, A_y As Integer
        Dim rnd_radius As Integer

        Dim E As Integer

        Dim deg, degs, degt As Integer
        Dim size As Integer
        Dim y2(5) As Integer

        ' The figure is built in a 600 by 600 space around (300,300) with scale f = 0.7.
        ' rnd_radius is how far along each angle's bisector its value or unknown is written.
        A_x = 300
        A_y = 300
        rnd_radius = 50
        f = 0.7

        ' C and D are at the same height, (195,510) and (405,510), so CD is horizontal and 210 px
        ' long. Because of this, the angle at C starts at 0° and the angle at D starts at 180°,
        ' and CD is the unit that every other side length is scaled by.
        x(1) = A_x * (1 - f * 0.5)
        y(1) = A_y * (1 + f)

        x(2) = A_x * (1 + f * 0.5)
        y(2) = A_y * (1 + f)

        ' A is the top vertex: x(4) falls between about 231 and 355, and y(4) between about 101
        ' and 142.
        x(4) = A_x * f * 1.1 + A_x * f * rnd.Next(0, 60) / 100
        y(4) = A_y - A_y * f * 0.75 - f * rnd.Next(0, 60)

        ' B is the left vertex: x(3) is about 76 to 200, which is left of or just right of C at
        ' 195, so the angle at C can be obtuse or slightly acute.
        x(3) = A_x * f * 0.95 - A_x * f * rnd.Next(0, 60) / 100
        'y3はy4より上でないとエラーになる
        Do
            ' Each pass gives y(3) between about 238 and 265. The loop repeats until B is lower on
            ' screen than A.
            y(3) = A_y - A_y * f * 0.1 - f * rnd.Next(20, 60)
        Loop Until y(3) > y(4)

        ' E is the right vertex: y(10) is 189 to 238, so y(5) = 510 − y(10) lies between 272 and
        ' 321. x(5) is 426 to 525, always right of D at 405, which keeps the angle at D above 90°.
        y(10) = A_y * f * 0.9 + rnd.Next(0, 50)
        y(5) = A_y * (1 + f) - y(10)
        x(5) = A_x * (1 + f * 0.6) + rnd.Next(0, 100)

        x(6) = x(1) - (x(1) - x(3)) * 1.5
        y(6) = y(1) - (y(1) - y(3)) * 1.5

        x(7) = x(2) + (x(5) - x(2)) * 1.5
        y(7) = y(2) - (y(2) - y(5)) * 1.5

        x(8) = x(3) + (x(4) - x(3)) * 1.5
        y(8) = y(3) - (y(3) - y(4)) * 1.5

        '0°〜180°
        a = Math.Round(System.Math.Atan2(y(1) - y(3), x(3) - x(1)) * 180 / Math.PI)
        ' With y growing downward, a (just above) is the direction of CB measured upward from CD,
        ' which is the interior angle at C. b is the interior angle at D, between DC pointing left
        ' and DE. Example: C(195,510) and B(150,250) give a = Round(Atan2(260, −45)) = 100;
        ' D(405,510) and E(470,300) give b = Round(Atan2(210, −65)) = 107.
        b = Math.Round(System.Math.Atan2(y(2) - y(5), x(2) - x(5)) * 180 / Math.PI)
        ' c is how steeply BA rises and d is how steeply AE falls, both between 0° and 90°. With A
        ' at (300,120), c = Round(Atan2(130,150)) = 41 and d = Round(Atan2(180,170)) = 47.
        c = Math.Round(System.Math.Atan2(y(3) - y(4), x(4) - x(3)) * 180 / Math.PI)
        d = Math.Round(System.Math.Atan2(y(5) - y(4), x(5) - x(4)) * 180 / Math.PI)


        ' The interior angles are a at C, b at D, 180 + c − a at B, 180 − d − c at A and 180 − b +
        ' d at E. Since a to d are whole numbers, the five always sum to exactly 540; the example
        ' gives 100, 107, 121, 92 and 120. deg (1 to 3) picks which angles are printed and where x
        ' goes.
        deg = rnd.Next(1, 4)

        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)

        g4.DrawLine(pen2b, x(1), y(1), x(2), y(2))
        g4.DrawLine(pen2b, x(3), y(3), x(1), y(1))
        g4.DrawLine(pen2b, x(4), y(4), x(3), y(3))
        g4.DrawLine(pen2b, x(5), y(5), x(4), y(4))
        g4.DrawLine(pen2b, x(2), y(2), x(5), y(5))

        ' Each vertex letter sits outside the vertex, 20 px away (10 px at A), on the bisector of
        ' its angle. The angle given to Cos and Sin is halfway along that vertex's arc, for
        ' example −a/2 at C. The −23, −28 and extra offsets shift where the text's top-left corner
        ' falls.
        eksA = x(1) - 20 * Math.Cos(-a / 180 / 2 * Math.PI) - 23
        eksB = y(1) - 20 * Math.Sin(-a / 180 / 2 * Math.PI) - 28
        g4.DrawString("C", fntc, Brushes.Black, eksA + 10, eksB + 10)

        eksA = x(2) - 20 * Math.Cos((360 + b) / 180 / 2 * Math.PI) - 23
        eksB = y(2) - 20 * Math.Sin((360 + b) / 180 / 2 * Math.PI) - 28
        g4.DrawString("D", fntc, Brushes.Black, eksA, eksB + 10)

        eksA = x(3) - 20 * Math.Cos((180 - a - c) / 180 / 2 * Math.PI) - 23
        eksB = y(3) - 20 * Math.Sin((180 - a - c) / 180 / 2 * Math.PI) - 28
        g4.DrawString("B", fntc, Brushes.Black, eksA + 5, eksB + 10)

        eksA = x(4) - 10 * Math.Cos((180 + d - c) / 180 / 2 * Math.PI) - 23
        eksB = y(4) - 10 * Math.Sin((180 + d - c) / 180 / 2 * Math.PI) - 28
        g4.DrawString("A", fntc, Brushes.Black, eksA + 5, eksB - 2)

        eksA = x(5) - 20 * Math.Cos((180 + b + d) / 180 / 2 * Math.PI) - 23
        eksB = y(5) - 20 * Math.Sin((180 + b + d) / 180 / 2 * Math.PI) - 28
        g4.DrawString("E", fntc, Brushes.Black, eksA + 5, eksB + 10)

        eksX = x(1)
        eksY = y(1)
        E = 20
        ' Each angle is marked by a radius-20 arc from one side to the other. At C the arc starts
        ' along CD (0°) and sweeps −a, which in GDI+ runs counter-clockwise on screen, up to CB.
        ' The value or unknown is then written 50 px along the bisector, inside the angle.
        g4.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, 0, -a)
        eksA = eksX + rnd_radius * Math.Cos(-a / 180 / 2 * Math.PI) - 23
        eksB = eksY + rnd_radius * Math.Sin(-a / 180 / 2 * Math.PI) - 28
        ' The angle at C is unlabelled under deg 1, printed as a under deg 2, and is x under deg
        ' 3.
        Select Case deg
            Case 1
            Case 2
                g4.DrawString(a.ToString & "°", fnt1, Brushes.Black, eksA + 5, eksB + 15)
            Case 3
                g4.DrawString("x", fnte, Brushes.Black, eksA + 5, eksB + 15)
        End Select

        eksX = x(2)
        eksY = y(2)
        E = 20
        g4.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, 180, b)
        eksA = eksX + rnd_radius * Math.Cos((360 + b) / 180 / 2 * Math.PI) - 23
        eksB = eksY + rnd_radius * Math.Sin((360 + b) / 180 / 2 * Math.PI) - 28
        ' The angle at D is printed under deg 1 and 2 and left blank under deg 3.
        Select Case deg
            Case 1
                g4.DrawString(b.ToString & "°", fnt1, Brushes.Black, eksA - 15, eksB + 13)
            Case 2
                g4.DrawString(b.ToString & "°", fnt1, Brushes.Black, eksA - 15, eksB + 13)
            Case 3
        End Select

        eksX = x(3)
        eksY = y(3)
        E = 20
        g4.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, -c, c + 180 - a)
        eksA = eksX + rnd_radius * Math.Cos((180 - a - c) / 180 / 2 * Math.PI) - 23
        eksB = eksY + rnd_radius * Math.Sin((180 - a - c) / 180 / 2 * Math.PI) - 28
        ' The angle at B, 180 + c − a, is printed under deg 1 and is x under deg 2.
        Select Case deg
            Case 1
                g4.DrawString((180 + c - a).ToString + "°", fnt1, Brushes.Black, eksA, eksB + 5)
            Case 2
                g4.DrawString("x", fnte, Brushes.Black, eksA, eksB + 5)
            Case 3
        End Select

        eksX = x(4)
        eksY = y(4)
        E = 20
        g4.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, d, 180 - d - c)
        eksA = eksX + rnd_radius * Math.Cos((180 + d - c) / 180 / 2 * Math.PI) - 23
        eksB = eksY + rnd_radius * Math.Sin((180 + d - c) / 180 / 2 * Math.PI) - 28
        ' At A the arc starts along AE at d and sweeps 180 − d − c to AB. This angle is x under
        ' deg 1 and is printed otherwise.
        Select Case deg
            Case 1
                g4.DrawString("x", fnte, Brushes.Black, eksA, eksB)
            Case 2
                g4.DrawString((180 - d - c).ToString + "°", fnt1, Brushes.Black, eksA, eksB + 5)
            Case 3
                g4.DrawString((180 - d - c).ToString + "°", fnt1, Brushes.Black, eksA, eksB + 5)
        End Select

        eksX = x(5)
        eksY = y(5)
        E = 20
        g4.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, b, 180 - b + d)
        eksA = eksX + rnd_radius * Math.Cos((180 + b + d) / 180 / 2 * Math.PI) - 23
        eksB = eksY + rnd_radius * Math.Sin((180 + b + d) / 180 / 2 * Math.PI) - 28
        ' Only the arc is drawn at E; no value of deg labels this angle in ABCDE.
        Select Case deg
            Case 1
            Case 2
            Case 3
        End Select

        ' degt, the answer for x, is the interior angle at the vertex that carries x: A under deg
        ' 1, B under deg 2 and C under deg 3.
        Select Case deg
            Case 1
                degt = 180 - d - c
            Case 2
                degt = 180 + c - a
            Case 3
                degt = a
        End Select


        'LEN
        size = rnd.Next(8, 13)

        ' Pixel lengths of CD, CB, BA, AE and DE, rounded into Integer; CD needs no root because
        ' it is horizontal. size, 8 to 12, is the length in cm printed for CD.
        y2(1) = x(2) - x(1)
        y2(2) = Math.Sqrt((x(3) - x(1)) ^ 2 + (y(3) - y(1)) ^ 2)
        y2(3) = Math.Sqrt((x(3) - x(4)) ^ 2 + (y(3) - y(4)) ^ 2)
        y2(4) = Math.Sqrt((x(5) - x(4)) ^ 2 + (y(5) - y(4)) ^ 2)
        y2(5) = Math.Sqrt((x(5) - x(2)) ^ 2 + (y(5) - y(2)) ^ 2)

        SenNum4(x(1), y(1), x(2), y(2), 300, 300, True, size.ToString & "cm", "MS", 16, 10, True)
        ' Each other side is printed as its pixel length scaled so that CD = size cm, then rounded
        ' to whole cm. With CB = 264 px and size = 10, Round(264 / 210 × 10) = Round(12.57) = 13
        ' cm. All five calls pass True for us and the same point (300,300).
        SenNum4(x(1), y(1), x(3), y(3), 300, 300, True, (Math.Round(y2(2) / y2(1) * size, 0)).ToString & "cm", "MS", 16, 10, True)
        SenNum4(x(3), y(3), x(4), y(4), 300, 300, True, (Math.Round(y2(3) / y2(1) * size, 0)).ToString & "cm", "MS", 16, 10, True)
        SenNum4(x(4), y(4), x(5), y(5), 300, 300, True, (Math.Round(y2(4) / y2(1) * size, 0)).ToString & "cm", "MS", 16, 10, True)
        SenNum4(x(2), y(2), x(5), y(5), 300, 300, True, (Math.Round(y2(5) / y2(1) * size, 0)).ToString & "cm", "MS", 16, 10, True)

        ' Half the time FGHIJ keeps the orientation of ABCDE; otherwise the Else branch mirrors
        ' it.
        If rnd.Next(0, 2) < 1 Then


            pg.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)

            pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
            pg.DrawLine(pen2b, x(3), y(3), x(1), y(1))
            pg.DrawLine(pen2b, x(4), y(4), x(3), y(3))
            pg.DrawLine(pen2b, x(5), y(5), x(4), y(4))
            pg.DrawLine(pen2b, x(2), y(2), x(5), y(5))

            ' The letters take the same positions as in ABCDE, so the pairs are C–H, D–I, B–G, A–F
            ' and E–J in both branches.
            eksA = x(1) - 20 * Math.Cos(-a / 180 / 2 * Math.PI) - 23
            eksB = y(1) - 20 * Math.Sin(-a / 180 / 2 * Math.PI) - 28
            pg.DrawString("H", fntc, Brushes.Black, eksA + 10, eksB + 10)

            eksA = x(2) - 20 * Math.Cos((360 + b) / 180 / 2 * Math.PI) - 23
            eksB = y(2) - 20 * Math.Sin((360 + b) / 180 / 2 * Math.PI) - 28
            pg.DrawString("I", fntc, Brushes.Black, eksA, eksB + 10)

            eksA = x(3) - 20 * Math.Cos((180 - a - c) / 180 / 2 * Math.PI) - 23
            eksB = y(3) - 20 * Math.Sin((180 - a - c) / 180 / 2 * Math.PI) - 28
            pg.DrawString("G", fntc, Brushes.Black, eksA + 5, eksB + 10)

            eksA = x(4) - 10 * Math.Cos((180 + d - c) / 180 / 2 * Math.PI) - 23
            eksB = y(4) - 10 * Math.Sin((180 + d - c) / 180 / 2 * Math.PI) - 28
            pg.DrawString("F", fntc, Brushes.Black, eksA, eksB - 2)

            eksA = x(5) - 20 * Math.Cos((180 + b + d) / 180 / 2 * Math.PI) - 23
            eksB = y(5) - 20 * Math.Sin((180 + b + d) / 180 / 2 * Math.PI) - 28
            pg.DrawString("J", fntc, Brushes.Black, eksA + 5, eksB + 10)

            eksX = x(1)
            eksY = y(1)
            E = 20
            pg.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, 0, -a)
            eksA = eksX + rnd_radius * Math.Cos(-a / 180 / 2 * Math.PI) - 23
            eksB = eksY + rnd_radius * Math.Sin(-a / 180 / 2 * Math.PI) - 28
            ' In FGHIJ, deg 1 prints H and F and puts y at J; deg 2 puts y at H and prints J; deg
            ' 3 prints H, G and J and puts y at I. In every layout, y is at a different vertex
            ' from x.
            Select Case deg
                Case 1
                    pg.DrawString(a.ToString & "°", fnt1, Brushes.Black, eksA + 5, eksB + 15)
                Case 2
                    pg.DrawString("y", fnte, Brushes.Black, eksA + 5, eksB + 5)
                Case 3
                    pg.DrawString(a.ToString & "°", fnt1, Brushes.Black, eksA + 5, eksB + 15)
            End Select

            eksX = x(2)
            eksY = y(2)
            E = 20
            pg.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, 180, b)
            eksA = eksX + rnd_radius * Math.Cos((360 + b) / 180 / 2 * Math.PI) - 23
            eksB = eksY + rnd_radius * Math.Sin((360 + b) / 180 / 2 * Math.PI) - 28
            Select Case deg
                Case 1
                Case 2
                Case 3
                    pg.DrawString("y", fnte, Brushes.Black, eksA, eksB + 13)
            End Select

            eksX = x(3)
            eksY = y(3)
            E = 20
            pg.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, -c, c + 180 - a)
            eksA = eksX + rnd_radius * Math.Cos((180 - a - c) / 180 / 2 * Math.PI) - 23
            eksB = eksY + rnd_radius * Math.Sin((180 - a - c) / 180 / 2 * Math.PI) - 28
            Select Case deg
                Case 1
                Case 2
                Case 3
                    pg.DrawString((180 + c - a).ToString + "°", fnt1, Brushes.Black, eksA, eksB + 5)
            End Select

            eksX = x(4)
            eksY = y(4)
            E = 20
            pg.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, d, 180 - d - c)
            eksA = eksX + rnd_radius * Math.Cos((180 + d - c) / 180 / 2 * Math.PI) - 23
            eksB = eksY + rnd_radius * Math.Sin((180 + d - c) / 180 / 2 * Math.PI) - 28
            Select Case deg
                Case 1
                    pg.DrawString((180 - d - c).ToString + "°", fnt1, Brushes.Black, eksA, eksB)
                Case 2
                Case 3
            End Select

            eksX = x(5)
            eksY = y(5)
            E = 20
            pg.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, b, 180 - b + d)
            eksA = eksX + rnd_radius * Math.Cos((180 + b + d) / 180 / 2 * Math.PI) - 23
            eksB = eksY + rnd_radius * Math.Sin((180 + b + d) / 180 / 2 * Math.PI) - 28
            Select Case deg
                Case 1
                    pg.DrawString("y", fnte, Brushes.Black, eksA + 5, eksB)
                Case 2
                    pg.DrawString((180 - b + d).ToString + "°", fnt1, Brushes.Black, eksA - 20, eksB)
                Case 3
                    pg.DrawString((180 - b + d).ToString + "°", fnt1, Brushes.Black, eksA - 20, eksB)

            End Select

            ' degs, the answer for y, is the interior angle at the vertex holding y: E under deg
            ' 1, C under deg 2 and D under deg 3.
            Select Case deg
                Case 1
                    degs = 180 - b + d
                Case 2
                    degs = a
                Case 3
                    degs = b
            End Select


            ost = ""
            ' Picks one of the five sides of FGHIJ to ask about. okre is the value printed for the
            ' matching side of ABCDE; for example, GH matches CB and so reuses that scaled length.
            Select Case rnd.Next(0, 5)
                Case 0
                    ost = "HI"
                    okre = size
                Case 1
                    ost = "GH"
                    okre = Math.Round(y2(2) / y2(1) * size, 0)
                Case 2
                    ost = "FG"
                    okre = Math.Round(y2(3) / y2(1) * size, 0)
                Case 3
                    ost = "FJ"
                    okre = Math.Round(y2(4) / y2(1) * size, 0)
                Case 4
                    ost = "IJ"
                    okre = Math.Round(y2(5) / y2(1) * size, 0)
            End Select
        Else


            'DRUGA STRONA
            '----------------------------------------------------



            x(1) = 600 - x(1)
            ' Together with x(1) above, this reflects every vertex across x = 300. The heights,
            ' y2, size and deg stay as they were, so the answers stay valid.
            x(2) = 600 - x(2)
            x(3) = 600 - x(3)
            x(4) = 600 - x(4)
            x(5) = 600 - x(5)

            '----------------------------------------------
            a = Math.Round(System.Math.Atan2(y(1) - y(3), x(3) - x(1)) * 180 / Math.PI)
            ' Recomputed on the mirrored points, each of a to d becomes 180° minus its earlier
            ' value (within rounding). That is why the labels below print 180 − a, 180 − c + a,
            ' −180 + d + c and 180 + b − d: each works back to the same interior angle as before.
            b = Math.Round(System.Math.Atan2(y(2) - y(5), x(2) - x(5)) * 180 / Math.PI)
            c = Math.Round(System.Math.Atan2(y(3) - y(4), x(4) - x(3)) * 180 / Math.PI)
            d = Math.Round(System.Math.Atan2(y(5) - y(4), x(5) - x(4)) * 180 / Math.PI)

            pg.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)

            pg.DrawLine(pen2b, x(1), y(1), x(2), y(2))
            pg.DrawLine(pen2b, x(3), y(3), x(1), y(1))
            pg.DrawLine(pen2b, x(4), y(4), x(3), y(3))
            pg.DrawLine(pen2b, x(5), y(5), x(4), y(4))
            pg.DrawLine(pen2b, x(2), y(2), x(5), y(5))

            eksA = x(1) - 20 * Math.Cos(-a / 180 / 2 * Math.PI) - 23
            eksB = y(1) - 20 * Math.Sin(-a / 180 / 2 * Math.PI) - 28
            pg.DrawString("H", fntc, Brushes.Black, eksA + 10, eksB + 12)

            eksA = x(2) - 20 * Math.Cos((360 + b) / 180 / 2 * Math.PI) - 23
            eksB = y(2) - 20 * Math.Sin((360 + b) / 180 / 2 * Math.PI) - 28
            pg.DrawString("I", fntc, Brushes.Black, eksA, eksB + 14)

            eksA = x(3) + 20 * Math.Cos((180 - a - c) / 180 / 2 * Math.PI) - 23
            eksB = y(3) - 20 * Math.Sin((180 - a - c) / 180 / 2 * Math.PI) - 28
            pg.DrawString("G", fntc, Brushes.Black, eksA + 5, eksB + 10)

            eksA = x(4) - 10 * Math.Cos((180 + d - c) / 180 / 2 * Math.PI) - 23
            eksB = y(4) - 10 * Math.Sin((180 + d - c) / 180 / 2 * Math.PI) - 28
            pg.DrawString("F", fntc, Brushes.Black, eksA, eksB - 2)

            eksA = x(5) + 20 * Math.Cos((180 + b + d) / 180 / 2 * Math.PI) - 23
            eksB = y(5) - 20 * Math.Sin((180 + b + d) / 180 / 2 * Math.PI) - 28
            pg.DrawString("J", fntc, Brushes.Black, eksA + 5, eksB + 10)

            eksX = x(1)
            eksY = y(1)
            E = 20
            pg.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, 180, 180 - a)
            eksA = eksX - rnd_radius * Math.Cos(-a / 180 / 2 * Math.PI) - 23
            eksB = eksY + rnd_radius * Math.Sin(-a / 180 / 2 * Math.PI) - 28
            Select Case deg
                Case 1
                    pg.DrawString((180 - a).ToString & "°", fnt1, Brushes.Black, eksA + 5, eksB + 15)
                Case 2
                    pg.DrawString("y", fnte, Brushes.Black, eksA + 5, eksB + 5)
                Case 3
                    pg.DrawString((180 - a).ToString & "°", fnt1, Brushes.Black, eksA + 5, eksB + 15)
            End Select

            eksX = x(2)
            eksY = y(2)
            E = 20
            pg.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, 0, -180 + b)
            eksA = eksX - rnd_radius * Math.Cos((360 + b) / 180 / 2 * Math.PI) - 23
            eksB = eksY + rnd_radius * Math.Sin((360 + b) / 180 / 2 * Math.PI) - 28
            Select Case deg
                Case 1
                Case 2
                Case 3
                    pg.DrawString("y", fnte, Brushes.Black, eksA, eksB)
            End Select

            eksX = x(3)
            eksY = y(3)
            E = 20
            pg.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, 180 - a, 180 - c + a)
            eksA = eksX - rnd_radius * Math.Cos((180 - a - c) / 180 / 2 * Math.PI) - 23
            eksB = eksY - rnd_radius * Math.Sin((180 - a - c) / 180 / 2 * Math.PI) - 28
            Select Case deg
                Case 1
                Case 2
                Case 3
                    pg.DrawString((180 - c + a).ToString + "°", fnt1, Brushes.Black, eksA - 5, eksB + 5)
            End Select

            eksX = x(4)
            eksY = y(4)
            E = 20
            pg.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, d, 180 - d - c)
            eksA = eksX + rnd_radius * Math.Cos((180 + d - c) / 180 / 2 * Math.PI) - 23
            eksB = eksY + rnd_radius * Math.Sin((180 + d - c) / 180 / 2 * Math.PI) - 28
            Select Case deg
                Case 1
                    ' With c and d mirrored, −180 + d + c equals 180 − d − c of the first figure,
                    ' which is the angle at A.
                    pg.DrawString((-180 + d + c).ToString + "°", fnt1, Brushes.Black, eksA, eksB)
                Case 2
                Case 3
            End Select

            eksX = x(5)
            eksY = y(5)
            E = 20
            pg.DrawArc(pen2b, eksX - E, eksY - E, E * 2, E * 2, -180 + d, 180 + b - d)
            eksA = eksX - rnd_radius * Math.Cos((180 + b + d) / 180 / 2 * Math.PI) - 23
            eksB = eksY - rnd_radius * Math.Sin((180 + b + d) / 180 / 2 * Math.PI) - 28
            Select Case deg
                Case 1
                    pg.DrawString("y", fnte, Brushes.Black, eksA + 5, eksB)
                Case 2
                    pg.DrawString((180 + b - d).ToString + "°", fnt1, Brushes.Black, eksA, eksB + 5)
                Case 3
                    pg.DrawString((180 + b - d).ToString + "°", fnt1, Brushes.Black, eksA, eksB + 5)
            End Select

            ' These are the same answers as in the unmirrored branch, written in terms of the
            ' mirrored b, d and a.
            Select Case deg
                Case 1
                    degs = 180 + b - d
                Case 2
                    degs = 180 - a
                Case 3
                    degs = 180 - b
            End Select


            ost = ""
            ' Same side choice and length lookup as in the unmirrored branch; the reflection does
            ' not change lengths.
            Select Case rnd.Next(0, 5)
                Case 0
                    ost = "HI"
                    okre = size
                Case 1
                    ost = "GH"
                    okre = Math.Round(y2(2) / y2(1) * size, 0)
                Case 2
                    ost = "FG"
                    okre = Math.Round(y2(3) / y2(1) * size, 0)
                Case 3
                    ost = "FJ"
                    okre = Math.Round(y2(4) / y2(1) * size, 0)
                Case 4
                    ost = "IJ"
                    okre = Math.Round(y2(5) / y2(1) * size, 0)
            End Select

        End If
        'END

        g.FillRectangle(Brushes.White, 0, 0, 800, 600)
        ' The two figures are shown side by side at (550,190) and (920,190), each scaled to 400 by
        ' 400.
        g.DrawImage(img4, 550, 190, 400, 400)
        g.DrawImage(pic, 920, 190, 400, 400)

        PictureBox1.Image = img

        ' Sentence (1) asks for four words about congruence, (2) and (3) ask for x and y, and (4)
        ' asks for the length of side ost.
        mon(1) = "　五角形ABCDEと五角形FGHIJは合同である。次の文の(1)の(ア)～(エ)に適語を入れ，(2)～(4)の問いに答えなさい。"
        mon(2) = "　(" & " ア " & ")な図形では，(" & " イ " & ")する(" & " ウ " & ")の長さや(" & " エ " & ")の大きさは等しい。"
        mon(3) = "　∠xの角度を求めなさい。"
        mon(4) = "　∠yの角度を求めなさい。"
        mon(5) = "　辺" & ost & "の長さを求めなさい。"

        '問題の文を作る
        stkota(1) = "　五角形ABCDEと五角形FGHIJは合同である。次の文の(1)の(ア)～(エ)に適語を入れ，(2)～(4)の問いに答えなさい。"
        ' stkota receives the same sentences as mon.
        stkota(2) = "　(" & " ア " & ")な図形では，(" & " イ " & ")する(" & " ウ " & ")の長さや(" & " エ " & ")の大きさは等しい。"
        stkota(3) = "　∠xの角度を求めなさい。"
        stkota(4) = "　∠yの角度を求めなさい。"
        stkota(5) = "　辺" & ost & "の長さを求めなさい。"


        'キャラ
        mkota(1) = "ア)合同，イ)対応，ウ)線分，エ)角"
        ' The answers line up with the questions: the four words first, then degt for x, degs for
        ' y, and side ost with its length in cm.
        mkota(2) = degt.ToString & "°"
        mkota(3) = degs.ToString & "°"
        mkota(4) = ost & "=" & okre.ToString & "@cm@"

        ' gyou2 takes x, y, the text and a final number (5, 45 or 22). Sentences (2) to (5) sit
        ' 120 apart at y = 100, 220, 340 and 460, with their (1) to (4) markers at x = 20 on the
        ' same rows.
        gyou2(0, 0, "問", 5)
        gyou2(20, 0, mon(1), 45)
        gyou2(60, 100, mon(2), 45)
        gyou2(60, 220, mon(3), 45)
        gyou2(60, 340, mon(4), 45)
        gyou2(60, 460, mon(5), 45)

        mon(6) = "(1)"
        mon(7) = "(2)"
        mon(8) = "(3)"
        mon(9) = "(4)"
        stkota(6) = "(1)"
        stkota(7) = "(2)"
        stkota(8) = "(3)"
        stkota(9) = "(4)"

        gyou2(20, 100, mon(6), 22)
        gyou2(20, 220, mon(7), 22)
        gyou2(20, 340, mon(8), 22)
        gyou2(20, 460, mon(9), 22)


        itist(1) = 0
        itist(2) = 600
        itist(3) = 1000
        itist(4) = 1300

        'MONMAX
        For i = 1 To 20
            ' Copies slots 1 to 20 of mon into monst, including the slots mon6 leaves unset.
            monst(i) = mon(i)
        Next i

        ' miti(6) to miti(9) repeat the marker rows, and miti(2) to miti(5) are those rows plus
        ' 2000. miti(15), (17), (18) and (19) repeat the 550, 400, 920 and 190 used to place the
        ' figures, and miti(20) matches the 45 passed to gyou2.
        miti(1) = 0
        miti(2) = 2100
        miti(3) = 2220
        miti(4) = 2340
        miti(5) = 2460
        miti(6) = 100
        miti(7) = 220
        miti(8) = 340
        miti(9) = 460
        miti(15) = 550
        miti(16) = 2
        miti(17) = 400
        miti(18) = 920
        miti(19) = 190
        miti(20) = 45

        PictureBox1.Image = img

    End Sub
End Class
