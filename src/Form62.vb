''' <summary>
''' The question sheet of Form61's 3題印刷.
''' </summary>
Public Class Form62
    Inherits Sheet

    Private Sub Form62_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Compose(Form61, False, Form61.RadioButton1.Checked, Form61.RadioButton39.Checked)
    End Sub
End Class
