' Shows one page of fifteen records from the shared SiteContents collection, copying seven fields
' of each record into a matching row of controls on the form. The StartRow field picks the first
' record on the page, so a caller changes pages by setting StartRow and then calling
' DisplaySitePage again. The consignment, quantity and date columns take the stored values as
' text. The substance, hazard and regulation columns treat the stored value as an item position in
' their lists.
Partial Public Class SiteForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Control row n (1 to 15) shows record StartRow + n - 1. With StartRow = 30, row 1 shows
    ''' record 30 and row 15 shows record 44. The method only reads SiteContents and never writes
    ''' back, so edits made in the controls are not stored by this method. SiteContents must have an
    ''' element at StartRow + 14, or the index lookup fails partway through and the page is left
    ''' part filled.
    ''' </summary>
    Private Sub DisplaySitePage()
        ' Each consignment text box is overwritten for every row, so a page with fewer real
        ' records still replaces all fifteen boxes with whatever the trailing elements hold.
        Consignment1.Text = SiteContents(StartRow).strConsignment
        Consignment2.Text = SiteContents(StartRow + 1).strConsignment
        Consignment3.Text = SiteContents(StartRow + 2).strConsignment
        Consignment4.Text = SiteContents(StartRow + 3).strConsignment
        Consignment5.Text = SiteContents(StartRow + 4).strConsignment
        Consignment6.Text = SiteContents(StartRow + 5).strConsignment
        Consignment7.Text = SiteContents(StartRow + 6).strConsignment
        Consignment8.Text = SiteContents(StartRow + 7).strConsignment
        Consignment9.Text = SiteContents(StartRow + 8).strConsignment
        Consignment10.Text = SiteContents(StartRow + 9).strConsignment
        Consignment11.Text = SiteContents(StartRow + 10).strConsignment
        Consignment12.Text = SiteContents(StartRow + 11).strConsignment
        Consignment13.Text = SiteContents(StartRow + 12).strConsignment
        Consignment14.Text = SiteContents(StartRow + 13).strConsignment
        Consignment15.Text = SiteContents(StartRow + 14).strConsignment

        ' SelectedIndex takes an Integer, so the stored value must convert to a whole number that
        ' picks a position in the substance list. For a list control, -1 clears the selection, and
        ' any value outside -1 to the item count minus one raises an exception. That leaves the
        ' rest of the page unfilled.
        Substance1.SelectedIndex = SiteContents(StartRow).strChemical
        Substance2.SelectedIndex = SiteContents(StartRow + 1).strChemical
        Substance3.SelectedIndex = SiteContents(StartRow + 2).strChemical
        Substance4.SelectedIndex = SiteContents(StartRow + 3).strChemical
        Substance5.SelectedIndex = SiteContents(StartRow + 4).strChemical
        Substance6.SelectedIndex = SiteContents(StartRow + 5).strChemical
        Substance7.SelectedIndex = SiteContents(StartRow + 6).strChemical
        Substance8.SelectedIndex = SiteContents(StartRow + 7).strChemical
        Substance9.SelectedIndex = SiteContents(StartRow + 8).strChemical
        Substance10.SelectedIndex = SiteContents(StartRow + 9).strChemical
        Substance11.SelectedIndex = SiteContents(StartRow + 10).strChemical
        Substance12.SelectedIndex = SiteContents(StartRow + 11).strChemical
        Substance13.SelectedIndex = SiteContents(StartRow + 12).strChemical
        Substance14.SelectedIndex = SiteContents(StartRow + 13).strChemical
        Substance15.SelectedIndex = SiteContents(StartRow + 14).strChemical

        ' Quantity is shown exactly as stored, with no formatting, unit handling or numeric check.
        Quantity1.Text = SiteContents(StartRow).strQuantity
        Quantity2.Text = SiteContents(StartRow + 1).strQuantity
        Quantity3.Text = SiteContents(StartRow + 2).strQuantity
        Quantity4.Text = SiteContents(StartRow + 3).strQuantity
        Quantity5.Text = SiteContents(StartRow + 4).strQuantity
        Quantity6.Text = SiteContents(StartRow + 5).strQuantity
        Quantity7.Text = SiteContents(StartRow + 6).strQuantity
        Quantity8.Text = SiteContents(StartRow + 7).strQuantity
        Quantity9.Text = SiteContents(StartRow + 8).strQuantity
        Quantity10.Text = SiteContents(StartRow + 9).strQuantity
        Quantity11.Text = SiteContents(StartRow + 10).strQuantity
        Quantity12.Text = SiteContents(StartRow + 11).strQuantity
        Quantity13.Text = SiteContents(StartRow + 12).strQuantity
        Quantity14.Text = SiteContents(StartRow + 13).strQuantity
        Quantity15.Text = SiteContents(StartRow + 14).strQuantity

        ' Dates in are text, so they appear in whatever form they were saved in, and nothing here
        ' parses or checks them.
        DateIn1.Text = SiteContents(StartRow).strDateIn
        DateIn2.Text = SiteContents(StartRow + 1).strDateIn
        DateIn3.Text = SiteContents(StartRow + 2).strDateIn
        DateIn4.Text = SiteContents(StartRow + 3).strDateIn
        DateIn5.Text = SiteContents(StartRow + 4).strDateIn
        DateIn6.Text = SiteContents(StartRow + 5).strDateIn
        DateIn7.Text = SiteContents(StartRow + 6).strDateIn
        DateIn8.Text = SiteContents(StartRow + 7).strDateIn
        DateIn9.Text = SiteContents(StartRow + 8).strDateIn
        DateIn10.Text = SiteContents(StartRow + 9).strDateIn
        DateIn11.Text = SiteContents(StartRow + 10).strDateIn
        DateIn12.Text = SiteContents(StartRow + 11).strDateIn
        DateIn13.Text = SiteContents(StartRow + 12).strDateIn
        DateIn14.Text = SiteContents(StartRow + 13).strDateIn
        DateIn15.Text = SiteContents(StartRow + 14).strDateIn

        ' Dates out follow the same text rule. An empty stored value simply shows an empty box.
        DateOut1.Text = SiteContents(StartRow).strDateOut
        DateOut2.Text = SiteContents(StartRow + 1).strDateOut
        DateOut3.Text = SiteContents(StartRow + 2).strDateOut
        DateOut4.Text = SiteContents(StartRow + 3).strDateOut
        DateOut5.Text = SiteContents(StartRow + 4).strDateOut
        DateOut6.Text = SiteContents(StartRow + 5).strDateOut
        DateOut7.Text = SiteContents(StartRow + 6).strDateOut
        DateOut8.Text = SiteContents(StartRow + 7).strDateOut
        DateOut9.Text = SiteContents(StartRow + 8).strDateOut
        DateOut10.Text = SiteContents(StartRow + 9).strDateOut
        DateOut11.Text = SiteContents(StartRow + 10).strDateOut
        DateOut12.Text = SiteContents(StartRow + 11).strDateOut
        DateOut13.Text = SiteContents(StartRow + 12).strDateOut
        DateOut14.Text = SiteContents(StartRow + 13).strDateOut
        DateOut15.Text = SiteContents(StartRow + 14).strDateOut

        ' Hazard uses the same position rule as the substance column, so the order of items in
        ' each hazard list must match the numbers kept in strHazard.
        Hazard1.SelectedIndex = SiteContents(StartRow).strHazard
        Hazard2.SelectedIndex = SiteContents(StartRow + 1).strHazard
        Hazard3.SelectedIndex = SiteContents(StartRow + 2).strHazard
        Hazard4.SelectedIndex = SiteContents(StartRow + 3).strHazard
        Hazard5.SelectedIndex = SiteContents(StartRow + 4).strHazard
        Hazard6.SelectedIndex = SiteContents(StartRow + 5).strHazard
        Hazard7.SelectedIndex = SiteContents(StartRow + 6).strHazard
        Hazard8.SelectedIndex = SiteContents(StartRow + 7).strHazard
        Hazard9.SelectedIndex = SiteContents(StartRow + 8).strHazard
        Hazard10.SelectedIndex = SiteContents(StartRow + 9).strHazard
        Hazard11.SelectedIndex = SiteContents(StartRow + 10).strHazard
        Hazard12.SelectedIndex = SiteContents(StartRow + 11).strHazard
        Hazard13.SelectedIndex = SiteContents(StartRow + 12).strHazard
        Hazard14.SelectedIndex = SiteContents(StartRow + 13).strHazard
        Hazard15.SelectedIndex = SiteContents(StartRow + 14).strHazard

        ' The regulation lists are filled last. Setting SelectedIndex can raise selection change
        ' events as each line runs. A handler that fires here would see every earlier column of
        ' the new page already set, while later regulation boxes still show the previous page.
        Regulations1.SelectedIndex = SiteContents(StartRow).strRegulationApplied
        Regulations2.SelectedIndex = SiteContents(StartRow + 1).strRegulationApplied
        Regulations3.SelectedIndex = SiteContents(StartRow + 2).strRegulationApplied
        Regulations4.SelectedIndex = SiteContents(StartRow + 3).strRegulationApplied
        Regulations5.SelectedIndex = SiteContents(StartRow + 4).strRegulationApplied
        Regulations6.SelectedIndex = SiteContents(StartRow + 5).strRegulationApplied
        Regulations7.SelectedIndex = SiteContents(StartRow + 6).strRegulationApplied
        Regulations8.SelectedIndex = SiteContents(StartRow + 7).strRegulationApplied
        Regulations9.SelectedIndex = SiteContents(StartRow + 8).strRegulationApplied
        Regulations10.SelectedIndex = SiteContents(StartRow + 9).strRegulationApplied
        Regulations11.SelectedIndex = SiteContents(StartRow + 10).strRegulationApplied
        Regulations12.SelectedIndex = SiteContents(StartRow + 11).strRegulationApplied
        Regulations13.SelectedIndex = SiteContents(StartRow + 12).strRegulationApplied
        Regulations14.SelectedIndex = SiteContents(StartRow + 13).strRegulationApplied
        Regulations15.SelectedIndex = SiteContents(StartRow + 14).strRegulationApplied

    End Sub

End Class
