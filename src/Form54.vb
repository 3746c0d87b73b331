''' <summary>
''' Turns twelve picture boxes into a picker for Form51: each click closes Form51, shows it again,
''' then calls the mon routine whose number matches the clicked box (PictureBox1 calls mon1, up to
''' PictureBox12 calling mon12). Every handler repeats the same three steps in the same order, so
''' Form51 is the only shared state.
''' </summary>
Public Class Form54
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Closing the default instance first makes the following Show bring up a new Form51, so a
        ' choice does not build on one made earlier.
        Form51.Close()
        Form51.Show()
        ' mon1 runs after Show, so its changes come after Form51's Load handler has run.
        Form51.mon1()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Form51.Close()
        Form51.Show()
        Form51.mon2()
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Form51.Close()
        Form51.Show()
        Form51.mon3()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Form51.Close()
        Form51.Show()
        Form51.mon4()
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Form51.Close()
        Form51.Show()
        Form51.mon5()
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Form51.Close()
        Form51.Show()
        Form51.mon6()
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        Form51.Close()
        Form51.Show()
        Form51.mon7()
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        Form51.Close()
        Form51.Show()
        Form51.mon8()
    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        Form51.Close()
        Form51.Show()
        Form51.mon9()
    End Sub

    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        Form51.Close()
        Form51.Show()
        Form51.mon10()
    End Sub

    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click
        Form51.Close()
        Form51.Show()
        Form51.mon11()
    End Sub

    Private Sub PictureBox12_Click(sender As Object, e As EventArgs) Handles PictureBox12.Click
        Form51.Close()
        Form51.Show()
        ' The last box follows the same close, show, call order.
        Form51.mon12()
    End Sub
End Class
