<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form21
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox

    ''' <summary>
    ''' Each Graphics is bound to the bitmap declared just before it, and each Gyou to its Graphics:
    ''' field initializers run in declaration order. img4 and img5 stay blank; Form81 reads them
    ''' with pic.
    ''' </summary>
    Public pic As New Bitmap(600, 600)
    Dim pg As Graphics = Graphics.FromImage(pic)
    Public img4 As New Bitmap(600, 600)
    Public img5 As New Bitmap(1300, 600)
    Dim img As New Bitmap(1300, 600)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim img3 As New Bitmap(1090, 140)
    Dim g3 As Graphics = Graphics.FromImage(img3)
    Dim gy As New Gyou(g)
    Dim gy3 As New Gyou(g3)

    Dim fnt1 As New Font("ＭＳ Ｐゴシック", 20)
    Dim fntc As New Font("Times New Roman", 26)
    Dim fnte As New Font("Times New Roman", 32, FontStyle.Italic)

    Dim pen2b As New Pen(Color.Black, 2)
    Dim rnd As New Random()

    Public mkota(20) As String
    Public monst(20) As String
    Public stkota(20) As String
    Public itist(20) As Integer
    Public miti(20) As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Clears both pictures and entries 1-20 of the arrays and hides the ヒント buttons, as every
    ''' monN does first.
    ''' </summary>
    Public Sub Syoki()
        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = img
        g3.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
        PictureBox3.Image = img3
        For i As Integer = 1 To 20
            monst(i) = ""
            mkota(i) = ""
            stkota(i) = ""
            itist(i) = 0
            miti(i) = 0
        Next
        Button9.Hide()
        Button17.Hide()
        Button18.Hide()
        Button19.Hide()
        Button20.Hide()
        Button21.Hide()
    End Sub

    Sub Gyou2(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)
        gy.Gyou2(xx, yy, st, su)
    End Sub

    Sub Gyou23(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)
        gy3.Gyou2(xx, yy, st, su)
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
