' A shareware licence dialog that fills its instruction labels from the shared run count AccessNo
' and the LicenceButtonPressed flag, then lets the user enter a licence code or go back. A
' matching code writes an encrypted control file through EncryptString, sets the shared
' ValidLicence flag and closes with OK. Going back also closes with OK, so the caller has to read
' ValidLicence, not the dialog result, to tell the two cases apart. Clicking the purchase image
' opens a separate browser window.
Partial Public Class Licence

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds the browser window made by Purchase_Click; each click replaces it with a new instance.
    ''' </summary>
    Public WithEvents Explorer As SHDocVw.InternetExplorer

    Private Sub LicenceForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set up form
        Icon = New Icon("Licence.ico")
        ' Both the icon and this image load by relative path from the current directory, so a
        ' missing file throws during Load.
        Purchase.Image = Image.FromFile("Purchase.jpg")
        ThanksLabel.Text = "Thank you for your interest in the Hazard Tracking System."
        Instruction1.Text = "The Hazard Tracking System is shareware which means that you will only be able to use it the first twenty" & Chr(10) & "times that it is run. After this it needs to be purchased before you will be able to add any more tournaments."
        'change instruction 2 according to various circumstances
        If AccessNo = 1 Then
            Instruction2.Text = "This is the first time you have run the Hazard Tracking System." & Chr(10) & Chr(10) & "Once you have purchased the Hazard Tracking System you will be sent a Licence Code, via email, which should be entered below: -"
        ElseIf AccessNo <> 1 Then
            ' The flag picks the wording: a count of runs so far, or an ordinal for the run about
            ' to start.
            If LicenceButtonPressed = True Then
                Instruction2.Text = "So far you have run the Hazard Tracking System " & Convert.ToString(AccessNo) & " times." & Chr(10) & Chr(10) & "Once you have purchased the Hazard Tracking System you will be sent " & "a Licence Code, via email, which should be entered below: -"
            Else
                Dim SpecialEnding As String
                ' Eleven to thirteen take "th" even though their last digits are 1 to 3.
                If AccessNo = 11 Or AccessNo = 12 Or AccessNo = 13 Then
                    SpecialEnding = "th"
                Else
                    SpecialEnding = Convert.ToString(AccessNo)
                    If SpecialEnding.Length > 1 Then
                        ' Keeps only the last digit, so 22 becomes "2" and then "nd", and 101
                        ' becomes "1" and then "st".
                        SpecialEnding = SpecialEnding.Remove(0, SpecialEnding.Length - 1)
                    End If
                    If SpecialEnding = "1" Then
                        SpecialEnding = "st"
                    ElseIf SpecialEnding = "2" Then
                        SpecialEnding = "nd"
                    ElseIf SpecialEnding = "3" Then
                        SpecialEnding = "rd"
                    Else : SpecialEnding = "th"
                    End If
                End If
                Dim AccessString As String = Convert.ToString(AccessNo) & SpecialEnding
                Instruction2.Text = "You are about to run the Hazard Tracking System for the " & AccessString & " time." & Chr(10) & Chr(10) & "Once you have purchased the Hazard Tracking System " & "you will be sent a Licence Code, via email, which should be entered below: -"
            End If
        End If
        'instruction 3 to 5 also vary according to circumstance
        Instruction3.Text = "To purchase the Hazard Tracking System you will need a PayPal account, see www.paypal.com for details. From your PayPal account, please pay £10 to sales@shareware-vendor.example."
        Instruction4.Text = "If this is a problem, please email support@shareware-vendor.example so that an alternative payment method can be found."
        Instruction5.Text = "Please press the button below to go to the Hazard Tracking System: -"
    End Sub

    Private Sub SubmitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubmitButton.Click
        'check validity and if valid change file
        If KeyCode.Text <> "v4dnq2" Then
            ErrorLabel.Text = "Sorry, but that is not a valid Licence Key."
        Else
            'make control file and check
            FileOpen(1, "Control.dat", OpenMode.Output)
            ' Output mode replaces any existing control file, and only the encrypted form of this
            ' text is stored.
            Dim writeString As String = "This is the control file for the Hazard Tracking System, version 1.v4dnq2."
            ' WriteLine puts the value in quotes, so whatever reads the file back has to expect
            ' that format.
            WriteLine(1, EncryptString(writeString))
            FileClose(1)
            ' The shared flag, not the OK result, is what shows the licence was accepted.
            ValidLicence = True
            DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub Purchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Purchase.Click
        'define new explorer, show and navigate
        Explorer = New SHDocVw.InternetExplorer
        Explorer.Visible = True
        ' The new window opens the payment site's home page, and this form stays open.
        Explorer.Navigate("http://www.paypal.com/")
    End Sub

    ''' <summary>
    ''' Leaves ValidLicence as it was, so the application carries on unlicensed.
    ''' </summary>
    Private Sub ReturnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnBack.Click
        'return allowing access to the application
        DialogResult = DialogResult.OK
    End Sub
End Class
