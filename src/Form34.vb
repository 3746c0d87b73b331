''' <summary>
''' Twelve picture-box click handlers each reopen Form31 and then call its numbered method matching
''' the box, so PictureBox1 calls mon1 and PictureBox12 calls mon12. Every handler runs the same
''' three steps against Form31's default instance, in the same order: close, show, then call the
''' method.
''' </summary>
Public Class Form34
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Closing before showing means each click reopens Form31 from a closed state rather than
        ' only bringing an already open window forward.
        Form31.Close()
        Form31.Show()
        ' The method is called after Show, so it acts on the form that is now displayed.
        Form31.mon1()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Form31.Close()
        Form31.Show()
        Form31.mon2()
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Form31.Close()
        Form31.Show()
        Form31.mon3()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Form31.Close()
        Form31.Show()
        Form31.mon4()
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Form31.Close()
        Form31.Show()
        Form31.mon5()
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Form31.Close()
        Form31.Show()
        Form31.mon6()
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        Form31.Close()
        Form31.Show()
        Form31.mon7()
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        Form31.Close()
        Form31.Show()
        Form31.mon8()
    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        Form31.Close()
        Form31.Show()
        Form31.mon9()
    End Sub

    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        Form31.Close()
        Form31.Show()
        Form31.mon10()
    End Sub

    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click
        Form31.Close()
        Form31.Show()
        Form31.mon11()
    End Sub

    Private Sub PictureBox12_Click(sender As Object, e As EventArgs) Handles PictureBox12.Click
        Form31.Close()
        Form31.Show()
        ' The last handler keeps the same close, show, call order as the other eleven.
        Form31.mon12()
    End Sub
End Class
