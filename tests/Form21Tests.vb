''' <summary>
''' Drives Form21 through its exercise buttons and checks the arrays they fill: monst, mkota,
''' stkota, miti and itist. It also checks the figure drawn into pic, the answer image, the hint
''' windows, and reopening the form from Form24. Each test shows the form, clicks buttons, asserts
''' on the results and closes the forms it opened.
''' </summary>
Public Class Form21Tests
    <Fact>
    Public Sub EachButtonSetsItsOwnExerciseForForm81()
        Dim f = 合同.My.MyProject.Forms.Form21
        f.Show()
        Dim tasks As New HashSet(Of String)
        For n = 1 To 12
            ' Mondai(f) is indexed from 0, so n = 1 clicks its first button.
            Mondai(f)(n - 1).PerformClick()
            ' HashSet.Add returns False for a duplicate, so the test fails as soon as two buttons
            ' give the same first task line.
            Assert.True(tasks.Add(f.monst(1)), "mon" & n & " repeats another task")
            Assert.Equal(If(n <= 6, 2, 3), f.miti(16))
            Assert.True(f.miti(17) > 0 And f.miti(18) > 0 And f.miti(19) > 0 And f.miti(20) > 0)
            Assert.Equal(f.monst(1), f.stkota(1))
            For k = 1 To 20
                ' Each blank or sub-question has its answer, placed on one of 答え's three rows.
                Dim blank = "( " & k & " )"
                ' For mon1–6, blank k is asked when k ≤ 4 and monst(k+1) holds text. For mon7–12,
                ' it is asked when monst(0..13) contains its marker. The spaces in the marker keep
                ' "( 1 )" from matching "( 10 )".
                Dim asked = If(n <= 6, k <= 4 AndAlso f.monst(k + 1) <> "", f.monst.Take(14).Any(Function(s) s IsNot Nothing AndAlso s.Contains(blank)))
                Assert.Equal(asked, f.mkota(k) <> "")
                ' itist must fall in 0..2999 for every asked blank.
                If asked Then Assert.True(f.itist(k) >= 0 And f.itist(k) < 3000, "mon" & n & " itist " & k & "=" & f.itist(k))
            Next
            If n > 6 Then
                ' The proof task without blanks, and the model proof with every blank filled.
                Assert.Contains("証明しなさい", f.monst(20))
                ' The pattern matches any blank marker such as "( 3 )", so stkota must contain
                ' none.
                Assert.DoesNotContain(f.stkota, Function(s) s IsNot Nothing AndAlso Regex.IsMatch(s, "\( \d+ \)"))
                ' The proof lines go down below the task, and above the answers of the print sheet (y 560).
                For k = 2 To 13
                    If f.monst(k) <> "" Then Assert.True(f.miti(k) > If(k = 2, 40, f.miti(k - 1)) And f.miti(k) <= 500, "mon" & n & " miti " & k & "=" & f.miti(k))
                Next
            Else
                For k = 1 To 4
                    ' In mon1–6 a sub-question's y is stored both as 2000 + y and as plain y. For
                    ' example, miti(2) = 2120 requires miti(6) = 120.
                    Assert.Equal(f.miti(k + 1) - 2000, f.miti(k + 5))
                Next
            End If
            Dim ink = 0
            ' Samples every third pixel of the top-left 600×600 area and counts dark ones (red
            ' below 128).
            For x = 0 To 599 Step 3
                For y = 0 To 599 Step 3
                    If f.pic.GetPixel(x, y).R < 128 Then ink += 1
                Next
            Next
            Assert.True(ink > 100, "mon" & n & " draws no figure")
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub StatedValuesAgreeWithTheAnswers()
        Dim f = 合同.My.MyProject.Forms.Form21
        f.Show()
        ' Each exercise is regenerated and checked 15 times.
        For r = 1 To 15
            f.Button1.PerformClick()
            ' For example, ∠BAD=40° gives c = 40, so the third answer must be (180 − 40)/2 =
            ' "70°". Skip(1).Take(4) compares mkota(1) to mkota(4).
            Dim c = Kazu(f.monst(4), "∠BAD=(\d+)°"), k = Kazu(f.monst(3), "AB=(\d+)")
            Assert.Equal({"４つの辺が等しい四角形", 4 * k & "@cm@", (180 - c) / 2 & "°", c & "°"}, f.mkota.Skip(1).Take(4))
            f.Button2.PerformClick()
            Dim b = Kazu(f.monst(3), "∠OAB=(\d+)°")
            k = Kazu(f.monst(5), "OA=(\d+)")
            Assert.Equal({"90°", 90 - b & "°", 180 - 2 * b & "°", 2 * k & "@cm@"}, f.mkota.Skip(1).Take(4))
            f.Button3.PerformClick()
            Dim a = Kazu(f.monst(1), "∠OBC=(\d+)°")
            k = Kazu(f.monst(1), "AC=(\d+)")
            ' k / 2 is a Double, so AC=7 expects "3.5@cm@".
            Assert.Equal({k & "@cm@", k / 2 & "@cm@", a & "°", 2 * a & "°"}, f.mkota.Skip(1).Take(4))
            f.Button6.PerformClick()
            Dim d = Kazu(f.monst(1), "∠AEB=(\d+)°")
            k = Kazu(f.monst(1), "AC=(\d+)")
            Assert.Equal({k & "@cm@", "90°", 90 - d & "°", 45 + d & "°"}, f.mkota.Skip(1).Take(4))
            f.Button4.PerformClick()
            ' A rhombus needs a condition on sides or perpendicular diagonals, a rectangle one on angles
            ' or equal diagonals, a square both.
            For q = 1 To 4
                Dim jo = f.monst(q + 1).Split("，"c)
                Dim hisi = jo.Any(Function(j) {"AB=BC", "AB=AD", "AC⊥BD", "∠AOB=90°"}.Contains(j))
                Dim tyou = jo.Any(Function(j) {"∠ABC=90°", "AC=BD", "OA=OB", "∠A=∠B"}.Contains(j))
                Assert.Equal(If(hisi And tyou, "正方形", If(hisi, "ひし形", "長方形")), f.mkota(q))
            Next
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub KotaeDrawsTheAnswers()
        Dim f = 合同.My.MyProject.Forms.Form21
        f.Show()
        f.Button12.PerformClick()
        Dim img3 = CType(f.PictureBox3.Image, Bitmap)
        Assert.False(Inked(img3, 0, 0, 1090, 40))
        f.Button7.PerformClick()
        ' mon7's ten answers fill the first row and go on in the second.
        Assert.True(Inked(img3, 0, 0, 1090, 40))
        Assert.True(Inked(img3, 0, 50, 1090, 40))
        f.Close()
    End Sub

    <Fact>
    Public Sub HintButtonOpensItsWindowsAndTheyCloseWithTheForm()
        Dim f = 合同.My.MyProject.Forms.Form21
        f.Show()
        f.Button14.PerformClick()
        ' After Button14, Button20 is the only visible hint button among these six.
        Assert.Equal({False, False, False, False, True, False}, {f.Button9, f.Button17, f.Button18, f.Button19, f.Button20, f.Button21}.Select(Function(b) b.Visible))
        f.Button20.PerformClick()
        ' The hint opens two windows, and closing Form21 must close both.
        Assert.True(Application.OpenForms.OfType(Of 合同.Form25).Any())
        Assert.True(Application.OpenForms.OfType(Of 合同.Form26).Any())
        f.Close()
        Assert.False(Application.OpenForms.OfType(Of 合同.Form25).Any())
        Assert.False(Application.OpenForms.OfType(Of 合同.Form26).Any())
    End Sub

    <Fact>
    Public Sub HyoujiOpensForm24WhoseTileReopensForm21WithItsExercise()
        Dim f = 合同.My.MyProject.Forms.Form21
        f.Show()
        f.Button16.PerformClick()
        Dim f24 = Application.OpenForms.OfType(Of 合同.Form24).Single()
        ClickTile(f24, 8)
        Dim f2 = 合同.My.MyProject.Forms.Form21
        ' The tile must show a Form21 instance other than f, so the later asserts check the
        ' reopened form.
        Assert.NotSame(f, f2)
        Assert.True(f2.Visible)
        Assert.Equal("　長方形ABCDで，AC=DBを証明しなさい。", f2.monst(20))
        f2.Close()
        f24.Close()
    End Sub
End Class
