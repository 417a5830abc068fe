''' <summary>
''' Site > Calculate Hazards on sites made for each rule. The substances are Water (index 0, no
''' limits of its own) and Chlorine (index 1, its own limits 10 and 25); the hazard codes are the
''' Consignments form's list: 1 Very Toxic, 2 Toxic, 3 Oxidising, 6 Flammable, 10 Very toxic to
''' aquatic organisms.
''' </summary>
Public Class CalculateTests
    Implements IDisposable

    Private ReadOnly Main As Form1

    Public Sub New()
        Main = Start()
        File.WriteAllLines("Substance.sub", {"Water,,", "Chlorine,10,25"})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
    End Sub

    ''' <summary>Opens a site of consignments given as "substance,quantity,date out,hazard,regulation"
    ''' and returns the indicators lit by Calculate Hazards.</summary>
    Private Function Alerts(ParamArray Consignments As String()) As String
        OpenSite(Main, Consignments.Select(Function(c, i) "Drum " & i & "," & c.Insert(c.IndexOf(","c, c.IndexOf(","c) + 1), ",01-01-05")).ToArray())
        Main.SiteCalculateHazards.PerformClick()
        Dim Lit As New List(Of String)
        If Main.GreenLabel.BackColor = Drawing.Color.LawnGreen Then Lit.Add("green")
        If Main.YellowLabel.BackColor = Drawing.Color.Yellow Then Lit.Add("yellow")
        If Main.RedLabel.BackColor = Drawing.Color.Red Then Lit.Add("red")
        Return String.Join("+", Lit)
    End Function

    Private Shared ReadOnly NextYear As String = Date.Today.AddYears(1).ToString("dd-MM-yy")

    <Fact>
    Public Sub CalculateLightsOneIndicatorAndEnablesTheReports()
        Assert.False(Main.ReportsMenu.Enabled)
        Assert.Equal("green", Alerts("0,10,,2,0"))
        Assert.True(Main.ReportsMenu.Enabled And Main.GreenAlert.Visible)
        Assert.Equal("yellow", Alerts("0,60,,2,0"))
        Assert.True(Main.YellowAlert.Enabled And Not Main.RedAlert.Visible)
        Assert.Equal("red", Alerts("0,250,,2,0"))
        Assert.True(Main.RedAlert.Enabled And Not Main.YellowAlert.Visible)
    End Sub

    <Fact>
    Public Sub TwoPercentFloorAndDateOutDecideWhatCounts()
        ' Toxic's lower limit is 50, so its floor is 1: 1 is left out, 1.5 is counted.
        Assert.Equal("green", Alerts("0,1,,2,0", "0,49.5,,2,0"))
        Assert.Equal("yellow", Alerts("0,1.5,,2,0", "0,49,,2,0"))
        Assert.Equal("green", Alerts("0,60,01-01-06,2,0"))
        Assert.Equal("yellow", Alerts("0,60," & NextYear & ",2,0"))
    End Sub

    <Fact>
    Public Sub RegulationAppliedChoosesTheTiersThatCount()
        Assert.Equal("green", Alerts("0,60,,2,1"))
        Assert.Equal("red", Alerts("0,250,,2,1"))
        Assert.Equal("green", Alerts("0,250,,2,2"))
    End Sub

    <Fact>
    Public Sub SubstanceOwnLimitsCountBesideItsCategory()
        Assert.Equal("yellow", Alerts("1,12,,0,0"))
        Assert.Equal("red", Alerts("1,30,,2,0"))
        Assert.Equal("green", Alerts("0,1000,,0,0"))
    End Sub

    <Fact>
    Public Sub RedWinsOverYellowForOneEntryWhileOthersCanBeYellow()
        Assert.Equal("red", Alerts("0,250,,2,0"))
        Assert.Equal(2, Hazards(SubstanceHazards + 1).AlertType)
        Assert.Equal("yellow+red", Alerts("0,250,,2,0", "0,60,,3,0"))
        Assert.Equal(1, Hazards(SubstanceHazards + 2).AlertType)
    End Sub

    <Fact>
    Public Sub GroupedChecksRunOnlyWhenNoSingleEntryAlerted()
        ' Toxic with Very toxic to aquatic organisms: 25/50 + 120/200 passes 1.
        Assert.Equal("yellow", Alerts("0,25,,2,0", "0,120,,10,0"))
        Assert.Equal({1, 1, 1}, {Hazards(SubstanceHazards).AlertType, Hazards(SubstanceHazards + 1).AlertType, Hazards(SubstanceHazards + 9).AlertType})
        ' Oxidising with Flammable: 30/50 + 3000/5000.
        Assert.Equal("yellow", Alerts("0,30,,3,0", "0,3000,,6,0"))
        Assert.Equal(1, Hazards(SubstanceHazards + 5).AlertType)
        ' Already under Regulations 1 - 6, Toxic and Very Toxic count only upward: 190/200 + 19/20.
        Assert.Equal("red", Alerts("0,190,,2,1", "0,19,,1,1"))
        ' The same upper sum beside a single yellow entry leaves the group unchecked.
        Assert.Equal("yellow", Alerts("0,60,,2,0", "0,19,,1,1", "0,190,,10,1"))
    End Sub

End Class
