''' <summary>
''' Checks every hint button of Form11, Form21 and Form31. Each must open its listed windows, and
''' each window must show its title text in Label1. Closing the three set forms must leave none of
''' those windows visible. Clicks go through OnClick, so a button that is hidden for the current
''' exercise still fires.
''' </summary>
Public Class HintTests
    ''' <summary>
    ''' Every hint window opens through a ヒント button of a set form that shows it, with its title.
    ''' </summary>
    <Fact>
    Public Sub EachHintWindowOpensFromItsButtonWithItsTitle()
        Dim f = 合同.My.MyProject.Forms
        f.Form11.Show()
        f.Form21.Show()
        f.Form31.Show()
        Dim buttons = {
            (f.Form11.Button9, {"Form15"}, "対頂角"), (f.Form11.Button17, {"Form16", "Form17"}, "平行線"),
            (f.Form11.Button18, {"Form18", "Form19"}, "二等辺三角形"), (f.Form11.Button20, {"Form101"}, "多角形の内角と外角"),
            (f.Form11.Button21, {"Form102"}, "合同な図形の性質"), (f.Form11.Button22, {"Form103", "Form104"}, "三角形の合同条件"),
            (f.Form11.Button23, {"Form105"}, "二等辺三角形の性質"), (f.Form31.Button9, {"Form106", "Form107"}, "直角三角形の合同条件"),
            (f.Form31.Button17, {"Form108"}, "平行四辺形の性質"), (f.Form31.Button18, {"Form109"}, "平行四辺形になるための条件"),
            (f.Form21.Button20, {"Form25"}, "平行四辺形になるための条件"), (f.Form21.Button21, {"Form26", "Form28", "Form29"}, "の対角線"),
            (f.Form21.Button9, {"Form27"}, "ひし形・長方形・正方形の定義")}
        For Each b In buttons
            ' RaiseClick is used because PerformClick does nothing on a hidden button, and which
            ' hint buttons are shown depends on the selected exercise.
            RaiseClick(b.Item1)
            For Each n In b.Item2
                ' Application.OpenForms is indexed here by Name, so each window must be open under
                ' its designer name.
                Dim w = Application.OpenForms(n)
                Assert.True(w.Visible)
                Assert.Contains(b.Item3, w.Controls("Label1").Text)
            Next
        Next
        ' Closing the set forms closes the windows they opened.
        f.Form11.Close()
        f.Form21.Close()
        f.Form31.Close()
        ' The patterns cover Form100 to Form109, Form200 to Form209, Form15 to Form19 and Form25
        ' to Form29.
        Assert.Empty(Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.Name Like "Form[12]0#" Or x.Name Like "Form[12][5-9]"))
    End Sub
End Class
