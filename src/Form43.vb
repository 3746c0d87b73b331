''' <summary>
''' The answer sheet of Form41's 3題印刷.
''' </summary>
Public Class Form43
    Inherits Sheet

    Private Sub Form43_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Compose(Form41, True, Form41.RadioButton1.Checked, Form41.RadioButton39.Checked)
    End Sub
End Class
