''' <summary>
''' Tests Form61 in the same way as the other set forms, using the SetForm helpers to click buttons
''' found by designer name. One test fills every blank of exercise 11's proof from mkota and
''' compares the result with the model proof in stkota. The other tests cover answer drawing, hint
''' visibility, printing into three sections and the picker Form64.
''' </summary>
Public Class Form61Tests
    <Fact>
    Public Sub EachExerciseButtonDrawsItsOwnExercise()
        Assert.Equal(12, ExercisesDrawn(合同.My.MyProject.Forms.Form61))
    End Sub

    <Fact>
    Public Sub Mon11AnswersFillTheBlanksIntoTheModelProof()
        Dim f = 合同.My.MyProject.Forms.Form61
        f.Show()
        f.Button14.PerformClick()
        For k = 2 To 11
            Dim filled = Text.RegularExpressions.Regex.Replace(f.monst(k), "\( ([0-9]+) \)", Function(m) f.mkota(CInt(m.Groups(1).Value)))
            Assert.Equal(f.stkota(k).Replace(" ", ""), filled.Replace(" ", ""))
        Next
    End Sub

    <Fact>
    Public Sub AnswerButtonDrawsAllThirteenAnswers()
        Dim f = 合同.My.MyProject.Forms.Form61
        Click(f, "Button14")
        ' The band at x 700 to 899, y 100 to 139 must be blank after Button14 and inked after
        ' Button7.
        Assert.False(Inked(f.PictureBox3.Image, 700, 100, 200, 40))
        Click(f, "Button7")
        Assert.True(Inked(f.PictureBox3.Image, 700, 100, 200, 40))
    End Sub

    <Fact>
    Public Sub HintButtonsFitTheExerciseAndOpenTheirWindows()
        Dim forms = 合同.My.MyProject.Forms
        Dim f = forms.Form61
        f.Show()
        Click(f, "Button5", "Button17")
        Assert.True(forms.Form103.Visible)
        Click(f, "Button13")
        ' After Button5's exercise shows Button17, Button13's exercise must hide it.
        Assert.False(f.Button17.Visible)
        Click(f, "Button19")
        Assert.True(forms.Form27.Visible And forms.Form108.Visible)
    End Sub

    <Fact>
    Public Sub ThreeExercisePrintFillsSectionsAndOpensSheets()
        Dim forms = 合同.My.MyProject.Forms
        Dim f = forms.Form61
        ' This checks RadioButton 11, 25 and 27 (2 + 9, 14 + 11, 26 + 1).
        PrintThree(f, 9, 11, 1)
        ' Slots 12, 32 and 47 are entry 12 of section 1, entry 12 of section 2 and entry 7 of
        ' section 3.
        Assert.Equal({"AE=EC=CF=FA", "∠ABC=∠D", "90°+∠DCG"}, {f.monkotas(12), f.monkotas(32), f.monkotas(47)})
        Assert.True(forms.Form62.Visible And forms.Form63.Visible)
        ' Form63's sheet must be inked in the band from y 1862 to 1891.
        Assert.True(Inked(forms.Form63.PictureBox1.Image, 0, 1290 + 572, 400, 30))
    End Sub

    <Fact>
    Public Sub PickerTileReopensTheSetWithItsExercise()
        Dim forms = 合同.My.MyProject.Forms
        forms.Form61.Show()
        Click(forms.Form61, "Button16")
        ' Tile 12 of Form64 must reopen Form61 on the exercise whose mkota(3) is this angle sum.
        ClickTile(forms.Form64, 12)
        Assert.Equal("∠ABC+∠BAD=180°", forms.Form61.mkota(3))
    End Sub
End Class
