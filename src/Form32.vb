''' <summary>
''' The question sheet of Form31's 3題印刷.
''' </summary>
Public Class Form32
    Inherits Sheet

    Private Sub Form32_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Compose(Form31, False, Form31.RadioButton1.Checked, Form31.RadioButton39.Checked)
    End Sub
End Class
