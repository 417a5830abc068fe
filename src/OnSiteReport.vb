''' <summary>
''' A modal report form that lists hazards grouped by alert type, built from the shared Hazards,
''' SiteContents, SubstanceHazards and ToxicHazards data and laid out with AlignColumn. Load writes
''' the report into TextBox1. Save writes the same report, with a heading block added, to a text
''' file. Print builds a space-padded copy of the report in the LineOfText field and copies it into
''' StringToPrint. PrintDocument1_PrintPage then uses StringToPrint up page by page. Each handler
''' rebuilds its text from the current data, so the screen, the file and the printout all reflect
''' the data at the moment that handler runs.
''' </summary>
Public Class OnSiteReport

    ''' <summary>
    ''' Holds a default PageSettings object. Each print run assigns it to
    ''' PrintDocument1.DefaultPageSettings, so every run starts from these settings.
    ''' </summary>
    Dim PrintPageSettings As New Printing.PageSettings()
    ' Declare string to hold text to print.
    Dim StringToPrint As String
    ' Declare font to use for printing text.
    Dim PrintFont As Font = New Font("Arial", 8)

    ''' <summary>
    ''' Report text shared by the Save and Print handlers, which each reset it before building.
    ''' PrintPage reads it back through Me to restore StringToPrint once the last page is drawn.
    ''' </summary>
    Private LineOfText As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Builds the on-screen report as three sections, for alert types 0, 1 and 2, each scanning the
    ''' whole hazard array. Unlike Save and Print, no column heading rows are written here. The text
    ''' box text is rebuilt by repeated concatenation, so every hazard and consignment adds to a
    ''' single growing string.
    ''' </summary>
    Private Sub OnSiteReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Line As String
        Dim ictr, ictr1 As Integer
        Dim Spacer As String = vbCrLf
        Dim TabSpacer As String = vbTab
        TextBox1.Text = Spacer + Spacer + "Regulations are not required for the following: -" + _
                        Spacer + Spacer

        ' Hazards are indexed from 0 to the combined count minus one; with 3 substance and 2 toxic
        ' hazards that is 0 to 4. If both counts are zero, the loop never runs and only the
        ' headings appear.
        For ictr = 0 To SubstanceHazards + ToxicHazards - 1
            ' VB's And does not short-circuit, so Consignments1(0) is read for every hazard, not
            ' just alert type 0. That array must therefore exist for each entry. A hazard with no
            ' consignments is left out of the section.
            If Hazards(ictr).AlertType = 0 And Hazards(ictr).Consignments1(0) > 0 Then
                Line = AlignColumn(1, Hazards(ictr).Description)
                TextBox1.Text = TextBox1.Text + Line + TabSpacer
                Line = AlignColumn(3, Hazards(ictr).Quantity1)
                TextBox1.Text = TextBox1.Text + Line + TabSpacer
                ' Element 0 of Consignments1 is the count, and elements 1 onward are indexes into
                ' SiteContents. For example, {2, 7, 9} prints SiteContents(7) and then
                ' SiteContents(9).
                For ictr1 = 1 To Hazards(ictr).Consignments1(0)
                    Line = AlignColumn(2, SiteContents(Hazards(ictr).Consignments1(ictr1)).strConsignment)
                    TextBox1.Text = TextBox1.Text + Line + TabSpacer
                    Line = AlignColumn(3, SiteContents(Hazards(ictr).Consignments1(ictr1)).strQuantity)
                    TextBox1.Text = TextBox1.Text + Line + Spacer
                    ' Eight tabs indent the next consignment line under the consignment column.
                    ' After the last consignment these tabs are still written, just before the
                    ' blank line added below.
                    TextBox1.Text = TextBox1.Text + TabSpacer + TabSpacer + TabSpacer + _
                                                    TabSpacer + TabSpacer + TabSpacer + _
                                                    TabSpacer + TabSpacer
                Next
                TextBox1.Text = TextBox1.Text + Spacer
            End If
        Next

        TextBox1.Text = TextBox1.Text + Spacer + Spacer + "Regulations 1 - 6 are required " + _
                        "for the following: -" + Spacer + Spacer

        For ictr = 0 To SubstanceHazards + ToxicHazards - 1
            ' Alert type 1 uses the same first consignment list and Quantity1 as the type 0
            ' section, only filtering on a different alert type.
            If Hazards(ictr).AlertType = 1 And Hazards(ictr).Consignments1(0) > 0 Then
                Line = AlignColumn(1, Hazards(ictr).Description)
                TextBox1.Text = TextBox1.Text + Line + TabSpacer
                Line = AlignColumn(3, Hazards(ictr).Quantity1)
                TextBox1.Text = TextBox1.Text + Line + TabSpacer
                For ictr1 = 1 To Hazards(ictr).Consignments1(0)
                    Line = AlignColumn(2, SiteContents(Hazards(ictr).Consignments1(ictr1)).strConsignment)
                    TextBox1.Text = TextBox1.Text + Line + TabSpacer
                    Line = AlignColumn(3, SiteContents(Hazards(ictr).Consignments1(ictr1)).strQuantity)
                    TextBox1.Text = TextBox1.Text + Line + Spacer
                    TextBox1.Text = TextBox1.Text + TabSpacer + TabSpacer + TabSpacer + _
                                                    TabSpacer + TabSpacer + TabSpacer + _
                                                    TabSpacer + TabSpacer
                Next
                TextBox1.Text = TextBox1.Text + Spacer
            End If
        Next

        TextBox1.Text = TextBox1.Text + Spacer + Spacer + "Regulations 1 - 14 are required " + _
                        "for the following: -" + Spacer + Spacer

        For ictr = 0 To SubstanceHazards + ToxicHazards - 1
            ' Alert type 2 switches to the second consignment list and Quantity2, so a hazard's
            ' listing here can differ from its type 0 or 1 entries.
            If Hazards(ictr).AlertType = 2 And Hazards(ictr).Consignments2(0) > 0 Then
                Line = AlignColumn(1, Hazards(ictr).Description)
                TextBox1.Text = TextBox1.Text + Line + TabSpacer
                Line = AlignColumn(3, Hazards(ictr).Quantity2)
                TextBox1.Text = TextBox1.Text + Line + TabSpacer
                For ictr1 = 1 To Hazards(ictr).Consignments2(0)
                    Line = AlignColumn(2, SiteContents(Hazards(ictr).Consignments2(ictr1)).strConsignment)
                    TextBox1.Text = TextBox1.Text + Line + TabSpacer
                    Line = AlignColumn(3, SiteContents(Hazards(ictr).Consignments2(ictr1)).strQuantity)
                    TextBox1.Text = TextBox1.Text + Line + Spacer
                    TextBox1.Text = TextBox1.Text + TabSpacer + TabSpacer + TabSpacer + _
                                                    TabSpacer + TabSpacer + TabSpacer + _
                                                    TabSpacer + TabSpacer
                Next
                TextBox1.Text = TextBox1.Text + Spacer
            End If
        Next

        ' Puts the caret at the start with nothing selected, so the box opens at the top of the
        ' report.
        TextBox1.Select(0, 0)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Setting DialogResult closes the form when it is shown modally and returns OK to the
        ' caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Writes the report to a text file chosen by the user. The sections are the same as on screen,
    ''' but a heading block is added and the consignment column uses AlignColumn code 4 instead of
    ''' 2.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim Line As String
        Dim ictr, ictr1 As Integer
        Dim Spacer As String = vbCrLf
        Dim TabSpacer As String = vbTab
        Dim Result As DialogResult

        SaveFileDialog1.Filter = "Text (*.txt) | *.txt"
        Result = SaveFileDialog1.ShowDialog()
        ' If the user cancels, the handler returns before the Try block, so no file is opened and
        ' FileClose never runs.
        If Result <> DialogResult.OK Then Exit Sub
        Try

            ' Uses VB file number 1, which the Finally block closes. Output mode creates the file,
            ' or overwrites an existing one.
            FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)

            ' Clears text left by an earlier Save or Print, since LineOfText is a field and would
            ' otherwise accumulate.
            LineOfText = ""

            ' The first heading row carries only the word Total, pushed right by six tabs so it
            ' sits above the quantity headings in the next row.
            LineOfText = LineOfText + TabSpacer + TabSpacer + TabSpacer + TabSpacer + TabSpacer + _
                            TabSpacer + " Total" + Spacer

            LineOfText = LineOfText + "Substance" + TabSpacer + TabSpacer + TabSpacer + _
                            TabSpacer + TabSpacer + "Quantity" + TabSpacer + TabSpacer + _
                            "Consignments" + TabSpacer + TabSpacer + "Quantity" + Spacer

            LineOfText = LineOfText + "________" + TabSpacer + TabSpacer + TabSpacer + _
                            TabSpacer + TabSpacer + "_______" + TabSpacer + TabSpacer + _
                            "___________" + TabSpacer + TabSpacer + _
                             "_______" + Spacer + Spacer

            LineOfText = LineOfText + "Regulations are not required for the following: -" + _
                          Spacer + Spacer

            For ictr = 0 To SubstanceHazards + ToxicHazards - 1
                If Hazards(ictr).AlertType = 0 And Hazards(ictr).Consignments1(0) > 0 Then
                    Line = AlignColumn(1, Hazards(ictr).Description)
                    LineOfText = LineOfText + Line + TabSpacer
                    Line = AlignColumn(3, Hazards(ictr).Quantity1)
                    LineOfText = LineOfText + Line + TabSpacer
                    For ictr1 = 1 To Hazards(ictr).Consignments1(0)
                        ' AlignColumn code 4 is used for consignments in the file. The description
                        ' and quantity columns keep the same codes as the screen version.
                        Line = AlignColumn(4, SiteContents(Hazards(ictr).Consignments1(ictr1)).strConsignment)
                        LineOfText = LineOfText + Line + TabSpacer
                        Line = AlignColumn(3, SiteContents(Hazards(ictr).Consignments1(ictr1)).strQuantity)
                        LineOfText = LineOfText + Line + Spacer

                        LineOfText = LineOfText + TabSpacer + TabSpacer + TabSpacer + _
                                       TabSpacer + TabSpacer + TabSpacer + TabSpacer + TabSpacer

                    Next
                    LineOfText = LineOfText + Spacer
                End If
            Next

            LineOfText = LineOfText + Spacer + Spacer + "Regulations 1 - 6 are required " + _
                           "for the following: -" + Spacer + Spacer

            For ictr = 0 To SubstanceHazards + ToxicHazards - 1
                If Hazards(ictr).AlertType = 1 And Hazards(ictr).Consignments1(0) > 0 Then
                    Line = AlignColumn(1, Hazards(ictr).Description)
                    LineOfText = LineOfText + Line + TabSpacer
                    Line = AlignColumn(3, Hazards(ictr).Quantity1)
                    LineOfText = LineOfText + Line + TabSpacer
                    For ictr1 = 1 To Hazards(ictr).Consignments1(0)
                        Line = AlignColumn(4, SiteContents(Hazards(ictr).Consignments1(ictr1)).strConsignment)
                        LineOfText = LineOfText + Line + TabSpacer
                        Line = AlignColumn(3, SiteContents(Hazards(ictr).Consignments1(ictr1)).strQuantity)
                        LineOfText = LineOfText + Line + Spacer

                        LineOfText = LineOfText + TabSpacer + TabSpacer + TabSpacer + _
                                       TabSpacer + TabSpacer + TabSpacer + TabSpacer + TabSpacer

                    Next
                    LineOfText = LineOfText + Spacer
                End If
            Next

            LineOfText = LineOfText + Spacer + Spacer + "Regulations 1 - 14 are required " + _
                           "for the following: -" + Spacer + Spacer

            For ictr = 0 To SubstanceHazards + ToxicHazards - 1
                If Hazards(ictr).AlertType = 2 And Hazards(ictr).Consignments2(0) > 0 Then
                    Line = AlignColumn(1, Hazards(ictr).Description)
                    LineOfText = LineOfText + Line + TabSpacer
                    Line = AlignColumn(3, Hazards(ictr).Quantity2)
                    LineOfText = LineOfText + Line + TabSpacer
                    For ictr1 = 1 To Hazards(ictr).Consignments2(0)
                        Line = AlignColumn(4, SiteContents(Hazards(ictr).Consignments2(ictr1)).strConsignment)
                        LineOfText = LineOfText + Line + TabSpacer
                        Line = AlignColumn(3, SiteContents(Hazards(ictr).Consignments2(ictr1)).strQuantity)
                        LineOfText = LineOfText + Line + Spacer

                        LineOfText = LineOfText + TabSpacer + TabSpacer + TabSpacer + _
                                       TabSpacer + TabSpacer + TabSpacer + TabSpacer + TabSpacer

                    Next
                    LineOfText = LineOfText + Spacer
                End If
            Next

            ' The whole report goes out in one PrintLine call, which adds a line ending after the
            ' accumulated text.
            PrintLine(1, LineOfText)

        Catch
            ' Any exception while opening or writing lands here. Exit Sub still lets the Finally
            ' block run, so file number 1 is closed either way.
            MsgBox("Problem saving the Report file.")
            Exit Sub
        Finally
            FileClose(1)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a print version of the report and hands it to the print pipeline. Gaps are runs of
    ''' ten spaces rather than tabs, and the columns use AlignColumn codes 5, 6 and 7.
    ''' </summary>
    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        Dim Line As String
        Dim ictr, ictr1 As Integer
        Dim Spacer As String = vbCrLf
        Dim TabSpacer As String = "          "
        Dim result As DialogResult


        ' Assigning rather than appending discards any earlier report text, and the printout
        ' starts with two blank lines.
        LineOfText = Spacer + Spacer

        LineOfText = LineOfText + TabSpacer + TabSpacer + TabSpacer + TabSpacer + _
                       TabSpacer + TabSpacer + "            Total" + Spacer

        LineOfText = LineOfText + "Substance" + TabSpacer + TabSpacer + TabSpacer + _
                       TabSpacer + TabSpacer + "   Quantity" + TabSpacer + _
                       "     Consignments" + TabSpacer + TabSpacer + "Quantity" + Spacer

        LineOfText = LineOfText + "________" + TabSpacer + TabSpacer + TabSpacer + _
                       TabSpacer + TabSpacer + "     ______" + TabSpacer + _
                       "      ___________" + TabSpacer + TabSpacer + _
                       "_______" + Spacer + Spacer

        LineOfText = LineOfText + "Regulations are not required for the following: -" + _
                      Spacer + Spacer

        For ictr = 0 To SubstanceHazards + ToxicHazards - 1
            If Hazards(ictr).AlertType = 0 And Hazards(ictr).Consignments1(0) > 0 Then
                Line = AlignColumn(5, Hazards(ictr).Description)
                LineOfText = LineOfText + Line + TabSpacer
                Line = AlignColumn(7, Hazards(ictr).Quantity1)
                LineOfText = LineOfText + Line + TabSpacer
                For ictr1 = 1 To Hazards(ictr).Consignments1(0)
                    Line = AlignColumn(6, SiteContents(Hazards(ictr).Consignments1(ictr1)).strConsignment)
                    ' Two extra spaces after the consignment widen the gap before its quantity
                    ' compared with the other columns.
                    LineOfText = LineOfText + Line + TabSpacer + "  "
                    Line = AlignColumn(7, SiteContents(Hazards(ictr).Consignments1(ictr1)).strQuantity)
                    LineOfText = LineOfText + Line + Spacer

                    ' Nine ten-space runs plus eight spaces make a 98-space indent, so the next
                    ' consignment starts under the consignment column.
                    LineOfText = LineOfText + TabSpacer + TabSpacer + TabSpacer + _
                                   TabSpacer + TabSpacer + TabSpacer + TabSpacer + TabSpacer + _
                                   TabSpacer + "        "

                Next
                LineOfText = LineOfText + Spacer
            End If
        Next

        LineOfText = LineOfText + Spacer + Spacer + "Regulations 1 - 6 are required " + _
                       "for the following: -" + Spacer + Spacer

        For ictr = 0 To SubstanceHazards + ToxicHazards - 1
            ' Mirrors the on-screen type 1 section, with the print spacing applied.
            If Hazards(ictr).AlertType = 1 And Hazards(ictr).Consignments1(0) > 0 Then
                Line = AlignColumn(5, Hazards(ictr).Description)
                LineOfText = LineOfText + Line + TabSpacer
                Line = AlignColumn(7, Hazards(ictr).Quantity1)
                LineOfText = LineOfText + Line + TabSpacer
                For ictr1 = 1 To Hazards(ictr).Consignments1(0)
                    Line = AlignColumn(6, SiteContents(Hazards(ictr).Consignments1(ictr1)).strConsignment)
                    LineOfText = LineOfText + Line + TabSpacer + "  "
                    Line = AlignColumn(7, SiteContents(Hazards(ictr).Consignments1(ictr1)).strQuantity)
                    LineOfText = LineOfText + Line + Spacer

                    LineOfText = LineOfText + TabSpacer + TabSpacer + TabSpacer + _
                                   TabSpacer + TabSpacer + TabSpacer + TabSpacer + TabSpacer + _
                                   TabSpacer + "        "

                Next
                LineOfText = LineOfText + Spacer
            End If
        Next

        LineOfText = LineOfText + Spacer + Spacer + "Regulations 1 - 14 are required " + _
                       "for the following: -" + Spacer + Spacer

        For ictr = 0 To SubstanceHazards + ToxicHazards - 1
            ' Alert type 2 again uses the second consignment list and Quantity2, matching the
            ' screen and file versions.
            If Hazards(ictr).AlertType = 2 And Hazards(ictr).Consignments2(0) > 0 Then
                Line = AlignColumn(5, Hazards(ictr).Description)
                LineOfText = LineOfText + Line + TabSpacer
                Line = AlignColumn(7, Hazards(ictr).Quantity2)
                LineOfText = LineOfText + Line + TabSpacer
                For ictr1 = 1 To Hazards(ictr).Consignments2(0)
                    Line = AlignColumn(6, SiteContents(Hazards(ictr).Consignments2(ictr1)).strConsignment)
                    LineOfText = LineOfText + Line + TabSpacer + "  "
                    Line = AlignColumn(7, SiteContents(Hazards(ictr).Consignments2(ictr1)).strQuantity)
                    LineOfText = LineOfText + Line + Spacer

                    LineOfText = LineOfText + TabSpacer + TabSpacer + TabSpacer + _
                                   TabSpacer + TabSpacer + TabSpacer + TabSpacer + TabSpacer + _
                                   TabSpacer + "        "

                Next
                LineOfText = LineOfText + Spacer
            End If
        Next

        ' Set the PrintDocument object's DefaultPageSettings property to the PrintPageSettings.
        PrintDocument1.DefaultPageSettings = PrintPageSettings

        ' Set the global variable that holds string to print.
        StringToPrint = Me.LineOfText

        ' Set document to PrintDialog object.
        PrintDialog1.Document = PrintDocument1

        ' Show the dialog.
        result = PrintDialog1.ShowDialog()

        ' If the result is OK then print the document.
        If (result = DialogResult.OK) Then
            ' Print raises PrintPage once per page until the handler sets HasMorePages to False.
            ' It runs only when the print dialog returned OK.
            PrintDocument1.Print()
        End If

    End Sub

    ''' <summary>
    ''' Paginates StringToPrint. It measures how many characters fit in the margin area, draws that
    ''' slice, and keeps the rest for the next PrintPage call. Measuring against a frame one font
    ''' line shorter than the drawing bounds keeps each measured slice within the rectangle it is
    ''' drawn in.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Declare local variables.
        Dim LinesFilled As Integer
        ' MeasureString fills CharsFilled and LinesFilled as output values. Only CharsFilled is
        ' used, to cut the page slice and decide whether more pages follow.
        Dim CharsFilled As Integer

        ' Create a StringFormat object with the appropriate FormatFlags.
        Dim StrFmt As New StringFormat

        ' Create rectangle to limit printed text to page size.
        Dim FrameBounds As New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top, _
            e.MarginBounds.Width, e.MarginBounds.Height)

        ' Create size to calculate how many lines will be printed.
        Dim FrameSize As New SizeF(e.MarginBounds.Width, _
            e.MarginBounds.Height - PrintFont.GetHeight(e.Graphics))

        ' Set value to cut off text at page boundary.
        StrFmt.Trimming = StringTrimming.Word

        ' Calculate number of lines for page and number of characters on page.
        e.Graphics.MeasureString(StringToPrint, PrintFont, FrameSize, _
            StrFmt, CharsFilled, LinesFilled)

        ' Declare current line of text as substring starting at index 0 and
        ' number of characters filled.
        Dim LineOfText As String = StringToPrint.Substring(0, CharsFilled)

        ' Display LineOfText in bounding rectangle FrameBounds, with a black brush.
        ' NOTE: The text will wrap at the end of the bounding rectangle.
        e.Graphics.DrawString(LineOfText, PrintFont, Brushes.Black, _
            FrameBounds, StrFmt)

        ' If CharsFilled is less than StringToPrint.length, there is more text to print.
        ' Set global StringToPrint to the remaining text, and set the PrintPageEventArgs
        ' e.HasMorePages property to True, to send another PrintPage event so this procedure
        ' will be called again.
        If CharsFilled < StringToPrint.Length Then
            ' Drops the printed part. For example, with 5000 characters of which 3200 fit, the
            ' next page starts from the remaining 1800.
            StringToPrint = StringToPrint.Substring(CharsFilled)
            e.HasMorePages = True
        Else
            ' No more text to print. Reset StringToPrint and HasMorePages.
            e.HasMorePages = False
            ' Me is needed because the local LineOfText declared above shadows the field.
            ' Restoring the full report leaves StringToPrint ready if PrintDocument1 prints again.
            StringToPrint = Me.LineOfText
        End If
    End Sub

End Class
