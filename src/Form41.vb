' Declares a Windows form that holds many radio buttons, buttons, group boxes and picture boxes,
' along with a fixed set of bitmaps. Each bitmap is paired with a Graphics object that draws
' straight into it. Fonts, pens, a random generator and string and integer arrays sit beside these
' as shared state for the rest of the class. Syoki resets the two pictures shown on screen and
' entries 1 through 20 of the five twenty-entry arrays. Dispose frees the designer's component
' container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form41
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if freeing the component
        ' container throws an exception.
        Try
            ' The container is freed only when disposing is True, which happens on an explicit
            ' Dispose call and not during finalization. The check for Nothing covers a form whose
            ' container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these controls WithEvents lets handlers in this class attach to their events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents Button17 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents RadioButton39 As RadioButton
    Friend WithEvents RadioButton40 As RadioButton
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents RadioButton38 As RadioButton
    Friend WithEvents RadioButton37 As RadioButton
    Friend WithEvents RadioButton32 As RadioButton
    Friend WithEvents RadioButton33 As RadioButton
    Friend WithEvents RadioButton34 As RadioButton
    Friend WithEvents RadioButton35 As RadioButton
    Friend WithEvents RadioButton36 As RadioButton
    Friend WithEvents RadioButton31 As RadioButton
    Friend WithEvents RadioButton30 As RadioButton
    Friend WithEvents RadioButton29 As RadioButton
    Friend WithEvents RadioButton28 As RadioButton
    Friend WithEvents RadioButton27 As RadioButton
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents RadioButton26 As RadioButton
    Friend WithEvents RadioButton25 As RadioButton
    Friend WithEvents RadioButton20 As RadioButton
    Friend WithEvents RadioButton21 As RadioButton
    Friend WithEvents RadioButton22 As RadioButton
    Friend WithEvents RadioButton23 As RadioButton
    Friend WithEvents RadioButton24 As RadioButton
    Friend WithEvents RadioButton19 As RadioButton
    Friend WithEvents RadioButton18 As RadioButton
    Friend WithEvents RadioButton17 As RadioButton
    Friend WithEvents RadioButton16 As RadioButton
    Friend WithEvents RadioButton15 As RadioButton
    Friend WithEvents Button13 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RadioButton14 As RadioButton
    Friend WithEvents RadioButton13 As RadioButton
    Friend WithEvents RadioButton8 As RadioButton
    Friend WithEvents RadioButton9 As RadioButton
    Friend WithEvents RadioButton10 As RadioButton
    Friend WithEvents RadioButton11 As RadioButton
    Friend WithEvents RadioButton12 As RadioButton
    Friend WithEvents RadioButton7 As RadioButton
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Button9 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents PictureBox1 As PictureBox

    ''' <summary>
    ''' Field initializers run before the constructor body, so every bitmap and its Graphics exist
    ''' before InitializeComponent is called. Anything drawn through gc ends up in canvas, which is
    ''' 1300 by 1935 pixels.
    ''' </summary>
    Public canvas As New Bitmap(1300, 1935)
    Public gc As Graphics = Graphics.FromImage(canvas)

    Public pic As New Bitmap(600, 600)
    Dim pg As Graphics = Graphics.FromImage(pic)

    ''' <summary>
    ''' These six 600 by 600 bitmaps are each drawn only through the Graphics declared just below
    ''' them. Because the bitmaps are Public, other code can read or show what was drawn.
    ''' </summary>
    Public g4can1 As New Bitmap(600, 600)
    Dim g4c1 As Graphics = Graphics.FromImage(g4can1)
    Public g4can2 As New Bitmap(600, 600)
    Dim g4c2 As Graphics = Graphics.FromImage(g4can2)
    Public g4can3 As New Bitmap(600, 600)
    Dim g4c3 As Graphics = Graphics.FromImage(g4can3)

    Public g4kan1 As New Bitmap(600, 600)
    Dim g4k1 As Graphics = Graphics.FromImage(g4kan1)
    Public g4kan2 As New Bitmap(600, 600)
    Dim g4k2 As Graphics = Graphics.FromImage(g4kan2)
    Public g4kan3 As New Bitmap(600, 600)
    Dim g4k3 As Graphics = Graphics.FromImage(g4kan3)

    ''' <summary>
    ''' img is the picture that Syoki places in PictureBox1, and img3 (1090 by 140) is the one it
    ''' places in PictureBox3.
    ''' </summary>
    Dim img As New Bitmap(1300, 600)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim img2 As New Bitmap(600, 600)
    Dim g2 As Graphics = Graphics.FromImage(img2)
    Dim img22 As New Bitmap(600, 600)
    Dim g22 As Graphics = Graphics.FromImage(img22)
    Dim img3 As New Bitmap(1090, 140)
    Dim g3 As Graphics = Graphics.FromImage(img3)
    Public img4 As New Bitmap(600, 600)
    Dim g4 As Graphics = Graphics.FromImage(img4)

    Public img5 As New Bitmap(1300, 600)
    Dim g5 As Graphics = Graphics.FromImage(img5)
    Public img51 As New Bitmap(1300, 600)
    Dim g51 As Graphics = Graphics.FromImage(img51)
    Public img52 As New Bitmap(1300, 600)
    Dim g52 As Graphics = Graphics.FromImage(img52)
    Public img53 As New Bitmap(1300, 600)
    Dim g53 As Graphics = Graphics.FromImage(img53)
    Dim fntcm As New Font("Times New Roman", 23)
    Dim fnts As New Font("ＭＳ Ｐ明朝", 16)
    Dim fnt As New Font("ＭＳ 明朝", 20)
    Dim fntn As New Font("ＭＳ 明朝", 20, FontStyle.Bold)
    Dim fnti As New Font("ＭＳ 明朝", 20, FontStyle.Bold Or FontStyle.Italic)

    Dim fntc As New Font("Times New Roman", 26)
    Dim fntcc As New Font("Times New Roman", 22, FontStyle.Italic)
    Dim fntg As New Font("ＭＳ 明朝", 16)
    Dim fntgi As New Font("ＭＳ 明朝", 16, FontStyle.Italic)
    Dim fntge As New Font("Times New Roman", 16, FontStyle.Italic)
    Dim fnt1 As New Font("ＭＳ Ｐゴシック", 20)
    Dim fntt As New Font("ＭＳ Ｐゴシック", 12)
    Dim fnte As New Font("Times New Roman", 32, FontStyle.Italic)
    Dim pen1b As New Pen(Color.Black, 1)
    Dim pen2b As New Pen(Color.Black, 2)
    Dim pen3b As New Pen(Color.Black, 3)
    Dim pen4b As New Pen(Color.Black, 4)
    Dim hpen As New Pen(Color.Black, 1)
    Dim npen As New Pen(Color.Black, 1)
    Dim pen1r As New Pen(Color.Red, 1)
    ''' <summary>
    ''' A single Random is created for each form, so repeated draws come from one sequence instead
    ''' of new generators that might share a seed.
    ''' </summary>
    Private rnd As New Random()
    ''' <summary>
    ''' In Visual Basic an array bound of 100 gives indexes 0 through 100, which is 101 entries.
    ''' </summary>
    Public moniti(100) As Integer
    Public monkotas(100), mondai(100), monstkota(100) As String
    Public monnum As Integer
    ''' <summary>
    ''' These arrays have indexes 0 through 20, but Syoki resets only 1 through 20, so index 0 keeps
    ''' whatever was last stored there.
    ''' </summary>
    Public mkota(20), monst(20), stkota(20) As String
    Public itist(20), miti(20) As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Clears both pictures and entries 1-20 of the arrays and hides this form's ヒント buttons, as
    ''' every monN does first.
    ''' </summary>
    Public Sub Syoki()
        ' The white fill uses the picture box's size, not the bitmap's. If PictureBox1 were 1000
        ' by 500, the parts of the 1300 by 600 img right of x = 1000 or below y = 500 would keep
        ' their old drawing.
        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        ' This makes img the image PictureBox1 shows, so later drawing through g appears in that
        ' box.
        PictureBox1.Image = img
        g3.FillRectangle(Brushes.White, 0, 0, PictureBox3.Width, PictureBox3.Height)
        PictureBox3.Image = img3
        ' The loop starts at 1, which matches the arrays being used from index 1 upward.
        For i As Integer = 1 To 20
            monst(i) = ""
            mkota(i) = ""
            stkota(i) = ""
            itist(i) = 0
            miti(i) = 0
        Next
        ' These two buttons stay hidden until some other code shows them again.
        Button9.Hide()
        Button17.Hide()
    End Sub

End Class
