''' <summary>
''' Drawing and geometry helpers that more than one form calls.
''' </summary>
Public Module Kyoutsu
    ''' <summary>
    ''' Counts Shift_JIS bytes, so full-width characters count 2 and ASCII 1, as Form11.LenB.
    ''' </summary>
    Public Function LenB(ByVal stTarget As String) As Integer
        ' Gyousuu and Kotaiti in Kumi size text by this count, so a full-width character takes the
        ' room of two ASCII ones.
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function

    ''' <summary>
    ''' Form11's SenNum22 drawn on gr: a brace beside the segment (x1,y1)-(x2,y2) on the side away
    ''' from (x3,y3), with st rotated at its apex; returns the segment length in pixels.
    ''' </summary>
    Public Function SenNum(ByVal gr As Graphics, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal x3 As Integer, ByVal y3 As Integer, ByVal us As String, ByVal st As String, ByVal fs As String, ByVal size As Integer, ByVal bai As Integer, ByVal write As Boolean) As Integer
        Dim ka As Single
        Dim x4, y4, ren01 As Integer

        Dim x5(3600), y5(3600), x6(3600), y6(3600), tx As Integer, ty As Integer, ren As Integer
        Dim f1 As New Font("MSゴシック", size)

        Dim f2 As New Font("Times New Roman", size, FontStyle.Italic)

        Dim f3 As New Font("ＭＳ 明朝", size)

        Dim f5 As Font
        Dim a, b As Single
        Dim ren12 As Integer
        Dim x7, y7 As Integer
        Dim ShapeRot_Bit As Bitmap
        Dim ShapeRot_gr As Graphics
        Dim BackHaba, BackHei As Integer
        Dim p As Bitmap
        Dim hh As Graphics
        Dim p4(2) As System.Drawing.PointF
        Dim x4A, y4A, x5A, x6A, y5A, y6A As Single

        ' us picks which end is point 1: "true" keeps the order, "false" swaps the ends, and
        ' "auto" swaps them when x2 <= x1, so that afterwards x1 <= x2 and the text, which runs
        ' from point 1 towards point 2, reads left to right.
        Select Case us
            Case "true"
            Case "false"
                tx = x1
                ty = y1
                x1 = x2
                y1 = y2
                x2 = tx
                y2 = ty
            Case "auto"
                If x2 <= x1 Then

                    tx = x1
                    ty = y1
                    x1 = x2
                    y1 = y2
                    x2 = tx
                    y2 = ty
                End If
        End Select

        ' ka is the segment's direction in degrees. It sets the turn of both the brace and the
        ' label.
        ka = (Math.Atan2(y2 - y1, x2 - x1)) * 180.0 / Math.PI

        ' Both lengths are Integers, so the Doubles are rounded when they are stored. ren01 is the
        ' half-length that sizes the brace.
        ren = Math.Sqrt((x2 - x1) * (x2 - x1) + (y2 - y1) * (y2 - y1))
        ren01 = ren / 2

        ' "real1" and "real2" replace st with the length divided by bai and rounded, for example
        ' ren 300 with bai 30 gives "10cm" or "10". Any other fs keeps st.
        Select Case fs

            Case "MS"
                f5 = f1
            Case "Rom"
                f5 = f2
            Case "real1"


                f5 = f1
                ren12 = Math.Round(ren / bai)

                st = ren12.ToString & "cm"

            Case "real2"


                f5 = f1
                ren12 = Math.Round(ren / bai)

                st = ren12.ToString

            Case Else
                f5 = f3
        End Select

        x7 = Math.Round(((x1 + x2) / 2))
        y7 = Math.Round(((y1 + y2) / 2))

        Dim ax As Integer, ll1, ll2, ten1x, ten1y As Single

        ' ax is how far, in pixels, the brace bulges out from the segment.
        ax = 30
        ' The two test points lie ren01 out from the midpoint on either side of the segment: local
        ' offset (0, ren01) here and (0, -ren01) below, each turned by ka.
        ll1 = ren01 * Math.Cos(Math.PI / 2)

        ll2 = ren01 * Math.Sin(Math.PI / 2)
        ten1x = ll1 * Math.Cos(ka / 180 * Math.PI) - ll2 * Math.Sin(ka / 180 * Math.PI) + x7
        ten1y = ll1 * Math.Sin(ka / 180 * Math.PI) + ll2 * Math.Cos(ka / 180 * Math.PI) + y7

        a = Math.Sqrt((x3 - ten1x) * (x3 - ten1x) + (y3 - ten1y) * (y3 - ten1y))

        ll1 = ren01 * Math.Cos(Math.PI * 3 / 2)
        ll2 = ren01 * Math.Sin(Math.PI * 3 / 2)
        ten1x = ll1 * Math.Cos(ka / 180 * Math.PI) - ll2 * Math.Sin(ka / 180 * Math.PI) + x7
        ten1y = ll1 * Math.Sin(ka / 180 * Math.PI) + ll2 * Math.Cos(ka / 180 * Math.PI) + y7

        b = Math.Sqrt((x3 - ten1x) * (x3 - ten1x) + (y3 - ten1y) * (y3 - ten1y))


        ' The brace is drawn on the side of the test point that is farther from (x3, y3).
        If a > b Then
            ' t counts tenths of a degree, 30° to 150°. At t = 300, cos is √3/2 and sin is 1/2, so
            ' x5 = ren01 and y5 = 0, which is one end of the segment. At t = 900, y5 = 30 = ax,
            ' the tip of the brace.
            For t = 300 To 1500
                x5(t) = Math.Round(ren01 * Math.Cos((t / 1800) * Math.PI) * 2 / Math.Sqrt(3))
                y5(t) = Math.Round(ren01 * Math.Sin((t / 1800) * Math.PI) * 2 * ax / ren01 - ax)

                x6(t) = Math.Round(x5(t) * Math.Cos((ka * 10 / 1800) * Math.PI) - y5(t) * Math.Sin((ka * 10 / 1800) * Math.PI) + x7)
                y6(t) = Math.Round(x5(t) * Math.Sin((ka * 10 / 1800) * Math.PI) + y5(t) * Math.Cos((ka * 10 / 1800) * Math.PI) + y7)

                If write = True Then
                    gr.FillRectangle(Brushes.Black, x6(t), y6(t), 1, 1)
                End If
            Next

            ' The apex of the arc (90°, or 270° in the other branch) is where the label is
            ' anchored.
            x4 = x6(900)
            y4 = y6(900)
            a = Math.Sqrt((x3 - x4) * (x3 - x4) + (y3 - y4) * (y3 - y4))

        Else
            ' This mirrors the loop above on the other side: at 210° y5 = -ax + ax = 0, and at
            ' 270° y5 = -30.
            For t = 2100 To 3300
                x5(t) = Math.Round(ren01 * Math.Cos((t / 1800) * Math.PI) * 2 / Math.Sqrt(3))
                y5(t) = Math.Round(ren01 * Math.Sin((t / 1800) * Math.PI) * 2 * ax / ren01 + ax)

                x6(t) = Math.Round(x5(t) * Math.Cos((ka * 10 / 1800) * Math.PI) - y5(t) * Math.Sin((ka * 10 / 1800) * Math.PI) + x7)
                y6(t) = Math.Round(x5(t) * Math.Sin((ka * 10 / 1800) * Math.PI) + y5(t) * Math.Cos((ka * 10 / 1800) * Math.PI) + y7)
                If write = True Then
                    gr.FillRectangle(Brushes.Black, x6(t), y6(t), 1, 1)
                End If
            Next
            x4 = x6(2700)
            y4 = y6(2700)
            b = Math.Sqrt((x3 - x4) * (x3 - x4) + (y3 - y4) * (y3 - y4))

        End If

        '右に行ってるver


        ShapeRot_Bit = New Bitmap(1, 1)

        ' A 1×1 bitmap is used only to get a Graphics for measuring. The text is then drawn on a
        ' white bitmap p sized to fit it.
        ShapeRot_gr = Graphics.FromImage(ShapeRot_Bit)

        BackHaba = ShapeRot_gr.MeasureString(st, f5).Width

        BackHei = f5.GetHeight(ShapeRot_gr)

        p = New Bitmap(BackHaba, BackHei)

        hh = Graphics.FromImage(p)

        hh.FillRectangle(Brushes.White, 0, 0, p.Width, p.Height)


        hh.DrawString(st, f5, Brushes.Black, 0, 0)

        x4A = x4
        y4A = y4

        ' The three points are where DrawImage puts p's upper-left, upper-right and lower-left
        ' corners. They run p.Width along ka and p.Height across it, so the text is drawn turned
        ' by ka.
        x5A = x4A + p.Width * CSng(Math.Cos(ka / 180 * Math.PI))
        y5A = y4A + p.Width * CSng(Math.Sin(ka / 180 * Math.PI))

        x6A = x4A - p.Height * CSng(Math.Sin(ka / 180 * Math.PI))
        y6A = y4A + p.Height * CSng(Math.Cos(ka / 180 * Math.PI))

        ' xa and ya are the offset from the apex to the middle of the turned image. Subtracting
        ' them centres the label on the apex.
        Dim xa, ya As Integer
        xa = (x5A + x6A) / 2
        ya = (y5A + y6A) / 2
        xa = xa - x4
        ya = ya - y4


        p4(0) = New PointF(x4A - xa, y4A - ya)
        p4(1) = New PointF(x5A - xa, y5A - ya)
        p4(2) = New PointF(x6A - xa, y6A - ya)


        If write = True Then
            gr.DrawImage(p, p4)
        End If

        f5.Dispose()

        ShapeRot_gr.Dispose()
        ShapeRot_Bit.Dispose()
        p.Dispose()
        hh.Dispose()
        f5.Dispose()
        f1.Dispose()
        f2.Dispose()
        f3.Dispose()

        ' The rounded pixel length is returned even when write is False, so the method can also be
        ' used just to measure.
        SenNum = ren

    End Function

    ''' <summary>
    ''' Returns the crossing of the line through (x1,y1)-(x2,y2) with the line through
    ''' (x3,y3)-(x4,y4) in elements 1 and 2 of the array; element 0 stays 0. Each coordinate is
    ''' rounded to an Integer.
    ''' </summary>
    Public Function Kouten(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal x3 As Integer, ByVal y3 As Integer, ByVal x4 As Integer, ByVal y4 As Integer) As Integer()

        Dim x5, y5 As Integer
        Dim Ten(2) As Integer

        Dim B, A As Integer


        Dim sen As Boolean = False

        If sen = True Then
            'x=にする  可能性→ y=にする

            B = (y2 - y1) * (x4 - x3) - (y4 - y3) * (x2 - x1)
            A = (x2 - x1) * (x4 - x3) * (y3 - y1) + (y2 - y1) * (x4 - x3) * x1 - (y4 - y3) * (x2 - x1) * x3

            x5 = A / B

            If x1 <> x2 Then
                y5 = ((y2 - y1) * (x5 - x1) / (x2 - x1)) + y1
            Else
                y5 = ((y4 - y3) * (x5 - x3) / (x4 - x3)) + y3
            End If
        Else
            'y=にすることもできる可能性  のうち最良の方法

            Dim b2, a2 As Integer

            ' Setting the two point-slope forms equal, multiplied through by both x spans, solves
            ' for x. For example (0,0)-(2,2) and (0,2)-(2,0) give 8 / 8 = 1.
            b2 = (y2 - y1) * (x4 - x3) - (y4 - y3) * (x2 - x1)
            a2 = (y3 - y2) * (x2 - x1) * (x4 - x3) + x2 * (y2 - y1) * (x4 - x3) - x3 * (y4 - y3) * (x2 - x1)
            x5 = a2 / b2

            ' The same is done with x and y swapped. In the example this gives -8 / -8, so y = 1
            ' and the crossing is (1, 1).
            a2 = (x2 - x1) * (y4 - y3) - (x4 - x3) * (y2 - y1)
            b2 = (x3 - x2) * (y2 - y1) * (y4 - y3) + y2 * (x2 - x1) * (y4 - y3) - y3 * (x4 - x3) * (y2 - y1)
            y5 = b2 / a2
        End If

        Ten(1) = x5
        Ten(2) = y5
        Return Ten

    End Function

    ''' <summary>
    ''' A labelled polygon on gr: the closed outline through p in a 2 px pen, and the i-th letter of
    ''' na set outside vertex i, away from the centre of the vertices.
    ''' </summary>
    Public Sub Zukei(ByVal gr As Graphics, ByVal p As PointF(), ByVal na As String, ByVal fn As Font)
        ' The centre is the mean of the vertices. Each label is pushed 24 px from its vertex along
        ' the line from that centre, and na must have at least one letter for each vertex.
        Dim cx, cy As Single
        For Each q As PointF In p
            cx += q.X / p.Length
            cy += q.Y / p.Length
        Next
        Using pen As New Pen(Color.Black, 2)
            gr.DrawPolygon(pen, p)
        End Using
        For i As Integer = 0 To p.Length - 1
            Dim d As Single = Math.Sqrt((p(i).X - cx) ^ 2 + (p(i).Y - cy) ^ 2)
            Moji(gr, na(i), fn, p(i).X + (p(i).X - cx) / d * 24, p(i).Y + (p(i).Y - cy) / d * 24)
        Next
    End Sub

    ''' <summary>
    ''' st centred on (x, y).
    ''' </summary>
    Public Sub Moji(ByVal gr As Graphics, ByVal st As String, ByVal fn As Font, ByVal x As Single, ByVal y As Single)
        Dim s As SizeF = gr.MeasureString(st, fn)
        gr.DrawString(st, fn, Brushes.Black, x - s.Width / 2, y - s.Height / 2)
    End Sub

    ''' <summary>
    ''' The angle at v between the rays to p1 and p2 (the smaller side): an arc of radius r (none if
    ''' r is 0), and st on the bisector just beyond it, far enough out that the label clears both
    ''' rays.
    ''' </summary>
    Public Sub Kakudo(ByVal gr As Graphics, ByVal v As PointF, ByVal p1 As PointF, ByVal p2 As PointF, ByVal r As Single, ByVal st As String, ByVal fn As Font)
        ' Atan2 on screen coordinates gives angles clockwise from +x, which is the convention
        ' DrawArc uses.
        Dim a1 As Double = Math.Atan2(p1.Y - v.Y, p1.X - v.X) * 180 / Math.PI
        Dim sw As Double = Math.Atan2(p2.Y - v.Y, p2.X - v.X) * 180 / Math.PI - a1
        ' The sweep is brought into (-180, 180], so the arc always takes the smaller side and its
        ' sign gives the direction.
        If sw > 180 Then sw -= 360
        If sw < -180 Then sw += 360
        If r > 0 Then
            Using pen As New Pen(Color.Black, 2)
                gr.DrawArc(pen, v.X - r, v.Y - r, 2 * r, 2 * r, CSng(a1), CSng(sw))
            End Using
        End If
        If st = "" Then Return
        Dim s As SizeF = gr.MeasureString(st, fn)
        ' h is the radius of a circle around the label's box. h / sin(half the angle) is the
        ' distance along the bisector at which that circle touches both rays. For example, sw 60
        ' and h 15 give 30, and r 40 gives 55, so d = 57.
        Dim h As Double = Math.Sqrt(s.Width ^ 2 + s.Height ^ 2) / 2
        Dim d As Double = Math.Max(r + h, h / Math.Sin(Math.Abs(sw) / 360 * Math.PI)) + 2
        Dim b As Double = (a1 + sw / 2) * Math.PI / 180
        Moji(gr, st, fn, v.X + d * Math.Cos(b), v.Y + d * Math.Sin(b))
    End Sub

    ''' <summary>
    ''' A right-angle mark at v between the rays to p1 and p2.
    ''' </summary>
    Public Sub Tyokkaku(ByVal gr As Graphics, ByVal v As PointF, ByVal p1 As PointF, ByVal p2 As PointF)
        ' l1 and l2 are a sixteenth of each ray's length, so u1 and u2 are 16 px steps along the
        ' rays. The mark is a 16 px square corner when the rays are perpendicular.
        Dim l1 As Single = Math.Sqrt((p1.X - v.X) ^ 2 + (p1.Y - v.Y) ^ 2) / 16
        Dim l2 As Single = Math.Sqrt((p2.X - v.X) ^ 2 + (p2.Y - v.Y) ^ 2) / 16
        Dim u1 As New PointF((p1.X - v.X) / l1, (p1.Y - v.Y) / l1)
        Dim u2 As New PointF((p2.X - v.X) / l2, (p2.Y - v.Y) / l2)
        gr.DrawLines(Pens.Black, {New PointF(v.X + u1.X, v.Y + u1.Y), New PointF(v.X + u1.X + u2.X, v.Y + u1.Y + u2.Y), New PointF(v.X + u2.X, v.Y + u2.Y)})
    End Sub

    ''' <summary>
    ''' n tick marks across the middle of segment p1-p2: segments marked with as many ticks are equal.
    ''' </summary>
    Public Sub Touhen(ByVal gr As Graphics, ByVal p1 As PointF, ByVal p2 As PointF, ByVal n As Integer)
        Dim l As Single = Math.Sqrt((p2.X - p1.X) ^ 2 + (p2.Y - p1.Y) ^ 2)
        Dim ux As Single = (p2.X - p1.X) / l, uy As Single = (p2.Y - p1.Y) / l
        Using pen As New Pen(Color.Black, 2)
            For k As Integer = 0 To n - 1
                ' Ticks are 6 px apart and centred on the midpoint: n = 3 gives offsets -6, 0 and
                ' 6, and n = 2 gives -3 and 3.
                Dim t As Single = (k - (n - 1) / 2) * 6
                Dim cx As Single = (p1.X + p2.X) / 2 + ux * t, cy As Single = (p1.Y + p2.Y) / 2 + uy * t
                ' (-uy, ux) is normal to the segment, so each tick crosses it, 18 px long.
                gr.DrawLine(pen, cx - uy * 9, cy + ux * 9, cx + uy * 9, cy - ux * 9)
            Next
        End Using
    End Sub
End Module
