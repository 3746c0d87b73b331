''' <summary>
''' Tests Form31 through its default instance. Each test clicks the form's buttons and then checks
''' the arrays monst, mkota and miti, the ink in its pictures, or which other forms are visible. The
''' same instance serves every click, so the selected exercise carries over from one click to the
''' next, and tests pick an exercise before checking what depends on it. Inked counts a rectangle as
''' drawn when any pixel in it is darker than half brightness.
''' </summary>
Public Class Form31Tests
    <Fact>
    Public Sub EachExerciseButtonDrawsItsOwnExercise()
        ' ExercisesDrawn clicks the twelve exercise buttons and counts the distinct monst and
        ' mkota contents among the clicks that ink the top 60-pixel band, so 12 means every button
        ' drew and no two repeated each other.
        Assert.Equal(12, ExercisesDrawn(合同.My.MyProject.Forms.Form31))
    End Sub

    <Fact>
    Public Sub Mon5AnswersExactlyTheParallelogramConditions()
        Dim f = 合同.My.MyProject.Forms.Form31
        f.Show()
        f.Button5.PerformClick()
        ' These six texts are the conditions the answer must list. Each of the seven labelled
        ' choices must appear in mkota(1) exactly when its condition is among them.
        Dim conditions = {"AB//DC,AD//BC", "∠A=∠C,∠B=∠D", "AB=DC,AB//DC", "BC=AD,BC//AD", "AB=DC,BC=AD", "AO=CO,BO=DO"}
        Dim labels = "アイウエオカキ"
        For k = 0 To 6
            ' Choices ア to キ sit in monst(2) to monst(8). LastIndexOf(" ") + 1 keeps the text
            ' after the last space, or the whole string when there is none, because -1 + 1 is 0.
            Dim shown = f.monst(k + 2).Substring(f.monst(k + 2).LastIndexOf(" ") + 1)
            Assert.Equal(conditions.Contains(shown), f.mkota(1).Contains("(" & labels(k) & ")"))
        Next
    End Sub

    ''' <summary>
    ''' 問6 draws its last proof line, blank (8), and places it for the sheets.
    ''' </summary>
    <Fact>
    Public Sub Mon6DrawsItsLastProofLine()
        Dim f = 合同.My.MyProject.Forms.Form31
        f.Show()
        f.Button4.PerformClick()
        Assert.Contains("( 8 )", f.monst(9))
        ' The inked band runs from y 395 to 414, which is where the blank-8 line must appear on
        ' PictureBox1.
        Assert.True(Inked(f.PictureBox1.Image, 60, 395, 300, 20))
        Assert.Equal(380, f.miti(9))
    End Sub

    <Fact>
    Public Sub AnswerButtonDrawsTheAnswers()
        Dim f = 合同.My.MyProject.Forms.Form31
        f.Show()
        f.Button4.PerformClick()
        ' The top 300×40 corner must be blank before Button7, so the later ink can only come from
        ' Button7 and not from the exercise button.
        Assert.False(Inked(f.PictureBox3.Image, 0, 0, 300, 40))
        f.Button7.PerformClick()
        Assert.True(Inked(f.PictureBox3.Image, 0, 0, 300, 40))
    End Sub

    <Fact>
    Public Sub HintButtonsFitTheExerciseAndOpenTheirWindows()
        Dim forms = 合同.My.MyProject.Forms
        Dim f = forms.Form31
        f.Show()
        f.Button1.PerformClick()
        ' Button1's exercise hides the Button17 hint. A hidden button would ignore PerformClick,
        ' which is why the test selects other exercises before using Button9 and Button18.
        Assert.False(f.Button17.Visible)
        f.Button9.PerformClick()
        Assert.True(forms.Form103.Visible And forms.Form106.Visible And forms.Form107.Visible)
        ' Button6 selects an exercise for which Button18 is visible, so the following PerformClick
        ' takes effect.
        f.Button6.PerformClick()
        f.Button18.PerformClick()
        Assert.True(forms.Form109.Visible)
    End Sub

    <Fact>
    Public Sub ThreeExercisePrintFillsSectionsAndOpensSheets()
        Dim forms = 合同.My.MyProject.Forms
        Dim f = forms.Form31
        ' PrintThree checks RadioButton 5, 18 and 31 (2 + 3, 14 + 4, 26 + 5) and then clicks
        ' Button8.
        PrintThree(f, 3, 4, 5)
        Assert.Contains("(4)の問いに", f.mondai(1))
        Assert.Contains("記号で選び", f.mondai(41))
        ' Sections take 20 slots each, so slots 16, 36 and 56 are entry 16 of sections 1, 2 and 3.
        ' Likewise, mondai(41) is entry 1 of section 3.
        Assert.Equal({2, 4, 3}, {f.moniti(16), f.moniti(36), f.moniti(56)})
        Assert.True(forms.Form32.Visible And forms.Form33.Visible)
        ' Form33's sheet must be inked in the band starting at y 1205.
        Assert.True(Inked(forms.Form33.PictureBox1.Image, 0, 645 + 560, 400, 40))
    End Sub

    <Fact>
    Public Sub PickerTileReopensTheSetWithItsExercise()
        Dim forms = 合同.My.MyProject.Forms
        forms.Form31.Show()
        Click(forms.Form31, "Button16")
        ' Button16 opens the picker Form34. Its tile PictureBox7 must bring Form31 back with that
        ' tile's exercise, identified here by mkota(8).
        ClickTile(forms.Form34, 7)
        Assert.True(forms.Form31.Visible)
        Assert.Equal("△ABC≡△CDA", forms.Form31.mkota(8))
    End Sub
End Class
