''' <summary>
''' Answers the modal dialogs (MessageBox, print and page setup dialogs) that a handler opens.
''' </summary>
Friend Module Dialogs
    ''' <summary>
    ''' Runs click while a timer presses the accept button (OK, Yes) of each modal dialog this thread
    ''' opens; after 15 s it cancels them instead, so a test never hangs on a dialog. Returns how
    ''' many dialogs were answered.
    ''' </summary>
    Function Answering(click As Action) As Integer
        Dim t As New Timer With {.Interval = 300}
        Dim ticks = 0
        Dim seen As New HashSet(Of Form)
        AddHandler t.Tick, Sub()
                               ticks += 1
                               For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso Not x.InvokeRequired).ToArray()
                                   seen.Add(d)
                                   If ticks > 50 OrElse d.AcceptButton Is Nothing Then d.DialogResult = DialogResult.Cancel Else d.AcceptButton.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            click()
        Finally
            t.Stop()
        End Try
        Return seen.Count
    End Function

    ''' <summary>
    ''' Runs click with its dialogs answered and returns the new PDF the stand-in printer writes.
    ''' </summary>
    Function PrintedPdf(click As Action) As String
        Dim dir = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim pdfs = Function() If(IO.Directory.Exists(dir), IO.Directory.GetFiles(dir, "*.pdf"), {})
        Dim before = pdfs()
        Answering(click)
        For i = 1 To 100
            Dim pdf = pdfs().Except(before).FirstOrDefault()
            If pdf IsNot Nothing Then Return pdf
            Threading.Thread.Sleep(300)
        Next
        Return Nothing
    End Function
End Module
