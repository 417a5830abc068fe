''' <summary>
''' Shows a fixed, hand-formatted explanation of how hazard categories, their two limit tiers and
''' the counting rules decide the site alerts, and closes on its button. The Load handler builds all
''' of the text in one concatenation, using CR-LF line breaks and tab-separated columns, then moves
''' the caret to the start. No value is read from data, so the numbers shown must be kept in step by
''' hand with the calculation they describe. The button only sets DialogResult, which returns OK to
''' whatever code opened the form.
''' </summary>
Public Class HelpRegulations

    ''' <summary>
    ''' Runs once as the form loads, so the text is in place before the form first shows.
    ''' </summary>
    Private Sub HelpRegulations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These local names shadow the Visual Basic constants of the same name but hold the same
        ' characters, so the long expression below reads as usual.
        Dim vbCrLf As String = ControlChars.CrLf
        ' The number of tabs after each category name differs with the name's length so that the
        ' two limit columns line up, and renaming a category may need a different number of tabs.
        Dim vbTab As String = ControlChars.Tab

        ' The limits below are the ones SiteCalculateHazards_Click in Form1 gives each category.
        TextBox1.Text = "The Hazard Tracking System applies the Control of Major Accident Hazards Regulations 1999 as follows." & vbCrLf & vbCrLf & _
            "Regulations 1 - 6 are required when the lower limits are passed (yellow alert), and Regulations 1 - 14 when the upper limits are passed (red alert)." & vbCrLf & vbCrLf & _
            "Hazard category" & vbTab & vbTab & vbTab & vbTab & "Regulations 1 - 6" & vbTab & "Regulations 1 - 14" & vbCrLf & _
            "Very Toxic" & vbTab & vbTab & vbTab & vbTab & "5" & vbTab & vbTab & "20" & vbCrLf & _
            "Toxic" & vbTab & vbTab & vbTab & vbTab & vbTab & "50" & vbTab & vbTab & "200" & vbCrLf & _
            "Oxidising" & vbTab & vbTab & vbTab & vbTab & "50" & vbTab & vbTab & "200" & vbCrLf & _
            "Explosive, Notes 2(a)" & vbTab & vbTab & vbTab & "50" & vbTab & vbTab & "200" & vbCrLf & _
            "Explosive, Notes 2(b)" & vbTab & vbTab & vbTab & "10" & vbTab & vbTab & "50" & vbCrLf & _
            "Flammable" & vbTab & vbTab & vbTab & vbTab & "5000" & vbTab & vbTab & "50000" & vbCrLf & _
            "Highly Flammable, Notes 3(b)(i)" & vbTab & vbTab & "50" & vbTab & vbTab & "200" & vbCrLf & _
            "Highly Flammable, Notes 3(b)(ii)" & vbTab & vbTab & "5000" & vbTab & vbTab & "50000" & vbCrLf & _
            "Extremely Flammable" & vbTab & vbTab & vbTab & "10" & vbTab & vbTab & "50" & vbCrLf & _
            "Very toxic to aquatic organisms" & vbTab & vbTab & "200" & vbTab & vbTab & "500" & vbCrLf & _
            "Long-term effects on aquatic organisms" & vbTab & "500" & vbTab & vbTab & "2000" & vbCrLf & _
            "Acts violently with water" & vbTab & vbTab & vbTab & "100" & vbTab & vbTab & "500" & vbCrLf & _
            "Lets off toxic gas with water" & vbTab & vbTab & "50" & vbTab & vbTab & "200" & vbCrLf & vbCrLf & _
            "Every consignment is counted under the hazard category chosen for it. A substance given its own two limits in the Substances list is also counted against those limits." & vbCrLf & vbCrLf & _
            "A consignment counts while it has no Date Out, or a Date Out later than today. A consignment of 2% of a limit or less is not counted against that limit. " & _
            "A consignment whose Regulations Applied is Regulations 1-6 counts only against the upper limits, and one with Regulations 1-14 is not counted." & vbCrLf & vbCrLf & _
            "For each category and substance, the quantity of each counted consignment is divided by the limit and the results are added. An alert is raised when that sum passes 1." & vbCrLf & vbCrLf & _
            "When no single category or substance raises an alert, two groups are checked: Very Toxic, Toxic and Very toxic to aquatic organisms; and Oxidising, both Explosive, Flammable, both Highly Flammable and Extremely Flammable. " & _
            "The sums of a group's categories are added, and an alert is raised for the group when that passes 1."
        ' Puts the caret at the start so the text shows from its first line.
        TextBox1.Select(0, 0)
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the form when it is shown with ShowDialog, and the caller
    ''' receives OK.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DialogResult = DialogResult.OK
    End Sub

End Class
