' Builds a three-slot set from the radio-button choices. Each of three groups of twelve picks one
' of the routines mon1 to mon12, and the three chosen routines run one after another. After each
' routine, twenty entries of monst, stkota, mkota and miti are copied into mondai, monstkota,
' monkotas and moniti at a per-slot offset, and pic, img4 and img5 are drawn onto that slot's own
' surfaces before the shared surfaces pg, g4 and g5 are filled white. Each copy is taken before
' the next routine is called, because all three slots read from the same source arrays and drawing
' surfaces. Form42 and Form43 are then reopened, the other buttons reopen Form44, Form108 and
' Form25, and closing this form closes them all.
Partial Public Class Form41
    Inherits System.Windows.Forms.Form

    '画像を設定

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Elements 1 to 3 hold the chosen routine number, 1 to 12, for each slot, and a group with
        ' nothing checked leaves its element at 0.
        Dim ma(3) As Integer
        ' Every If is tested, so if more than one button in a group were checked, the later one in
        ' this list would win.
        If RadioButton3.Checked Then ma(1) = 1
        If RadioButton4.Checked Then ma(1) = 2
        If RadioButton5.Checked Then ma(1) = 3
        If RadioButton6.Checked Then ma(1) = 4
        If RadioButton7.Checked Then ma(1) = 5
        If RadioButton8.Checked Then ma(1) = 6
        If RadioButton9.Checked Then ma(1) = 7
        If RadioButton10.Checked Then ma(1) = 8
        If RadioButton11.Checked Then ma(1) = 9
        If RadioButton12.Checked Then ma(1) = 10
        If RadioButton13.Checked Then ma(1) = 11
        If RadioButton14.Checked Then ma(1) = 12
        If RadioButton15.Checked Then ma(2) = 1
        If RadioButton16.Checked Then ma(2) = 2
        If RadioButton17.Checked Then ma(2) = 3
        If RadioButton18.Checked Then ma(2) = 4
        If RadioButton19.Checked Then ma(2) = 5
        If RadioButton20.Checked Then ma(2) = 6
        If RadioButton21.Checked Then ma(2) = 7
        If RadioButton22.Checked Then ma(2) = 8
        If RadioButton23.Checked Then ma(2) = 9
        If RadioButton24.Checked Then ma(2) = 10
        If RadioButton25.Checked Then ma(2) = 11
        If RadioButton26.Checked Then ma(2) = 12
        If RadioButton27.Checked Then ma(3) = 1
        If RadioButton28.Checked Then ma(3) = 2
        If RadioButton29.Checked Then ma(3) = 3
        If RadioButton30.Checked Then ma(3) = 4
        If RadioButton31.Checked Then ma(3) = 5
        If RadioButton32.Checked Then ma(3) = 6
        If RadioButton33.Checked Then ma(3) = 7
        If RadioButton34.Checked Then ma(3) = 8
        If RadioButton35.Checked Then ma(3) = 9
        If RadioButton36.Checked Then ma(3) = 10
        If RadioButton37.Checked Then ma(3) = 11
        If RadioButton38.Checked Then ma(3) = 12
        ' With a value of 0 no case matches and no routine runs, yet the copy and drawing below
        ' still run on whatever the source arrays and images already hold.
        Select Case ma(1)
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
        Dim ai As Integer
        ' Slot one fills indices 1 to 20, and the later loops add 20 and 40, so ak = 1 writes
        ' mondai(21) and ao = 20 writes moniti(60).
        For ai = 1 To 20
            mondai(ai) = monst(ai)
            monstkota(ai) = stkota(ai)
            monkotas(ai) = mkota(ai)
            moniti(ai) = miti(ai)
        Next
        ' Each draw onto a slot surface comes before the matching white fill, so the slot keeps
        ' this picture while the shared surface is wiped before the next routine is called.
        g4c1.DrawImage(pic, 0, 0)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        g4k1.DrawImage(img4, 0, 0)
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)
        g51.DrawImage(img5, 0, 0)
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        Select Case ma(2)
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
        Dim ak As Integer
        For ak = 1 To 20
            mondai(ak + 20) = monst(ak)
            monstkota(ak + 20) = stkota(ak)
            monkotas(ak + 20) = mkota(ak)
            moniti(ak + 20) = miti(ak)
        Next
        ' Slot two draws in a different order, but each DrawImage still comes before the
        ' FillRectangle on the same shared surface.
        g52.DrawImage(img5, 0, 0)
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        g4c2.DrawImage(pic, 0, 0)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        g4k2.DrawImage(img4, 0, 0)
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)
        ' The third routine's results go to indices 41 to 60 and to the surfaces g4c3, g4k3 and
        ' g53.
        Select Case ma(3)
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
        Dim ao As Integer
        For ao = 1 To 20
            mondai(ao + 40) = monst(ao)
            monstkota(ao + 40) = stkota(ao)
            monkotas(ao + 40) = mkota(ao)
            moniti(ao + 40) = miti(ao)
        Next
        g4c3.DrawImage(pic, 0, 0)
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)
        g4k3.DrawImage(img4, 0, 0)
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)
        g53.DrawImage(img5, 0, 0)
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)
        ' Closing the default instance and then calling Show brings up a new instance, so Form42
        ' and Form43 open afresh after all sixty entries are filled.
        Form42.Close()
        Form42.Show()
        Form43.Close()
        Form43.Show()
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        ' Uses the same close-then-show pattern to reopen Form44 as a new instance.
        Form44.Close()
        Form44.Show()
    End Sub
    Private Sub Form41_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Closing this form also closes Form108, Form42, Form43, Form44 and Form25, which are the
        ' windows its buttons open.
        Form108.Close()
        Form42.Close()
        Form43.Close()
        Form44.Close()
        Form108.Close()
        Form25.Close()
    End Sub
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' Reopens Form108 as a new instance.
        Form108.Close()
        Form108.Show()
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        ' Reopens Form25 as a new instance.
        Form25.Close()
        Form25.Show()
    End Sub
End Class
