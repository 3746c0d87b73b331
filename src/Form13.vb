''' <summary>
''' The answer sheet of Form11's 3題印刷.
''' </summary>
Public Class Form13
    Inherits Sheet

    Private Sub Form13_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Compose(Form11, True, Form11.RadioButton1.Checked, Form11.RadioButton39.Checked)
    End Sub
End Class
