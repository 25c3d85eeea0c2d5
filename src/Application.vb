Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Gives the application framework BrivaNia's Main form as the form it starts with.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BrivaNia.Main
        End Sub
    End Class
End Namespace
