Module Dialogs
    ' Runs the action and answers each modal window that it opens, with OK or what reply returns
    ' for it; returns their captions in the order they showed.
    Function Answer(ByVal action As Action, Optional ByVal reply As Func(Of Form, DialogResult) = Nothing) As List(Of String)
        Dim captions As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.OfType(Of Form)().ToList()
                                       If f.Modal AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None Then
                                           captions.Add(f.Text)
                                           f.DialogResult = If(reply Is Nothing, DialogResult.OK, reply(f))
                                       End If
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return captions
    End Function
End Module
