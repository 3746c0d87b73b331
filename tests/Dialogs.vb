''' <summary>
''' Answers the modal dialogs (MessageBox, print and page setup dialogs) that a handler opens.
''' </summary>
Friend Module Dialogs
    ''' <summary>
    ''' Runs click while a timer presses the accept button (OK, Yes) of each modal dialog it opens;
    ''' after 15 s it cancels them instead, so a test never hangs on a dialog. Returns how many
    ''' dialogs were answered.
    ''' </summary>
    Function Answering(click As Action) As Integer
        Dim t As New Timer With {.Interval = 300}
        Dim ticks = 0
        Dim seen As New HashSet(Of Form)
        AddHandler t.Tick, Sub()
                               ticks += 1
                               For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToArray()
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
End Module
