''' <summary>Chemical Management > Substances and the Help menu.</summary>
Public Class MenuDialogTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own Form1, shown in a fresh folder and closed by Dispose.
    ''' </summary>
    Private ReadOnly Main As Form1 = Start()

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
    End Sub

    <Fact>
    Public Sub SubstancesFinishedWithYesRewritesTheFileAndWithNoLeavesIt()
        ' A site is opened first, since a fresh start leaves the Chemical menu disabled.
        OpenSite(Main, "Drum A,0,5,01-02-06,,2,0")
        Dim Shipped As String() = File.ReadAllLines("Substance.sub")
        Using Answers As New Dialogs
            Answers.Form(Of ChemicalForm)(Sub(f)
                                              ' The name is saved trimmed and appended after the
                                              ' shipped lines as Benzene,5,50, and NoOfChemicals
                                              ' grows by one.
                                              f.Substance1.Text = " Benzene "
                                              f.QuantityA1.Text = "5"
                                              f.QuantityB1.Text = "50"
                                              f.Finished.PerformClick()
                                          End Sub).Form(Of SiteYesNo)(Sub(f) f.YesButton.PerformClick())
            Main.ChemicalDefinitions.PerformClick()
        End Using
        Assert.Equal(Shipped.Concat({"Benzene,5,50"}), File.ReadAllLines("Substance.sub"))
        Assert.Equal(Shipped.Length + 1, NoOfChemicals)

        ' Answering No leaves the file as the first edit left it and keeps Petrol out of
        ' ChemicalContents.
        Using Answers As New Dialogs
            Answers.Form(Of ChemicalForm)(Sub(f)
                                              f.Substance1.Text = "Petrol"
                                              f.Finished.PerformClick()
                                          End Sub).Form(Of SiteYesNo)(Sub(f) f.NoButton.PerformClick())
            Main.ChemicalDefinitions.PerformClick()
        End Using
        Assert.Equal(Shipped.Concat({"Benzene,5,50"}), File.ReadAllLines("Substance.sub"))
        Assert.DoesNotContain(ChemicalContents, Function(c) c.strChemical = "Petrol")
    End Sub

    <Fact>
    Public Sub RegulationsShowsTheThresholds()
        Dim Shown As String = Nothing
        Using Answers As New Dialogs
            Answers.Form(Of HelpRegulations)(Sub(f)
                                                 Shown = f.TextBox1.Text
                                                 f.Button1.PerformClick()
                                             End Sub)
            Main.DisplayRegulations.PerformClick()
        End Using
        Assert.Contains("Regulations 1 - 6", Shown)
        ' Tabs lay the thresholds out in columns; Very Toxic has 5 and 20.
        Assert.Contains("Very Toxic" & vbTab & vbTab & vbTab & vbTab & "5" & vbTab & vbTab & "20", Shown)
        Assert.Contains("Lets off toxic gas with water" & vbTab & vbTab & "50" & vbTab & vbTab & "200", Shown)
        Assert.Contains("2%", Shown)
    End Sub

    <Fact>
    Public Sub AboutShowsTheNameAndVersionAndOkClosesIt()
        Dim Shown As New List(Of String)
        Dim About As HelpAbout = Nothing
        Using Answers As New Dialogs
            Answers.Form(Of HelpAbout)(Sub(f)
                                           About = f
                                           Shown.AddRange({f.Label1.Text, f.Label2.Text})
                                           f.Button1.PerformClick()
                                       End Sub)
            Main.DisplayAbout.PerformClick()
        End Using
        Assert.Equal({"Hazard Tracking System", "Version 1"}, Shown)
        ' Button1 hides the About form.
        Assert.False(About.Visible)
    End Sub

End Class
