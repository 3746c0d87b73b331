''' <summary>
''' Acts as a launcher in which each button opens one or more other forms through their Visual Basic
''' default instances, and every handler calls Close before Show so a form already open is replaced
''' instead of just brought forward.
''' </summary>
Public Class Form1
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' If the form is already showing, Close disposes it, so the default instance that Show
        ' then reaches is newly created in its initial state.
        Form11.Close()
        Form11.Show()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form21.Close()
        Form21.Show()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Form31.Close()
        Form31.Show()
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form41.Close()
        Form41.Show()
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Form51.Close()
        Form51.Show()
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Form61.Close()
        Form61.Show()
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Form81.Close()
        Form81.Show()
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Six forms are opened one after another, and Show activates each in turn, so Form14,
        ' shown last, ends up active.
        Form64.Close()
        Form64.Show()
        Form54.Close()
        Form54.Show()
        Form44.Close()
        Form44.Show()
        Form34.Close()
        Form34.Show()
        Form24.Close()
        Form24.Show()
        Form14.Close()
        Form14.Show()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Form71.Close()
        Form71.Show()
    End Sub
End Class
