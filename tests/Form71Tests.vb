Public Class Form71Tests
    <Fact>
    Public Sub LoadShufflesAll32Theorems()
        Dim f = 合同.My.MyProject.Forms.Form71
        f.Show()
        Dim order = f.kd.Skip(1).Take(32).OrderBy(Function(n) n).ToArray()
        Assert.Equal(Enumerable.Range(1, 32).ToArray(), order)
        Assert.NotNull(f.PictureBox1.Image)
        f.Close()
    End Sub
End Class
