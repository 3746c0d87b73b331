''' <summary>
''' Tests Form51's twelve exercises through the buttons in Mondai order. It checks the question text
''' in monst, the answers in mkota and stkota, and the value in miti(16). Numbers are read back from
''' the question text with Kazu so that computed angles and lengths can be checked against them,
''' fifteen rounds over. Hint windows and the Form54 picker are found through Application.OpenForms,
''' and closing Form51 must also close the hint windows it opened.
''' </summary>
Public Class Form51Tests
    <Fact>
    Public Sub EachButtonSetsItsOwnExerciseForForm81AndKotaeDrawsItsAnswers()
        Dim f = 合同.My.MyProject.Forms.Form51
        f.Show()
        Dim tasks As New HashSet(Of String)
        For n = 1 To 12
            Mondai(f)(n - 1).PerformClick()
            ' HashSet.Add returns False for a monst(1) that is already present, so no two buttons
            ' may share a task.
            Assert.True(tasks.Add(f.monst(1)), "mon" & n & " repeats another task")
            ' The first six buttons must set miti(16) to 2 and the last six to 3.
            Assert.Equal(If(n <= 6, 2, 3), f.miti(16))
            Assert.True(Inked(f.pic, 0, 0, 600, 600), "mon" & n & " draws no figure")
            ' Type 2 asks four sub-questions; a proof has an answer for each blank and its task without blanks.
            Dim asked = Enumerable.Range(1, 20).Where(Function(k) If(n <= 6, k <= 4, f.monst.Take(14).Any(Function(s) s IsNot Nothing AndAlso s.Contains("( " & k & " )"))))
            Assert.Equal(asked, Enumerable.Range(1, 20).Where(Function(k) f.mkota(k) <> ""))
            If n > 6 Then
                Assert.Contains("証明しなさい", f.monst(20))
                Assert.DoesNotContain(f.stkota, Function(s) s IsNot Nothing AndAlso Regex.IsMatch(s, "\( \d+ \)"))
            End If
            ' img3 is taken before Button7 is clicked, so the check after the click passes only if
            ' Button7 draws into this same bitmap.
            Dim img3 = CType(f.PictureBox3.Image, Bitmap)
            Assert.False(Inked(img3, 0, 0, 1090, 140))
            f.Button7.PerformClick()
            Assert.True(Inked(img3, 0, 0, 1090, 140), "答え draws nothing for mon" & n)
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub StatedAnglesAndLengthsAgreeWithTheAnswers()
        Dim f = 合同.My.MyProject.Forms.Form51
        f.Show()
        ' Dosuu turns an answer such as "72°" into 72. CInt throws if anything other than a number
        ' is left in the string.
        Dim Dosuu = Function(k As Integer) CInt(f.mkota(k).Replace("°", ""))
        For r = 1 To 15
            f.Button1.PerformClick()
            ' The base angles and the apex make 180°, and ∠y is the exterior angle at C.
            Dim a = Kazu(f.monst(4), "∠BAC=(\d+)°")
            ' For example, ∠BAC = 40° requires mkota(3) = 70°, because 40 + 2·70 = 180, and then
            ' mkota(4) = 110°.
            Assert.Equal(180, a + 2 * Dosuu(3))
            Assert.Equal(180, Dosuu(3) + Dosuu(4))
            f.Button2.PerformClick()
            Dim e = Kazu(f.monst(1), "∠ABD=(\d+)°")
            ' With ∠ABD = e, mkota(2) and mkota(3) must both be 180 − e. For example, e = 110
            ' gives 70°, and then mkota(4) = 180 − 140 = 40°.
            Assert.Equal({180 - e, 180 - e}, {Dosuu(2), Dosuu(3)})
            Assert.Equal(180, Dosuu(3) * 2 + Dosuu(4))
            f.Button3.PerformClick()
            ' △ABC and △BCD (BD = BC) share the base angle ∠C; ∠ABD is ∠ABC less ∠DBC = ∠A.
            a = Kazu(f.monst(1), "∠BAC=(\d+)°")
            Assert.Equal(180, a + 2 * Dosuu(1))
            ' For example, ∠BAC = 36° gives a base angle of 72°, so mkota(2) = 72°, mkota(3) = 72
            ' − 36 = 36° and mkota(4) = 108°.
            Assert.Equal({Dosuu(1), Dosuu(1) - a, 180 - Dosuu(1)}, {Dosuu(2), Dosuu(3), Dosuu(4)})
            Assert.True(Dosuu(3) > 0)
            f.Button6.PerformClick()
            Dim c = Kazu(f.monst(1), "∠BAD=(\d+)°"), k = Kazu(f.monst(1), "BC=(\d+)")
            ' The expected answers are 90°, half of BC in cm, 90 minus ∠BAD, and twice ∠BAD. k / 2
            ' is floating division, so an odd BC expects a fractional length.
            Assert.Equal({"90°", k / 2 & "@cm@", 90 - c & "°", 2 * c & "°"}, f.mkota.Skip(1).Take(4))
            f.Button5.PerformClick()
            c = Kazu(f.monst(1), "∠ABD=(\d+)°")
            k = Kazu(f.monst(1), "BE=(\d+)")
            ' For example, ∠ABD = 30° with BE = 5 expects 30°, the isosceles answer, 5@cm@ and
            ' 120°.
            Assert.Equal({c & "°", "EB=EDの二等辺三角形", k & "@cm@", 180 - 2 * c & "°"}, f.mkota.Skip(1).Take(4))
            f.Button4.PerformClick()
            a = Kazu(f.monst(1), "∠A=(\d+)°")
            ' Which congruence condition mkota(2) must name depends only on whether the question
            ' states ∠A = ∠D.
            Assert.Equal(If(f.monst(1).Contains("∠A=∠D"), "斜辺と１つの鋭角がそれぞれ等しい", "斜辺と他の１辺がそれぞれ等しい"), f.mkota(2))
            ' mkota(3) must be the other acute angle, 90 minus ∠A, and mkota(4) must repeat AC
            ' from the question.
            Assert.Equal({90 - a & "°", Kazu(f.monst(1), "AC=(\d+)") & "@cm@"}, f.mkota.Skip(3).Take(2))
            ' The proofs' two versions use the condition and name the part that fits what they prove.
            f.Button13.PerformClick()
            ' kaku is True for the version of the question that starts from ∠AOP = ∠BOP.
            Dim kaku = f.monst(1).Contains("∠AOP=∠BOPならば")
            Assert.Equal({If(kaku, "１つの鋭角", "他の１辺"), If(kaku, "対応する辺", "対応する角")}, {f.mkota(6), f.mkota(7)})
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub HintButtonOpensItsWindowsAndTheyCloseWithTheForm()
        Dim f = 合同.My.MyProject.Forms.Form51
        f.Show()
        f.Button4.PerformClick()
        ' Of the five hint buttons, Button4's exercise shows only Button19.
        Assert.Equal({False, False, False, True, False}, {f.Button9, f.Button17, f.Button18, f.Button19, f.Button20}.Select(Function(b) b.Visible))
        f.Button19.PerformClick()
        ' Searching Application.OpenForms finds any open instance of each hint form, not only its
        ' default instance.
        Assert.True(Application.OpenForms.OfType(Of 合同.Form106).Any())
        Assert.True(Application.OpenForms.OfType(Of 合同.Form107).Any())
        f.Close()
        Assert.False(Application.OpenForms.OfType(Of 合同.Form106).Any())
        Assert.False(Application.OpenForms.OfType(Of 合同.Form107).Any())
    End Sub

    <Fact>
    Public Sub HyoujiOpensForm54WhoseTileReopensForm51WithItsExercise()
        Dim f = 合同.My.MyProject.Forms.Form51
        f.Show()
        f.Button16.PerformClick()
        ' Single requires exactly one Form54 to be open.
        Dim f54 = Application.OpenForms.OfType(Of 合同.Form54).Single()
        ClickTile(f54, 9)
        Dim f2 = 合同.My.MyProject.Forms.Form51
        ' NotSame shows that the tile left the first Form51 disposed, so My.Forms hands out a
        ' fresh default instance. That new instance must be visible with the tile's proof task in
        ' monst(20).
        Assert.NotSame(f, f2)
        Assert.True(f2.Visible)
        Assert.Equal("　∠B=∠Cである△ABCで，AB=ACを証明しなさい。", f2.monst(20))
        f2.Close()
        f54.Close()
    End Sub
End Class
