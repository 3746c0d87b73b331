''' <summary>
''' Hint window 平行四辺形の性質: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form108

End Class
