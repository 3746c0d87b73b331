''' <summary>
''' Clicking any of the twelve picture boxes closes Form11, shows it again, then calls the Form11
''' method with the box's number, so PictureBox1 leads to mon1 and PictureBox12 leads to mon12.
''' Form11 is reached through its default instance, so no reference passes between the two forms.
''' </summary>
Public Class Form14
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Close runs before Show, so every click shows Form11 afresh rather than adding to the
        ' form left by an earlier choice.
        Form11.Close()
        Form11.Show()
        ' mon1 runs after Show, so it acts on the form now on screen; every handler keeps this
        ' order.
        Form11.mon1()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Form11.Close()
        Form11.Show()
        Form11.mon2()
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Form11.Close()
        Form11.Show()
        Form11.mon3()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Form11.Close()
        Form11.Show()
        Form11.mon4()
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Form11.Close()
        Form11.Show()
        Form11.mon5()
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Form11.Close()
        Form11.Show()
        Form11.mon6()
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        Form11.Close()
        Form11.Show()
        Form11.mon7()
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        Form11.Close()
        Form11.Show()
        Form11.mon8()
    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        Form11.Close()
        Form11.Show()
        Form11.mon9()
    End Sub

    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        Form11.Close()
        Form11.Show()
        Form11.mon10()
    End Sub

    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click
        Form11.Close()
        Form11.Show()
        Form11.mon11()
    End Sub

    Private Sub PictureBox12_Click(sender As Object, e As EventArgs) Handles PictureBox12.Click
        Form11.Close()
        Form11.Show()
        ' A thirteenth box would need its own handler and a matching Form11 method.
        Form11.mon12()
    End Sub
End Class
