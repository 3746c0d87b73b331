''' <summary>
''' Hint window 平行線になる条件: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form17

End Class
