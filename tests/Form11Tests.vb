Public Class Form11Tests
    Private Shared Function Degrees(ByVal s As String) As Integer
        Return CInt(s.TrimEnd("°"c))
    End Function

    ''' <summary>
    ''' A segment equality such as "AB=DC" as a key that ignores the order of the letters and sides.
    ''' </summary>
    Private Shared Function Segments(ByVal s As String) As String
        Return String.Join("=", s.Split("="c).Select(Function(p) New String(p.Trim().OrderBy(Function(c) c).ToArray())).OrderBy(Function(p) p))
    End Function

    Private Shared Function InkIn(ByVal img As Image) As Integer
        Dim b = CType(img, Bitmap), n = 0
        For x = 0 To b.Width - 1 Step 2
            For y = 0 To b.Height - 1 Step 2
                If b.GetPixel(x, y).R < 128 Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>
    ''' mon2 stores answers that agree with the angle its questions print: ∠y equals it, ∠x equals it
    ''' or its supplement, and the relation of the printed angle and ∠y is 同位角 (錯角 with ∠y's
    ''' vertical angle), or, when (1) asks about ∠x and ∠y, 錯角 (and 同位角 for (2)).
    ''' </summary>
    <Fact>
    Public Sub Mon2AnswersAgreeWithTheAnglePrintedInItsQuestions()
        Dim f = 合同.My.MyProject.Forms.Form11
        f.Show()
        For i = 1 To 30
            f.Button2.PerformClick()
            Dim xy = f.monst(2).Contains("∠xと∠y")
            Dim q = If(xy, f.monst(3), f.monst(2))
            Dim given = CInt(q.Substring(0, q.IndexOf("°の角")).Trim("　"c))
            Assert.Equal(given.ToString() & "°", f.mkota(4))
            Assert.Contains(Degrees(f.mkota(3)), If(xy, {given}, {given, 180 - given}))
            Assert.Equal(If(xy, "錯角", "同位角"), f.mkota(1))
            Assert.Equal(If(xy, "同位角", "錯角"), f.mkota(2))
        Next
        Assert.Equal(2, f.miti(16))
        f.Close()
    End Sub

    <Fact>
    Public Sub AnswerButtonDrawsTheAnswers()
        Dim f = 合同.My.MyProject.Forms.Form11
        f.Show()
        f.Button13.PerformClick()
        Assert.Equal(0, InkIn(f.PictureBox3.Image))
        f.Button7.PerformClick()
        Assert.True(InkIn(f.PictureBox3.Image) > 100)
        f.Close()
    End Sub

    <Fact>
    Public Sub HintButtonOpensItsWindowAndClosingTheSetClosesIt()
        Dim f = 合同.My.MyProject.Forms.Form11
        f.Show()
        f.Button1.PerformClick()
        Assert.True(f.Button9.Visible)
        Assert.False(f.Button24.Visible)
        f.Button9.PerformClick()
        Dim hint = 合同.My.MyProject.Forms.Form15
        Assert.True(hint.Visible)
        f.Close()
        Assert.True(hint.IsDisposed)
    End Sub

    <Fact>
    Public Sub PrintThreeFillsSectionsOneToThreeAndOpensTheSheets()
        Dim f = 合同.My.MyProject.Forms.Form11
        f.Show()
        f.RadioButton3.Checked = True
        f.RadioButton26.Checked = True
        f.RadioButton35.Checked = True
        f.Button8.PerformClick()
        Assert.Equal("　2直線が交わっている左の図について以下の問いに答えなさい。", f.mondai(1))
        Assert.Equal(2, f.moniti(16))
        Assert.StartsWith("　下図はl//mの2直線に", f.mondai(21))
        Assert.Equal(3, f.moniti(36))
        Assert.Equal("　次の文の(1)～(3)の(ア)～(オ)に適語を入れ，(4)の問いに答えなさい。", f.mondai(41))
        Assert.Equal("対頂角", f.monkotas(1))
        Assert.True(InkIn(f.g4can2) > 100)
        Dim q = 合同.My.MyProject.Forms.Form12, a = 合同.My.MyProject.Forms.Form13
        Assert.True(q.Visible)
        Assert.True(a.Visible)
        ' The answer sheet adds the answers to each section.
        Assert.True(InkIn(a.page) > InkIn(q.page))
        f.Close()
        Assert.True(q.IsDisposed)
    End Sub

    <Fact>
    Public Sub PickerTileReopensTheSetWithItsExercise()
        Dim p = 合同.My.MyProject.Forms.Form14
        p.Show()
        ClickTile(p, 8)
        Dim f = 合同.My.MyProject.Forms.Form11
        Assert.True(f.Visible)
        Assert.Equal("　合同な三角形を合同の記号≡を使って表し，合同条件を答えなさい。", f.monst(1))
        Assert.StartsWith("△", f.mkota(1))
        Assert.True(f.Button22.Visible)
        f.Close()
        p.Close()
    End Sub

    ''' <summary>
    ''' The fill-in proofs mon10-12 answer blank (2) with the hypothesis and (10) with the goal they
    ''' state, and keep the task without blanks (for 無) in monst(20).
    ''' </summary>
    <Fact>
    Public Sub ProofAnswersAgreeWithTheirHypothesisAndGoal()
        Dim f = 合同.My.MyProject.Forms.Form11
        f.Show()
        For Each b In {f.Button15, f.Button14, f.Button13}
            For i = 1 To 6
                b.PerformClick()
                Dim s = f.monst(1)
                Dim hyp = s.Substring(s.IndexOf("とする。") + 4).Split("で"c)(0)
                Dim goal = s.Substring(s.IndexOf("であるとき，") + 6).Split("を"c)(0)
                Assert.Equal(Segments(hyp), Segments(f.mkota(2)))
                Assert.Equal(Segments(goal), Segments(f.mkota(10)))
                Assert.EndsWith("を証明しなさい。", f.monst(20))
            Next
        Next
        f.Close()
    End Sub
End Class
