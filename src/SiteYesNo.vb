' Modal yes/no prompt: each button stores its choice in the shared YesNoAnswer flag and sets
' DialogResult to OK, which closes the dialog and returns control to the caller.
Partial Public Class SiteYesNo

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub YesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YesButton.Click
        YesNoAnswer = True
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub NoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoButton.Click
        YesNoAnswer = False
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
