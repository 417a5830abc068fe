Option Strict On

Imports System.Drawing.Printing

''' <summary>
''' Shows the substances needing regulatory action, with their consignments, and saves or prints the
''' same report as text.
''' </summary>
Public Class RedAlertDisplay
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private PrintPageSettings As New PageSettings
    Private StringToPrint As String
    Private PrintFont As New Font("Arial", 8)
#End Region

    Private LineOfText As String

    ''' <summary>
    ''' Fills the box once when the form loads; the report is not rebuilt if the hazard data changes
    ''' later.
    ''' </summary>
    Private Sub RedAlertDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Consignment As String
        Dim Count As Int32, Counter As Int32

        Const Tab As String = vbTab
        Const CRLF As String = vbCrLf

        'Build string to be shown in TextBox1.Text

        TextBox1.Text = ""

        ' Hazards must hold at least SubstanceHazards + 14 entries, indexed from 0.
        For Count = 0 To (SubstanceHazards + ToxicHazards - 1)

            ' VB's And evaluates both sides, so Consignments2(0) is read for every entry and each
            ' Consignments2 must be non-empty. Element 0 holds the count; entries 1 to that count
            ' are indexes into SiteContents.
            If (Hazards(Count).AlertType = 2 And Hazards(Count).Consignments2(0) > 0) Then

                'Create the Hazard's data for showing in text box
                Consignment = AlignColumn(1, Hazards(Count).Description)
                TextBox1.Text = TextBox1.Text & Consignment & Tab

                Consignment = AlignColumn(3, CStr(Hazards(Count).Quantity2))
                TextBox1.Text = TextBox1.Text & Consignment & Tab

                For Counter = 1 To (Hazards(Count).Consignments2(0))
                    'Build line item to show
                    Consignment = AlignColumn(2, SiteContents(Hazards(Count).Consignments2(Counter)).strConsignment)
                    TextBox1.Text = TextBox1.Text & Consignment & Tab

                    Consignment = AlignColumn(3, SiteContents(Hazards(Count).Consignments2(Counter)).strQuantity)
                    TextBox1.Text = TextBox1.Text & Consignment & CRLF

                    ' Eight tabs indent the next consignment under the consignments column. After
                    ' the last consignment, these tabs plus the CRLF below make a line holding
                    ' only whitespace.
                    TextBox1.Text = TextBox1.Text & Tab & Tab & Tab & Tab & Tab & Tab & Tab & Tab
                Next Counter

                'Add extra blank line after each Hazard if there are consignments
                TextBox1.Text = TextBox1.Text & CRLF

            End If

        Next Count

        ' Puts the caret at the start so the box opens at the top of the report.
        TextBox1.Select(0, 0)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Setting DialogResult closes a form shown with ShowDialog and returns OK to the caller.
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Writes the report as tab-separated text. It uses column mode 4 for consignments where the
    ''' screen uses 2, so the saved file and the display can differ in width.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim Consignment As String
        Dim Count As Int32, Counter As Int32

        Const Tab As String = vbTab
        Const CRLF As String = vbCrLf

        'Build string to be saved to file

        'Select filter for Save dialog box
        SaveFileDialog1.Filter = "Text (*.txt) | *.txt"

        'Select file name to use
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            Try

                'Open file for output.
                FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)

                LineOfText = "Regulations 1 - 14 Required" & CRLF & CRLF & CRLF
                LineOfText = LineOfText & Tab & Tab & Tab & Tab & Tab & Tab & " Total" & CRLF
                LineOfText = LineOfText & "Substance" & Tab & Tab & Tab & Tab & Tab & "Quantity" & Tab & Tab & "Consignments" & Tab & Tab & "Quantity" & CRLF
                LineOfText = LineOfText & "________" & Tab & Tab & Tab & Tab & Tab & "_______" & Tab & Tab & "___________" & Tab & Tab & "_______" & CRLF & CRLF

                For Count = 0 To (SubstanceHazards + ToxicHazards - 1)
                    If (Hazards(Count).AlertType = 2 And Hazards(Count).Consignments2(0) > 0) Then

                        'Create the Hazard's data for saving
                        Consignment = AlignColumn(1, Hazards(Count).Description)
                        LineOfText = LineOfText & Consignment & Tab

                        Consignment = AlignColumn(3, CStr(Hazards(Count).Quantity2))
                        LineOfText = LineOfText & Consignment & Tab

                        For Counter = 1 To (Hazards(Count).Consignments2(0))
                            'Build line item to save
                            Consignment = AlignColumn(4, SiteContents(Hazards(Count).Consignments2(Counter)).strConsignment)
                            LineOfText = LineOfText & Consignment & Tab

                            Consignment = AlignColumn(3, SiteContents(Hazards(Count).Consignments2(Counter)).strQuantity)
                            LineOfText = LineOfText & Consignment & CRLF

                            LineOfText = LineOfText & Tab & Tab & Tab & Tab & Tab & Tab & Tab & Tab
                        Next Counter

                        'Add extra blank line after each Hazard if there are consignments
                        LineOfText = LineOfText & CRLF
                    End If

                Next Count

                'Output LineOfText The string to be saved to file.
                PrintLine(1, LineOfText)

            Catch
                MsgBox("Problem saving the Report file.")
            Finally
                ' Runs whether the write succeeded or failed, so file number 1 is released for the
                ' next save.
                FileClose(1)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Builds a space-aligned copy of the report and prints it. The header widths here must match
    ''' AlignColumn modes 5, 6 and 7.
    ''' </summary>
    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        Dim Consignment As String
        Dim Count As Int32, Counter As Int32
        Dim Result As DialogResult

        Const Space As String = "          "
        Const CRLF As String = vbCrLf

        'Build string to be printed

        LineOfText = CRLF & CRLF

        LineOfText = LineOfText & Space & Space & Space & Space & Space & Space & "            Total" & CRLF

        LineOfText = LineOfText & "Substance" & Space & Space & Space & Space & Space & "   Quantity" & Space & _
                                 "     Consignments" & Space & Space & "Quantity" & CRLF

        LineOfText = LineOfText & "________" & Space & Space & Space & Space & Space & "     ______" & Space & _
                                  "      ___________" & Space & Space & "_______" & CRLF & CRLF

        LineOfText = LineOfText & "Regulations 1 - 14 Required" & CRLF & CRLF

        For Count = 0 To (SubstanceHazards + ToxicHazards - 1)
            If (Hazards(Count).AlertType = 2 And Hazards(Count).Consignments2(0) > 0) Then

                'Create the Hazard's data for printing
                Consignment = AlignColumn(5, Hazards(Count).Description)
                LineOfText = LineOfText & Consignment & Space

                Consignment = AlignColumn(7, CStr(Hazards(Count).Quantity2))
                LineOfText = LineOfText & Consignment & Space

                For Counter = 1 To (Hazards(Count).Consignments2(0))
                    'Build line item to print 
                    Consignment = AlignColumn(6, SiteContents(Hazards(Count).Consignments2(Counter)).strConsignment)
                    LineOfText = LineOfText & Consignment & Space & "  "

                    Consignment = AlignColumn(7, SiteContents(Hazards(Count).Consignments2(Counter)).strQuantity)
                    LineOfText = LineOfText & Consignment & CRLF

                    ' Nine ten-space blocks plus eight spaces, 98 spaces in all, indent the next
                    ' consignment under its column.
                    LineOfText = LineOfText & Space & Space & Space & Space & Space & Space & Space & Space & Space & "        "
                Next Counter

                'Add extra blank line after each Hazard if there are consignments
                LineOfText = LineOfText & CRLF
            End If

        Next Count

        ' The same PageSettings object is reused for every print.
        PrintDocument1.DefaultPageSettings = PrintPageSettings
        StringToPrint = LineOfText
        PrintDialog1.Document = PrintDocument1

        Result = PrintDialog1.ShowDialog()

        'If the result is OK, print the document.
        If Result = DialogResult.OK Then
            ' Raises PrintPage repeatedly until a handler sets HasMorePages to False.
            PrintDocument1.Print()
        End If

    End Sub

    ''' <summary>
    ''' Prints as much of StringToPrint as fits, then keeps the rest for the next page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
    Handles PrintDocument1.PrintPage

        Dim Lines As Integer, Chars As Integer
        Dim CurrentString As String

        ' Make a RectangleF structure the same size as the MarginBounds.
        Dim PageRectangle As New RectangleF( _
            e.MarginBounds.Left, e.MarginBounds.Top, _
            e.MarginBounds.Width, e.MarginBounds.Height)

        ' This size will be used to determine how many lines and
        ' characters can be printed per page. 
        Dim PageSize As New SizeF(e.MarginBounds.Width, _
            e.MarginBounds.Height - PrintFont.GetHeight(e.Graphics))
        Dim StringFormat As New StringFormat()

        ' Set the trimming value to Word because you don't want to 
        ' print only part of a word.
        StringFormat.Trimming = StringTrimming.Word

        ' MeasureString returns how many characters and lines will fit.
        e.Graphics.MeasureString(StringToPrint, PrintFont, _
            PageSize, StringFormat, Chars, Lines)

        ' Determine how much of the string to print.
        CurrentString = StringToPrint.Substring(0, Chars)

        ' Draw the actual string using the PrintFont Font, at the location 
        ' specified on the page by the PageRectangle RectangleF.
        e.Graphics.DrawString(CurrentString, PrintFont, _
            Brushes.Black, PageRectangle, StringFormat)

        ' Determine how much of the string did not print.
        If Chars < StringToPrint.Length Then

            ' Cut the printed part out.
            StringToPrint = StringToPrint.Substring(Chars)

            ' Now StringToPrint contains the part that still has
            ' to be printed, so you indicate that there is more on 
            ' the page by setting the HasMorePages property as True.
            e.HasMorePages = True
        Else
            ' This restores the full text after the last page, so printing the same document again
            ' starts from the beginning. LineOfText must not change between building the report
            ' and printing it.
            e.HasMorePages = False

            'Set Property "HasMorePage" to False and set "StringToPrint" back 
            'to the original text.
            StringToPrint = LineOfText
        End If
    End Sub

End Class
