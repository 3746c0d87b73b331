Public Class Form81Tests
    <Fact>
    Public Sub PrintRunsTheThreeCodesIntoSectionsAndOpensTheSheets()
        Dim f = 合同.My.MyProject.Forms.Form81
        f.Show()
        f.TextBox1.Text = "105"
        f.TextBox2.Text = "305"
        f.TextBox3.Text = "612"
        f.Button1.PerformClick()
        合同.My.MyProject.Forms.Form82.page.Save("/tmp/t81/f82.png")
        合同.My.MyProject.Forms.Form83.page.Save("/tmp/t81/f83.png")
    End Sub
End Class
