''' <summary>
''' Hint window 三角形の合同条件: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form104

End Class
