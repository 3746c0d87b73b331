''' <summary>
''' Serves as a picker of twelve picture boxes, where each click reopens the Form21 default instance
''' and then calls its matching numbered method, from PictureBox1 to mon1 through PictureBox12 to
''' mon12. Form24 holds no state of its own.
''' </summary>
Public Class Form24
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Closing first means the pick is applied to a freshly shown Form21; when Close disposes
        ' the default instance, the next reference to Form21 yields a new one, so state from an
        ' earlier pick is not carried over.
        Form21.Close()
        Form21.Show()
        ' Called after Show, so the method acts on the instance now visible.
        Form21.mon1()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Form21.Close()
        Form21.Show()
        Form21.mon2()
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Form21.Close()
        Form21.Show()
        Form21.mon3()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Form21.Close()
        Form21.Show()
        Form21.mon4()
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Form21.Close()
        Form21.Show()
        Form21.mon5()
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Form21.Close()
        Form21.Show()
        Form21.mon6()
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        Form21.Close()
        Form21.Show()
        Form21.mon7()
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        Form21.Close()
        Form21.Show()
        Form21.mon8()
    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        Form21.Close()
        Form21.Show()
        Form21.mon9()
    End Sub

    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        Form21.Close()
        Form21.Show()
        Form21.mon10()
    End Sub

    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click
        Form21.Close()
        Form21.Show()
        Form21.mon11()
    End Sub

    Private Sub PictureBox12_Click(sender As Object, e As EventArgs) Handles PictureBox12.Click
        Form21.Close()
        Form21.Show()
        ' The twelve handlers differ only in which mon method they call.
        Form21.mon12()
    End Sub
End Class
