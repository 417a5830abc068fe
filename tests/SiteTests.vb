''' <summary>
''' Covers the Site menu. New Site either does nothing when cancelled or writes a placeholder record
''' and enables the menus. Open Site loads records into SiteContents from index 5 and rejects a line
''' with six fields. Save Site writes the records back as they were read. Each test starts and
''' disposes its own Form1.
''' </summary>
Public Class SiteTests

    <Fact>
    Public Sub NewSiteWritesThePlaceholderAndEnablesTheMenus()
        Dim Main As Form1 = Start()
        Using Answers As New Dialogs
            ' Cancelling the file dialog leaves the menus disabled.
            Answers.FileName(Nothing)
            Main.SiteNew.PerformClick()
        End Using
        Assert.False(Main.ChemicalMenu.Enabled Or Main.SiteSave.Enabled Or Main.SiteCalculateHazards.Enabled)

        Using Answers As New Dialogs
            Answers.FileName(Path.GetFullPath("new.sit"))
            Main.SiteNew.PerformClick()
        End Using
        ' The placeholder carries today's date in dd-MM-yy form.
        Assert.Equal({"add details here,0,0," & Date.Today.ToString("dd-MM-yy") & ",,0,0"}, File.ReadAllLines("new.sit"))
        Assert.True(Main.ChemicalMenu.Enabled And Main.SiteSave.Enabled And Main.SiteCalculateHazards.Enabled)
        Assert.Equal("add details here", SiteContents(5).strConsignment)
        Main.Dispose()
    End Sub

    <Fact>
    Public Sub OpenSiteReadsTheRecordsFromIndexFiveAndRefusesABadFile()
        Dim Main As Form1 = Start()
        Dim Answers As Dialogs = OpenSite(Main, "Drum A,1,12.5,01-02-06,03-04-06,2,0", "Drum B,0,7,05-06-07,,3,1")
        Assert.Empty(Answers.Messages)
        Assert.Equal(2, NoOfConsignments)
        Assert.Equal("Drum A", SiteContents(5).strConsignment)
        Assert.Equal(12.5, SiteContents(5).Quantity)
        ' Date-out 03-04-06 is held as yymmdd: 06, 04 and 03 give 60403.
        Assert.Equal(60403, SiteContents(5).DateOut)
        Assert.Equal(2, SiteContents(5).Hazard)
        Assert.Equal("Drum B", SiteContents(6).strConsignment)
        Assert.Equal(1, SiteContents(6).RegulationApplied)
        Assert.True(Main.SiteCalculateHazards.Enabled)

        ' Six fields instead of seven make the open fail with a single message.
        Answers = OpenSite(Main, "Drum A,1,12.5,01-02-06,03-04-06,2")
        Assert.Equal({"Problem opening the Site file."}, Answers.Messages)
        Main.Dispose()
    End Sub

    <Fact>
    Public Sub SaveSiteWritesSevenFieldsALine()
        Dim Main As Form1 = Start()
        Dim Lines As String() = {"Drum A,1,12.5,01-02-06,03-04-06,2,0", "Drum B,0,7,05-06-07,,3,1"}
        OpenSite(Main, Lines)
        Using Answers As New Dialogs
            Answers.FileName(Path.GetFullPath("saved.sit"))
            Main.SiteSave.PerformClick()
        End Using
        Assert.Equal(Lines, File.ReadAllLines("saved.sit"))
        Main.Dispose()
    End Sub

End Class
