' Runs up to three selectable routines in sequence and keeps each run's results for the forms it
' opens. Button8_Click maps three groups of radio buttons to routine numbers 1 to 12. After each
' routine it copies twenty entries of shared arrays into one block of the public arrays, draws the
' shared images into that run's bitmaps, and fills the drawing surfaces white before the next run.
' The other buttons reopen fresh instances of companion forms, and closing this form closes those
' forms.
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public bitmaps that hold one copy per run of pic, img4 and img5. Runs 1 to 3 map to suffixes
    ''' 1 to 3, so later forms can read each run apart from the shared images.
    ''' </summary>
    Public g4can1, g4can2, g4can3, g4kan1, g4kan2, g4kan3, img51, img52, img53 As Bitmap
    ''' <summary>
    ''' Graphics for the run bitmaps above. Each must already be set before Button8_Click runs,
    ''' since it draws through all nine without checking.
    ''' </summary>
    Dim g4c1 As Graphics
    Dim g4c2 As Graphics
    Dim g4c3 As Graphics
    Dim g4k1 As Graphics
    Dim g4k2 As Graphics
    Dim g4k3 As Graphics

    Dim g51 As Graphics
    Dim g52 As Graphics
    Dim g53 As Graphics

    ''' <summary>
    ''' These four arrays hold three runs of twenty entries at indices 1–20, 21–40 and 41–60. They
    ''' must be allocated with index 60 in range before Button8_Click runs.
    ''' </summary>
    Public moniti() As Integer
    Public monkotas() As String
    Public mondai() As String
    Public monstkota() As String

    ''' <summary>
    ''' Each routine works on the shared arrays and images, so the order of steps matters: run,
    ''' copy, snapshot, clear, then the next run.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        ' mo(1) to mo(3) hold the routine number chosen in each group. mo(0) is unused, and 0
        ' means no button in that group is checked.
        Dim mo(3) As Integer

        ' Group one, RadioButton3 to RadioButton14, maps in order to 1 to 12. For example,
        ' RadioButton5 gives mo(1) = 3, so mon3 runs first. If several buttons read as checked,
        ' the last one tested wins.
        If RadioButton3.Checked Then
            mo(1) = 1
        End If
        If RadioButton4.Checked Then
            mo(1) = 2
        End If
        If RadioButton5.Checked Then
            mo(1) = 3
        End If
        If RadioButton6.Checked Then
            mo(1) = 4
        End If
        If RadioButton7.Checked Then
            mo(1) = 5
        End If
        If RadioButton8.Checked Then
            mo(1) = 6
        End If
        If RadioButton9.Checked Then
            mo(1) = 7
        End If
        If RadioButton10.Checked Then
            mo(1) = 8
        End If
        If RadioButton11.Checked Then
            mo(1) = 9
        End If
        If RadioButton12.Checked Then
            mo(1) = 10
        End If
        If RadioButton13.Checked Then
            mo(1) = 11
        End If
        If RadioButton14.Checked Then
            mo(1) = 12
        End If

        ' Group two, RadioButton15 to RadioButton26, sets mo(2) from 1 to 12 in the same way.
        If RadioButton15.Checked Then
            mo(2) = 1
        End If
        If RadioButton16.Checked Then
            mo(2) = 2
        End If
        If RadioButton17.Checked Then
            mo(2) = 3
        End If
        If RadioButton18.Checked Then
            mo(2) = 4
        End If
        If RadioButton19.Checked Then
            mo(2) = 5
        End If
        If RadioButton20.Checked Then
            mo(2) = 6
        End If
        If RadioButton21.Checked Then
            mo(2) = 7
        End If
        If RadioButton22.Checked Then
            mo(2) = 8
        End If
        If RadioButton23.Checked Then
            mo(2) = 9
        End If
        If RadioButton24.Checked Then
            mo(2) = 10
        End If
        If RadioButton25.Checked Then
            mo(2) = 11
        End If
        If RadioButton26.Checked Then
            mo(2) = 12
        End If

        ' Group three, RadioButton27 to RadioButton38, sets mo(3). For example, RadioButton27
        ' gives 1.
        If RadioButton27.Checked Then
            mo(3) = 1
        End If
        If RadioButton28.Checked Then
            mo(3) = 2
        End If
        If RadioButton29.Checked Then
            mo(3) = 3
        End If
        If RadioButton30.Checked Then
            mo(3) = 4
        End If
        If RadioButton31.Checked Then
            mo(3) = 5
        End If
        If RadioButton32.Checked Then
            mo(3) = 6
        End If
        If RadioButton33.Checked Then
            mo(3) = 7
        End If
        If RadioButton34.Checked Then
            mo(3) = 8
        End If
        If RadioButton35.Checked Then
            mo(3) = 9
        End If
        If RadioButton36.Checked Then
            mo(3) = 10
        End If
        If RadioButton37.Checked Then
            mo(3) = 11
        End If
        If RadioButton38.Checked Then
            mo(3) = 12
        End If

        ' A value of 0 matches no case, so no routine runs. The copy below then repeats whatever
        ' monst, stkota, mkota and miti still hold.
        Select Case mo(1)
            Case 1
                mon1()
            Case 2
                mon2()
            Case 3
                mon3()
            Case 4
                mon4()
            Case 5
                mon5()
            Case 6
                mon6()
            Case 7
                mon7()
            Case 8
                mon8()
            Case 9
                mon9()
            Case 10
                mon10()
            Case 11
                mon11()
            Case 12
                mon12()
        End Select

        Dim ar As Integer

        ' The first run fills indices 1 to 20 directly from the same indices of the shared arrays.
        For ar = 1 To 20
            mondai(ar) = monst(ar)
            monstkota(ar) = stkota(ar)
            monkotas(ar) = mkota(ar)
            moniti(ar) = miti(ar)
        Next

        ' The run's images are drawn into the run-one bitmaps first. Only then are pg, g4 and g5
        ' filled white, over 600 by 600, 600 by 600 and 1300 by 600, so the next routine starts on
        ' a white surface.
        g4c1.DrawImage(pic, 0, 0)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        g4k1.DrawImage(img4, 0, 0)
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)

        g51.DrawImage(img5, 0, 0)
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)


        Select Case mo(2)
            Case 1
                mon1()
            Case 2
                mon2()
            Case 3
                mon3()
            Case 4
                mon4()
            Case 5
                mon5()
            Case 6
                mon6()
            Case 7
                mon7()
            Case 8
                mon8()
            Case 9
                mon9()
            Case 10
                mon10()
            Case 11
                mon11()
            Case 12
                mon12()
        End Select

        Dim at As Integer

        ' The offset of 20 puts run two at 21 to 40. For example, at = 1 writes index 21.
        For at = 1 To 20
            mondai(at + 20) = monst(at)
            monstkota(at + 20) = stkota(at)
            monkotas(at + 20) = mkota(at)
            moniti(at + 20) = miti(at)
        Next

        ' Here img5 is copied before pic and img4. The order does not matter, because each fill
        ' comes after its own copy.
        g52.DrawImage(img5, 0, 0)
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)

        g4c2.DrawImage(pic, 0, 0)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        g4k2.DrawImage(img4, 0, 0)
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)

        Select Case mo(3)
            Case 1
                mon1()
            Case 2
                mon2()
            Case 3
                mon3()
            Case 4
                mon4()
            Case 5
                mon5()
            Case 6
                mon6()
            Case 7
                mon7()
            Case 8
                mon8()
            Case 9
                mon9()
            Case 10
                mon10()
            Case 11
                mon11()
            Case 12
                mon12()
        End Select

        Dim av As Integer

        ' The offset of 40 puts run three at 41 to 60.
        For av = 1 To 20
            mondai(av + 40) = monst(av)
            monstkota(av + 40) = stkota(av)
            monkotas(av + 40) = mkota(av)
            moniti(av + 40) = miti(av)
        Next


        g4c3.DrawImage(pic, 0, 0)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        g4k3.DrawImage(img4, 0, 0)
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)

        g53.DrawImage(img5, 0, 0)
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)


        ' Closing a default form instance disposes it, and the next Show opens a new instance.
        ' Form12 and Form13 are therefore rebuilt and reflect the arrays and bitmaps just filled.
        Form12.Close()
        Form12.Show()

        Form13.Close()
        Form13.Show()
    End Sub

    ''' <summary>
    ''' Reopens Form14 the same way, as a fresh instance.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click

        Form14.Close()
        Form14.Show()

    End Sub

    ''' <summary>
    ''' Closes the companion forms when this form closes, so they do not stay open on their own.
    ''' </summary>
    Private Sub Form11_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Form12.Close()
        Form13.Close()
        Form15.Close()
        Form16.Close()
        Form17.Close()
        Form18.Close()
        Form19.Close()

        Form100.Close()
        Form101.Close()
        Form102.Close()
        Form103.Close()
        Form104.Close()
        Form105.Close()
    End Sub

    ''' <summary>
    ''' Each handler below closes then shows its form or forms in the order listed, so every one
    ''' opens as a new instance.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click

        Form15.Close()
        Form15.Show()
    End Sub
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click

            Form16.Close()
            Form16.Show()

            Form17.Close()
            Form17.Show()

    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click

        Form18.Close()
        Form18.Show()
        Form19.Close()
        Form19.Show()


    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Form100.Close()
        Form100.Show()
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Form101.Close()
        Form101.Show()
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Form102.Close()
        Form102.Show()
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        Form103.Close()
        Form103.Show()

        Form104.Close()
        Form104.Show()
    End Sub

    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click

        Form105.Close()
        Form105.Show()
    End Sub

    ''' <summary>
    ''' Reopens Form16, Form103, Form104 and Form102 together, each as a fresh instance.
    ''' </summary>
    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        Form16.Close()
        Form16.Show()
        Form103.Close()
        Form103.Show()

        Form104.Close()
        Form104.Show()
        Form102.Close()
        Form102.Show()

    End Sub
End Class
