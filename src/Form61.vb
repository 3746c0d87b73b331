' Declares a Windows Forms window whose controls (buttons, radio buttons in group boxes, picture
' boxes and a label) are held in WithEvents fields so Handles clauses can attach to them.
' Alongside the controls it keeps off-screen bitmaps, each paired with a Graphics created from it,
' so drawing code can render into memory before the images are shown or read. Shared fonts, pens
' and one Random serve that drawing, and public arrays with a counter hold string and integer data
' that other code can reach. Construction builds all these fields first, then the controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form61
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form release its handle and child controls even if
        ' disposing the component container throws.
        Try
            ' Components are released only on an explicit Dispose call, because a False disposing
            ' means finalization, where other managed objects may already be gone.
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
    ''' Each control field is Nothing until the constructor's InitializeComponent call assigns it,
    ''' and WithEvents reattaches any Handles clause whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents Button20 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button18 As Button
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
    ''' At the default 32-bit ARGB format this canvas takes 1300 × 1935 × 4 = 10,062,000 bytes,
    ''' about 10 MB, before anything is drawn.
    ''' </summary>
    Public canvas As New Bitmap(1300, 1935)
    ''' <summary>
    ''' Field initializers run in declaration order, so each Bitmap must stay above the Graphics
    ''' built from it; moved below, FromImage would receive Nothing and construction would throw.
    ''' </summary>
    Public gc As Graphics = Graphics.FromImage(canvas)
    Public pic As New Bitmap(600, 600)
    Private pg As Graphics = Graphics.FromImage(pic)
    Public g4can1 As New Bitmap(600, 600)
    Private g4c1 As Graphics = Graphics.FromImage(g4can1)
    Public g4can2 As New Bitmap(600, 600)
    Private g4c2 As Graphics = Graphics.FromImage(g4can2)
    Public g4can3 As New Bitmap(600, 600)
    Private g4c3 As Graphics = Graphics.FromImage(g4can3)
    Public g4kan1 As New Bitmap(600, 600)
    Private g4k1 As Graphics = Graphics.FromImage(g4kan1)
    Public g4kan2 As New Bitmap(600, 600)
    Private g4k2 As Graphics = Graphics.FromImage(g4kan2)
    Public g4kan3 As New Bitmap(600, 600)
    Private g4k3 As Graphics = Graphics.FromImage(g4kan3)
    Private img As New Bitmap(1300, 600)
    Private g As Graphics = Graphics.FromImage(img)
    Private img2 As New Bitmap(600, 600)
    Private g2 As Graphics = Graphics.FromImage(img2)
    Private img22 As New Bitmap(600, 600)
    Private g22 As Graphics = Graphics.FromImage(img22)
    Private img3 As New Bitmap(1090, 140)
    Private g3 As Graphics = Graphics.FromImage(img3)
    Public img4 As New Bitmap(600, 600)
    Private g4 As Graphics = Graphics.FromImage(img4)
    Public img5 As New Bitmap(1300, 600)
    Private g5 As Graphics = Graphics.FromImage(img5)
    Public img51 As New Bitmap(1300, 600)
    Private g51 As Graphics = Graphics.FromImage(img51)
    Public img52 As New Bitmap(1300, 600)
    Private g52 As Graphics = Graphics.FromImage(img52)
    Public img53 As New Bitmap(1300, 600)
    Private g53 As Graphics = Graphics.FromImage(img53)
    ''' <summary>
    ''' Sizes are in points, the Font default unit, so a 20-point font is about 27 pixels tall on a
    ''' 96 DPI bitmap (20 × 96 / 72).
    ''' </summary>
    Private fntcm As New Font("Times New Roman", 23)
    Private fnts As New Font("ＭＳ Ｐ明朝", 16)
    Private fnt As New Font("ＭＳ 明朝", 20)
    Private fntn As New Font("ＭＳ 明朝", 20, FontStyle.Bold)
    Private fnti As New Font("ＭＳ 明朝", 20, FontStyle.Bold Or FontStyle.Italic)
    Private fntc As New Font("Times New Roman", 26)
    Private fntcc As New Font("Times New Roman", 22, FontStyle.Italic)
    Private fntg As New Font("ＭＳ 明朝", 16)
    Private fntgi As New Font("ＭＳ 明朝", 16, FontStyle.Italic)
    Private fntge As New Font("Times New Roman", 16, FontStyle.Italic)
    Private fnt1 As New Font("ＭＳ Ｐゴシック", 20)
    Private fntt As New Font("ＭＳ Ｐゴシック", 12)
    Private fnte As New Font("Times New Roman", 32, FontStyle.Italic)
    Private pen1b As New Pen(Color.Black, 1)
    Private pen2b As New Pen(Color.Black, 2)
    Private pen3b As New Pen(Color.Black, 3)
    Private pen4b As New Pen(Color.Black, 4)
    ''' <summary>
    ''' hpen and npen start identical to pen1b but are separate objects, so changing the width,
    ''' color or dash style of one leaves the others unchanged.
    ''' </summary>
    Private hpen As New Pen(Color.Black, 1)
    Private npen As New Pen(Color.Black, 1)
    Private pen1r As New Pen(Color.Red, 1)
    ''' <summary>
    ''' One shared Random keeps drawing from a single sequence, whereas instances created in quick
    ''' succession could start from the same seed and repeat values.
    ''' </summary>
    Private rnd As New Random()

    ''' <summary>
    ''' VB array sizes are upper bounds, so each (100) array holds 101 elements, 0 through 100, and
    ''' each (20) array holds 21, 0 through 20.
    ''' </summary>
    Public moniti(100) As Integer
    Public monkotas(100) As String
    Public mondai(100) As String
    Public monstkota(100) As String
    Public monnum As Integer
    Public mkota(20) As String
    Public monst(20) As String
    Public stkota(20) As String
    Public itist(20) As Integer
    Public miti(20) As Integer

    ''' <summary>
    ''' Instance field initializers run before this body, so every bitmap, Graphics, font and pen
    ''' already exists when InitializeComponent runs, and code added after that call can use both
    ''' them and the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
