''' <summary>
''' The answer sheet of 選択印刷 (Form81).
''' </summary>
Public Class Form83
    Inherits Sheet

    Private Sub Form83_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Compose(Form81, True, True, False)
    End Sub
End Class
