''' <summary>
''' Builds a two-part hazard report and shows it, saves it or prints it. The first part lists
''' hazards with AlertType 1 (Regulations 1 - 6), and the second lists those with AlertType 2
''' (Regulations 1 - 14). Every part walks Hazards from 0 to SubstanceHazards + ToxicHazards - 1.
''' Consignments1 and Consignments2 keep a count at element 0 and SiteContents indices from element
''' 1 on. On load the report goes to TextBox1; saving writes a tab-laid copy to a file, and printing
''' builds a space-laid copy. For printing, the PrintPage handler uses up StringToPrint one page at
''' a time and then resets it from the shared LineOfText.
''' </summary>
Public Class HazardReport
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fresh page settings, given to PrintDocument1 before each print; nothing in this form changes
    ''' them.
    ''' </summary>
    Private PrintPageSettings As New System.Drawing.Printing.PageSettings
    ''' <summary>
    ''' Text not yet printed; each PrintPage call cuts off the part it drew.
    ''' </summary>
    Private StringToPrint As String
    ''' <summary>
    ''' Font used both to measure and to draw each page, so the two always agree.
    ''' </summary>
    Dim PrintFont As New System.Drawing.Font("Arial", 8)
    ''' <summary>
    ''' Shared by SaveButton_Click and PrintButton_Click; after either one runs it holds that
    ''' method's full report text.
    ''' </summary>
    Private LineOfText As String

    Private Sub HazardReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, j As Integer
        ' This local hides the field, so filling the text box leaves the saved or printed text
        ' alone.
        Dim LineOfText As String

        TextBox1.Text = vbCrLf & vbCrLf & "Regulations 1 - 6 are required for the following: -" & vbCrLf & vbCrLf

        ' If both counts are zero the loop is skipped, and only the headings appear.
        For i = 0 To SubstanceHazards + ToxicHazards - 1
            ' And evaluates both sides, so Consignments1(0) is read for every hazard, not just
            ' alert type 1. Each hazard therefore needs that array allocated.
            If Hazards(i).AlertType = 1 And Hazards(i).Consignments1(0) > 0 Then
                ' The column codes passed to AlignColumn differ by output: 1, 3 and 2 here; 1, 3
                ' and 4 in the saved file; 5, 7 and 6 in print.
                LineOfText = AlignColumn(1, Hazards(i).Description)
                TextBox1.Text = TextBox1.Text & LineOfText & vbTab
                LineOfText = AlignColumn(3, Hazards(i).Quantity1)
                TextBox1.Text = TextBox1.Text & LineOfText & vbTab
                ' Element 0 is the count. For example, Consignments1 = {2, 7, 4} gives two lines,
                ' for SiteContents(7) and then SiteContents(4).
                For j = 1 To Hazards(i).Consignments1(0)
                    LineOfText = AlignColumn(2, SiteContents(Hazards(i).Consignments1(j)).strConsignment)
                    TextBox1.Text = TextBox1.Text & LineOfText & vbTab
                    LineOfText = AlignColumn(3, SiteContents(Hazards(i).Consignments1(j)).strQuantity)
                    TextBox1.Text = TextBox1.Text & LineOfText & vbCrLf
                    ' Eight tabs start the next line under the consignment column. After the last
                    ' consignment they are left trailing before the blank line below.
                    TextBox1.Text = TextBox1.Text & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab
                Next j
                TextBox1.Text = TextBox1.Text & vbCrLf
            End If
        Next i
        ' Same layout as the first part, but with AlertType 2, Quantity2 and Consignments2.
        TextBox1.Text = TextBox1.Text & vbCrLf & vbCrLf & "Regulations 1 - 14 are required for the following: -" & vbCrLf & vbCrLf
        For i = 0 To SubstanceHazards + ToxicHazards - 1
            If Hazards(i).AlertType = 2 And Hazards(i).Consignments2(0) > 0 Then
                LineOfText = AlignColumn(1, Hazards(i).Description)
                TextBox1.Text = TextBox1.Text & LineOfText & vbTab
                LineOfText = AlignColumn(3, Hazards(i).Quantity2)
                TextBox1.Text = TextBox1.Text & LineOfText & vbTab
                For j = 1 To Hazards(i).Consignments2(0)
                    LineOfText = AlignColumn(2, SiteContents(Hazards(i).Consignments2(j)).strConsignment)
                    TextBox1.Text = TextBox1.Text & LineOfText & vbTab
                    LineOfText = AlignColumn(3, SiteContents(Hazards(i).Consignments2(j)).strQuantity)
                    TextBox1.Text = TextBox1.Text & LineOfText & vbCrLf
                    TextBox1.Text = TextBox1.Text & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab
                Next j
                TextBox1.Text = TextBox1.Text & vbCrLf
            End If
        Next i
        ' Puts the caret at the start with nothing selected, so the report opens at its top.
        TextBox1.Select(0, 0)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Setting DialogResult closes the form when it is shown modally.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim i, j As Integer
        Dim ColumnText As String

        SaveFileDialog1.Filter = "Text (*.txt) | *.txt"
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            Try
                ' File number 1 is closed in Finally whether the write succeeds or throws.
                FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)

                ' Unlike the on-screen text, the file starts with a three-line column header laid
                ' out with tabs.
                LineOfText = vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & " Total" & vbCrLf
                LineOfText = LineOfText & "Substance" & vbTab & vbTab & vbTab & vbTab & vbTab & "Quantity" & vbTab & vbTab & "Consignments" & vbTab & vbTab & "Quantity" & vbCrLf
                LineOfText = LineOfText & "________" & vbTab & vbTab & vbTab & vbTab & vbTab & "_______" & vbTab & vbTab & "___________" & vbTab & vbTab & "_______" & vbCrLf & vbCrLf
                LineOfText = LineOfText & "Regulations 1 - 6 are required for the following: -" & vbCrLf & vbCrLf
                For i = 0 To SubstanceHazards + ToxicHazards - 1
                    If Hazards(i).AlertType = 1 And Hazards(i).Consignments1(0) > 0 Then
                        ColumnText = AlignColumn(1, Hazards(i).Description)
                        LineOfText = LineOfText & ColumnText & vbTab
                        ColumnText = AlignColumn(3, Hazards(i).Quantity1)
                        LineOfText = LineOfText & ColumnText & vbTab
                        For j = 1 To Hazards(i).Consignments1(0)
                            ' Column code 4 replaces the 2 used on screen for consignment names.
                            ColumnText = AlignColumn(4, SiteContents(Hazards(i).Consignments1(j)).strConsignment)
                            LineOfText = LineOfText & ColumnText & vbTab
                            ColumnText = AlignColumn(3, SiteContents(Hazards(i).Consignments1(j)).strQuantity)
                            LineOfText = LineOfText & ColumnText & vbCrLf
                            LineOfText = LineOfText & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab
                        Next j
                        LineOfText = LineOfText & vbCrLf
                    End If
                Next i
                LineOfText = LineOfText & vbCrLf & vbCrLf & "Regulations 1 - 14 are required for the following: -" & vbCrLf & vbCrLf
                For i = 0 To SubstanceHazards + ToxicHazards - 1
                    If Hazards(i).AlertType = 2 And Hazards(i).Consignments2(0) > 0 Then
                        ColumnText = AlignColumn(1, Hazards(i).Description)
                        LineOfText = LineOfText & ColumnText & vbTab
                        ColumnText = AlignColumn(3, Hazards(i).Quantity2)
                        LineOfText = LineOfText & ColumnText & vbTab
                        For j = 1 To Hazards(i).Consignments2(0)
                            ColumnText = AlignColumn(4, SiteContents(Hazards(i).Consignments2(j)).strConsignment)
                            LineOfText = LineOfText & ColumnText & vbTab
                            ColumnText = AlignColumn(3, SiteContents(Hazards(i).Consignments2(j)).strQuantity)
                            LineOfText = LineOfText & ColumnText & vbCrLf
                            LineOfText = LineOfText & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab
                        Next j
                        LineOfText = LineOfText & vbCrLf
                    End If
                Next i
                ' The whole report is built first and written in one call. Any error while
                ' building or writing falls to the bare Catch and shows only a message box.
                PrintLine(1, LineOfText)
            Catch
                MsgBox("Problem saving the Report file.")
            Finally
                FileClose(1)
            End Try
        End If
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        Dim i, j As Integer
        Dim DR As DialogResult
        ' Ten spaces; the print layout builds its columns from multiples of this instead of tabs.
        Dim space As String = "          "

        LineOfText = vbCrLf & vbCrLf
        ' The header repeats the saved file's column titles, padded with spaces.
        LineOfText = LineOfText & space & space & space & space & space & space & "            Total" & vbCrLf
        LineOfText = LineOfText & "Substance" & space & space & space & space & space & "   Quantity" & space & "     Consignments" & space & space & "Quantity" & vbCrLf
        LineOfText = LineOfText & "________" & space & space & space & space & space & "     ______" & space & "      ___________" & space & space & "_______" & vbCrLf & vbCrLf
        LineOfText = LineOfText & "Regulations 1 - 6 Required" & vbCrLf & vbCrLf
        For i = 0 To SubstanceHazards + ToxicHazards - 1
            If Hazards(i).AlertType = 1 And Hazards(i).Consignments1(0) > 0 Then
                ' Each printed column ends with the space block, so widths stay fixed from row to
                ' row.
                LineOfText = LineOfText & AlignColumn(5, Hazards(i).Description) & space
                LineOfText = LineOfText & AlignColumn(7, Hazards(i).Quantity1) & space
                For j = 1 To Hazards(i).Consignments1(0)
                    LineOfText = LineOfText & AlignColumn(6, SiteContents(Hazards(i).Consignments1(j)).strConsignment) & space & "  "
                    LineOfText = LineOfText & AlignColumn(7, SiteContents(Hazards(i).Consignments1(j)).strQuantity) & vbCrLf
                    ' Nine space blocks plus eight spaces, 98 characters in all, indent the next
                    ' consignment under its column.
                    LineOfText = LineOfText & space & space & space & space & space & space & space & space & space & "        "
                Next j
                LineOfText = LineOfText & vbCrLf
            End If
        Next i
        LineOfText = LineOfText & vbCrLf & vbCrLf
        ' This part mirrors the first, using Quantity2 and Consignments2.
        LineOfText = LineOfText & "Regulations 1 - 14 Required" & vbCrLf & vbCrLf
        For i = 0 To SubstanceHazards + ToxicHazards - 1
            If Hazards(i).AlertType = 2 And Hazards(i).Consignments2(0) > 0 Then
                LineOfText = LineOfText & AlignColumn(5, Hazards(i).Description) & space
                LineOfText = LineOfText & AlignColumn(7, Hazards(i).Quantity2) & space
                For j = 1 To Hazards(i).Consignments2(0)
                    LineOfText = LineOfText & AlignColumn(6, SiteContents(Hazards(i).Consignments2(j)).strConsignment) & space & "  "
                    LineOfText = LineOfText & AlignColumn(7, SiteContents(Hazards(i).Consignments2(j)).strQuantity) & vbCrLf
                    LineOfText = LineOfText & space & space & space & space & space & space & space & space & space & "        "
                Next j
                LineOfText = LineOfText & vbCrLf
            End If
        Next i

        ' Applied every time, so the page layout does not carry over from an earlier print.
        PrintDocument1.DefaultPageSettings = PrintPageSettings
        ' PrintPage consumes this copy, while LineOfText keeps the full text for resetting it.
        StringToPrint = LineOfText
        PrintDialog1.Document = PrintDocument1

        DR = PrintDialog1.ShowDialog()
        If DR = DialogResult.OK Then
            ' Print raises PrintPage again and again for as long as the handler sets HasMorePages
            ' to True.
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim RectF As System.Drawing.RectangleF
        Dim SizeF As System.Drawing.SizeF
        Dim StringFormat As New System.Drawing.StringFormat
        Dim CharsFitted, LinesFilled As Integer
        Dim CharsPerString As String
        ' Drawing happens inside the page margins.
        RectF = New System.Drawing.RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
        ' The measuring area is one font line shorter than the drawing area. This keeps the last
        ' measured line from being clipped at the bottom.
        SizeF = New System.Drawing.SizeF(e.MarginBounds.Width, e.MarginBounds.Height - PrintFont.GetHeight(e.Graphics))
        ' Word trimming makes the fitted text end on a whole word, so no word is split across
        ' pages.
        StringFormat.Trimming = System.Drawing.StringTrimming.Word
        ' CharsFitted and LinesFilled come back ByRef. For example, with 5000 characters left and
        ' 3200 fitting, this page draws characters 0 to 3199.
        e.Graphics.MeasureString(StringToPrint, PrintFont, SizeF, StringFormat, CharsFitted, LinesFilled)
        CharsPerString = StringToPrint.Substring(0, CharsFitted)
        e.Graphics.DrawString(CharsPerString, PrintFont, System.Drawing.Brushes.Black, RectF, StringFormat)

        If CharsFitted < StringToPrint.Length Then
            ' Continuing that example, the remaining 1800 characters become the text for the next
            ' page.
            StringToPrint = StringToPrint.Substring(CharsFitted)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Restores the full report, so another print through PrintDocument1 starts again from
            ' the first page.
            StringToPrint = LineOfText
        End If
    End Sub

End Class
