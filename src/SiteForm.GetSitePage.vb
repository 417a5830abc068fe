' Copies one page of fifteen on-screen rows of entry controls back into the shared SiteContents
' array, starting at the record index held in StartRow. Each control row, numbered 1 to 15, maps
' to record StartRow plus the row number minus one. Each of a row's seven fields is written only
' when it differs from what the record already holds. Any such write raises SiteFileChanged, which
' this code sets but never clears, so the flag stays raised across calls until other code resets
' it. StartRow and SiteContents must be set up before the call so that all fifteen target records
' exist.
Partial Public Class SiteForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Compares and writes each of the 105 fields (15 rows times 7 fields): the stored string is
    ''' compared with the control's current value, and only when they differ is the value written
    ''' and the flag raised. Both statements after the colon sit inside a single-line If, so the
    ''' flag assignment belongs to the Then branch and is skipped when the values match. Calling it
    ''' twice with no edits in between leaves SiteFileChanged unchanged by the second call. Records
    ''' outside StartRow to StartRow + 14 are never read or touched.
    ''' </summary>
    Private Sub GetSitePage()
        ' Row 1 maps to SiteContents(StartRow). Text boxes are copied as raw Text, neither parsed
        ' nor trimmed, so a trailing space counts as a change. In Visual Basic a Nothing string
        ' and an empty string compare equal, so a record field that is Nothing beside an empty box
        ' is neither flagged nor overwritten and stays Nothing.
        If SiteContents(StartRow).strConsignment <> Consignment1.Text Then SiteContents(StartRow).strConsignment = Consignment1.Text : SiteFileChanged = True
        ' List-style controls are stored as the position of the selection converted with CStr, not
        ' as the item's text: choosing the third entry gives SelectedIndex 2 and stores "2", and
        ' with nothing selected SelectedIndex is -1 and "-1" is stored. Reordering or inserting
        ' items in the Substance list therefore changes which item the indexes already held in
        ' SiteContents refer to.
        If SiteContents(StartRow).strChemical <> CStr(Substance1.SelectedIndex) Then SiteContents(StartRow).strChemical = CStr(Substance1.SelectedIndex) : SiteFileChanged = True
        ' Quantity is copied as text with no numeric check, so "10" and "10.0" are distinct values
        ' and switching between them marks the file changed.
        If SiteContents(StartRow).strQuantity <> Quantity1.Text Then SiteContents(StartRow).strQuantity = Quantity1.Text : SiteFileChanged = True
        ' Dates go in as whatever text the control shows, with no parsing, so "1/2" and "01/02"
        ' are different strings, and replacing one with the other raises the flag even when both
        ' mean the same day.
        If SiteContents(StartRow).strDateIn <> DateIn1.Text Then SiteContents(StartRow).strDateIn = DateIn1.Text : SiteFileChanged = True
        If SiteContents(StartRow).strDateOut <> DateOut1.Text Then SiteContents(StartRow).strDateOut = DateOut1.Text : SiteFileChanged = True
        ' Hazard follows the same index-as-string rule as Substance; the comparison is between
        ' strings, so a stored "2" matches SelectedIndex 2 and no write happens.
        If SiteContents(StartRow).strHazard <> CStr(Hazard1.SelectedIndex) Then SiteContents(StartRow).strHazard = CStr(Hazard1.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow).strRegulationApplied <> CStr(Regulations1.SelectedIndex) Then SiteContents(StartRow).strRegulationApplied = CStr(Regulations1.SelectedIndex) : SiteFileChanged = True

        ' Row 2 repeats the same seven checks against SiteContents(StartRow + 1). Each later row
        ' adds one to the offset, so control suffix n pairs with offset n - 1. A new field has to
        ' be added to all fifteen rows with the matching suffix and offset, or the rows that lack
        ' it will not copy it.
        If SiteContents(StartRow + 1).strConsignment <> Consignment2.Text Then SiteContents(StartRow + 1).strConsignment = Consignment2.Text : SiteFileChanged = True
        If SiteContents(StartRow + 1).strChemical <> CStr(Substance2.SelectedIndex) Then SiteContents(StartRow + 1).strChemical = CStr(Substance2.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 1).strQuantity <> Quantity2.Text Then SiteContents(StartRow + 1).strQuantity = Quantity2.Text : SiteFileChanged = True
        If SiteContents(StartRow + 1).strDateIn <> DateIn2.Text Then SiteContents(StartRow + 1).strDateIn = DateIn2.Text : SiteFileChanged = True
        If SiteContents(StartRow + 1).strDateOut <> DateOut2.Text Then SiteContents(StartRow + 1).strDateOut = DateOut2.Text : SiteFileChanged = True
        If SiteContents(StartRow + 1).strHazard <> CStr(Hazard2.SelectedIndex) Then SiteContents(StartRow + 1).strHazard = CStr(Hazard2.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 1).strRegulationApplied <> CStr(Regulations2.SelectedIndex) Then SiteContents(StartRow + 1).strRegulationApplied = CStr(Regulations2.SelectedIndex) : SiteFileChanged = True

        ' Row 3, offset 2. With StartRow = 30 this writes record 32. Each row is checked on its
        ' own, so a change here raises the flag even if rows 1 and 2 were untouched.
        If SiteContents(StartRow + 2).strConsignment <> Consignment3.Text Then SiteContents(StartRow + 2).strConsignment = Consignment3.Text : SiteFileChanged = True
        If SiteContents(StartRow + 2).strChemical <> CStr(Substance3.SelectedIndex) Then SiteContents(StartRow + 2).strChemical = CStr(Substance3.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 2).strQuantity <> Quantity3.Text Then SiteContents(StartRow + 2).strQuantity = Quantity3.Text : SiteFileChanged = True
        If SiteContents(StartRow + 2).strDateIn <> DateIn3.Text Then SiteContents(StartRow + 2).strDateIn = DateIn3.Text : SiteFileChanged = True
        If SiteContents(StartRow + 2).strDateOut <> DateOut3.Text Then SiteContents(StartRow + 2).strDateOut = DateOut3.Text : SiteFileChanged = True
        If SiteContents(StartRow + 2).strHazard <> CStr(Hazard3.SelectedIndex) Then SiteContents(StartRow + 2).strHazard = CStr(Hazard3.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 2).strRegulationApplied <> CStr(Regulations3.SelectedIndex) Then SiteContents(StartRow + 2).strRegulationApplied = CStr(Regulations3.SelectedIndex) : SiteFileChanged = True

        ' Row 4, offset 3. The offsets are fixed literals, not a loop variable, so a page spans
        ' exactly fifteen records however many of them hold data. Rows that look empty still have
        ' their control values compared and, if different, written into their records.
        If SiteContents(StartRow + 3).strConsignment <> Consignment4.Text Then SiteContents(StartRow + 3).strConsignment = Consignment4.Text : SiteFileChanged = True
        If SiteContents(StartRow + 3).strChemical <> CStr(Substance4.SelectedIndex) Then SiteContents(StartRow + 3).strChemical = CStr(Substance4.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 3).strQuantity <> Quantity4.Text Then SiteContents(StartRow + 3).strQuantity = Quantity4.Text : SiteFileChanged = True
        If SiteContents(StartRow + 3).strDateIn <> DateIn4.Text Then SiteContents(StartRow + 3).strDateIn = DateIn4.Text : SiteFileChanged = True
        If SiteContents(StartRow + 3).strDateOut <> DateOut4.Text Then SiteContents(StartRow + 3).strDateOut = DateOut4.Text : SiteFileChanged = True
        If SiteContents(StartRow + 3).strHazard <> CStr(Hazard4.SelectedIndex) Then SiteContents(StartRow + 3).strHazard = CStr(Hazard4.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 3).strRegulationApplied <> CStr(Regulations4.SelectedIndex) Then SiteContents(StartRow + 3).strRegulationApplied = CStr(Regulations4.SelectedIndex) : SiteFileChanged = True

        ' Row 5, offset 4. Checks run in row order and, within a row, in the order consignment,
        ' substance, quantity, date in, date out, hazard, regulations. The order does not change
        ' the final values, because each field is written only from its own control.
        If SiteContents(StartRow + 4).strConsignment <> Consignment5.Text Then SiteContents(StartRow + 4).strConsignment = Consignment5.Text : SiteFileChanged = True
        If SiteContents(StartRow + 4).strChemical <> CStr(Substance5.SelectedIndex) Then SiteContents(StartRow + 4).strChemical = CStr(Substance5.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 4).strQuantity <> Quantity5.Text Then SiteContents(StartRow + 4).strQuantity = Quantity5.Text : SiteFileChanged = True
        If SiteContents(StartRow + 4).strDateIn <> DateIn5.Text Then SiteContents(StartRow + 4).strDateIn = DateIn5.Text : SiteFileChanged = True
        If SiteContents(StartRow + 4).strDateOut <> DateOut5.Text Then SiteContents(StartRow + 4).strDateOut = DateOut5.Text : SiteFileChanged = True
        If SiteContents(StartRow + 4).strHazard <> CStr(Hazard5.SelectedIndex) Then SiteContents(StartRow + 4).strHazard = CStr(Hazard5.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 4).strRegulationApplied <> CStr(Regulations5.SelectedIndex) Then SiteContents(StartRow + 4).strRegulationApplied = CStr(Regulations5.SelectedIndex) : SiteFileChanged = True

        ' Row 6, offset 5. If StartRow + 5 lies beyond the end of SiteContents, this access fails
        ' with an exception. Rows 1 to 5 then keep the values already written, and SiteFileChanged
        ' may already be True.
        If SiteContents(StartRow + 5).strConsignment <> Consignment6.Text Then SiteContents(StartRow + 5).strConsignment = Consignment6.Text : SiteFileChanged = True
        If SiteContents(StartRow + 5).strChemical <> CStr(Substance6.SelectedIndex) Then SiteContents(StartRow + 5).strChemical = CStr(Substance6.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 5).strQuantity <> Quantity6.Text Then SiteContents(StartRow + 5).strQuantity = Quantity6.Text : SiteFileChanged = True
        If SiteContents(StartRow + 5).strDateIn <> DateIn6.Text Then SiteContents(StartRow + 5).strDateIn = DateIn6.Text : SiteFileChanged = True
        If SiteContents(StartRow + 5).strDateOut <> DateOut6.Text Then SiteContents(StartRow + 5).strDateOut = DateOut6.Text : SiteFileChanged = True
        If SiteContents(StartRow + 5).strHazard <> CStr(Hazard6.SelectedIndex) Then SiteContents(StartRow + 5).strHazard = CStr(Hazard6.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 5).strRegulationApplied <> CStr(Regulations6.SelectedIndex) Then SiteContents(StartRow + 5).strRegulationApplied = CStr(Regulations6.SelectedIndex) : SiteFileChanged = True

        If SiteContents(StartRow + 6).strConsignment <> Consignment7.Text Then SiteContents(StartRow + 6).strConsignment = Consignment7.Text : SiteFileChanged = True
        If SiteContents(StartRow + 6).strChemical <> CStr(Substance7.SelectedIndex) Then SiteContents(StartRow + 6).strChemical = CStr(Substance7.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 6).strQuantity <> Quantity7.Text Then SiteContents(StartRow + 6).strQuantity = Quantity7.Text : SiteFileChanged = True
        If SiteContents(StartRow + 6).strDateIn <> DateIn7.Text Then SiteContents(StartRow + 6).strDateIn = DateIn7.Text : SiteFileChanged = True
        If SiteContents(StartRow + 6).strDateOut <> DateOut7.Text Then SiteContents(StartRow + 6).strDateOut = DateOut7.Text : SiteFileChanged = True
        ' Hazard7 is read as SelectedIndex. If its list has lost its selection, "-1" replaces any
        ' index previously stored for this record and the flag goes up.
        If SiteContents(StartRow + 6).strHazard <> CStr(Hazard7.SelectedIndex) Then SiteContents(StartRow + 6).strHazard = CStr(Hazard7.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 6).strRegulationApplied <> CStr(Regulations7.SelectedIndex) Then SiteContents(StartRow + 6).strRegulationApplied = CStr(Regulations7.SelectedIndex) : SiteFileChanged = True

        ' Row 8, offset 7, is the middle of the page: with StartRow = 0 it writes record 7, and
        ' with StartRow = 15 record 22.
        If SiteContents(StartRow + 7).strConsignment <> Consignment8.Text Then SiteContents(StartRow + 7).strConsignment = Consignment8.Text : SiteFileChanged = True
        If SiteContents(StartRow + 7).strChemical <> CStr(Substance8.SelectedIndex) Then SiteContents(StartRow + 7).strChemical = CStr(Substance8.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 7).strQuantity <> Quantity8.Text Then SiteContents(StartRow + 7).strQuantity = Quantity8.Text : SiteFileChanged = True
        If SiteContents(StartRow + 7).strDateIn <> DateIn8.Text Then SiteContents(StartRow + 7).strDateIn = DateIn8.Text : SiteFileChanged = True
        If SiteContents(StartRow + 7).strDateOut <> DateOut8.Text Then SiteContents(StartRow + 7).strDateOut = DateOut8.Text : SiteFileChanged = True
        If SiteContents(StartRow + 7).strHazard <> CStr(Hazard8.SelectedIndex) Then SiteContents(StartRow + 7).strHazard = CStr(Hazard8.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 7).strRegulationApplied <> CStr(Regulations8.SelectedIndex) Then SiteContents(StartRow + 7).strRegulationApplied = CStr(Regulations8.SelectedIndex) : SiteFileChanged = True

        ' Row 9, offset 8. The comparison uses the Visual Basic string <> operator, so whether
        ' upper and lower case count as different depends on the project's Option Compare setting.
        ' Under the default binary compare, "abc" and "ABC" differ and the new text would be
        ' written.
        If SiteContents(StartRow + 8).strConsignment <> Consignment9.Text Then SiteContents(StartRow + 8).strConsignment = Consignment9.Text : SiteFileChanged = True
        If SiteContents(StartRow + 8).strChemical <> CStr(Substance9.SelectedIndex) Then SiteContents(StartRow + 8).strChemical = CStr(Substance9.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 8).strQuantity <> Quantity9.Text Then SiteContents(StartRow + 8).strQuantity = Quantity9.Text : SiteFileChanged = True
        If SiteContents(StartRow + 8).strDateIn <> DateIn9.Text Then SiteContents(StartRow + 8).strDateIn = DateIn9.Text : SiteFileChanged = True
        If SiteContents(StartRow + 8).strDateOut <> DateOut9.Text Then SiteContents(StartRow + 8).strDateOut = DateOut9.Text : SiteFileChanged = True
        If SiteContents(StartRow + 8).strHazard <> CStr(Hazard9.SelectedIndex) Then SiteContents(StartRow + 8).strHazard = CStr(Hazard9.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 8).strRegulationApplied <> CStr(Regulations9.SelectedIndex) Then SiteContents(StartRow + 8).strRegulationApplied = CStr(Regulations9.SelectedIndex) : SiteFileChanged = True

        ' Row 10, offset 9. From here the control suffixes have two digits, and each must still
        ' pair with the offset one lower.
        If SiteContents(StartRow + 9).strConsignment <> Consignment10.Text Then SiteContents(StartRow + 9).strConsignment = Consignment10.Text : SiteFileChanged = True
        If SiteContents(StartRow + 9).strChemical <> CStr(Substance10.SelectedIndex) Then SiteContents(StartRow + 9).strChemical = CStr(Substance10.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 9).strQuantity <> Quantity10.Text Then SiteContents(StartRow + 9).strQuantity = Quantity10.Text : SiteFileChanged = True
        If SiteContents(StartRow + 9).strDateIn <> DateIn10.Text Then SiteContents(StartRow + 9).strDateIn = DateIn10.Text : SiteFileChanged = True
        If SiteContents(StartRow + 9).strDateOut <> DateOut10.Text Then SiteContents(StartRow + 9).strDateOut = DateOut10.Text : SiteFileChanged = True
        If SiteContents(StartRow + 9).strHazard <> CStr(Hazard10.SelectedIndex) Then SiteContents(StartRow + 9).strHazard = CStr(Hazard10.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 9).strRegulationApplied <> CStr(Regulations10.SelectedIndex) Then SiteContents(StartRow + 9).strRegulationApplied = CStr(Regulations10.SelectedIndex) : SiteFileChanged = True

        ' Row 11, offset 10. If a user types a new value and then types the original back, no
        ' write happens, since only the final control value is compared with the record.
        If SiteContents(StartRow + 10).strConsignment <> Consignment11.Text Then SiteContents(StartRow + 10).strConsignment = Consignment11.Text : SiteFileChanged = True
        If SiteContents(StartRow + 10).strChemical <> CStr(Substance11.SelectedIndex) Then SiteContents(StartRow + 10).strChemical = CStr(Substance11.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 10).strQuantity <> Quantity11.Text Then SiteContents(StartRow + 10).strQuantity = Quantity11.Text : SiteFileChanged = True
        If SiteContents(StartRow + 10).strDateIn <> DateIn11.Text Then SiteContents(StartRow + 10).strDateIn = DateIn11.Text : SiteFileChanged = True
        If SiteContents(StartRow + 10).strDateOut <> DateOut11.Text Then SiteContents(StartRow + 10).strDateOut = DateOut11.Text : SiteFileChanged = True
        If SiteContents(StartRow + 10).strHazard <> CStr(Hazard11.SelectedIndex) Then SiteContents(StartRow + 10).strHazard = CStr(Hazard11.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 10).strRegulationApplied <> CStr(Regulations11.SelectedIndex) Then SiteContents(StartRow + 10).strRegulationApplied = CStr(Regulations11.SelectedIndex) : SiteFileChanged = True

        ' Row 12, offset 11; with StartRow = 30 this is record 41.
        If SiteContents(StartRow + 11).strConsignment <> Consignment12.Text Then SiteContents(StartRow + 11).strConsignment = Consignment12.Text : SiteFileChanged = True
        If SiteContents(StartRow + 11).strChemical <> CStr(Substance12.SelectedIndex) Then SiteContents(StartRow + 11).strChemical = CStr(Substance12.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 11).strQuantity <> Quantity12.Text Then SiteContents(StartRow + 11).strQuantity = Quantity12.Text : SiteFileChanged = True
        If SiteContents(StartRow + 11).strDateIn <> DateIn12.Text Then SiteContents(StartRow + 11).strDateIn = DateIn12.Text : SiteFileChanged = True
        If SiteContents(StartRow + 11).strDateOut <> DateOut12.Text Then SiteContents(StartRow + 11).strDateOut = DateOut12.Text : SiteFileChanged = True
        If SiteContents(StartRow + 11).strHazard <> CStr(Hazard12.SelectedIndex) Then SiteContents(StartRow + 11).strHazard = CStr(Hazard12.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 11).strRegulationApplied <> CStr(Regulations12.SelectedIndex) Then SiteContents(StartRow + 11).strRegulationApplied = CStr(Regulations12.SelectedIndex) : SiteFileChanged = True

        ' Row 13, offset 12. SiteFileChanged is one Boolean for the whole file, so nothing records
        ' which row or field changed. Callers can only tell that at least one comparison differed
        ' since the flag was last cleared.
        If SiteContents(StartRow + 12).strConsignment <> Consignment13.Text Then SiteContents(StartRow + 12).strConsignment = Consignment13.Text : SiteFileChanged = True
        If SiteContents(StartRow + 12).strChemical <> CStr(Substance13.SelectedIndex) Then SiteContents(StartRow + 12).strChemical = CStr(Substance13.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 12).strQuantity <> Quantity13.Text Then SiteContents(StartRow + 12).strQuantity = Quantity13.Text : SiteFileChanged = True
        If SiteContents(StartRow + 12).strDateIn <> DateIn13.Text Then SiteContents(StartRow + 12).strDateIn = DateIn13.Text : SiteFileChanged = True
        If SiteContents(StartRow + 12).strDateOut <> DateOut13.Text Then SiteContents(StartRow + 12).strDateOut = DateOut13.Text : SiteFileChanged = True
        If SiteContents(StartRow + 12).strHazard <> CStr(Hazard13.SelectedIndex) Then SiteContents(StartRow + 12).strHazard = CStr(Hazard13.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 12).strRegulationApplied <> CStr(Regulations13.SelectedIndex) Then SiteContents(StartRow + 12).strRegulationApplied = CStr(Regulations13.SelectedIndex) : SiteFileChanged = True

        ' Row 14, offset 13. When a list field differs, CStr(SelectedIndex) is evaluated a second
        ' time for the write. Both evaluations give the same string as long as the selection does
        ' not change while the method runs.
        If SiteContents(StartRow + 13).strConsignment <> Consignment14.Text Then SiteContents(StartRow + 13).strConsignment = Consignment14.Text : SiteFileChanged = True
        If SiteContents(StartRow + 13).strChemical <> CStr(Substance14.SelectedIndex) Then SiteContents(StartRow + 13).strChemical = CStr(Substance14.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 13).strQuantity <> Quantity14.Text Then SiteContents(StartRow + 13).strQuantity = Quantity14.Text : SiteFileChanged = True
        If SiteContents(StartRow + 13).strDateIn <> DateIn14.Text Then SiteContents(StartRow + 13).strDateIn = DateIn14.Text : SiteFileChanged = True
        If SiteContents(StartRow + 13).strDateOut <> DateOut14.Text Then SiteContents(StartRow + 13).strDateOut = DateOut14.Text : SiteFileChanged = True
        If SiteContents(StartRow + 13).strHazard <> CStr(Hazard14.SelectedIndex) Then SiteContents(StartRow + 13).strHazard = CStr(Hazard14.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 13).strRegulationApplied <> CStr(Regulations14.SelectedIndex) Then SiteContents(StartRow + 13).strRegulationApplied = CStr(Regulations14.SelectedIndex) : SiteFileChanged = True

        ' Row 15, offset 14, is the last record on the page. With StartRow = 30 it is record 44,
        ' so the page covers records 30 to 44 inclusive.
        If SiteContents(StartRow + 14).strConsignment <> Consignment15.Text Then SiteContents(StartRow + 14).strConsignment = Consignment15.Text : SiteFileChanged = True
        If SiteContents(StartRow + 14).strChemical <> CStr(Substance15.SelectedIndex) Then SiteContents(StartRow + 14).strChemical = CStr(Substance15.SelectedIndex) : SiteFileChanged = True
        If SiteContents(StartRow + 14).strQuantity <> Quantity15.Text Then SiteContents(StartRow + 14).strQuantity = Quantity15.Text : SiteFileChanged = True
        If SiteContents(StartRow + 14).strDateIn <> DateIn15.Text Then SiteContents(StartRow + 14).strDateIn = DateIn15.Text : SiteFileChanged = True
        If SiteContents(StartRow + 14).strDateOut <> DateOut15.Text Then SiteContents(StartRow + 14).strDateOut = DateOut15.Text : SiteFileChanged = True
        If SiteContents(StartRow + 14).strHazard <> CStr(Hazard15.SelectedIndex) Then SiteContents(StartRow + 14).strHazard = CStr(Hazard15.SelectedIndex) : SiteFileChanged = True
        ' This is the final check. After it, SiteContents holds the screen's values for all
        ' fifteen records, and SiteFileChanged is True if any of the 105 comparisons differed in
        ' this or an earlier call.
        If SiteContents(StartRow + 14).strRegulationApplied <> CStr(Regulations15.SelectedIndex) Then SiteContents(StartRow + 14).strRegulationApplied = CStr(Regulations15.SelectedIndex) : SiteFileChanged = True
    End Sub



#End Region

End Class
