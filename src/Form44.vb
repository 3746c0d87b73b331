''' <summary>
''' Twelve picture-box click handlers each reopen Form41 and then call one of its numbered methods,
''' PictureBox1 to mon1 through PictureBox12 to mon12. Every handler runs the same three steps in
''' the same order: Close, Show, then the mon call.
''' </summary>
Public Class Form44
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Form41 is reached through its default instance, so once Close disposes an open form, the
        ' next reference creates a new one and the click starts from a new form.
        Form41.Close()
        Form41.Show()
        ' The mon call comes after Show so it acts on the instance now displayed; made before
        ' Close, it would be lost with the disposed form.
        Form41.mon1()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Form41.Close()
        Form41.Show()
        Form41.mon2()
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Form41.Close()
        Form41.Show()
        Form41.mon3()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Form41.Close()
        Form41.Show()
        Form41.mon4()
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Form41.Close()
        Form41.Show()
        Form41.mon5()
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Form41.Close()
        Form41.Show()
        Form41.mon6()
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        Form41.Close()
        Form41.Show()
        Form41.mon7()
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        Form41.Close()
        Form41.Show()
        Form41.mon8()
    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        Form41.Close()
        Form41.Show()
        Form41.mon9()
    End Sub

    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        Form41.Close()
        Form41.Show()
        Form41.mon10()
    End Sub

    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click
        Form41.Close()
        Form41.Show()
        Form41.mon11()
    End Sub

    Private Sub PictureBox12_Click(sender As Object, e As EventArgs) Handles PictureBox12.Click
        Form41.Close()
        Form41.Show()
        ' The last handler follows the same pattern, so a thirteenth picture box would need its
        ' own Handles-wired handler and a matching method on Form41.
        Form41.mon12()
    End Sub
End Class
