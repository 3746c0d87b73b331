''' <summary>
''' Hint window 多角形の内角と外角: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form101

End Class
