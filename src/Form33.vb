''' <summary>
''' The answer sheet of Form31's 3題印刷.
''' </summary>
Public Class Form33
    Inherits Sheet

    Private Sub Form33_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Compose(Form31, True, Form31.RadioButton1.Checked, Form31.RadioButton39.Checked)
    End Sub
End Class
