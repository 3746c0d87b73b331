''' <summary>
''' Hint window 二等辺三角形: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form18

End Class
