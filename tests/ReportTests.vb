''' <summary>The four report forms, each opened after a real calculation, saved and printed.</summary>
Public Class ReportTests
    Implements IDisposable

    Private ReadOnly Main As Form1 = Start()
    ''' <summary>
    ''' cups-pdf writes printed jobs into this folder, and Printed polls it.
    ''' </summary>
    Private Shared ReadOnly PdfFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    Public Sub New()
        ' The folder is created up front so that Printed's GetFiles does not throw before the
        ' first job.
        Directory.CreateDirectory(PdfFolder)
        ' The substance file is replaced before the site is opened and calculated.
        File.WriteAllLines("Substance.sub", {"Water,,"})
        ' Toxic 60 is yellow, Oxidising 250 red, Flammable 200 counted under no alert, Flammable 50
        ' under its 2% floor.
        Calculate("Tank Y,0,60,01-01-05,,2,0", "Tank R,0,250,01-01-05,,3,0", "Tank G,0,200,01-01-05,,6,0", "Tank F,0,50,01-01-05,,6,0")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
    End Sub

    Private Sub Calculate(ParamArray Lines As String())
        OpenSite(Main, Lines)
        Main.SiteCalculateHazards.PerformClick()
    End Sub

    ''' <summary>Shows a report through its menu item or button, then saves and prints it from its own
    ''' buttons; returns the screen text, the saved file and the printed pages' text.</summary>
    Private Function Report(Of T As Form)(ByVal Open As Action, ByVal SaveAs As String, ByVal Print As Boolean) As String()
        Dim Shown As String = Nothing
        ' Taken before the report opens, so Printed accepts only PDFs from this job.
        Dim Since As Date = Date.Now
        Using Answers As New Dialogs
            ' Save, Print and Close are pressed in that order from inside the form, which matches
            ' the queue: the report, then the file dialog, then the print dialog.
            Answers.Form(Of T)(Sub(f)
                                   Shown = f.Controls("TextBox1").Text
                                   DirectCast(f.Controls("SaveButton"), Button).PerformClick()
                                   DirectCast(f.Controls("PrintButton"), Button).PerformClick()
                                   DirectCast(f.Controls("Button1"), Button).PerformClick()
                               End Sub).FileName(SaveAs).Print(Print)
            Open()
        End Using
        ' The result always has three entries: screen text, then saved text or Nothing when Save
        ' was cancelled, then printed text or Nothing when printing was cancelled.
        Return {Shown, If(SaveAs Is Nothing, Nothing, File.ReadAllText(SaveAs)), If(Print, Printed(Since), Nothing)}
    End Function

    ''' <summary>Waits for the PDF that cups-pdf writes for a print job sent since the given time and reads its text.</summary>
    Private Shared Function Printed(ByVal Since As Date) As String
        ' Polls for up to 150 × 200 ms, which is 30 seconds.
        For i As Integer = 1 To 150
            Threading.Thread.Sleep(200)
            ' The one-second slack allows for coarse file timestamps. The newest matching PDF is
            ' taken.
            Dim Pdf As FileInfo = New DirectoryInfo(PdfFolder).GetFiles("*.pdf").Where(Function(p) p.LastWriteTime >= Since.AddSeconds(-1)).OrderBy(Function(p) p.LastWriteTime).LastOrDefault()
            If Pdf IsNot Nothing Then
                ' The pause gives the writer time to finish the file before it is read.
                Threading.Thread.Sleep(1000)
                ' With -layout the columns stay aligned, and "-" sends the text to standard
                ' output.
                Dim Run As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & Pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim Text As String = Run.StandardOutput.ReadToEnd()
                Run.WaitForExit()
                ' Deleted so that a later report in the same test cannot pick it up.
                Pdf.Delete()
                Return Text
            End If
        Next
        Throw New TimeoutException("No PDF in " & PdfFolder)
    End Function

    <Fact>
    Public Sub HazardReportShowsSavesAndPrintsTheRegulatedHazards()
        For Each Text As String In Report(Of HazardReport)(AddressOf Main.HazardReport.PerformClick, Path.GetFullPath("hazards.txt"), True)
            ' Screen, file and printout must all match. (?s) lets .* cross lines, so the sections
            ' must appear in this order.
            Assert.Matches("(?s)Regulations 1 - 6.*Toxic.*Tank Y.*Regulations 1 - 14.*Oxidising.*Tank R", Text)
            Assert.DoesNotContain("Flammable", Text)
        Next
    End Sub

    <Fact>
    Public Sub OnSiteReportShowsSavesAndPrintsEveryCountedHazard()
        For Each Text As String In Report(Of OnSiteReport)(AddressOf Main.OnSiteReport.PerformClick, Path.GetFullPath("onsite.txt"), True)
            ' Tank G appears under "not required", and Tank F, below its 2% floor, appears
            ' nowhere.
            Assert.Matches("(?s)not required.*Flammable.*Tank G.*Regulations 1 - 6.*Toxic.*Tank Y.*Regulations 1 - 14.*Oxidising.*Tank R", Text)
            Assert.DoesNotContain("Tank F", Text)
        Next
    End Sub

    <Fact>
    Public Sub YellowAlertShowsSavesAndPrintsOnlyTheYellowHazards()
        For Each Text As String In Report(Of YellowAlertDisplay)(AddressOf Main.YellowAlert.PerformClick, Path.GetFullPath("yellow.txt"), True)
            Assert.Matches("(?s)Toxic.*Tank Y", Text)
            Assert.DoesNotContain("Tank R", Text)
            Assert.DoesNotContain("Tank G", Text)
        Next
    End Sub

    <Fact>
    Public Sub RedAlertShowsSavesAndPrintsOnlyTheRedHazards()
        For Each Text As String In Report(Of RedAlertDisplay)(AddressOf Main.RedAlert.PerformClick, Path.GetFullPath("red.txt"), True)
            Assert.Matches("(?s)Oxidising.*Tank R", Text)
            Assert.DoesNotContain("Tank Y", Text)
            Assert.DoesNotContain("Tank G", Text)
        Next
    End Sub

    <Fact>
    Public Sub LongReportPrintsItsSecondPageAndPrintsAgainFromTheTop()
        ' A hundred tanks, the first 50 with hazard 2 and the rest with hazard 3, reopened on the
        ' same Main, fill more than one printed page.
        Calculate(Enumerable.Range(0, 100).Select(Function(i) "Tank " & i & ",0,5,01-01-05,," & If(i < 50, 2, 3) & ",0").ToArray())
        Dim First As String = Report(Of RedAlertDisplay)(AddressOf Main.RedAlert.PerformClick, Nothing, True)(2)
        Dim Again As String = Report(Of RedAlertDisplay)(AddressOf Main.RedAlert.PerformClick, Nothing, True)(2)
        ' pdftotext separates pages with form feeds, and blank pieces are dropped.
        Dim Pages As String() = First.Split(ControlChars.FormFeed).Where(Function(p) p.Trim() <> "").ToArray()
        Assert.Equal(2, Pages.Length)
        Assert.Matches("(?s)Toxic.*Tank 0 ", Pages(0))
        Assert.Contains("Tank 99", Pages(1))
        ' An identical second print shows that printing starts again from the top.
        Assert.Equal(First, Again)
    End Sub

    <Fact>
    Public Sub CancellingSaveOrPrintWritesAndPrintsNothing()
        Dim Since As Date = Date.Now
        ' Nothing presses Cancel in the file dialog and False presses Cancel in the print dialog.
        Report(Of YellowAlertDisplay)(AddressOf Main.YellowAlert.PerformClick, Nothing, False)
        ' The pause gives any stray print job time to appear before the folder is checked.
        Threading.Thread.Sleep(3000)
        Assert.Empty(Directory.GetFiles(".", "*.txt"))
        Assert.Empty(New DirectoryInfo(PdfFolder).GetFiles("*.pdf").Where(Function(p) p.LastWriteTime >= Since))
    End Sub

End Class
