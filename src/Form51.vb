<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form51
    Inherits Kumi

    ''' <summary>
    ''' Of these, mon9 shows Button18, mon10 to mon12 show Button19, and mon7 and mon8 show
    ''' Button20.
    ''' </summary>
    Friend WithEvents Button9 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button20 As Button
End Class
