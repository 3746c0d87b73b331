''' <summary>
''' Hint window 平行線の性質: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form16

End Class
