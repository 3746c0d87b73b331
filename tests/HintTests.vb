Public Class HintTests
    <Fact>
    Public Sub EachHintWindowShowsItsTitle()
        Dim f = 合同.My.MyProject.Forms
        Dim hints As Form() = {f.Form15, f.Form16, f.Form17, f.Form18, f.Form19, f.Form101, f.Form102, f.Form103, f.Form104, f.Form105,
                               f.Form106, f.Form107, f.Form108, f.Form109, f.Form25, f.Form26, f.Form27, f.Form28, f.Form29}
        Dim titles = {"対頂角", "平行線の性質", "平行線になる条件", "二等辺三角形", "二等辺三角形の頂角の二等分線", "多角形の内角と外角",
                      "合同な図形の性質", "三角形の合同条件", "三角形の合同条件", "二等辺三角形の性質", "直角三角形の合同条件", "直角三角形の合同条件",
                      "平行四辺形の性質", "平行四辺形になるための条件", "平行四辺形になるための条件", "ひし形の対角線",
                      "ひし形・長方形・正方形の定義", "長方形の対角線", "正方形の対角線"}
        For i = 0 To hints.Length - 1
            hints(i).Show()
            Assert.Equal(titles(i), hints(i).Controls("Label1").Text)
            hints(i).Close()
        Next
    End Sub
End Class
