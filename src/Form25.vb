''' <summary>
''' Hint window 平行四辺形になるための条件: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form25

End Class
