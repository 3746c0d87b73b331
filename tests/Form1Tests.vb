''' <summary>
''' Opens each menu screen from Form1 by clicking its button by name, then checks that every
''' expected form name is among the visible forms and that the last visible one is the last
''' expected. The forms opened by each button are closed before the next button is clicked.
''' </summary>
Public Class Form1Tests
    <Fact>
    Public Sub EachMenuButtonOpensItsScreen()
        Dim menu = 合同.My.MyProject.Forms.Form1
        menu.Show()
        Dim screens = {
            ({"Button1"}, {"Form11"}), ({"Button2"}, {"Form21"}), ({"Button3"}, {"Form31"}),
            ({"Button4"}, {"Form41"}), ({"Button5"}, {"Form51"}), ({"Button6"}, {"Form61"}),
            ({"Button7"}, {"Form81"}), ({"Button9"}, {"Form71"}),
            ({"Button8"}, {"Form64", "Form54", "Form44", "Form34", "Form24", "Form14"})}
        For Each s In screens
            CType(menu.Controls(s.Item1(0)), Button).PerformClick()
            Dim open = Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).Select(Function(x) x.Name).ToList()
            For Each n In s.Item2
                Assert.Contains(n, open)
            Next
            ' The pickers open from 6 down to 1, so problem 1's is the last shown.
            Assert.Equal(s.Item2.Last(), open.Last())
            ' Only the menu stays open, so forms left visible by one button cannot satisfy the
            ' next button's check.
            For Each x In Application.OpenForms.Cast(Of Form)().Where(Function(y) y IsNot menu).ToArray()
                x.Close()
            Next
        Next
        menu.Close()
    End Sub
End Class
