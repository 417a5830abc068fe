''' <summary>Starts the program as its users do: in a fresh folder that holds the files it ships with.</summary>
Friend Module Program

    Public ReadOnly Shipped As String() = {"Control.dat", "Substance.sub", "Plant.jpg", "Licence.jpg", "Purchase.jpg", "Licence.ico"}

    Public Function FreshFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "hts-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        For Each Name As String In Shipped
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name), Path.Combine(Folder, Name))
        Next
        Directory.SetCurrentDirectory(Folder)
        Return Folder
    End Function

    ''' <summary>Shows the main form in a fresh folder, leaving the licence reminder by its return button.</summary>
    Public Function Start() As Form1
        FreshFolder()
        Return ShowMain(Sub(f) f.ReturnBack.PerformClick())
    End Function

    ''' <summary>Shows the main form in the current folder, answering the licence reminder with the given action.</summary>
    Public Function ShowMain(ByVal Reminder As Action(Of Licence)) As Form1
        Dim Main As New Form1
        Using Answers As New Dialogs
            Answers.Form(Of Licence)(Reminder)
            Main.Show()
        End Using
        Return Main
    End Function

    ''' <summary>Writes a site file of these lines and opens it through Site > Open Site.</summary>
    Public Function OpenSite(ByVal Main As Form1, ParamArray Lines As String()) As Dialogs
        File.WriteAllLines("test.sit", Lines)
        Dim Answers As New Dialogs
        Answers.FileName(Path.GetFullPath("test.sit")).Message()
        Main.SiteOpen.PerformClick()
        Answers.Dispose()
        Return Answers
    End Function

    ''' <summary>The run count that Control.dat holds, read back the way CheckLicence reads it.</summary>
    Public Function RunCount() As String
        Return DecryptString(File.ReadAllLines("Control.dat")(0)).Split("."c)(1)
    End Function

End Module
