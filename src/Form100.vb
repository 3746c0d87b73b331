''' <summary>
''' Declares a form class with no members or behavior of its own.
''' </summary>
Public Class Form100

End Class
