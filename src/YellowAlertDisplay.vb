' Shows, saves and prints a report of hazard classes that have yellow alert type 1 and at least
' one consignment, read from the shared Hazards and SiteContents arrays. Each handler runs the
' same scan and builds tab-aligned text. On load the text goes into TextBox1. Save writes it to a
' user-chosen text file with a heading block first. Print builds a space-padded copy into
' LineOfText and StringToPrint, and PrintDocument1_PrintPage then uses up StringToPrint page by
' page.
Imports System.Drawing.Printing

Public Class YellowAlertDisplay
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Printing variables
    Dim PrintPageSettings As New PageSettings
    ''' <summary>
    ''' Text still to be printed, shared between PrintButton_Click and the PrintPage handler; each
    ''' page cuts off the part it drew.
    ''' </summary>
    Dim StringToPrint As String
    Dim PrintFont As New Font("Arial", 8)
    ''' <summary>
    ''' Full report text built by the save and print handlers; PrintPage copies it back into
    ''' StringToPrint after the last page so a later print starts from the top.
    ''' </summary>
    Dim LineOfText As String

#End Region

    Private Sub YellowAlertDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ReturnOfLine As String = Chr(13) & Chr(10)
        Dim TextColumn As String
        Dim Tabs As String = Chr(9)
        Dim CurrentClass, ConsignmentCounter As Integer

        TextBox1.Text = ""       'Clear previous results

        ' Consignments1(0) holds the consignment count and entries 1 to that count index into
        ' SiteContents, so a class with count 2 gives one description line and two consignment
        ' rows.
        For CurrentClass = 0 To (SubstanceHazards + ToxicHazards - 1)
            If ((Hazards(CurrentClass).AlertType = 1) And (Hazards(CurrentClass).Consignments1(0) > 0)) Then      'has a YEllow alert and has consignments so put it in the display
                TextColumn = AlignColumn(1, Hazards(CurrentClass).Description)
                TextBox1.Text = TextBox1.Text & TextColumn & Tabs
                TextColumn = AlignColumn(3, CStr(Hazards(CurrentClass).Quantity1))                      'Class quantity so total in right place
                TextBox1.Text = TextBox1.Text & TextColumn & Tabs
                For ConsignmentCounter = 1 To Hazards(CurrentClass).Consignments1(0)  'First for consignment display area
                    TextColumn = AlignColumn(2, (SiteContents(Hazards(CurrentClass).Consignments1(ConsignmentCounter)).strConsignment))        'First consignment column (1) for class
                    TextBox1.Text = TextBox1.Text & TextColumn & Tabs
                    TextColumn = AlignColumn(3, SiteContents(Hazards(CurrentClass).Consignments1(ConsignmentCounter)).strQuantity)          'its quanitity
                    TextBox1.Text = TextBox1.Text & TextColumn & ReturnOfLine    'tidy up and goto new line
                    ' Eight tabs after each consignment line push the next consignment under the
                    ' consignment column instead of under the substance name; after the last one
                    ' they are followed by a line break, leaving a spacer line.
                    TextBox1.Text = TextBox1.Text & Tabs & Tabs & Tabs & Tabs & Tabs & Tabs & Tabs & Tabs
                Next ConsignmentCounter
                TextBox1.Text = TextBox1.Text & Chr(13) & Chr(10)
            End If
        Next CurrentClass
        ' Puts the caret at the start with nothing selected, so the report opens at its top.
        TextBox1.Select(0, 0)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Setting DialogResult closes the form when it was shown with ShowDialog and hands OK back
        ' to the caller.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim ReturnOfLine As String = Chr(13) & Chr(10)
        Dim TextColumn As String
        Dim Tabs As String = Chr(9)
        Dim CurrentClass, ConsignmentCounter As Integer

        SaveFileDialog1.Filter = "Text (*.txt) | *.txt"
        Dim Result As DialogResult = SaveFileDialog1.ShowDialog()   'retrieve file name/path

        If Result = DialogResult.OK Then
            Try
                ' File number 1 in Output mode creates the file or replaces its contents; the
                ' whole report is built in memory first and written in one PrintLine call.
                FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
                LineOfText = "Regulations 1 - 6 Required" & ReturnOfLine & _
                    ReturnOfLine & ReturnOfLine      'Headings one
                LineOfText = LineOfText & Tabs & Tabs & Tabs & Tabs & Tabs & Tabs & " Total" & ReturnOfLine        'Column Headings
                LineOfText = LineOfText & "Substance" & Tabs & Tabs & Tabs & Tabs & Tabs & "Quantity" & Tabs & Tabs & "Consignments" & Tabs & Tabs & "Quantity" & ReturnOfLine
                LineOfText = LineOfText & "________" & Tabs & Tabs & Tabs & Tabs & Tabs & "_______" & Tabs & Tabs & "___________" & Tabs & Tabs & "_______" & ReturnOfLine & ReturnOfLine
                For CurrentClass = 0 To (SubstanceHazards + ToxicHazards - 1)
                    If ((Hazards(CurrentClass).AlertType = 1) And (Hazards(CurrentClass).Consignments1(0) > 0)) Then      'has a Yellow alert and has consignments so put it in the display
                        TextColumn = AlignColumn(1, Hazards(CurrentClass).Description)
                        LineOfText = LineOfText & TextColumn & Tabs
                        TextColumn = AlignColumn(3, CStr(Hazards(CurrentClass).Quantity1))                      'Class quantity so total in right place
                        LineOfText = LineOfText & TextColumn & Tabs
                        For ConsignmentCounter = 1 To Hazards(CurrentClass).Consignments1(0)  'First for consignment display area
                            ' Consignment names use AlignColumn code 4 here, not the 2 used in the
                            ' on-screen listing.
                            TextColumn = AlignColumn(4, (SiteContents(Hazards(CurrentClass).Consignments1(ConsignmentCounter)).strConsignment))        'First consignment column (1) for class
                            LineOfText = LineOfText & TextColumn & Tabs
                            TextColumn = AlignColumn(3, SiteContents(Hazards(CurrentClass).Consignments1(ConsignmentCounter)).strQuantity)          'its quanitity
                            LineOfText = LineOfText & TextColumn & ReturnOfLine    'tidy up and goto new line
                            LineOfText = LineOfText & Tabs & Tabs & Tabs & Tabs & Tabs & Tabs & Tabs & Tabs
                        Next ConsignmentCounter
                        LineOfText = LineOfText & Chr(13) & Chr(10)
                    End If
                Next CurrentClass
                PrintLine(1, LineOfText)
            Catch
                MsgBox("Problem saving the Report file.")
            Finally
                ' Runs on success and after the error message alike, so file number 1 is released
                ' either way.
                FileClose(1)
            End Try
        End If
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        Dim ReturnOfLine As String = Chr(13) & Chr(10)
        Dim TextColumn As String
        ' On paper, runs of ten spaces stand in for tab characters, and AlignColumn takes codes 5
        ' to 7, so column positions come from padding alone.
        Dim Tabs As String = "          "
        Dim CurrentClass, ConsignmentCounter As Integer

        LineOfText = ReturnOfLine & ReturnOfLine      'Headings one
        LineOfText = LineOfText & Tabs & Tabs & Tabs & Tabs & Tabs & Tabs & "            Total" & ReturnOfLine        'Column Headings
        LineOfText = LineOfText & "Substance" & Tabs & Tabs & Tabs & Tabs & Tabs & "   Quantity" & Tabs & "     Consignments" & Tabs & Tabs & "Quantity" & ReturnOfLine
        LineOfText = LineOfText & "________" & Tabs & Tabs & Tabs & Tabs & Tabs & "     ______" & Tabs & "      ___________" & Tabs & Tabs & "_______" & ReturnOfLine & ReturnOfLine
        ' Unlike the saved file, the column headings come before the regulations title here.
        LineOfText = LineOfText & "Regulations 1 - 6 Required" & ReturnOfLine & ReturnOfLine

        For CurrentClass = 0 To (SubstanceHazards + ToxicHazards - 1)
            If ((Hazards(CurrentClass).AlertType = 1) And (Hazards(CurrentClass).Consignments1(0) > 0)) Then      'has a Yellow alert and has consignments so put it in the display
                TextColumn = AlignColumn(5, Hazards(CurrentClass).Description)
                LineOfText = LineOfText & TextColumn & Tabs
                TextColumn = AlignColumn(7, CStr(Hazards(CurrentClass).Quantity1))                      'Class quantity so total in right place
                LineOfText = LineOfText & TextColumn & Tabs
                For ConsignmentCounter = 1 To Hazards(CurrentClass).Consignments1(0)  'First for consignment display area
                    TextColumn = AlignColumn(6, SiteContents(Hazards(CurrentClass).Consignments1(ConsignmentCounter)).strConsignment)        'First consignment column (1) for class
                    ' The two extra spaces, like the eight after the nine space runs below, shift
                    ' the quantity and the next consignment right to line up with the printed
                    ' headings.
                    LineOfText = LineOfText & TextColumn & Tabs & "  "
                    TextColumn = AlignColumn(7, SiteContents(Hazards(CurrentClass).Consignments1(ConsignmentCounter)).strQuantity)          'its quanitity
                    LineOfText = LineOfText & TextColumn & ReturnOfLine    'tidy up and goto new line
                    LineOfText = LineOfText & Tabs & Tabs & Tabs & Tabs & Tabs & Tabs & Tabs & Tabs & Tabs & "        "
                Next ConsignmentCounter
                LineOfText = LineOfText & Chr(13) & Chr(10)
            End If
        Next CurrentClass
        PrintDocument1.DefaultPageSettings = PrintPageSettings
        ' The report is stored before the dialog opens; if the user cancels, StringToPrint stays
        ' unprinted until the next print rebuilds it.
        StringToPrint = LineOfText
        PrintDialog1.Document = PrintDocument1
        Dim result As DialogResult = PrintDialog1.ShowDialog()
        If result = DialogResult.OK Then
            ' Print raises PrintPage once per page until the handler sets HasMorePages to False.
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim CharactersOnPage As Integer = 0
        Dim LinesPerPage As Integer = 0
        Dim printFormat As StringFormat = New StringFormat
        Dim PrintRect As RectangleF = New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, e.MarginBounds.Width, e.MarginBounds.Height)
        ' The layout height is one font line less than the margin area, so the measured text
        ' leaves room for a partly fitting last line; drawing still uses the full margin
        ' rectangle.
        Dim PrintSize As SizeF = New SizeF(e.MarginBounds.Width, e.MarginBounds.Height - PrintFont.GetHeight(e.Graphics))
        Dim _printString As String
        printFormat.Trimming = StringTrimming.Word
        'Calculate the number of lines per page.
        e.Graphics.MeasureString(StringToPrint, PrintFont, PrintSize, printFormat, CharactersOnPage, LinesPerPage)
        _printString = StringToPrint.Substring(0, CharactersOnPage)
        e.Graphics.DrawString((_printString), PrintFont, Brushes.Black, PrintRect, printFormat)
        If (CharactersOnPage < StringToPrint.Length) Then
            StringToPrint = StringToPrint.Substring(CharactersOnPage)
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' On the last page the text is reset to the full report; an empty report measures 0
            ' characters, 0 is not less than 0, and one blank page results.
            StringToPrint = LineOfText
        End If
    End Sub

End Class
