''' <summary>
''' Hint window 二等辺三角形の頂角の二等分線: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form19

End Class
