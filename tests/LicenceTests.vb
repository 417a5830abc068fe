''' <summary>
''' Checks the licence reminder that opens before the main window. StartAfter gives a fresh folder
''' an encrypted Control.dat that records a chosen number of earlier runs, then ShowMain shows Form1
''' and passes the modal reminder to the given action. The tests check the ordinal wording and the
''' rewritten run count, that the Key button's form refuses an empty or malformed key without
''' touching Control.dat, and that Purchase shows the browser and prints the payment address while
''' every picture loads. Each test creates and disposes its own Form1.
''' </summary>
Public Class LicenceTests

    ''' <summary>Starts the program with Control.dat holding the given number of earlier runs.</summary>
    Private Shared Function StartAfter(ByVal Runs As Integer, ByVal Answer As Action(Of Licence)) As Form1
        FreshFolder()
        ' Decrypted, this line splits on dots into the text up to "version 1", the run count and
        ' an empty tail, and RunCount reads the middle part; for Runs 3 that part is "3".
        File.WriteAllText("Control.dat", """" & EncryptString("This is the control file for the Hazard Tracking System, version 1." & Runs & ".") & """" & vbCrLf)
        Return ShowMain(Answer)
    End Function

    <Fact>
    Public Sub ReminderNamesTheRunAndItsReturnButtonLeadsToTheMainWindow()
        ' Each key is the run about to start, so StartAfter records one less. The start itself
        ' adds one, and the RunCount check confirms it.
        For Each Run As KeyValuePair(Of Integer, String) In New Dictionary(Of Integer, String) From {
                {1, "This is the first time you have run"}, {2, "for the 2nd time."}, {3, "for the 3rd time."},
                {4, "for the 4th time."}, {12, "for the 12th time."}, {21, "for the 21st time."}}
            Dim Shown As String = Nothing
            Dim Main As Form1 = StartAfter(Run.Key - 1, Sub(f)
                                                            Shown = f.Instruction2.Text
                                                            f.ReturnBack.PerformClick()
                                                        End Sub)
            Assert.Contains(Run.Value, Shown)
            Assert.True(Main.Visible)
            Assert.True(Main.Key.Visible)
            Assert.Equal(CStr(Run.Key), RunCount())
            Main.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub KeyButtonSaysHowManyRunsSoFarAndRefusesAWrongKey()
        ' Four earlier runs plus this start make five, the count the Key form reports.
        Dim Main As Form1 = StartAfter(4, Sub(f) f.ReturnBack.PerformClick())
        Dim Before As String = File.ReadAllText("Control.dat")
        Dim Shown As String = Nothing
        Dim Errors As New List(Of String)
        Using Answers As New Dialogs
            Answers.Form(Of Licence)(Sub(f)
                                         Shown = f.Instruction2.Text
                                         ' The first submit has an empty key and the second a
                                         ' malformed one. Both set the same error and leave the
                                         ' form open.
                                         f.SubmitButton.PerformClick()
                                         Errors.Add(f.ErrorLabel.Text)
                                         f.KeyCode.Text = "not-a-key"
                                         f.SubmitButton.PerformClick()
                                         Errors.Add(f.ErrorLabel.Text)
                                         Errors.Add(CStr(f.Visible))
                                         f.ReturnBack.PerformClick()
                                     End Sub)
            Main.Key.PerformClick()
        End Using
        Assert.Contains("So far you have run the Hazard Tracking System 5 times.", Shown)
        Assert.Equal({"Sorry, but that is not a valid Licence Key.", "Sorry, but that is not a valid Licence Key.", "True"}, Errors)
        ' A refused key neither rewrites Control.dat nor sets ValidLicence.
        Assert.Equal(Before, File.ReadAllText("Control.dat"))
        Assert.False(ValidLicence)
        Assert.True(Main.Key.Visible)
        Main.Dispose()
    End Sub

    <Fact>
    Public Sub PurchaseOpensTheBrowserOnThePaymentPageAndThePicturesLoad()
        Dim Browser As SHDocVw.InternetExplorer = Nothing
        Dim Pictures As New List(Of Object)
        Dim Output As New StringWriter
        Dim Standard As TextWriter = System.Console.Out
        ' The payment address is looked for in standard output, so output is captured here and
        ' restored in Finally even if starting throws.
        System.Console.SetOut(Output)
        Try
            Dim Main As Form1 = StartAfter(0, Sub(f)
                                                  Pictures.Add(f.Icon)
                                                  Pictures.Add(f.Purchase.Image)
                                                  f.Purchase.PerformClick()
                                                  Browser = f.Explorer
                                                  f.ReturnBack.PerformClick()
                                              End Sub)
            Pictures.Add(Main.Key.Image)
            Pictures.Add(Main.PictureBox1.BackgroundImage)
            Main.Dispose()
        Finally
            System.Console.SetOut(Standard)
        End Try
        Assert.True(Browser.Visible)
        Assert.Contains("http://www.paypal.com/", Output.ToString())
        Assert.DoesNotContain(Nothing, Pictures)
    End Sub

End Class
