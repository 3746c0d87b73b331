''' <summary>
''' Hint window 長方形の対角線: a fixed reference sheet whose labels are all set in the designer.
''' </summary>
Public Class Form28

End Class
