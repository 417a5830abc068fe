' Lets the user view and edit the shared table VariousFunctions.ChemicalContents through fifteen
' rows of text boxes, each row holding a substance description and two quantities. StartRow is the
' array index shown in the top row. DisplayChemicalPage copies the fifteen records from StartRow
' onward into the boxes, and GetChemicalPage copies the boxes back, raising
' VariousFunctions.ChemicalFileChanged when any value differs. Each arrow click first collects the
' visible rows, then moves StartRow by one and redraws, so that order of collect, move and display
' must be kept. On Finished, a change is confirmed through the SiteYesNo dialog; the data is then
' trimmed, validated, written as comma-separated lines to Substance.sub and read back in, or it is
' discarded by reloading the old file.
Option Strict Off
Option Explicit On
Partial Public Class ChemicalForm

    ''' <summary>
    ''' Only builds the controls; no records are shown until the Load handler sets StartRow and
    ''' fills the grid.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Array index of the record in the first grid row: grid row k shows record StartRow + k - 1,
    ''' so with StartRow 3 the boxes Substance1 to Substance15 show records 3 to 17. Only the Load
    ''' handler and the two arrow handlers change it, the arrows by exactly one each time.
    ''' </summary>
    Dim StartRow As Integer

    ''' <summary>
    ''' Fills every grid row unconditionally from ChemicalContents(StartRow) to
    ''' ChemicalContents(StartRow + 14), so the array must hold at least StartRow + 15 entries or an
    ''' index error is raised. Any text typed into the boxes and not yet collected by
    ''' GetChemicalPage is overwritten.
    ''' </summary>
    Private Sub DisplayChemicalPage()
        ' Displays a page of chemical records.

        Substance1.Text = VariousFunctions.ChemicalContents(StartRow).strChemical
        ' strChemical goes to the Substance box, strQuantity1 to QuantityA and strQuantity2 to
        ' QuantityB; GetChemicalPage relies on the same mapping in reverse.
        QuantityA1.Text = VariousFunctions.ChemicalContents(StartRow).strQuantity1
        QuantityB1.Text = VariousFunctions.ChemicalContents(StartRow).strQuantity2

        ' Each following group repeats the pattern with the offset one higher, ending at offset 14
        ' for the fifteenth row.
        Substance2.Text = VariousFunctions.ChemicalContents(StartRow + 1).strChemical
        QuantityA2.Text = VariousFunctions.ChemicalContents(StartRow + 1).strQuantity1
        QuantityB2.Text = VariousFunctions.ChemicalContents(StartRow + 1).strQuantity2

        Substance3.Text = VariousFunctions.ChemicalContents(StartRow + 2).strChemical
        QuantityA3.Text = VariousFunctions.ChemicalContents(StartRow + 2).strQuantity1
        QuantityB3.Text = VariousFunctions.ChemicalContents(StartRow + 2).strQuantity2

        Substance4.Text = VariousFunctions.ChemicalContents(StartRow + 3).strChemical
        QuantityA4.Text = VariousFunctions.ChemicalContents(StartRow + 3).strQuantity1
        QuantityB4.Text = VariousFunctions.ChemicalContents(StartRow + 3).strQuantity2

        Substance5.Text = VariousFunctions.ChemicalContents(StartRow + 4).strChemical
        QuantityA5.Text = VariousFunctions.ChemicalContents(StartRow + 4).strQuantity1
        QuantityB5.Text = VariousFunctions.ChemicalContents(StartRow + 4).strQuantity2

        Substance6.Text = VariousFunctions.ChemicalContents(StartRow + 5).strChemical
        QuantityA6.Text = VariousFunctions.ChemicalContents(StartRow + 5).strQuantity1
        QuantityB6.Text = VariousFunctions.ChemicalContents(StartRow + 5).strQuantity2

        Substance7.Text = VariousFunctions.ChemicalContents(StartRow + 6).strChemical
        QuantityA7.Text = VariousFunctions.ChemicalContents(StartRow + 6).strQuantity1
        QuantityB7.Text = VariousFunctions.ChemicalContents(StartRow + 6).strQuantity2

        Substance8.Text = VariousFunctions.ChemicalContents(StartRow + 7).strChemical
        QuantityA8.Text = VariousFunctions.ChemicalContents(StartRow + 7).strQuantity1
        QuantityB8.Text = VariousFunctions.ChemicalContents(StartRow + 7).strQuantity2

        Substance9.Text = VariousFunctions.ChemicalContents(StartRow + 8).strChemical
        QuantityA9.Text = VariousFunctions.ChemicalContents(StartRow + 8).strQuantity1
        QuantityB9.Text = VariousFunctions.ChemicalContents(StartRow + 8).strQuantity2

        Substance10.Text = VariousFunctions.ChemicalContents(StartRow + 9).strChemical
        QuantityA10.Text = VariousFunctions.ChemicalContents(StartRow + 9).strQuantity1
        QuantityB10.Text = VariousFunctions.ChemicalContents(StartRow + 9).strQuantity2

        Substance11.Text = VariousFunctions.ChemicalContents(StartRow + 10).strChemical
        QuantityA11.Text = VariousFunctions.ChemicalContents(StartRow + 10).strQuantity1
        QuantityB11.Text = VariousFunctions.ChemicalContents(StartRow + 10).strQuantity2

        Substance12.Text = VariousFunctions.ChemicalContents(StartRow + 11).strChemical
        QuantityA12.Text = VariousFunctions.ChemicalContents(StartRow + 11).strQuantity1
        QuantityB12.Text = VariousFunctions.ChemicalContents(StartRow + 11).strQuantity2

        Substance13.Text = VariousFunctions.ChemicalContents(StartRow + 12).strChemical
        QuantityA13.Text = VariousFunctions.ChemicalContents(StartRow + 12).strQuantity1
        QuantityB13.Text = VariousFunctions.ChemicalContents(StartRow + 12).strQuantity2

        Substance14.Text = VariousFunctions.ChemicalContents(StartRow + 13).strChemical
        QuantityA14.Text = VariousFunctions.ChemicalContents(StartRow + 13).strQuantity1
        QuantityB14.Text = VariousFunctions.ChemicalContents(StartRow + 13).strQuantity2

        Substance15.Text = VariousFunctions.ChemicalContents(StartRow + 14).strChemical
        QuantityA15.Text = VariousFunctions.ChemicalContents(StartRow + 14).strQuantity1
        QuantityB15.Text = VariousFunctions.ChemicalContents(StartRow + 14).strQuantity2

    End Sub

    ''' <summary>
    ''' Mirror of DisplayChemicalPage over the same fifteen records and box mapping, so it must run
    ''' while StartRow still has the value the boxes were displayed with. A field is written and the
    ''' flag raised only when its text differs. The flag is never cleared here, so a value changed,
    ''' collected by a scroll, and then typed back to its old text still counts as a change.
    ''' </summary>
    Private Sub GetChemicalPage()
        ' Updates chemical records in line with details on the screen.

        If VariousFunctions.ChemicalContents(StartRow).strChemical <> Substance1.Text Then
            VariousFunctions.ChemicalContents(StartRow).strChemical = Substance1.Text
            ' Finished_Click tests this flag to decide whether to offer saving at all.
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow).strQuantity1 <> QuantityA1.Text Then
            VariousFunctions.ChemicalContents(StartRow).strQuantity1 = QuantityA1.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow).strQuantity2 <> QuantityB1.Text Then
            VariousFunctions.ChemicalContents(StartRow).strQuantity2 = QuantityB1.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 1).strChemical <> Substance2.Text Then
            VariousFunctions.ChemicalContents(StartRow + 1).strChemical = Substance2.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 1).strQuantity1 <> QuantityA2.Text Then
            VariousFunctions.ChemicalContents(StartRow + 1).strQuantity1 = QuantityA2.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 1).strQuantity2 <> QuantityB2.Text Then
            VariousFunctions.ChemicalContents(StartRow + 1).strQuantity2 = QuantityB2.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 2).strChemical <> Substance3.Text Then
            VariousFunctions.ChemicalContents(StartRow + 2).strChemical = Substance3.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 2).strQuantity1 <> QuantityA3.Text Then
            VariousFunctions.ChemicalContents(StartRow + 2).strQuantity1 = QuantityA3.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 2).strQuantity2 <> QuantityB3.Text Then
            VariousFunctions.ChemicalContents(StartRow + 2).strQuantity2 = QuantityB3.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 3).strChemical <> Substance4.Text Then
            VariousFunctions.ChemicalContents(StartRow + 3).strChemical = Substance4.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 3).strQuantity1 <> QuantityA4.Text Then
            VariousFunctions.ChemicalContents(StartRow + 3).strQuantity1 = QuantityA4.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 3).strQuantity2 <> QuantityB4.Text Then
            VariousFunctions.ChemicalContents(StartRow + 3).strQuantity2 = QuantityB4.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 4).strChemical <> Substance5.Text Then
            VariousFunctions.ChemicalContents(StartRow + 4).strChemical = Substance5.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 4).strQuantity1 <> QuantityA5.Text Then
            VariousFunctions.ChemicalContents(StartRow + 4).strQuantity1 = QuantityA5.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 4).strQuantity2 <> QuantityB5.Text Then
            VariousFunctions.ChemicalContents(StartRow + 4).strQuantity2 = QuantityB5.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 5).strChemical <> Substance6.Text Then
            VariousFunctions.ChemicalContents(StartRow + 5).strChemical = Substance6.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 5).strQuantity1 <> QuantityA6.Text Then
            VariousFunctions.ChemicalContents(StartRow + 5).strQuantity1 = QuantityA6.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 5).strQuantity2 <> QuantityB6.Text Then
            VariousFunctions.ChemicalContents(StartRow + 5).strQuantity2 = QuantityB6.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 6).strChemical <> Substance7.Text Then
            VariousFunctions.ChemicalContents(StartRow + 6).strChemical = Substance7.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 6).strQuantity1 <> QuantityA7.Text Then
            VariousFunctions.ChemicalContents(StartRow + 6).strQuantity1 = QuantityA7.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 6).strQuantity2 <> QuantityB7.Text Then
            VariousFunctions.ChemicalContents(StartRow + 6).strQuantity2 = QuantityB7.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 7).strChemical <> Substance8.Text Then
            VariousFunctions.ChemicalContents(StartRow + 7).strChemical = Substance8.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 7).strQuantity1 <> QuantityA8.Text Then
            VariousFunctions.ChemicalContents(StartRow + 7).strQuantity1 = QuantityA8.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 7).strQuantity2 <> QuantityB8.Text Then
            VariousFunctions.ChemicalContents(StartRow + 7).strQuantity2 = QuantityB8.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 8).strChemical <> Substance9.Text Then
            VariousFunctions.ChemicalContents(StartRow + 8).strChemical = Substance9.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 8).strQuantity1 <> QuantityA9.Text Then
            VariousFunctions.ChemicalContents(StartRow + 8).strQuantity1 = QuantityA9.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 8).strQuantity2 <> QuantityB9.Text Then
            VariousFunctions.ChemicalContents(StartRow + 8).strQuantity2 = QuantityB9.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 9).strChemical <> Substance10.Text Then
            VariousFunctions.ChemicalContents(StartRow + 9).strChemical = Substance10.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 9).strQuantity1 <> QuantityA10.Text Then
            VariousFunctions.ChemicalContents(StartRow + 9).strQuantity1 = QuantityA10.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 9).strQuantity2 <> QuantityB10.Text Then
            VariousFunctions.ChemicalContents(StartRow + 9).strQuantity2 = QuantityB10.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 10).strChemical <> Substance11.Text Then
            VariousFunctions.ChemicalContents(StartRow + 10).strChemical = Substance11.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 10).strQuantity1 <> QuantityA11.Text Then
            VariousFunctions.ChemicalContents(StartRow + 10).strQuantity1 = QuantityA11.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 10).strQuantity2 <> QuantityB11.Text Then
            VariousFunctions.ChemicalContents(StartRow + 10).strQuantity2 = QuantityB11.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 11).strChemical <> Substance12.Text Then
            VariousFunctions.ChemicalContents(StartRow + 11).strChemical = Substance12.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 11).strQuantity1 <> QuantityA12.Text Then
            VariousFunctions.ChemicalContents(StartRow + 11).strQuantity1 = QuantityA12.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 11).strQuantity2 <> QuantityB12.Text Then
            VariousFunctions.ChemicalContents(StartRow + 11).strQuantity2 = QuantityB12.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 12).strChemical <> Substance13.Text Then
            VariousFunctions.ChemicalContents(StartRow + 12).strChemical = Substance13.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 12).strQuantity1 <> QuantityA13.Text Then
            VariousFunctions.ChemicalContents(StartRow + 12).strQuantity1 = QuantityA13.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 12).strQuantity2 <> QuantityB13.Text Then
            VariousFunctions.ChemicalContents(StartRow + 12).strQuantity2 = QuantityB13.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 13).strChemical <> Substance14.Text Then
            VariousFunctions.ChemicalContents(StartRow + 13).strChemical = Substance14.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 13).strQuantity1 <> QuantityA14.Text Then
            VariousFunctions.ChemicalContents(StartRow + 13).strQuantity1 = QuantityA14.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 13).strQuantity2 <> QuantityB14.Text Then
            VariousFunctions.ChemicalContents(StartRow + 13).strQuantity2 = QuantityB14.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

        If VariousFunctions.ChemicalContents(StartRow + 14).strChemical <> Substance15.Text Then
            VariousFunctions.ChemicalContents(StartRow + 14).strChemical = Substance15.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 14).strQuantity1 <> QuantityA15.Text Then
            VariousFunctions.ChemicalContents(StartRow + 14).strQuantity1 = QuantityA15.Text
            VariousFunctions.ChemicalFileChanged = True
        End If
        If VariousFunctions.ChemicalContents(StartRow + 14).strQuantity2 <> QuantityB15.Text Then
            VariousFunctions.ChemicalContents(StartRow + 14).strQuantity2 = QuantityB15.Text
            VariousFunctions.ChemicalFileChanged = True
        End If

    End Sub

    ''' <summary>
    ''' UpArrow is made visible whatever StartRow is, and StartRow starts at ExtraChemicals rather
    ''' than at zero.
    ''' </summary>
    Private Sub ChemicalForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' This form is loaded.

        StartRow = ExtraChemicals

        ' Set the visibility of the page down arrow.
        UpArrow.Visible = True
        ' For example, if PageSize were 15, a count of 15 in NoOfChemicals leaves the down arrow
        ' hidden and a count of 16 shows it.
        If VariousFunctions.NoOfChemicals > PageSize Then
            DownArrow.Visible = True
        Else
            DownArrow.Visible = False
        End If

        ' Runs last so the boxes are filled before the form first appears.
        DisplayChemicalPage()
    End Sub

    ''' <summary>
    ''' GetChemicalPage must run before StartRow changes; run afterwards, the boxes' text would be
    ''' stored into the records one index higher, shifting every edit by a row.
    ''' </summary>
    Private Sub DownArrow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DownArrow.Click
        ' Move to the next page of chemical records.

        'Get any new or altered data.
        GetChemicalPage()

        ' Scrolls by one record rather than a whole page, so fourteen of the fifteen rows stay in
        ' view, each moved up one box.
        StartRow = StartRow + 1

        ' Hides the arrow once the window would reach past the last index. For example, with
        ' PageSize 15 and ChemicalUpperBoundry 29, a click from StartRow 14 gives 15; 15 + 15 = 30
        ' is above 29, so the arrow hides while records 15 to 29 are shown.
        If StartRow + PageSize > VariousFunctions.ChemicalUpperBoundry Then
            DownArrow.Visible = False
        End If

        ' After a move down there is at least one record above the window, so the up arrow is
        ' shown again.
        UpArrow.Visible = True

        DisplayChemicalPage()

    End Sub

    ''' <summary>
    ''' Same order as DownArrow_Click: the boxes are collected at the old StartRow before it moves.
    ''' </summary>
    Private Sub UpArrow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UpArrow.Click
        ' Move to the previous page of chemical records.

        'Get any new or altered data.
        GetChemicalPage()

        StartRow = StartRow - 1

        ' The up arrow hides only on reaching index 0, the first array entry, not on reaching the
        ' ExtraChemicals value that Load starts from.
        If StartRow = 0 Then
            UpArrow.Visible = False
        End If

        ' After a move up there is at least one record below the window, so the down arrow is
        ' shown again.
        DownArrow.Visible = True

        DisplayChemicalPage()

    End Sub

    ''' <summary>
    ''' Ends in one of four ways: no change closes with OK; a No answer reloads the file and closes
    ''' with OK; a Yes answer with valid data writes, reloads and closes with OK; and a Yes answer
    ''' with invalid data or a failed save leaves DialogResult unset, so the form stays open with
    ''' the edits still in memory.
    ''' </summary>
    Private Sub Finished_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Finished.Click
        ' The Finished button has been clicked.

        ' Get any new or altered data.
        GetChemicalPage()

        ' Because GetChemicalPage ran just above, edits in the rows still on screen count toward
        ' this test.
        If VariousFunctions.ChemicalFileChanged = True Then

            ' Reset before the dialog so that, unless SiteYesNo sets it to True, the answer
            ' counts as No.
            VariousFunctions.YesNoAnswer = False
            ' ShowDialog blocks until SiteYesNo closes, so YesNoAnswer is read only after the user
            ' has answered.
            Dim ChemicalYesNoForm As New SiteYesNo
            ChemicalYesNoForm.ShowDialog()

            If VariousFunctions.YesNoAnswer = True Then
                ' write any changes to Chemical file
                Dim i As Integer
                Dim strSub As String
                Dim bValid As Boolean

                ' bValid stays True only while no problem has been found. Once it turns False the
                ' remaining rows are still passed through StripSpaces but no longer checked, so
                ' only the first problem is reported.
                bValid = True
                ' Covers the whole array, not just the visible rows. StripSpaces results are
                ' stored back before checking, so lengths are measured on the stripped text, and
                ' the stripped values stay in the array even when validation fails.
                For i = 0 To VariousFunctions.ChemicalUpperBoundry
                    VariousFunctions.ChemicalContents(i).strChemical = VariousFunctions.StripSpaces(VariousFunctions.ChemicalContents(i).strChemical)
                    VariousFunctions.ChemicalContents(i).strQuantity1 = VariousFunctions.StripSpaces(VariousFunctions.ChemicalContents(i).strQuantity1)
                    VariousFunctions.ChemicalContents(i).strQuantity2 = VariousFunctions.StripSpaces(VariousFunctions.ChemicalContents(i).strQuantity2)
                    If bValid Then
                        ' Within a row only the first failing rule is reported. For example, a row
                        ' with a 60-character description and the quantity "abc" shows only the
                        ' 50-character message.
                        If VariousFunctions.ChemicalContents(i).strChemical.Length > 50 Then
                            MsgBox("The Substance Description must not contain more than 50 characters.")
                            bValid = False
                        ElseIf Not VariousFunctions.ValidQuantity(VariousFunctions.ChemicalContents(i).strQuantity1) Then
                            MsgBox("Quantity must contain a valid number or be left blank.")
                            bValid = False
                        ElseIf VariousFunctions.ChemicalContents(i).strQuantity1.Length > 12 Then
                            MsgBox("Quantity must not contain more than 12 digits, including the decimal point.")
                            bValid = False
                        ElseIf Not VariousFunctions.ValidQuantity(VariousFunctions.ChemicalContents(i).strQuantity2) Then
                            MsgBox("Quantity must contain a valid number or be left blank.")
                            bValid = False
                        ElseIf VariousFunctions.ChemicalContents(i).strQuantity2.Length > 12 Then
                            MsgBox("Quantity must not contain more than 12 digits, including the decimal point.")
                            bValid = False
                        ElseIf VariousFunctions.ChemicalContents(i).strChemical.Length = 0 And ((VariousFunctions.ChemicalContents(i).strQuantity1.Length > 0) Or (VariousFunctions.ChemicalContents(i).strQuantity2.Length > 0)) Then
                            MsgBox("A Substance Description must be given if another value has been entered.")
                            bValid = False
                        ElseIf VariousFunctions.ChemicalContents(i).strChemical.Length > 0 Then
                            ' Commas are the field separator in the written file, so a comma
                            ' inside a description would look like an extra field on its line.
                            ' InStr returns 0 when no comma is found; quantities are checked here
                            ' only through ValidQuantity and the length limit.
                            If InStr(VariousFunctions.ChemicalContents(i).strChemical, ",") > 0 Then
                                MsgBox("The Substance Description must not contain comma's.")
                                bValid = False
                            End If
                        End If
                    End If
                Next i

                ' When any row failed, nothing is written and DialogResult is not set, so the user
                ' can correct the data and press Finished again.
                If bValid Then
                    Try
                        ' OpenMode.Output creates the file or empties an existing one, and the
                        ' relative name resolves against the current working directory. File
                        ' number 1 is fixed here, which is why the Catch block closes number 1.
                        FileOpen(1, "Substance.sub", OpenMode.Output)
                        ' Written from the highest index down to 0, so lines appear in the file in
                        ' reverse array order; rows blank in all three fields are left out.
                        For i = VariousFunctions.ChemicalUpperBoundry To 0 Step -1
                            If (VariousFunctions.ChemicalContents(i).strChemical.Length > 0) Or (VariousFunctions.ChemicalContents(i).strQuantity1.Length > 0) Or (VariousFunctions.ChemicalContents(i).strQuantity2.Length > 0) Then
                                strSub = VariousFunctions.ChemicalContents(i).strChemical

                                ' For example, description Salt with Quantity1 2.5 and a blank
                                ' Quantity2 gives the line "Salt,2.5,", keeping three fields even
                                ' when some are empty.
                                strSub = strSub & "," & VariousFunctions.ChemicalContents(i).strQuantity1
                                strSub = strSub & "," & VariousFunctions.ChemicalContents(i).strQuantity2
                                PrintLine(1, strSub)
                            End If
                        Next i
                        ' Closing before the reload flushes every line, so ReadChemicalFile sees
                        ' the complete file.
                        FileClose(1)

                        ' read the updated Chemical file back in
                        VariousFunctions.ReadChemicalFile()
                        ' Both reloads happen only after a successful write. An exception from
                        ' either one also lands in the Catch below and shows the saving message.
                        VariousFunctions.ReadSiteFile()
                        ' Setting DialogResult on a form shown with ShowDialog closes it and
                        ' returns OK to the caller.
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Catch
                        ' Catches any exception and leaves the form open with the edits kept in
                        ' memory; because Output mode emptied the file on opening, the file can
                        ' hold fewer lines than intended after a failure partway through.
                        MsgBox("Problem saving the Substance file.")
                        FileClose(1)
                    End Try
                End If

            Else
                ' read old chemical file
                VariousFunctions.ReadChemicalFile()
                ' ReadChemicalFile replaces the in-memory table with the file contents, discarding
                ' every edit made on this form, and clearing the flag stops those discarded edits
                ' from being reported again.
                VariousFunctions.ChemicalFileChanged = False
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If

        Else
            ' No value differed from the stored records, so the form closes without asking or
            ' writing anything.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub

End Class
