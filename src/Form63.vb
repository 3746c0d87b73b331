''' <summary>
''' The answer sheet of Form61's 3題印刷.
''' </summary>
Public Class Form63
    Inherits Sheet

    Private Sub Form63_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Compose(Form61, True, Form61.RadioButton1.Checked, Form61.RadioButton39.Checked)
    End Sub
End Class
