''' <summary>
''' Tests Form41 mostly through the SetForm helpers, which find buttons, radio buttons and pictures
''' by designer name. Each test checks mkota, monst, stkota or monkotas, or the ink in a picture.
''' The print test also closes Form41 and requires the two sheets it opened, Form42 and Form43, to
''' be hidden afterwards.
''' </summary>
Public Class Form41Tests
    <Fact>
    Public Sub EachExerciseButtonDrawsItsOwnExercise()
        Assert.Equal(12, ExercisesDrawn(合同.My.MyProject.Forms.Form41))
    End Sub

    <Fact>
    Public Sub Mon3ConcludesTheCongruenceItAsksFor()
        Dim f = 合同.My.MyProject.Forms.Form41
        f.Show()
        f.Button3.PerformClick()
        ' Button3's exercise names △OED and the triangle in mkota(1). The statement joining them
        ' in mkota(11) must also appear in both the question monst(1) and stkota(10).
        Assert.Equal("△OED≡" & f.mkota(1), f.mkota(11))
        Assert.Contains(f.mkota(11), f.monst(1))
        Assert.Contains(f.mkota(11), f.stkota(10))
    End Sub

    <Fact>
    Public Sub AnswerButtonDrawsTheAnswers()
        Dim f = 合同.My.MyProject.Forms.Form41
        Click(f, "Button11")
        ' The band at y 50 to 89 of PictureBox3 must be blank after Button11 and inked only once
        ' Button7 has been clicked.
        Assert.False(Inked(f.PictureBox3.Image, 0, 50, 300, 40))
        Click(f, "Button7")
        Assert.True(Inked(f.PictureBox3.Image, 0, 50, 300, 40))
    End Sub

    <Fact>
    Public Sub HintButtonsFitTheExerciseAndOpenTheirWindows()
        Dim forms = 合同.My.MyProject.Forms
        Dim f = forms.Form41
        f.Show()
        ' Click presses the buttons in the order given, so Button9's window is opened for
        ' Button1's exercise.
        Click(f, "Button1", "Button9")
        Assert.True(forms.Form108.Visible)
        Click(f, "Button11")
        ' After Button11, the Button9 hint is hidden while Button17 still opens Form25.
        Assert.False(f.Button9.Visible)
        Click(f, "Button17")
        Assert.True(forms.Form25.Visible)
    End Sub

    <Fact>
    Public Sub ThreeExercisePrintFillsSectionsAndOpensSheets()
        Dim forms = 合同.My.MyProject.Forms
        Dim f = forms.Form41
        ' This checks RadioButton 5, 22 and 38 (2 + 3, 14 + 8, 26 + 12).
        PrintThree(f, 3, 8, 12)
        ' Slots 1, 30 and 51 are entry 1 of section 1, entry 10 of section 2 and entry 11 of
        ' section 3.
        Assert.Equal({"△OFB", "平行四辺形", "DE=BF"}, {f.monkotas(1), f.monkotas(30), f.monkotas(51)})
        Assert.True(forms.Form42.Visible And forms.Form43.Visible)
        Assert.True(Inked(forms.Form42.PictureBox1.Image, 800, 1290 + 100, 500, 400))
        ' Closing the set closes the sheets it opened.
        f.Close()
        Assert.False(forms.Form42.Visible Or forms.Form43.Visible)
    End Sub

    <Fact>
    Public Sub PickerTileReopensTheSetWithItsExercise()
        Dim forms = 合同.My.MyProject.Forms
        forms.Form41.Show()
        Click(forms.Form41, "Button16")
        ' Tile 10 of Form44 must reopen Form41 on an exercise whose mkota(7) is OH.
        ClickTile(forms.Form44, 10)
        Assert.Equal("OH", forms.Form41.mkota(7))
    End Sub
End Class
