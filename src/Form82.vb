''' <summary>
''' The question sheet of 選択印刷 (Form81).
''' </summary>
Public Class Form82
    Inherits Sheet

    Private Sub Form82_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Compose(Form81, False, True, False)
    End Sub
End Class
