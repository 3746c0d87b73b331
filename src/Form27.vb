''' <summary>
''' Hint window ひし形・長方形・正方形の定義: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form27

End Class
