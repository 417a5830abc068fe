' Drives the site editing form: on load it fills fifteen Substance drop-downs with the same
' chemical list and shows the first page of consignment rows. The arrow buttons scroll that page
' one row at a time through the shared StartRow. Each arrow handler and the Finished handler call
' GetSitePage first, and the arrow handlers call DisplaySitePage last. When SiteFileChanged is
' set, the Finished button asks through SiteYesNo whether to save. A Yes validates every row of
' SiteContents, reports only the first problem, writes the non-blank rows as comma-separated lines
' to a chosen .sit file, and then rereads the file.
Option Strict On
Option Explicit On 

Partial Public Class SiteForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Code that handles this form "

#End Region

    ''' <summary>
    ''' Fills the substance lists and sets up paging; StartRow begins at ExtraConsignments and both
    ''' arrows are set before DisplaySitePage is first called.
    ''' </summary>
    Private Sub SiteForm_Load(ByVal sender As System.Object, ByVal e As _
        System.EventArgs) Handles MyBase.Load

        Dim LoopCount As Integer

        ' Walks ChemicalContents downward from ChemicalUpperBoundry to ExtraChemicals, so entries
        ' appear in descending index order; if ExtraChemicals is above ChemicalUpperBoundry the
        ' body never runs and the lists stay empty.
        For LoopCount = ChemicalUpperBoundry To ExtraChemicals Step -1

            ' The same name goes into all fifteen Substance boxes at the same position, so every
            ' row's box offers an identical list.
            Substance1.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance2.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance3.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance4.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance5.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance6.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance7.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance8.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance9.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance10.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance11.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance12.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance13.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance14.Items.Add(ChemicalContents(LoopCount).strChemical)
            Substance15.Items.Add(ChemicalContents(LoopCount).strChemical)

        Next

        StartRow = ExtraConsignments
        UpArrow.Visible = True

        ' The down arrow is needed only when the consignments do not fit on one page; for example,
        ' with PageSize 2, two consignments hide it and three show it.
        If NoOfConsignments <= PageSize Then
            DownArrow.Visible = False
        Else
            DownArrow.Visible = True
        End If

        DisplaySitePage()

    End Sub 'SiteForm_Load

    ''' <summary>
    ''' Scrolls forward by one row, not by a whole page.
    ''' </summary>
    Private Sub DownArrow_Click(ByVal sender As System.Object, ByVal e As _
        System.EventArgs) Handles DownArrow.Click

        ' GetSitePage is called while StartRow still marks the page on screen, before the shift
        ' below.
        GetSitePage()

        StartRow = StartRow + 1

        ' For example, with SiteUpperBoundry 15 and PageSize 2, moving to StartRow 14 gives 16 >
        ' 15, so the arrow hides and no further forward scroll is offered.
        If (StartRow + PageSize) > SiteUpperBoundry Then 'If DownArrow is clicked when only dataline 14 and 15 are
            DownArrow.Visible = False 'displayed.
        End If

        ' After moving forward the up arrow is shown unconditionally.
        UpArrow.Visible = True

        DisplaySitePage()

    End Sub 'DownArrow_Click

    ''' <summary>
    ''' Mirror of DownArrow_Click: reads back the current page, steps StartRow back by one row and
    ''' redisplays.
    ''' </summary>
    Private Sub UpArrow_Click(ByVal sender As System.Object, ByVal e As _
        System.EventArgs) Handles UpArrow.Click

        GetSitePage()

        StartRow = StartRow - 1

        If StartRow = 0 Then 'If UpArrow is clicked when only dataline 0 and 1 are
            UpArrow.Visible = False 'displayed.
        End If

        ' After stepping back the down arrow is shown again unconditionally.
        DownArrow.Visible = True

        DisplaySitePage()

    End Sub 'UpArrow_Click

    ''' <summary>
    ''' Closes the form, first offering to save when SiteFileChanged is set; validation, writing and
    ''' rereading of the file all happen in this handler.
    ''' </summary>
    Private Sub FinishedButton_Click(ByVal sender As System.Object, ByVal e As _
        System.EventArgs) Handles FinishedButton.Click

        Dim LoopCount As Integer
        Dim FromDate As Integer
        Dim ToDate As Integer
        Dim DataLine As String
        Dim ContinueSave As Boolean

        ' GetSitePage runs before SiteFileChanged is tested and before SiteContents is validated.
        GetSitePage()
        If SiteFileChanged Then
            ' Reset before the dialog because SiteYesNo sets YesNoAnswer only from its buttons;
            ' closing the dialog any other way leaves it False, which takes the No branch below.
            YesNoAnswer = False
            Dim SiteYesNoForm As New SiteYesNo
            ' ShowDialog blocks until SiteYesNo closes, so YesNoAnswer is settled when it is read
            ' next.
            SiteYesNoForm.ShowDialog()
            If YesNoAnswer Then
                ContinueSave = True

                ' Every row from 0 to SiteUpperBoundry is trimmed even after an error, because the
                ' stripping sits outside the ContinueSave test; only the checks stop.
                For LoopCount = 0 To SiteUpperBoundry
                    'Remove leading and trailing spaces
                    SiteContents(LoopCount).strConsignment = StripSpaces(SiteContents(LoopCount).strConsignment)
                    SiteContents(LoopCount).strChemical = StripSpaces(SiteContents(LoopCount).strChemical)
                    SiteContents(LoopCount).strQuantity = StripSpaces(SiteContents(LoopCount).strQuantity)
                    SiteContents(LoopCount).strDateIn = StripSpaces(SiteContents(LoopCount).strDateIn)
                    SiteContents(LoopCount).strDateOut = StripSpaces(SiteContents(LoopCount).strDateOut)
                    SiteContents(LoopCount).strHazard = StripSpaces(SiteContents(LoopCount).strHazard)
                    SiteContents(LoopCount).strRegulationApplied = StripSpaces(SiteContents(LoopCount).strRegulationApplied)

                    If ContinueSave Then 'This variable ensures that only the Message Box relevant to the first error is displayed.

                        ' Checks run in a fixed order and the ElseIf chain stops at the first
                        ' failure in a row, so a row with several problems reports only the
                        ' earliest one.
                        If SiteContents(LoopCount).strConsignment.Length > 20 Then
                            MsgBox("The Consignment Description must not contain more than 20 characters.")
                            ContinueSave = False
                        ElseIf Not (ValidChemical(SiteContents(LoopCount).strChemical)) Then
                            MsgBox("Please select the Substance Description from the Substance drop-down list.")
                            ContinueSave = False
                        ElseIf Not (ValidQuantity(SiteContents(LoopCount).strQuantity)) Then
                            MsgBox("Quantity must contain a valid number or be left blank.")
                            ContinueSave = False
                        ElseIf SiteContents(LoopCount).strQuantity.Length > 12 Then
                            MsgBox("Quantity must not contain more than 12 digits, including the decimal point.")
                            ContinueSave = False
                        ElseIf Not (ValidDate(SiteContents(LoopCount).strDateIn)) Then
                            MsgBox("Date must be in the dd-mm-yy format or be left blank.")
                            ContinueSave = False
                        ElseIf Not (ValidDate(SiteContents(LoopCount).strDateOut)) Then
                            MsgBox("Date must be in the dd-mm-yy format or be left blank.")
                            ContinueSave = False
                        ElseIf Not (ValidHazard(SiteContents(LoopCount).strHazard)) Then
                            MsgBox("Please select the Hazard from the Hazard drop-down list.")
                            ContinueSave = False
                        ElseIf Not (ValidRegulation(SiteContents(LoopCount).strRegulationApplied)) Then
                            MsgBox("Please select Regulation from the Regulation drop-down list.")
                            ContinueSave = False

                            'If a consignment is specified there has to be a substance description.
                        ElseIf (SiteContents(LoopCount).strConsignment.Length <> 0) And (SiteContents(LoopCount).strChemical.Length = 0) Then
                            MsgBox("A substance must be assigned if a consignment is specified.")
                            ContinueSave = False

                            'If a Date-Out is specified there has to be a Date-In.
                        ElseIf (SiteContents(LoopCount).strDateIn.Length = 0) And (SiteContents(LoopCount).strDateOut.Length <> 0) Then
                            MsgBox("If a Date-Out is specified there has to be a corresponding Date-In.")
                            ContinueSave = False

                            'If a Consignment name is not given all other values in that dataline must be zero.
                        ElseIf (SiteContents(LoopCount).strConsignment.Length = 0) And (CDbl(SiteContents(LoopCount).strChemical) > 0 Or SiteContents(LoopCount).strQuantity.Length <> 0 Or _
                        SiteContents(LoopCount).strDateIn.Length <> 0 Or SiteContents(LoopCount).strDateOut.Length <> 0 Or CDbl(SiteContents(LoopCount).strHazard) > 0 Or _
                         CDbl(SiteContents(LoopCount).strRegulationApplied) > 0) Then
                            MsgBox("A Substance Description must be given if another value has been entered.")
                            ContinueSave = False
                        ElseIf SiteContents(LoopCount).strDateIn.Length <> 0 And SiteContents(LoopCount).strDateOut.Length <> 0 Then
                            FromDate = DateYYMMDD(SiteContents(LoopCount).strDateIn)
                            ToDate = DateYYMMDD(SiteContents(LoopCount).strDateOut)
                            ' Compares the integers DateYYMMDD returns; equal values pass, so
                            ' Date-Out may equal Date-In.
                            If FromDate > ToDate Then
                                MsgBox("The Date-Out can not be before the Date-In.")
                                ContinueSave = False
                            ElseIf SiteContents(LoopCount).strConsignment.Length > 0 Then
                                ' Commas are refused because each saved line separates its seven
                                ' fields with commas, and a comma in the description would shift
                                ' every field after it; InStr returns 0 when no comma is present.
                                If InStr(SiteContents(LoopCount).strConsignment, ",", CompareMethod.Binary) > 0 Then
                                    MsgBox("The Consignment Description must not contain comma's.")
                                    ContinueSave = False
                                End If
                            End If
                        ElseIf SiteContents(LoopCount).strConsignment.Length > 0 Then
                            If InStr(SiteContents(LoopCount).strConsignment, ",", CompareMethod.Binary) > 0 Then
                                MsgBox("The Consignment Description must not contain comma's.")
                                ContinueSave = False
                            End If
                        End If
                    End If ' ContinueSave
                Next


                ' Nothing is written if any row failed; the form stays open with the trimmed
                ' values left in SiteContents.
                If ContinueSave Then

                    'Save the changes
                    Try
                        SaveFileDialog1.Filter = "Site (*.sit) | *.sit"
                        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                            ' File number 1 opened in Output mode replaces any existing content of
                            ' the chosen file.
                            FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)

                            ' SiteFileName follows the chosen path only when the dialog returns
                            ' OK.
                            SiteFileName = SaveFileDialog1.FileName

                            For LoopCount = 0 To SiteUpperBoundry
                                ' A row is written only if some field is set, using the same
                                ' blank-or-zero test as the validation above, so empty rows are
                                ' dropped from the file.
                                If (SiteContents(LoopCount).strConsignment.Length <> 0) Or (CDbl(SiteContents(LoopCount).strChemical) > 0) Or _
                                    (SiteContents(LoopCount).strQuantity.Length <> 0) Or (SiteContents(LoopCount).strDateIn.Length <> 0) Or (SiteContents(LoopCount).strDateOut.Length <> 0) Or _
                                    (CDbl(SiteContents(LoopCount).strHazard) > 0) Or (CDbl(SiteContents(LoopCount).strRegulationApplied) > 0) Then

                                    ' Fields are joined in a fixed order: consignment, chemical,
                                    ' quantity, Date-In, Date-Out, hazard, regulation; for
                                    ' example, consignment X, chemical 3, blank quantity and
                                    ' dates, hazard 0 and regulation 0 give X,3,,,,0,0.
                                    DataLine = SiteContents(LoopCount).strConsignment
                                    DataLine = DataLine + "," + SiteContents(LoopCount).strChemical
                                    DataLine = DataLine + "," + SiteContents(LoopCount).strQuantity
                                    DataLine = DataLine + "," + SiteContents(LoopCount).strDateIn
                                    DataLine = DataLine + "," + SiteContents(LoopCount).strDateOut
                                    DataLine = DataLine + "," + SiteContents(LoopCount).strHazard
                                    DataLine = DataLine + "," + SiteContents(LoopCount).strRegulationApplied
                                    PrintLine(1, DataLine)
                                End If
                            Next
                            ' The file is closed here on success and in the Catch on failure.
                            FileClose(1)
                        Else
                            ' Cancelling the save dialog clears SiteFileChanged, and the code
                            ' below still rereads the site file and closes the form.
                            SiteFileChanged = False
                        End If

                        ' ReadSiteFile runs after both a completed save and a cancelled one,
                        ' before the dialog result is set.
                        ReadSiteFile()

                        ' Setting DialogResult closes the form when it was shown with ShowDialog.
                        Me.DialogResult = DialogResult.OK
                    Catch
                        MsgBox("Problem saving the Site file.")
                        FileClose(1)
                    End Try

                End If ' ContinueSave
            Else
                ' A No answer rereads the site file, clears SiteFileChanged and closes the form
                ' without writing anything.
                ReadSiteFile()
                SiteFileChanged = False
                Me.DialogResult = DialogResult.OK
            End If
        Else
            ' With no changes the form closes without prompting or validating.
            Me.DialogResult = DialogResult.OK
        End If


    End Sub 'FinishedButton_Click

End Class
