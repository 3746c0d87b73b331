''' <summary>
''' Tests Form71. The order in kd(1) to kd(32) must be a permutation of 1 to 32, both when the form
''' opens and after Button1 reshuffles it. Button3 must open Form72 listing stkota in that order.
''' The tests also cover a click on PictureBox1 copying the sheet, and printing from Button2 and
''' from Form72's Button1.
''' </summary>
Public Class Form71Tests
    <Fact>
    Public Sub ShufflesAll32TheoremsWithTheirAnswers()
        Dim f = 合同.My.MyProject.Forms.Form71
        f.Show()
        ' Sorting kd(1..32) and comparing the result with 1..32 proves that each number appears
        ' exactly once, whatever the order.
        Dim allOf32 = Sub() Assert.Equal(Enumerable.Range(1, 32), f.kd.Skip(1).Take(32).OrderBy(Function(n) n))
        allOf32()
        Assert.NotNull(f.PictureBox1.Image)
        Dim first = f.kd.Take(33).ToArray()
        f.Button1.PerformClick()
        ' The first 33 entries, index 0 included, must differ after Button1.
        Assert.NotEqual(first, f.kd.Take(33).ToArray())
        allOf32()
        f.Button3.PerformClick()
        Dim a = 合同.My.MyProject.Forms.Form72
        Dim lines = a.RichTextBox2.Lines.Concat(a.RichTextBox3.Lines).Where(Function(l) l <> "").Select(Function(l) l.Trim())
        ' Form72's two text boxes, read together with blank lines dropped and trimmed, must give
        ' line i as "i. " followed by stkota(kd(i)), for i from 1 to 32 in order.
        Assert.Equal(Enumerable.Range(1, 32).Select(Function(i) i & ". " & f.stkota(f.kd(i))), lines)
        a.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub ReshufflesAlwaysEnd()
        ' A reshuffle that never ends would hang the test, so 100 of them run on a thread of their own.
        Dim run As New Threading.Thread(Sub()
                                            Dim f = 合同.My.MyProject.Forms.Form71
                                            f.Show()
                                            For i = 1 To 100
                                                f.Button1.PerformClick()
                                            Next
                                            f.Close()
                                        End Sub) With {.IsBackground = True}
        run.Start()
        ' Join returns False when the thread is still running after 30 seconds.
        Assert.True(run.Join(30000))
    End Sub

    <Fact>
    Public Sub ClickOnTheSheetCopiesItsImage()
        Dim f = 合同.My.MyProject.Forms.Form71
        f.Show()
        ' OnMouseClick is protected, so reflection raises MouseClick on PictureBox1 at (10, 10)
        ' with the left button.
        Dim raise = GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Answering(Sub() raise.Invoke(f.PictureBox1, {New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0)}))
        Dim copied As Bitmap = Clipboard.GetDataObject().GetData(GetType(Bitmap))
        Assert.NotNull(copied)
        ' The bitmap on the clipboard must have the full size of the sheet.
        Assert.Equal(f.PictureBox1.Image.Size, copied.Size)
        f.Close()
    End Sub

    <Fact>
    Public Sub PrintsTheSheetAndTheAnswerList()
        Dim f = 合同.My.MyProject.Forms.Form71
        f.Show()
        Assert.NotNull(PrintedPdf(Sub() f.Button2.PerformClick()))
        f.Button3.PerformClick()
        Application.DoEvents()
        Assert.NotNull(PrintedPdf(Sub() 合同.My.MyProject.Forms.Form72.Button1.PerformClick()))
        合同.My.MyProject.Forms.Form72.Close()
        f.Close()
    End Sub
End Class
