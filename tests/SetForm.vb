''' <summary>
''' Drives a problem set form (Form31, Form41, Form61) through its own controls, found by their
''' designer names, and looks at what it drew.
''' </summary>
Friend Module SetForm
    Function Inked(img As Image, x As Integer, y As Integer, w As Integer, h As Integer) As Boolean
        Dim b = CType(img, Bitmap)
        For i = x To x + w - 1
            For j = y To y + h - 1
                If b.GetPixel(i, j).GetBrightness() < 0.5 Then Return True
            Next
        Next
        Return False
    End Function

    Sub Click(f As Form, ParamArray names As String())
        For Each n In names
            CType(f.Controls.Find(n, True)(0), Button).PerformClick()
        Next
    End Sub

    Function Picture(f As Form, name As String) As Image
        Return CType(f.Controls.Find(name, True)(0), PictureBox).Image
    End Function

    ''' <summary>
    ''' The buttons 問1..問C of Form21 or Form51, in order.
    ''' </summary>
    Function Mondai(f As 合同.Kumi) As Button()
        Return {f.Button1, f.Button2, f.Button3, f.Button6, f.Button5, f.Button4, f.Button12, f.Button11, f.Button10, f.Button15, f.Button14, f.Button13}
    End Function

    ''' <summary>
    ''' The number that the first group of pat finds in st.
    ''' </summary>
    Function Kazu(st As String, pat As String) As Integer
        Return CInt(Regex.Match(st, pat).Groups(1).Value)
    End Function

    ''' <summary>
    ''' Clicks 問1..問C in turn: each draws and none repeats another's exercise.
    ''' </summary>
    Function ExercisesDrawn(f As Object) As Integer
        Dim seen As New HashSet(Of String)
        f.Show()
        For Each b In {"Button1", "Button2", "Button3", "Button6", "Button5", "Button4", "Button12", "Button11", "Button10", "Button15", "Button14", "Button13"}
            Click(f, b)
            If Inked(Picture(f, "PictureBox1"), 0, 0, 600, 60) Then seen.Add(String.Join("|", CType(f.monst, String())) & String.Join("|", CType(f.mkota, String())))
        Next
        Return seen.Count
    End Function

    ''' <summary>
    ''' Picks exercises a, b, c (1..12) for sections 1-3 and clicks 3題印刷.
    ''' </summary>
    Sub PrintThree(f As Form, a As Integer, b As Integer, c As Integer)
        f.Show()
        For Each r In {2 + a, 14 + b, 26 + c}
            CType(f.Controls.Find("RadioButton" & r, True)(0), RadioButton).Checked = True
        Next
        Click(f, "Button8")
    End Sub

    ''' <summary>
    ''' Raises c's Click as the mouse does, also where PerformClick does nothing (a picture, a hidden
    ''' button).
    ''' </summary>
    Sub RaiseClick(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Clicks the picker's tile n.
    ''' </summary>
    Sub ClickTile(picker As Form, n As Integer)
        RaiseClick(picker.Controls.Find("PictureBox" & n, True)(0))
    End Sub
End Module
