' Takes a starting number in the first of three digit-only text boxes and, on Button3, fills the
' other two with the next two numbers when the start lies in one of six ten-number blocks. Key
' handlers limit typing to digits and backspace, and let the Left and Right arrows step focus
' along the row of boxes. Button2 empties all three boxes. The form also holds public bitmaps,
' each with its own Graphics, and public arrays that other code can read or fill.
Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Each Graphics is bound to the bitmap declared just before it. pic, img4 and img5 are
    ''' pointed at the chosen set form's bitmaps by Button1, so pic0, img40 and img50 keep the
    ''' bitmaps that pg, g4 and g5 draw on; the section copies g4can1-3, g4kan1-3 and img51-53 are
    ''' what the sheets Form82 and Form83 read.
    ''' </summary>
    Dim pic0 As New Bitmap(600, 600)
    Public pic As Bitmap = pic0
    Dim pg As Graphics = Graphics.FromImage(pic0)
    Dim img40 As New Bitmap(600, 600)
    Public img4 As Bitmap = img40
    Dim g4 As Graphics = Graphics.FromImage(img40)
    Dim img50 As New Bitmap(1300, 600)
    Public img5 As Bitmap = img50
    Dim g5 As Graphics = Graphics.FromImage(img50)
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
    Public img51 As New Bitmap(1300, 600)
    Dim g51 As Graphics = Graphics.FromImage(img51)
    Public img52 As New Bitmap(1300, 600)
    Dim g52 As Graphics = Graphics.FromImage(img52)
    Public img53 As New Bitmap(1300, 600)
    Dim g53 As Graphics = Graphics.FromImage(img53)

    ''' <summary>
    ''' The declared bound is the top index, so these arrays have 101 slots (0 to 100), and the four
    ''' below have 21 slots (0 to 20).
    ''' </summary>
    Public moniti(100) As Integer
    Public monkotas(100) As String
    Public mondai(100) As String
    Public monstkota(100) As String
    Public mkota(20) As String
    Public monst(20) As String
    Public stkota(20) As String
    Public miti(20) As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form dispose even if disposing the designer's components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '記入禁止半角数字のみ
    Private Sub TextBox_KeyPress(
            sender As Object,
            e As System.Windows.Forms.KeyPressEventArgs
            ) Handles TextBox1.KeyPress,
                TextBox2.KeyPress,
                TextBox3.KeyPress

        ' Keys.D0 and Keys.D9 have the same codes as the characters '0' and '9', so any typed
        ' character outside that range except backspace is swallowed by setting Handled; for
        ' example 'a' or '-' never reaches the box.
        If (e.KeyChar < ChrW(Keys.D0) OrElse ChrW(Keys.D9) < e.KeyChar) AndAlso
                e.KeyChar <> ControlChars.Back Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Right jumps to the second box instead of moving the caret, while Left keeps its normal caret
    ''' move.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.Right
                TextBox2.Focus()
        End Select
    End Sub


    ''' <summary>
    ''' In the middle box both arrows move focus, so the caret cannot be moved with them here.
    ''' </summary>
    Private Sub TextBox2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        Select Case e.KeyCode
            Case Keys.Left
                TextBox1.Focus()
            Case Keys.Right
                TextBox3.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' The last box has no Right target, so Right moves the caret as usual.
    ''' </summary>
    Private Sub TextBox3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        Select Case e.KeyCode
            Case Keys.Left
                TextBox2.Focus()
        End Select
    End Sub

    Private Sub Button2_Click(sender As Object, e As System.EventArgs) Handles Button2.Click
        ' Only the text is cleared; focus stays where it was.
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
    End Sub

    Private Sub Button3_Click(sender As Object, e As System.EventArgs) Handles Button3.Click
        ' An empty first box does nothing and shows no message.
        If TextBox1.Text <> "" Then
            Dim value As Integer
            ' Text that will not parse, such as a digit string too large for Integer, becomes 0
            ' and so falls to the error branch.
            If Not Integer.TryParse(TextBox1.Text, value) Then value = 0
            ' Every accepted block, from 101-110 through 601-610, does the same thing: 105 gives
            ' 106 and 107, and 110 gives 111 and 112, even though those lie past the block's end.
            If value >= 101 And value <= 110 Then
                TextBox2.Text = (value + 1).ToString
                TextBox3.Text = (value + 2).ToString
            ElseIf value >= 201 And value <= 210 Then
                TextBox2.Text = (value + 1).ToString
                TextBox3.Text = (value + 2).ToString
            ElseIf value >= 301 And value <= 310 Then
                TextBox2.Text = (value + 1).ToString
                TextBox3.Text = (value + 2).ToString
            ElseIf value >= 401 And value <= 410 Then
                TextBox2.Text = (value + 1).ToString
                TextBox3.Text = (value + 2).ToString
            ElseIf value >= 501 And value <= 510 Then
                TextBox2.Text = (value + 1).ToString
                TextBox3.Text = (value + 2).ToString
            ElseIf value >= 601 And value <= 610 Then
                TextBox2.Text = (value + 1).ToString
                TextBox3.Text = (value + 2).ToString
            Else
                ' Any value outside the six blocks, such as 111 or 0, lands here.
                MessageBox.Show("問1のテキストボックスに" & vbCr & "101～10,201～10,301～10,401～10,501～510," & vbCr & "601～610の数字を入力して下さい。")
                ' Only the first box is cleared, so boxes two and three keep whatever they held
                ' before.
                TextBox1.Text = ""
                TextBox1.Focus()
            End If
        End If
    End Sub
End Class
