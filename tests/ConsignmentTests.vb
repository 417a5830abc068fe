''' <summary>Chemical Management > Consignments: the SiteForm page, its arrows and its Finished checks.</summary>
Public Class ConsignmentTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own Form1 shown in a fresh
    ''' folder with the reminder already left; Dispose closes it.
    ''' </summary>
    Private ReadOnly Main As Form1 = Start()

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
    End Sub

    ''' <summary>Opens the Consignments form with these answers queued and returns them once it is closed.</summary>
    Private Function Consignments(ByVal Answers As Dialogs) As Dialogs
        ' The click shows the form modally and returns only once it closes. Meanwhile the Dialogs
        ' timer works through the answers, so all of them must be queued before this call.
        Main.ChemicalSubstances.PerformClick()
        Answers.Dispose()
        Return Answers
    End Function

    <Fact>
    Public Sub PageShowsTheRowsFromIndexFiveWithTheirLists()
        ' Fields are name, substance index, quantity, date in, date out, hazard index and
        ' regulation index. Records sit from SiteContents index 5, so these two fill rows 1 and 2
        ' and row 3 stays blank.
        OpenSite(Main, "Drum A,1,12.5,01-02-06,,2,1", "Drum B,3,7,05-06-07,,3,0")
        Dim Seen As New List(Of Object)
        Dim Answers As Dialogs = Consignments(New Dialogs().Form(Of SiteForm)(
            Sub(f)
                Seen.AddRange({f.Consignment1.Text, f.Substance1.SelectedItem, f.Quantity1.Text, f.DateIn1.Text, f.Hazard1.SelectedItem,
                               f.Regulations1.SelectedItem, f.Consignment2.Text, f.Substance2.SelectedItem, f.Consignment3.Text,
                               f.Substance1.Items.Count, f.Hazard1.Items.Count, f.Regulations1.Items.Count})
                f.FinishedButton.PerformClick()
            End Sub))
        ' Substance index 1 shows Hydrogen and 3 shows Ammonia (anhydrous), hazard 2 shows Toxic
        ' and regulation 1 shows Regulations 1-6; the lists hold 15, 14 and 3 entries.
        Assert.Equal(New Object() {"Drum A", "Hydrogen", "12.5", "01-02-06", "Toxic", "Regulations 1-6", "Drum B", "Ammonia (anhydrous)", "", 15, 14, 3}, Seen)
        ' Any unqueued dialog, such as a save prompt, would be closed after 20 seconds and logged
        ' here as Unanswered, so an empty list shows Finished closed the unedited form without
        ' asking.
        Assert.Empty(Answers.Messages)
    End Sub

    <Fact>
    Public Sub ArrowsMoveOneRowAndHideAtTheEnds()
        OpenSite(Main, Enumerable.Range(0, 17).Select(Function(i) "Drum " & i & ",0,1,,,0,0").ToArray())
        Dim Seen As New List(Of Object)
        Consignments(New Dialogs().Form(Of SiteForm)(
            Sub(f)
                Seen.AddRange({f.UpArrow.Visible, f.DownArrow.Visible})
                f.DownArrow.PerformClick()
                Seen.AddRange({f.Consignment1.Text, f.DownArrow.Visible})
                f.DownArrow.PerformClick()
                ' After two Downs, row 1 shows Drum 2 and row 15 shows Drum 16, the last record,
                ' so Down hides.
                Seen.AddRange({f.Consignment1.Text, f.Consignment15.Text, f.DownArrow.Visible})
                For i As Integer = 1 To 6
                    f.UpArrow.PerformClick()
                Next
                ' Each Up moves one row. Six Ups from Drum 2 put Drum 0 in row 5 with both arrows
                ' showing; one more puts it in row 6 and hides Up.
                Seen.AddRange({f.Consignment5.Text, f.UpArrow.Visible, f.DownArrow.Visible})
                f.UpArrow.PerformClick()
                Seen.AddRange({f.Consignment6.Text, f.UpArrow.Visible})
                f.FinishedButton.PerformClick()
            End Sub))
        Assert.Equal(New Object() {True, True, "Drum 1", True, "Drum 2", "Drum 16", False, "Drum 0", True, True, "Drum 0", False}, Seen)
    End Sub

    <Fact>
    Public Sub FinishedWithYesWritesTheFileAndWithNoDropsTheEdits()
        OpenSite(Main, "Drum A,0,5,01-02-06,,2,0")
        Consignments(New Dialogs().Form(Of SiteForm)(
            Sub(f)
                f.Consignment2.Text = "Drum B"
                f.Substance2.SelectedIndex = 2
                f.Quantity2.Text = " 7 "
                f.DateIn2.Text = "03-04-06"
                f.Hazard2.SelectedIndex = 3
                f.FinishedButton.PerformClick()
            End Sub).Form(Of SiteYesNo)(Sub(f) f.YesButton.PerformClick()).FileName(Path.GetFullPath("edited.sit")))
        ' The quantity is saved trimmed as 7, and the chosen indexes are saved as given.
        Assert.Equal({"Drum A,0,5,01-02-06,,2,0", "Drum B,2,7,03-04-06,,3,0"}, File.ReadAllLines("edited.sit"))
        Assert.Equal("Drum B", SiteContents(6).strConsignment)

        ' No FileName answer is queued, so No must close the form without a save dialog.
        Consignments(New Dialogs().Form(Of SiteForm)(
            Sub(f)
                f.Consignment1.Text = "Changed"
                f.FinishedButton.PerformClick()
            End Sub).Form(Of SiteYesNo)(Sub(f) f.NoButton.PerformClick()))
        Assert.Equal("Drum A", SiteContents(5).strConsignment)
        Assert.Equal(2, File.ReadAllLines("edited.sit").Length)
    End Sub

    <Fact>
    Public Sub FinishedShowsOnlyTheFirstFailingCheck()
        OpenSite(Main, "Drum A,0,5,01-02-06,,2,0")
        Dim Cases As New Dictionary(Of String, String) From {
            {"A consignment too long,5,,", "The Consignment Description must not contain more than 20 characters."},
            {"Drum B,abc,,", "Quantity must contain a valid number or be left blank."},
            {"Drum B,1234567890.12,,", "Quantity must not contain more than 12 digits, including the decimal point."},
            {"Drum B,5,32-01-06,", "Date must be in the dd-mm-yy format or be left blank."},
            {"Drum B,5,,01-01-06", "If a Date-Out is specified there has to be a corresponding Date-In."},
            {"Drum B,5,02-01-06,01-01-06", "The Date-Out can not be before the Date-In."},
            {"Drum;B,5,,", "The Consignment Description must not contain comma's."},
            {",5,,", "A Substance Description must be given if another value has been entered."},
            {"A consignment too long,abc,32-01-06,", "The Consignment Description must not contain more than 20 characters."}}
        For Each Check As KeyValuePair(Of String, String) In Cases
            ' A semicolon stands for a comma in the description, since the key itself is split on
            ' commas.
            Dim Row As String() = Check.Key.Split(","c)
            ' Yes brings the single error message, the form stays open, and a second Finished
            ' answered No drops the edits.
            Dim Answers As Dialogs = Consignments(New Dialogs().Form(Of SiteForm)(
                Sub(f)
                    f.Consignment2.Text = Row(0).Replace(";", ",")
                    f.Quantity2.Text = Row(1)
                    f.DateIn2.Text = Row(2)
                    f.DateOut2.Text = Row(3)
                    f.FinishedButton.PerformClick()
                End Sub).Form(Of SiteYesNo)(Sub(f) f.YesButton.PerformClick()).Message().Form(Of SiteForm)(
                Sub(f) f.FinishedButton.PerformClick()).Form(Of SiteYesNo)(Sub(f) f.NoButton.PerformClick()))
            ' The last case breaks three rules, yet only the length message appears; one message
            ' per case shows checking stops at the first failure.
            Assert.Equal({Check.Value}, Answers.Messages)
        Next
        ' No case reached a save, so the opened file is untouched.
        Assert.Equal({"Drum A,0,5,01-02-06,,2,0"}, File.ReadAllLines("test.sit"))
    End Sub

End Class
