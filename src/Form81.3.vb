' Saves three text boxes as one comma-separated Shift_JIS line into a file under a data folder
' resolved against the current working directory, and loads such a file back into the boxes.
' Moving the mouse over either combo box rebuilds both drop-down lists from that folder's file
' names, which is how names become available to pick before saving or loading.
Imports System.IO
Imports System.Text

Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox38 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox37 As System.Windows.Forms.ComboBox

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim sw As StreamWriter = Nothing
        Dim dstDir As String
        dstDir = Path.GetFullPath(".\data\2GS\") '初期フォルダー設定


        ''保存先フォルダーが存在しない場合は作成
        Dim foldername As String = dstDir
        Dim chkname As String
        chkname = foldername
        If System.IO.Directory.Exists(chkname) = False Then '作成するフォルダーが存在しない場合
            MessageBox.Show("フォルダー[" & chkname & "]は存在しませんので，作成します。")
            System.IO.Directory.CreateDirectory(dstDir)
        End If

        ' Writes only when the combo box holds a name; the name is appended directly to the folder
        ' path, which already ends in a backslash.
        If ComboBox37.Text = "" Then
            MessageBox.Show("ファイル名がありません。")
            Exit Sub
        End If

        Try
            '書込み
            sw = New StreamWriter(dstDir & ComboBox37.Text, False, Encoding.GetEncoding("shift_jis"))
            ' Each value gets a trailing comma, so boxes holding a, b and c produce "a,b,c," with
            ' no line break; the existing file is overwritten because append is False.
            sw.Write(TextBox1.Text + ",")
            sw.Write(TextBox2.Text + ",")
            sw.Write(TextBox3.Text + ",")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "保存できませんでした。")
        Finally
            'ファイルを閉じる
            If sw IsNot Nothing Then
                sw.Close()
                sw.Dispose()
            End If
        End Try
    End Sub
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim sr As StreamReader = Nothing
        Dim dstDir As String
        dstDir = Path.GetFullPath(".\data\2GS\") '初期フォルダー設定

        If ComboBox38.Text = "" Then
            MessageBox.Show("ファイル名が選択されていません。")
            Exit Sub
        End If

        dstDir = dstDir & ComboBox38.Text

        Try
            sr = New StreamReader(dstDir, Encoding.GetEncoding("shift_jis"))

            '読み込み
            Dim line As String = sr.ReadLine()
            ' Splitting "a,b,c," gives four items, the last empty, so only the first three are
            ' used; a line with fewer than three items throws and lands in the catch below, as
            ' does an empty file, whose ReadLine returns Nothing.
            Dim value() As String = line.Split(","c)

            TextBox1.Text = value(0)
            TextBox2.Text = value(1)
            TextBox3.Text = value(2)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "呼込できませんでした。")
        Finally
            'ファイルを閉じる
            If sr IsNot Nothing Then
                sr.Close()
                sr.Dispose()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Refreshes both lists from the folder every time the mouse moves over the box, creating the
    ''' folder first if needed so GetFiles does not throw.
    ''' </summary>
    Private Sub ComboBox37_MouseMove(sender As Object, e As MouseEventArgs) Handles ComboBox37.MouseMove
        Dim sr As StreamReader = Nothing
        Dim dstDir As String
        dstDir = Path.GetFullPath(".\data\2GS\") 'データの初期フォルダー設定


        ''保存先フォルダーが存在しない場合は作成する
        Dim foldername As String = dstDir
        Dim chkname As String
        chkname = foldername
        If System.IO.Directory.Exists(chkname) = False Then '作成するフォルダーが存在しない場合
            MessageBox.Show("フォルダー[" & chkname & "]は存在しませんので，作成します。")
            System.IO.Directory.CreateDirectory(dstDir)
        End If

        ' Clearing before adding keeps repeated mouse moves from duplicating entries.
        ComboBox37.Items.Clear()
        ComboBox38.Items.Clear()

        Dim fn As String
        For Each fn In System.IO.Directory.GetFiles(dstDir)
            '一覧表にファイル名を追加
            ComboBox37.Items.Add(System.IO.Path.GetFileName(fn))
        Next fn

        For Each fn In System.IO.Directory.GetFiles(dstDir)
            '一覧表にファイル名を追加
            ComboBox38.Items.Add(System.IO.Path.GetFileName(fn))
        Next fn

    End Sub

    ''' <summary>
    ''' Same refresh as the other combo box, so hovering over either one updates both lists.
    ''' </summary>
    Private Sub ComboBox38_MouseMove(sender As Object, e As MouseEventArgs) Handles ComboBox38.MouseMove
        Dim sr As StreamReader = Nothing
        Dim dstDir As String
        dstDir = Path.GetFullPath(".\data\2GS\") 'データの初期フォルダー設定

        ''保存先フォルダーが存在しない場合は作成する
        Dim foldername As String = dstDir
        Dim chkname As String
        chkname = foldername
        If System.IO.Directory.Exists(chkname) = False Then '作成するフォルダーが存在しない場合
            MessageBox.Show("フォルダー[" & chkname & "]は存在しませんので，作成します。")
            System.IO.Directory.CreateDirectory(dstDir)
        End If

        ComboBox37.Items.Clear()
        ComboBox38.Items.Clear()

        Dim fn As String
        For Each fn In System.IO.Directory.GetFiles(dstDir)
            '一覧表にファイル名を追加
            ComboBox37.Items.Add(System.IO.Path.GetFileName(fn))
        Next fn

        For Each fn In System.IO.Directory.GetFiles(dstDir)
            '一覧表にファイル名を追加
            ComboBox38.Items.Add(System.IO.Path.GetFileName(fn))
        Next fn
    End Sub
End Class
