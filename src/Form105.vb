''' <summary>
''' Hint window 二等辺三角形の性質: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form105

End Class
