''' <summary>
''' Fills the about dialog's caption and labels from the application's assembly info each time the
''' form loads.
''' </summary>
Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Info über " & My.Application.Info.Title
        lbl_Titel.Text = My.Application.Info.Title
        lbl_Version.Text = "Version " & My.Application.Info.Version.ToString
        lbl_Copyright.Text = My.Application.Info.Copyright
    End Sub

End Class
