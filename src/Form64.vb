''' <summary>
''' Each of the twelve picture boxes works as a selector: clicking PictureBox n closes Form61, shows
''' it again, then calls Form61's matching numbered method, so PictureBox1 leads to mon1 and
''' PictureBox12 leads to mon12. The handlers keep no state of their own, and everything they change
''' lives on Form61's default instance.
''' </summary>
Public Class Form64
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        ' Closing a shown default-instance form disposes it, so the Form61 reference on the next
        ' line gets a new instance and the form reopens without what the previous instance held.
        Form61.Close()
        Form61.Show()
        ' mon1 runs after Show, so it acts on the instance just displayed.
        Form61.mon1()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Form61.Close()
        Form61.Show()
        Form61.mon2()
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Form61.Close()
        Form61.Show()
        Form61.mon3()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Form61.Close()
        Form61.Show()
        Form61.mon4()
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Form61.Close()
        Form61.Show()
        Form61.mon5()
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Form61.Close()
        Form61.Show()
        Form61.mon6()
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        Form61.Close()
        Form61.Show()
        Form61.mon7()
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        Form61.Close()
        Form61.Show()
        Form61.mon8()
    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        Form61.Close()
        Form61.Show()
        Form61.mon9()
    End Sub

    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        Form61.Close()
        Form61.Show()
        Form61.mon10()
    End Sub

    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click
        Form61.Close()
        Form61.Show()
        Form61.mon11()
    End Sub

    Private Sub PictureBox12_Click(sender As Object, e As EventArgs) Handles PictureBox12.Click
        Form61.Close()
        Form61.Show()
        Form61.mon12()
    End Sub
End Class
