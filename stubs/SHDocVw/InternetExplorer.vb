' Stand-in for Internet Explorer driven through COM (SHDocVw), which does not exist here. It holds
' only what Licence.vb calls, and Navigate just reports the address it was asked to open.
Public Class InternetExplorer

    Public Property Visible As Boolean

    Public Sub Navigate(ByVal URL As String)
        System.Console.WriteLine("InternetExplorer.Navigate: " & URL)
    End Sub

End Class
