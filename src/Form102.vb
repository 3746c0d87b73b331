''' <summary>
''' Hint window 合同な図形の性質: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form102

End Class
