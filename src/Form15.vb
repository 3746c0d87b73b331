''' <summary>
''' Hint window 対頂角: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form15

End Class
