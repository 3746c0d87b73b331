''' <summary>
''' The question sheet of Form11's 3題印刷.
''' </summary>
Public Class Form12
    Inherits Sheet

    Private Sub Form12_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Compose(Form11, False, Form11.RadioButton1.Checked, Form11.RadioButton39.Checked)
    End Sub
End Class
