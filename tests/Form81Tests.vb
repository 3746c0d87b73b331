''' <summary>
''' Tests Form81, which takes three three-digit codes in TextBox1 to TextBox3. On Button1, the first
''' digit picks the set form that runs the exercise; each code's monst, mkota and miti land in
''' 20-slot sections of mondai, monkotas and moniti, and the sheets Form82 and Form83 open. Empty,
''' out-of-range and non-digit codes stop the run. The other tests cover Button3 filling consecutive
''' codes, Button2 clearing, saving and loading a named set, and the keyboard rules of the boxes.
''' </summary>
Public Class Form81Tests
    <Fact>
    Public Sub PrintRunsTheThreeCodesIntoSectionsAndOpensBothSheetsThatPrint()
        Dim f = 合同.My.MyProject.Forms
        f.Form81.Show()
        f.Form81.TextBox1.Text = "105"
        f.Form81.TextBox2.Text = "305"
        f.Form81.TextBox3.Text = "612"
        f.Form81.Button1.PerformClick()
        Dim sets = {f.Form11, f.Form31, f.Form61}
        For s = 0 To 2
            For k = 1 To 20
                ' Slot 20·s + k holds entry k of section s + 1. For example, entry 5 from Form31
                ' (code 305) lands in slot 25.
                Assert.Equal(sets(s).monst(k), f.Form81.mondai(20 * s + k))
                Assert.Equal(sets(s).mkota(k), f.Form81.monkotas(20 * s + k))
                Assert.Equal(sets(s).miti(k), f.Form81.moniti(20 * s + k))
            Next
        Next
        Assert.True(f.Form82.Visible And f.Form83.Visible)
        ' The answer sheet prints section 3's answers at its foot.
        Assert.True(Inked(f.Form83.page, 0, 1900, 600, 35))
        ' Only the answer sheet Form83 may carry ink at y 1900 to 1934; the same band of Form82
        ' must stay blank.
        Assert.False(Inked(f.Form82.page, 0, 1900, 600, 35))
        Assert.NotNull(PrintedPdf(Sub() f.Form82.Button1.PerformClick()))
        f.Form81.Close()
    End Sub

    ''' <summary>
    ''' 601 runs set 6's first exercise, 108, which draws only on img5, brings its picture along, and each set takes its own img4.
    ''' </summary>
    <Fact>
    Public Sub EachCodeRunsItsOwnExerciseWithItsPictures()
        Dim f = 合同.My.MyProject.Forms
        f.Form81.Show()
        f.Form81.TextBox1.Text = "601"
        f.Form81.TextBox2.Text = "108"
        f.Form81.TextBox3.Text = "101"
        f.Form81.Button1.PerformClick()
        Assert.NotEqual("", f.Form81.mondai(1))
        ' With 601 first, section 1 comes from Form61 rather than Form11, and mondai(1) must match
        ' Form61's monst(1).
        Assert.Equal(f.Form61.monst(1), f.Form81.mondai(1))
        ' moniti(34) is entry 14 of section 2, the exercise run by code 108.
        Assert.Equal(1, f.Form81.moniti(34))
        Assert.True(Inked(f.Form81.img52, 400, 0, 900, 600))
        f.Form81.Close()
        ' 106 draws lines on Form11's img4; the sets after it bring their own img4, which has none.
        Dim lines = Function(b As Bitmap) Enumerable.Range(0, 360000).Any(Function(i) b.GetPixel(i Mod 600, i \ 600).A = 255 AndAlso b.GetPixel(i Mod 600, i \ 600).GetBrightness() < 0.5)
        f.Form81.Show()
        f.Form81.TextBox1.Text = "106"
        f.Form81.TextBox2.Text = "301"
        f.Form81.TextBox3.Text = "201"
        f.Form81.Button1.PerformClick()
        Assert.True(lines(f.Form81.g4kan1))
        Assert.False(lines(f.Form81.g4kan2))
        ' Form81's img4 must end up as the very object held by Form21, the set of the last code,
        ' 201.
        Assert.Same(f.Form21.img4, f.Form81.img4)
        f.Form81.Close()
    End Sub

    <Fact>
    Public Sub RenbanFillsTheNextTwoCodesAndClearEmptiesTheBoxes()
        Dim f = 合同.My.MyProject.Forms.Form81
        f.Show()
        f.TextBox1.Text = "410"
        f.Button3.PerformClick()
        ' Button3 fills TextBox2 and TextBox3 with the two codes after TextBox1, so 410 gives 411
        ' and 412.
        Assert.Equal({"410", "411", "412"}, {f.TextBox1.Text, f.TextBox2.Text, f.TextBox3.Text})
        f.Button2.PerformClick()
        Assert.Equal({"", "", ""}, {f.TextBox1.Text, f.TextBox2.Text, f.TextBox3.Text})
        f.Close()
    End Sub

    ''' <summary>
    ''' An empty, out-of-range or non-numeric code shows the code's message and stops before any sheet opens; an
    ''' out-of-range one is cleared.
    ''' </summary>
    <Fact>
    Public Sub BadCodesShowTheMessageAndStop()
        Dim f = 合同.My.MyProject.Forms
        f.Form81.Show()
        f.Form81.TextBox1.Text = ""
        Assert.Equal(1, Answering(Sub() f.Form81.Button1.PerformClick()))
        f.Form81.TextBox1.Text = "213"
        Assert.Equal(1, Answering(Sub() f.Form81.Button1.PerformClick()))
        ' 213 is out of range, so besides stopping the run, Button1 also empties the box.
        Assert.Equal("", f.Form81.TextBox1.Text)
        f.Form81.TextBox1.Text = "611"
        ' Button3 refuses 611 and clears it, even though the first test accepts 612 as a code for
        ' Button1.
        Assert.Equal(1, Answering(Sub() f.Form81.Button3.PerformClick()))
        Assert.Equal("", f.Form81.TextBox1.Text)
        ' Pasted text that is no number is out of range too.
        f.Form81.TextBox1.Text = "1a"
        Assert.Equal(1, Answering(Sub() f.Form81.Button1.PerformClick()))
        f.Form81.TextBox1.Text = "1a"
        Assert.Equal(1, Answering(Sub() f.Form81.Button3.PerformClick()))
        Assert.Equal("", f.Form81.TextBox1.Text)
        ' No Form82 may have been opened by any of the refused codes.
        Assert.False(Application.OpenForms.Cast(Of Form)().Any(Function(x) x.Name = "Form82"))
        f.Form81.Close()
    End Sub

    <Fact>
    Public Sub SavedSetAppearsInBothListsAndLoadsBack()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(dir)
        Dim cwd = Environment.CurrentDirectory
        ' Saving writes relative to the current directory, so the test points that directory at a
        ' fresh temporary folder. The Finally block restores it and deletes the folder.
        Environment.CurrentDirectory = dir
        Try
            Dim f = 合同.My.MyProject.Forms.Form81
            f.Show()
            f.TextBox1.Text = "201"
            f.TextBox2.Text = "502"
            f.TextBox3.Text = "303"
            f.ComboBox37.Text = "kumi"
            ' The first save makes the folder .\data\2GS\ and says so.
            Assert.Equal(1, Answering(Sub() f.Button8.PerformClick()))
            ' ComboBox38's list is checked only after OnMouseMove, which is raised by reflection,
            ' has run on it.
            GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.ComboBox38, {New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0)})
            Assert.Contains("kumi", f.ComboBox37.Items.Cast(Of String)())
            Assert.Contains("kumi", f.ComboBox38.Items.Cast(Of String)())
            ' Button2 empties the boxes, so the codes seen after Button9 can only come from
            ' loading kumi.
            f.Button2.PerformClick()
            f.ComboBox38.Text = "kumi"
            f.Button9.PerformClick()
            Assert.Equal({"201", "502", "303"}, {f.TextBox1.Text, f.TextBox2.Text, f.TextBox3.Text})
            f.Close()
        Finally
            Environment.CurrentDirectory = cwd
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub BoxesTakeOnlyDigitsAndBackspaceAndArrowsMoveBetweenThem()
        Dim f = 合同.My.MyProject.Forms.Form81
        f.Show()
        Dim press = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim handled = Function(c As Char)
                          Dim e As New KeyPressEventArgs(c)
                          press.Invoke(f.TextBox2, {e})
                          Return e.Handled
                      End Function
        ' A Handled value of True means the key is dropped. Digits and Backspace pass; letters and
        ' minus signs are refused.
        Assert.Equal({False, False, True, True}, {handled("7"c), handled(ControlChars.Back), handled("a"c), handled("-"c)})
        Dim down = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' TextBox1 takes the focus first, because the arrow checks compare ActiveControl with the
        ' box that focus should move to.
        f.TextBox1.Focus()
        down.Invoke(f.TextBox1, {New KeyEventArgs(Keys.Right)})
        Assert.Same(f.TextBox2, f.ActiveControl)
        down.Invoke(f.TextBox2, {New KeyEventArgs(Keys.Right)})
        Assert.Same(f.TextBox3, f.ActiveControl)
        down.Invoke(f.TextBox3, {New KeyEventArgs(Keys.Left)})
        Assert.Same(f.TextBox2, f.ActiveControl)
        f.Close()
    End Sub
End Class
