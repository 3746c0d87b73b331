''' <summary>
''' Hint window ひし形の対角線: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form26

End Class
