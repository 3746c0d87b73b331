''' <summary>
''' Hint window 正方形の対角線: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form29

End Class
