' Builds one randomly shaped angle problem about polygon angle sums. It picks a quadrilateral or a
' pentagon, places the vertices with random offsets, turns side directions into whole-degree
' angles, then draws the sides and marks some angles with values and one angle with x. The
' labelling variant it picks sets the answer, which goes with the fixed question and answer text
' into form-wide arrays (stkota, mkota, monst), along with the position tables itist and miti. The
' figure is drawn with pg and pic is then copied onto g, so all geometry is settled before any
' line is drawn, and the copy comes after the figure is complete.
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every printed angle and the answer are sums and differences of the same rounded th values,
    ''' so the shown angles always add up exactly: interior angles to 360 or 540, exterior angles to
    ''' 360.
    ''' </summary>
    Sub mon5()

        syoki()
        Button20.Show()

        Dim a(20) As String
        Dim x As Integer

        monnum = 5

        ' Only indices 1 to 8 and 10 of kz and ky, and 1 to 4 of th, are used. kz and ky are
        ' Integer, so each fractional value assigned to them rounds to the nearest pixel, with
        ' halves going to the even neighbour (100.5 becomes 100, 499.5 becomes 500).
        Dim kz(10), ky(10) As Integer
        Dim th(10), ta(10) As Single
        ' agmd and xc are both 300, half of the 600-pixel figure square; xc1 is the 50-pixel
        ' distance from a vertex to its label; kotae is the answer in whole degrees.
        Dim ygx, agmd, xnum, xx, yy, xc, xc1, kotae As Integer

        ' Even chance of the quadrilateral branch here or the pentagon branch in Else.
        If rnd.Next(0, 2) < 1 Then

            agmd = 300
            xc = 300
            xc1 = 50
            ta(1) = 0.7

            ' Base vertices 1 (left) and 2 (right) lie on one horizontal line at y = 510; with
            ' ta(1) = 0.7 they come out at x 100 and 500.
            kz(1) = agmd * (1 - ta(1) * 0.95) : ky(1) = xc * (1 + ta(1))
            kz(2) = agmd * (1 + ta(1) * 0.95) : ky(2) = xc * (1 + ta(1))
            ' Vertex 4 is the upper right corner and 3 the upper left, each with its own random
            ' offsets of 0 to 59; with all offsets zero, 4 is (357, 142) and 3 is (189, 164).
            kz(4) = agmd * ta(1) * 1.7 + (agmd * ta(1) * rnd.Next(0, 60) / 100) : ky(4) = xc - xc * ta(1) * 0.75 - ta(1) * rnd.Next(0, 60)
            kz(3) = agmd * ta(1) * 0.9 - agmd * ta(1) * rnd.Next(0, 60) / 100
            ' Redraws ky(3) until vertex 3 is lower on screen than vertex 4, which keeps side 3 to
            ' 4 rising to the right so th(3) is positive; this fails only when ky(3)'s offset
            ' exceeds ky(4)'s by 30 or more.
            Do
                ky(3) = xc - xc * ta(1) * 0.65 - ta(1) * rnd.Next(0, 60)
            Loop Until ky(3) > ky(4)

            kz(5) = (kz(4) - kz(2)) * 600 / (ky(2) - ky(4)) + kz(2) : ky(5) = ky(2) - 600

            ' Screen y grows downward, so each Atan2 takes the y difference as lower minus upper
            ' to get ordinary counterclockwise angles; th(1) is side 1 to 3 above the base,
            ' atan2(346, 89) rounding to 76 in the example.
            th(1) = Math.Round(Math.Atan2(ky(1) - ky(3), kz(3) - kz(1)) * 180 / Math.PI)

            ' th(2) is the interior angle at vertex 2 between the base and side 2 to 4: atan2(368,
            ' 143) rounds to 69.
            th(2) = Math.Round(Math.Atan2(ky(2) - ky(4), kz(2) - kz(4)) * 180 / Math.PI)

            ' th(3) is the rise of side 3 to 4 above horizontal, atan2(22, 168) rounding to 7; the
            ' angles at 3 and 4 are then 180 - th(1) + th(3) = 111 and 180 - th(2) - th(3) = 104,
            ' and 76 + 69 + 111 + 104 = 360.
            th(3) = Math.Round(Math.Atan2(ky(3) - ky(4), kz(4) - kz(3)) * 180 / Math.PI)

            ' Clears the whole 1300 by 600 area of g and the 600 by 600 figure area of pg.
            g.FillRectangle(Brushes.White, 0, 0, 1300, 600)
            pg.FillRectangle(Brushes.White, 0, 0, 600, 600)


            ' Sides of quadrilateral 1-2-4-3 in the thick pen.
            pg.DrawLine(pen2b, kz(1), ky(1), kz(2), ky(2))
            pg.DrawLine(pen2b, kz(3), ky(3), kz(1), ky(1))
            pg.DrawLine(pen2b, kz(4), ky(4), kz(3), ky(3))
            pg.DrawLine(pen2b, kz(2), ky(2), kz(4), ky(4))
            ' Thin rays (the base extended 100 px each way, and side 2 to 4 continued to point 5)
            ' give the exterior angles at 1, 2 and 4 a visible second arm.
            pg.DrawLine(pen1b, kz(1) - 100, ky(1), kz(2) + 100, ky(2))
            pg.DrawLine(pen1b, kz(2), ky(2), kz(5), ky(5))


            ' White bands of 50 px at top, right and bottom and 55 px at left cut the long rays
            ' off at the figure margin; they come after the lines and before the arcs and labels.
            xx = 50
            pg.FillRectangle(Brushes.White, 0, 0, agmd * 2, xx)
            pg.FillRectangle(Brushes.White, 0, 0, 55, xc * 2)
            pg.FillRectangle(Brushes.White, agmd * 2 - xx, 0, xx, xc * 2)
            pg.FillRectangle(Brushes.White, 0, agmd * 2 - xx, agmd * 2, xx)

            Dim xsz As Integer


            ' Four labelling variants: 0 and 1 label interior angles at 1 and 2, while 2 and 3
            ' label exterior ones; x falls on vertex 3 in cases 0 and 2 and on vertex 4 in cases 1
            ' and 3.
            Select Case rnd.Next(0, 4)
                Case 0
                    ' GDI+ arc angles run clockwise from the positive x axis, so start 0 with
                    ' sweep -th(1) opens counterclockwise from the base up to side 1 to 3.
                    xnum = kz(1) : ygx = ky(1) : xsz = 30
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 0, -th(1))
                    ' The label goes xc1 pixels from the vertex along the middle of its arc:
                    ' dividing the angle by 180 and by 2 and multiplying by pi gives half of it in
                    ' radians, and the -23 and -28 shift the text box onto that point.
                    xx = (xnum + xc1 * Math.Cos(-th(1) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin(-th(1) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString(th(1).ToString & "°", fnt1, Brushes.Black, xx + 5, yy + 15)

                    xnum = kz(2) : ygx = ky(2) : xsz = 30
                    ' Two concentric arcs of radius 30 and 25 mark vertex 2 with a double arc.
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 180, th(2))
                    xsz = 25 : pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 180, th(2))
                    xx = (xnum + xc1 * Math.Cos((360 + th(2)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((360 + th(2)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString(th(2).ToString & "°", fnt1, Brushes.Black, xx - 10, yy + 15)

                    xnum = kz(3) : ygx = ky(3) : xsz = 30
                    ' The arc at 3 starts at -th(3), along side 3 to 4, and sweeps clockwise
                    ' through the interior, 180 - th(1) + th(3) degrees, ending on side 3 to 1.
                    pg.DrawArc(pen3b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, -th(3), th(3) + 180 - th(1))
                    xx = (xnum + xc1 * Math.Cos((180 - th(1) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((180 - th(1) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString("x", fnte, Brushes.Black, xx, yy)

                    xnum = kz(4) : ygx = ky(4) : xsz = 20
                    ' The arc at 4 starts at th(2), the screen direction of 4 to 2, and sweeps 180
                    ' - th(3) - th(2) = 104 to side 4 to 3; the inner arc of radius 15 adds a
                    ' second ring.
                    pg.DrawArc(pen4b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, th(2), 180 - th(3) - th(2))
                    xsz = 15 : pg.DrawArc(pen1b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, th(2), 180 - th(3) - th(2))
                    xx = (xnum + xc1 * Math.Cos((180 + th(2) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((180 + th(2) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((180 - th(3) - th(2)).ToString & "°", fnt1, Brushes.Black, xx - 10, yy + 15)

                    ' x is the interior angle at 3: 180 - 76 + 7 = 111.
                    kotae = CInt(180 - th(1) + th(3))

                Case 1
                    xnum = kz(1) : ygx = ky(1) : xsz = 30
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 0, -th(1))
                    xx = (xnum + xc1 * Math.Cos(-th(1) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin(-th(1) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString(th(1).ToString & "°", fnt1, Brushes.Black, xx + 5, yy + 15)

                    xnum = kz(2) : ygx = ky(2) : xsz = 30
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 180, th(2))
                    xsz = 25 : pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 180, th(2))
                    xx = (xnum + xc1 * Math.Cos((360 + th(2)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((360 + th(2)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString(th(2).ToString & "°", fnt1, Brushes.Black, xx - 10, yy + 15)

                    xnum = kz(3) : ygx = ky(3) : xsz = 30
                    pg.DrawArc(pen3b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, -th(3), th(3) + 180 - th(1))
                    xx = (xnum + xc1 * Math.Cos((180 - th(1) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((180 - th(1) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((180 - th(1) + th(3)).ToString & "°", fnt1, Brushes.Black, xx, yy + 15)

                    xnum = kz(4) : ygx = ky(4) : xsz = 25
                    ' The arc starts at 180 - th(3), the direction of 4 to 3, and sweeps th(2) +
                    ' th(3) to the ray toward point 5.
                    pg.DrawArc(pen4b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 180 - th(3), th(2) + th(3))
                    xx = (xnum + xc1 * Math.Cos((360 + th(2) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((360 + th(2) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString("x", fnte, Brushes.Black, xx, yy + 5)

                    ' x is the exterior angle at 4 between side 4 to 3 and the ray to 5: th(2) +
                    ' th(3) = 76, which is 180 - 104.
                    kotae = CInt(th(2) + th(3))

                Case 2

                    xnum = kz(1) : ygx = ky(1) : xsz = 25
                    ' Starting at 180 (the base extended left) and sweeping 180 - th(1) marks the
                    ' exterior angle at 1, 104 in the example.
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 180, 180 - th(1))
                    xx = (xnum + xc1 * Math.Cos((540 - th(1)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((540 - th(1)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((180 - th(1)).ToString & "°", fnt1, Brushes.Black, xx - 5, yy + 12)

                    xnum = kz(2) : ygx = ky(2) : xsz = 25
                    ' At 2 the exterior angle opens from the base extended right: start 0 with a
                    ' negative sweep of th(2) - 180 turns counterclockwise up to side 2 to 4,
                    ' giving 111.
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 0, -180 + th(2))
                    xsz = 20 : pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 0, -180 + th(2))
                    xx = (xnum + xc1 * Math.Cos(-th(2) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin(-th(2) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((180 - th(2)).ToString & "°", fnt1, Brushes.Black, xx - 10, yy + 10)

                    xnum = kz(3) : ygx = ky(3) : xsz = 30
                    pg.DrawArc(pen3b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, -th(3), th(3) + 180 - th(1))
                    xx = (xnum + xc1 * Math.Cos((180 - th(1) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((180 - th(1) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString("x", fnte, Brushes.Black, xx, yy)

                    xnum = kz(4) : ygx = ky(4) : xsz = 25
                    pg.DrawArc(pen4b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 180 - th(3), th(2) + th(3))
                    xx = (xnum + xc1 * Math.Cos((360 + th(2) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((360 + th(2) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((th(2) + th(3)).ToString & "°", fnt1, Brushes.Black, xx - 10, yy + 15)

                    ' x is interior at 3; its exterior 69 plus the printed 104, 111 and 76 makes
                    ' 360.
                    kotae = CInt(180 - th(1) + th(3))


                Case 3

                    xnum = kz(1) : ygx = ky(1) : xsz = 25
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 180, 180 - th(1))
                    xx = (xnum + xc1 * Math.Cos((540 - th(1)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((540 - th(1)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((180 - th(1)).ToString & "°", fnt1, Brushes.Black, xx - 5, yy + 12)

                    xnum = kz(2) : ygx = ky(2) : xsz = 25
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 0, -180 + th(2))
                    xsz = 20 : pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 0, -180 + th(2))
                    xx = (xnum + xc1 * Math.Cos(-th(2) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin(-th(2) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((180 - th(2)).ToString & "°", fnt1, Brushes.Black, xx - 10, yy + 10)

                    xnum = kz(3) : ygx = ky(3) : xsz = 30
                    pg.DrawArc(pen3b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, -th(3), th(3) + 180 - th(1))
                    xx = (xnum + xc1 * Math.Cos((180 - th(1) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((180 - th(1) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString(((180 - th(1)) + th(3)).ToString & "°", fnt1, Brushes.Black, xx, yy + 15)

                    xnum = kz(4) : ygx = ky(4) : xsz = 20
                    pg.DrawArc(pen4b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, th(2), 180 - th(3) - th(2))
                    xsz = 15 : pg.DrawArc(pen1b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, th(2), 180 - th(3) - th(2))
                    xx = (xnum + xc1 * Math.Cos((180 + th(2) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((180 + th(2) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString("x", fnte, Brushes.Black, xx - 10, yy + 15)

                    ' x is the interior angle at 4: 180 - 69 - 7 = 104.
                    kotae = CInt(180 - th(2) - th(3))



            End Select

        Else

            ' Pentagon 1-2-5-4-3 on a narrower base, with vertices 1 and 2 at x 195 and 405, y
            ' 510.
            agmd = 300
            xc = 300
            xc1 = 50
            ta(1) = 0.7

            kz(1) = agmd * (1 - ta(1) * 0.5) : ky(1) = xc * (1 + ta(1))
            kz(2) = agmd * (1 + ta(1) * 0.5) : ky(2) = xc * (1 + ta(1))
            ' With all offsets zero (ky(3)'s offset starts at 20), 4 is (231, 142) and 3 is (200,
            ' 265).
            kz(4) = agmd * ta(1) * 1.1 + (agmd * ta(1) * rnd.Next(0, 60) / 100) : ky(4) = xc - xc * ta(1) * 0.75 - ta(1) * rnd.Next(0, 60)
            kz(3) = agmd * ta(1) * 0.95 - agmd * ta(1) * rnd.Next(0, 60) / 100
            ' Same test as in the quadrilateral branch; here ky(3) is at least about 237 and ky(4)
            ' at most 142, so the first draw always passes.
            Do
                ky(3) = xc - xc * ta(1) * 0.1 - ta(1) * rnd.Next(20, 60)
            Loop Until ky(3) > ky(4)

            ' ky(10) is the height of vertex 5 above the base, 189 to 238 px, and its x is 426 to
            ' 525; the example gives (426, 321).
            ky(10) = xc * ta(1) * 0.9 + rnd.Next(0, 50) : ky(5) = xc * (1 + ta(1)) - ky(10)
            kz(5) = agmd * (1 + ta(1) * 0.6) + rnd.Next(0, 100)

            ' Points 6, 7 and 8 continue sides 1 to 3, 2 to 5 and 3 to 4 to 1.5 times their
            ' length, past 3, 5 and 4, as rays for exterior angles; only cases 1 and 2 draw them.
            kz(6) = kz(1) - (kz(1) - kz(3)) * 1.5 : ky(6) = ky(1) - (ky(1) - ky(3)) * 1.5
            kz(7) = kz(2) + (kz(5) - kz(2)) * 1.5 : ky(7) = ky(2) - (ky(2) - ky(5)) * 1.5
            kz(8) = kz(3) + (kz(4) - kz(3)) * 1.5 : ky(8) = ky(3) - (ky(3) - ky(4)) * 1.5

            ' th(1), the interior angle at 1: atan2(245, 5) rounds to 89.
            th(1) = Math.Round(Math.Atan2(ky(1) - ky(3), kz(3) - kz(1)) * 180 / Math.PI)

            ' kz(5) always exceeds kz(2) and ky(5) is above ky(2), so th(2) falls between 90 and
            ' 180; it equals the interior angle at 2, atan2(189, -21) rounding to 96.
            th(2) = Math.Round(Math.Atan2(ky(2) - ky(5), kz(2) - kz(5)) * 180 / Math.PI)

            ' th(3), the rise of side 3 to 4 above horizontal: atan2(123, 31) rounds to 76.
            th(3) = Math.Round(Math.Atan2(ky(3) - ky(4), kz(4) - kz(3)) * 180 / Math.PI)

            ' th(4), the drop of side 4 to 5 below horizontal: atan2(179, 195) rounds to 43. The
            ' interior angles are then 89, 96, 180 - 89 + 76 = 167 at 3, 180 - 43 - 76 = 61 at 4
            ' and 180 - 96 + 43 = 127 at 5, summing to 540.
            th(4) = Math.Round(Math.Atan2(ky(5) - ky(4), kz(5) - kz(4)) * 180 / Math.PI)

            ' In this branch only pg is cleared, to the PictureBox's size.
            pg.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)

            pg.DrawLine(pen2b, kz(1), ky(1), kz(2), ky(2)) : pg.DrawLine(pen2b, kz(3), ky(3), kz(1), ky(1))
            pg.DrawLine(pen2b, kz(4), ky(4), kz(3), ky(3)) : pg.DrawLine(pen2b, kz(5), ky(5), kz(4), ky(4))
            pg.DrawLine(pen2b, kz(2), ky(2), kz(5), ky(5))

            ' Same white margins as in the quadrilateral branch.
            xx = 50
            pg.FillRectangle(Brushes.White, 0, 0, agmd * 2, xx)
            pg.FillRectangle(Brushes.White, 0, 0, 55, xc * 2)
            pg.FillRectangle(Brushes.White, agmd * 2 - xx, 0, xx, xc * 2)
            pg.FillRectangle(Brushes.White, 0, agmd * 2 - xx, agmd * 2, xx)

            Dim xsz As Integer


            ' Three variants: 0 labels interior angles with x at 4; 1 draws all the rays and
            ' labels exterior angles, with x the exterior angle at 3; 2 mixes the two kinds, with
            ' x interior at 5.
            Select Case rnd.Next(0, 3)
                Case 0
                    xnum = kz(1) : ygx = ky(1) : xsz = 30
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 0, -th(1))
                    xx = (xnum + xc1 * Math.Cos(-th(1) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin(-th(1) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString(th(1).ToString & "°", fnt1, Brushes.Black, xx + 5, yy + 15)

                    xnum = kz(2) : ygx = ky(2) : xsz = 30
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 180, th(2))
                    xsz = 25 : pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 180, th(2))
                    xx = (xnum + xc1 * Math.Cos((360 + th(2)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((360 + th(2)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString(th(2).ToString & "°", fnt1, Brushes.Black, xx - 15, yy + 13)

                    xnum = kz(3) : ygx = ky(3) : xsz = 25
                    pg.DrawArc(pen3b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, -th(3), th(3) + 180 - th(1))
                    xx = (xnum + xc1 * Math.Cos((180 - th(1) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((180 - th(1) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((180 + th(3) - th(1)).ToString & "°", fnt1, Brushes.Black, xx, yy + 5)

                    xnum = kz(4) : ygx = ky(4) : xsz = 35
                    pg.DrawArc(pen4b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, th(4), 180 - th(4) - th(3))
                    xsz = 30 : pg.DrawArc(pen1b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, th(4), 180 - th(4) - th(3))
                    xx = (xnum + xc1 * Math.Cos((180 + th(4) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((180 + th(4) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString("x", fnte, Brushes.Black, xx, yy)

                    xnum = kz(5) : ygx = ky(5) : xsz = 20
                    pg.DrawArc(pen4b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, th(2), 180 - th(2) + th(4))
                    xx = (xnum + xc1 * Math.Cos((180 + th(2) + th(4)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((180 + th(2) + th(4)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((180 - th(2) + th(4)).ToString & "°", fnt1, Brushes.Black, xx - 20, yy)

                    ' x = 180 - 43 - 76 = 61.
                    kotae = CInt(180 - th(4) - th(3))


                Case 1

                    pg.DrawLine(pen1b, kz(1) - 100, ky(1), kz(2), ky(2)) : pg.DrawLine(pen1b, kz(1), ky(1), kz(2) + 100, ky(2))
                    pg.DrawLine(pen1b, kz(1), ky(1), kz(6), ky(6)) : pg.DrawLine(pen1b, kz(2), ky(2), kz(7), ky(7))
                    pg.DrawLine(pen1b, kz(3), ky(3), kz(8), ky(8))

                    xnum = kz(1) : ygx = ky(1) : xsz = 25
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 180, 180 - th(1))
                    xx = (xnum + xc1 * Math.Cos((540 - th(1)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((540 - th(1)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((180 - th(1)).ToString & "°", fnt1, Brushes.Black, xx - 5, yy + 15)

                    xnum = kz(2) : ygx = ky(2) : xsz = 20
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 0, th(2) - 180)
                    xsz = 25 : pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 0, th(2) - 180)
                    xx = (xnum + xc1 * Math.Cos((th(2) - 180) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((th(2) - 180) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((180 - th(2)) & "°", fnt1, Brushes.Black, xx, yy + 10)

                    xnum = kz(3) : ygx = ky(3) : xsz = 40
                    ' The exterior angle at 3 lies between side 1 to 3 continued past 3 and side 3
                    ' to 4: start 360 - th(1), sweep th(1) - th(3) = 13. The larger radius of 40
                    ' and the label distance of xc1 + 10 make room for this narrow angle.
                    pg.DrawArc(pen3b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 360 - th(1), th(1) - th(3))
                    xx = (xnum + (xc1 + 10) * Math.Cos((540 + th(1) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + (xc1 + 10) * Math.Sin((540 + th(1) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString("x", fnte, Brushes.Black, xx - 5, yy - 5)

                    xnum = kz(4) : ygx = ky(4) : xsz = 25
                    pg.DrawArc(pen4b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, -th(3), th(4) + th(3))
                    xsz = 28 : pg.DrawArc(pen1b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, -th(3), th(4) + th(3))
                    xx = (xnum + xc1 * Math.Cos((th(4) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((th(4) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((th(4) + th(3)).ToString & "°", fnt1, Brushes.Black, xx, yy + 5)

                    xnum = kz(5) : ygx = ky(5) : xsz = 25
                    pg.DrawArc(pen4b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 180 + th(4), th(2) - th(4))
                    xx = (xnum + xc1 * Math.Cos((360 + th(2) + th(4)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((360 + th(2) + th(4)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((th(2) - th(4)).ToString & "°", fnt1, Brushes.Black, xx, yy + 10)

                    ' x = 89 - 76 = 13; with the exterior angles 91, 84, 119 and 53 the total is
                    ' 360.
                    kotae = CInt(th(1) - th(3))

                Case 2

                    pg.DrawLine(pen1b, kz(1), ky(1), kz(2) + 100, ky(2)) : pg.DrawLine(pen1b, kz(3), ky(3), kz(8), ky(8))

                    xnum = kz(1) : ygx = ky(1) : xsz = 30
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 0, -th(1))
                    xx = (xnum + xc1 * Math.Cos(-th(1) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin(-th(1) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString(th(1).ToString & "°", fnt1, Brushes.Black, xx + 5, yy + 15)

                    xnum = kz(2) : ygx = ky(2) : xsz = 20
                    pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 0, th(2) - 180)
                    xsz = 25 : pg.DrawArc(pen2b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, 0, th(2) - 180)
                    xx = (xnum + xc1 * Math.Cos((th(2) - 180) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((th(2) - 180) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((180 - th(2)) & "°", fnt1, Brushes.Black, xx, yy + 10)

                    xnum = kz(3) : ygx = ky(3) : xsz = 25
                    pg.DrawArc(pen3b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, -th(3), th(3) + 180 - th(1))
                    xx = (xnum + xc1 * Math.Cos((180 - th(1) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((180 - th(1) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((180 + th(3) - th(1)).ToString & "°", fnt1, Brushes.Black, xx, yy + 5)

                    xnum = kz(4) : ygx = ky(4) : xsz = 25
                    pg.DrawArc(pen4b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, -th(3), th(4) + th(3))
                    xsz = 28 : pg.DrawArc(pen1b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, -th(3), th(4) + th(3))
                    xx = (xnum + xc1 * Math.Cos((th(4) - th(3)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((th(4) - th(3)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString((th(4) + th(3)).ToString & "°", fnt1, Brushes.Black, xx, yy + 5)

                    xnum = kz(5) : ygx = ky(5) : xsz = 20
                    pg.DrawArc(pen4b, xnum - xsz, ygx - xsz, xsz * 2, xsz * 2, th(2), 180 - th(2) + th(4))
                    xx = (xnum + xc1 * Math.Cos((180 + th(2) + th(4)) / 180 / 2 * Math.PI)) - 23
                    yy = (ygx + xc1 * Math.Sin((180 + th(2) + th(4)) / 180 / 2 * Math.PI)) - 28
                    pg.DrawString("x", fnte, Brushes.Black, xx + 10, yy)

                    ' x is the interior angle at 5: 180 - 96 + 43 = 127.
                    kotae = CInt(180 - th(2) + th(4))

            End Select


        End If
        ' The part (3) answer, such as "111°", sits beside the fixed answers for parts (1) and
        ' (2).
        mkota(3) = kotae.ToString & "°"

        ' Copies pic into g at (750, 50), scaled to 550 by 550.
        g.DrawImage(pic, 750, 50, 550, 550)

        ' The question text (Japanese) asks for the blanks ア to エ and for (3): the sum of the
        ' n-gon's ( ア ) is ( イ ), the sum of the polygon's ( ウ ) is ( エ ), and find angle x in the
        ' figure on the right.
        a(1) = "　次の文の(1)の(ア)(イ),(2)の(ウ)(エ)に適語を入れ，(3)の問いに答えなさい。"
        a(2) = "　n角形の( ア )の和は( イ )である。"
        a(3) = "　多角形の( ウ )の和は( エ )である。"
        a(4) = "　右図の∠xの角度を求めなさい。"

        stkota(1) = a(1) : stkota(2) = a(2) : stkota(3) = a(3) : stkota(4) = a(4)

        ' Fixed answers: ア interior angles, イ 180° × (n - 2); ウ exterior angles, エ 360°.
        mkota(1) = "ア)内角, イ)180°×(n-2)"
        mkota(2) = "ウ)外角，エ)360°"

        gyou2(0, 0, "問", 5)

        ' The second argument of each statement line (100, 220, 340) matches that of its "(1)" to
        ' "(3)" marker below.
        gyou2(20, 0, a(1), 45)
        gyou2(60, 100, a(2), 22)
        gyou2(60, 220, a(3), 22)
        gyou2(60, 340, a(4), 22)

        a(5) = "(1)" : a(6) = "(2)" : a(7) = "(3)"

        stkota(5) = "(1)" : stkota(6) = "(2)" : stkota(7) = "(3)"

        gyou2(20, 100, a(5), 22)
        gyou2(20, 220, a(6), 22)
        gyou2(20, 340, a(7), 22)


        itist(1) = 0 : itist(2) = 1000 : itist(3) = 2000

        ' Copies a(1) to a(20) into monst; a(8) onward are never set in this method, so those
        ' entries stay Nothing.
        For x = 1 To 20
            monst(x) = a(x)
        Next


        ' miti(2) to miti(4) are itist(3) = 2000 plus 100, 220 and 340, the values shared by the
        ' statement and marker calls; miti(5) to miti(7) repeat those three values.
        miti(1) = 0 : miti(2) = 2100 : miti(3) = 2220 : miti(4) = 2340 : miti(5) = 100 : miti(6) = 220
        miti(7) = 340
        ' 550, 750 and 50 repeat the size and position passed to DrawImage, and 22 repeats the
        ' last argument of the statement calls.
        miti(16) = 2 : miti(17) = 550 : miti(18) = 750 : miti(19) = 50 : miti(20) = 22

        ' img goes to PictureBox1 only after all drawing is finished.
        PictureBox1.Image = img


    End Sub
End Class
