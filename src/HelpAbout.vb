''' <summary>
''' Closes when its button is clicked, returning OK to whatever code showed it.
''' </summary>
Public Class HelpAbout

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DialogResult = DialogResult.OK
    End Sub

End Class
