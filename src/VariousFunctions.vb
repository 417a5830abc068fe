''' <summary>
''' Shared state and helpers for a site register of stored chemicals, their hazards and regulations.
''' ReadChemicalFile loads the substance list into ChemicalContents and sets NoOfChemicals, which
''' ValidChemical later checks against. ReadSiteFile loads one consignment per line from
''' SiteFileName into SiteContents. In those records, dates are stored both as dd-MM-yy text and as
''' yyMMdd integers made by DateYYMMDD. The Valid* functions check text typed for each field, and
''' AlignColumn pads field text into columns for listing.
''' </summary>
Module VariousFunctions
    ''' <summary>
    ''' One consignment record, holding each field both as the text read from the file and as its
    ''' parsed number; ReadSiteFile fills both forms.
    ''' </summary>
    Structure SiteProperties
        Dim strConsignment As String
        Dim strChemical As String
        Dim strQuantity As String
        Dim strDateIn As String
        Dim strDateOut As String
        Dim strHazard As String
        Dim strRegulationApplied As String
        ''' <summary>
        ''' Parsed forms of the text fields above; DateIn and DateOut hold yyMMdd integers from
        ''' DateYYMMDD, and empty text gives 0.
        ''' </summary>
        Dim Chemical As Integer
        Dim Quantity As Double
        Dim DateIn As Integer
        Dim DateOut As Integer
        Dim Hazard As Integer
        Dim RegulationApplied As Integer
    End Structure
    ''' <summary>
    ''' One substance record: a name and two quantity thresholds, each kept as file text and as a
    ''' Double filled by ReadChemicalFile.
    ''' </summary>
    Structure ChemicalProperties
        Dim strChemical As String
        Dim strQuantity1 As String
        Dim strQuantity2 As String
        Dim Quantity1 As Double
        Dim Quantity2 As Double
    End Structure
    Structure HazardProperties
        Dim ChemicalNo As Integer
        Dim Description As String
        Dim Quantity1 As Double
        Dim Quantity2 As Double
        Dim Q1qCalculation As Double
        Dim Q2qCalculation As Double
        Dim Limit1 As Double
        Dim Limit2 As Double
        Dim AlertType As Integer
        Dim Consignments1() As Integer
        Dim Consignments2() As Integer
    End Structure
    Public Const ToxicHazards As Integer = 14
    Public Const NoOfRegulations As Integer = 3
    Public Const PageSize As Integer = 15
    Public Const MaxConsignmentsPerHazard As Integer = 50
    Public Const ExtraChemicals As Integer = 5
    Public Const ExtraConsignments As Integer = 5
    Public Const ValidLicenceKey As String = "v4dnq2"
    Public ValidLicence, LicenceButtonPressed, SiteFileChanged, ChemicalFileChanged, YesNoAnswer As Boolean
    Public GreenAlertOn, YellowAlertOn, RedAlertOn As Boolean
    Public SiteFileName As String
    Public AccessNo, SubstanceHazards, NoOfConsignments, NoOfChemicals As Integer
    ''' <summary>
    ''' Highest index of SiteContents and ChemicalContents; each array is sized to this plus one,
    ''' which is at least ExtraConsignments or ExtraChemicals plus PageSize.
    ''' </summary>
    Public SiteUpperBoundry, ChemicalUpperBoundry As Integer
    Public ChemicalContents() As ChemicalProperties
    Public SiteContents() As SiteProperties
    Public Hazards() As HazardProperties
    ''' <summary>
    ''' Rearranges DateString, which Visual Basic returns as MM-dd-yyyy, into dd-MM-yy, the same
    ''' layout ValidDate and DateYYMMDD expect.
    ''' </summary>
    Public Function GetTodaysDate() As String
        Dim Today(9) As Char
        Dim TodaysDate(7) As Char
        ' ToCharArray replaces the ten-slot array declared above, so the index reads below depend
        ' only on DateString's fixed layout: day at 3 and 4, month at 0 and 1, last two year
        ' digits at 8 and 9.
        Today = DateString.ToCharArray
        TodaysDate(0) = Today(3)
        TodaysDate(1) = Today(4)
        TodaysDate(2) = "-"
        TodaysDate(3) = Today(0)
        TodaysDate(4) = Today(1)
        TodaysDate(5) = "-"
        TodaysDate(6) = Today(8)
        TodaysDate(7) = Today(9)
        Return New String(TodaysDate)
    End Function
    ''' <summary>
    ''' Turns dd-MM-yy text into the integer yyMMdd, so that dates within one century compare in
    ''' order as plain integers; the input must have at least eight characters.
    ''' </summary>
    Public Function DateYYMMDD(ByVal strDate As String) As Integer
        Dim DateToCheck(7) As Char
        Dim strYYMMDD As String
        ' ToCharArray replaces the declared array; a string shorter than eight characters makes
        ' the index reads below fail.
        DateToCheck = strDate.ToCharArray
        strYYMMDD = DateToCheck(6) & DateToCheck(7) & DateToCheck(3) & DateToCheck(4) & DateToCheck(0) & DateToCheck(1)
        Return CInt(strYYMMDD)
    End Function
    ''' <summary>
    ''' Accepts only codes from 0 to NoOfChemicals minus 1, so it depends on ReadChemicalFile having
    ''' set NoOfChemicals first.
    ''' </summary>
    Public Function ValidChemical(ByVal strChemicalNo As String) As Boolean
        Dim Chemical As Integer
        ValidChemical = True
        ' CInt rounds fractional text (2.6 gives 3) and raises an exception for non-numeric text;
        ' nothing here catches it, so callers must pass a number.
        Chemical = CInt(strChemicalNo)
        If Chemical < 0 Or Chemical > (NoOfChemicals - 1) Then ValidChemical = False
    End Function
    ''' <summary>
    ''' Accepts empty text, or any text that CDbl can convert; the converted value is only used to
    ''' detect failure.
    ''' </summary>
    Public Function ValidQuantity(ByVal strQuantity As String) As Boolean
        Dim Quantity As Double
        ValidQuantity = True
        ' A String length converts to Boolean, so a zero length skips the parse and leaves the
        ' result True.
        If strQuantity.Length Then
            Try
                Quantity = CDbl(strQuantity)
            Catch
                ValidQuantity = False
            End Try
        End If
    End Function
    ''' <summary>
    ''' Checks dd-MM-yy text: empty text passes, digits are read at fixed positions, and any
    ''' conversion or indexing failure is caught and reported as False.
    ''' </summary>
    Public Function ValidDate(ByVal strDate As String) As Boolean
        Dim strDay, strMonth, strYear As String
        Dim iDay, iMonth, iYear As Integer
        Dim DateToCheck(7) As Char
        ValidDate = True
        Try
            If strDate.Length Then
                DateToCheck = strDate.ToCharArray
                strDay = DateToCheck(0) & DateToCheck(1)
                strMonth = DateToCheck(3) & DateToCheck(4)
                strYear = DateToCheck(6) & DateToCheck(7)
                iDay = CInt(strDay)
                iMonth = CInt(strMonth)
                iYear = CInt(strYear)
                ' Two-digit years 00 to 03 are rejected, so only 04 to 99 pass.
                If iYear < 4 Or iYear > 99 Then ValidDate = False
                If iMonth < 1 Or iMonth > 12 Then ValidDate = False
                If iDay < 1 Or iDay > 31 Then ValidDate = False
                If iMonth = 2 Then
                    If iDay > 29 Then
                        ValidDate = False
                    ElseIf iDay = 29 And ((CDbl(strYear) Mod 4) <> 0) Then
                        ValidDate = False
                    End If
                End If
                ' Months 4, 6, 9 and 11 have 30 days; other months were already capped at 31
                ' above.
                If (iMonth = 4 Or iMonth = 6 Or iMonth = 9 Or iMonth = 11) And iDay = 31 Then ValidDate = False
            End If
        Catch
            ValidDate = False
        End Try
    End Function
    ''' <summary>
    ''' The valid codes are 0 to 13, one for each entry of the Hazard lists.
    ''' </summary>
    Public Function ValidHazard(ByVal strHazardNo As String) As Boolean
        Dim Hazard As Integer
        ValidHazard = True
        ' CInt raises an exception for non-numeric text and rounds fractions; this function does
        ' not catch it.
        Hazard = CInt(strHazardNo)
        If Hazard < 0 Or Hazard > (ToxicHazards - 1) Then ValidHazard = False
    End Function
    ''' <summary>
    ''' The valid codes are 0 to 2, one for each entry of the Regulations lists.
    ''' </summary>
    Public Function ValidRegulation(ByVal strRegulationNo As String) As Boolean
        Dim Regulation As Integer
        ValidRegulation = True
        ' Same range rule as ValidHazard, bounded by NoOfRegulations; non-numeric text raises from
        ' CInt.
        Regulation = CInt(strRegulationNo)
        If Regulation < 0 Or Regulation > (NoOfRegulations - 1) Then ValidRegulation = False
    End Function
    ''' <summary>
    ''' TrimStart and TrimEnd with no arguments strip all leading and trailing white space,
    ''' including tabs, not just spaces.
    ''' </summary>
    Public Function StripSpaces(ByVal strField As String) As String
        StripSpaces = strField
        StripSpaces = StripSpaces.TrimStart
        StripSpaces = StripSpaces.TrimEnd
    End Function
    ''' <summary>
    ''' Pads ColumnString with more fill the shorter it is, so that columns line up: each
    ''' 10-character band of length loses one pad. For example, type 1 with a 15-character string
    ''' gets four tabs. A ColumnType outside 1 to 7 matches no case, so the function returns
    ''' Nothing.
    ''' </summary>
    Public Function AlignColumn(ByVal ColumnType As Integer, ByVal ColumnString As String) As String
        Dim TabChar As String = vbTab
        Select Case ColumnType
            Case 1 'for consignment column
                If ColumnString.Length < 10 Then
                    AlignColumn = ColumnString & TabChar & TabChar & TabChar & TabChar & TabChar
                Else
                    If ColumnString.Length < 20 Then
                        AlignColumn = ColumnString & TabChar & TabChar & TabChar & TabChar
                    Else
                        If ColumnString.Length < 30 Then
                            AlignColumn = ColumnString & TabChar & TabChar & TabChar
                        Else
                            If ColumnString.Length < 40 Then
                                AlignColumn = ColumnString & TabChar & TabChar
                            Else
                                ' The last band uses MaxConsignmentsPerHazard, 50, as its bound;
                                ' strings of 50 or more characters are returned unpadded.
                                If ColumnString.Length < MaxConsignmentsPerHazard Then
                                    AlignColumn = ColumnString & TabChar
                                Else
                                    AlignColumn = ColumnString
                                End If
                            End If
                        End If
                    End If
                End If
            Case 2 'for chemical column
                If ColumnString.Length < 11 Then
                    AlignColumn = ColumnString & TabChar & TabChar
                Else
                    If ColumnString.Length < 20 Then
                        AlignColumn = ColumnString & TabChar
                    Else
                        AlignColumn = ColumnString
                    End If
                End If
            Case 3 'for quantity column
                If ColumnString.Length < 8 Then
                    AlignColumn = ColumnString & TabChar
                Else
                    AlignColumn = ColumnString
                End If
            Case 4 'for desciption column
                If ColumnString.Length < 10 Then
                    AlignColumn = ColumnString & TabChar & TabChar
                Else
                    If ColumnString.Length < 19 Then
                        AlignColumn = ColumnString & TabChar
                    Else
                        AlignColumn = ColumnString
                    End If
                End If
            ' Cases 5 to 7 repeat the bands of cases 1 to 3, but each pad is ten spaces instead of
            ' a tab; a 25-character string here gets three pads, or 30 spaces.
            Case 5 'for consignment column
                TabChar = "          " 'extend the length of spaces due to pre-sized column
                If ColumnString.Length < 10 Then
                    AlignColumn = ColumnString & TabChar & TabChar & TabChar & TabChar & TabChar
                Else
                    If ColumnString.Length < 20 Then
                        AlignColumn = ColumnString & TabChar & TabChar & TabChar & TabChar
                    Else
                        If ColumnString.Length < 30 Then
                            AlignColumn = ColumnString & TabChar & TabChar & TabChar
                        Else
                            If ColumnString.Length < 40 Then
                                AlignColumn = ColumnString & TabChar & TabChar
                            Else
                                If ColumnString.Length < MaxConsignmentsPerHazard Then
                                    AlignColumn = ColumnString & TabChar
                                Else
                                    AlignColumn = ColumnString
                                End If
                            End If
                        End If
                    End If
                End If
            Case 6 'for chemical column
                TabChar = "          " 'extend the length of spaces due to pre-sized column
                If ColumnString.Length < 11 Then
                    AlignColumn = ColumnString & TabChar & TabChar
                Else
                    If ColumnString.Length < 20 Then
                        AlignColumn = ColumnString & TabChar
                    Else
                        AlignColumn = ColumnString
                    End If
                End If
            Case 7 'for quantity column
                TabChar = "          " 'extend the length of spaces due to pre-sized column
                If ColumnString.Length < 8 Then
                    AlignColumn = ColumnString & TabChar
                Else
                    AlignColumn = ColumnString
                End If
        End Select
    End Function
    ''' <summary>
    ''' Reads the site file twice: once to count lines and size SiteContents, and once to parse each
    ''' line into seven comma-separated fields. Those fields are consignment, chemical, quantity,
    ''' date in, date out, hazard and regulation. Any failure, such as a missing file or a line with
    ''' fewer than six commas, shows a message and leaves whatever was filled so far.
    ''' </summary>
    Public Sub ReadSiteFile()
        Dim iCount, iPosition2, iOffset As Integer
        NoOfConsignments = 0
        Dim strLine, strOldLine As String
        Try
            ' File number 1 is shared with ReadChemicalFile, so the two readers must not run at
            ' the same time.
            FileOpen(1, SiteFileName, OpenMode.Input)
            While Not EOF(1)
                strOldLine = LineInput(1)
                NoOfConsignments = NoOfConsignments + 1
            End While
            FileClose(1)

            ' With fewer than PageSize lines, the sum reduces to ExtraConsignments plus PageSize
            ' minus 1. For example, 6 lines gives 5+6+9-1 = 19, or 20 slots, while 20 lines gives
            ' 5+20-1 = 24, or 25 slots.
            If NoOfConsignments < PageSize Then
                SiteUpperBoundry = ExtraConsignments + NoOfConsignments + (PageSize - NoOfConsignments) - 1
            Else
                SiteUpperBoundry = ExtraConsignments + NoOfConsignments - 1
            End If
            ReDim SiteContents(SiteUpperBoundry)
            ' ReDim leaves strings as Nothing. This loop sets empty text, and "0" for the coded
            ' fields, so blank slots can have their Length read and parse as code 0.
            For iCount = 0 To SiteUpperBoundry
                SiteContents(iCount).strConsignment = ""
                SiteContents(iCount).strChemical = "0"
                SiteContents(iCount).strQuantity = ""
                SiteContents(iCount).strDateIn = ""
                SiteContents(iCount).strDateOut = ""
                SiteContents(iCount).strHazard = "0"
                SiteContents(iCount).strRegulationApplied = "0"
                SiteContents(iCount).Chemical = 0
                SiteContents(iCount).Quantity = 0
                SiteContents(iCount).DateIn = 0
                SiteContents(iCount).DateOut = 0
                SiteContents(iCount).Hazard = 0
                SiteContents(iCount).RegulationApplied = 0
            Next
            FileOpen(1, SiteFileName, OpenMode.Input)
            ' Records start at index ExtraConsignments, so slots 0 to 4 stay blank, and trailing
            ' spare slots follow the last record.
            iCount = ExtraConsignments
            While Not EOF(1)
                strOldLine = LineInput(1)
                strLine = strOldLine
                ' Each field is cut by removing everything from its comma onward. If a comma is
                ' missing, IndexOf returns -1 and Remove raises an exception, which the Catch
                ' below reports.
                iPosition2 = strLine.IndexOf(",")
                strLine = strLine.Remove(iPosition2, (strLine.Length - iPosition2))
                SiteContents(iCount).strConsignment = strLine
                iOffset = iPosition2 + 1 'next bit along
                strLine = strOldLine
                strLine = strLine.Remove(0, iOffset)
                iPosition2 = strLine.IndexOf(",")
                strLine = strLine.Remove(iPosition2, (strLine.Length - iPosition2))
                SiteContents(iCount).strChemical = strLine
                iOffset = iOffset + iPosition2 + 1 'next bit along
                strLine = strOldLine
                strLine = strLine.Remove(0, iOffset)
                iPosition2 = strLine.IndexOf(",")
                strLine = strLine.Remove(iPosition2, (strLine.Length - iPosition2))
                SiteContents(iCount).strQuantity = strLine
                iOffset = iOffset + iPosition2 + 1 'next bit along
                strLine = strOldLine
                strLine = strLine.Remove(0, iOffset)
                iPosition2 = strLine.IndexOf(",")
                strLine = strLine.Remove(iPosition2, (strLine.Length - iPosition2))
                SiteContents(iCount).strDateIn = strLine
                iOffset = iOffset + iPosition2 + 1 'next bit along
                strLine = strOldLine
                strLine = strLine.Remove(0, iOffset)
                iPosition2 = strLine.IndexOf(",")
                strLine = strLine.Remove(iPosition2, (strLine.Length - iPosition2))
                SiteContents(iCount).strDateOut = strLine
                iOffset = iOffset + iPosition2 + 1 'next bit along
                strLine = strOldLine
                strLine = strLine.Remove(0, iOffset)
                iPosition2 = strLine.IndexOf(",")
                strLine = strLine.Remove(iPosition2, (strLine.Length - iPosition2))
                SiteContents(iCount).strHazard = strLine
                iOffset = iOffset + iPosition2 + 1 'next bit along
                strLine = strOldLine
                ' The text after the sixth comma, including any further commas, becomes the
                ' regulation field.
                strLine = strLine.Remove(0, iOffset)
                SiteContents(iCount).strRegulationApplied = strLine
                ' An empty field gives 0; a non-empty field that is not numeric raises an
                ' exception, which stops the load.
                If SiteContents(iCount).strChemical.Length Then
                    SiteContents(iCount).Chemical = CInt(SiteContents(iCount).strChemical)
                Else
                    SiteContents(iCount).Chemical = 0
                End If
                If SiteContents(iCount).strQuantity.Length Then
                    SiteContents(iCount).Quantity = CDbl(SiteContents(iCount).strQuantity)
                Else
                    SiteContents(iCount).Quantity = 0
                End If
                If SiteContents(iCount).strDateIn.Length Then
                    SiteContents(iCount).DateIn = DateYYMMDD(SiteContents(iCount).strDateIn)
                Else
                    SiteContents(iCount).DateIn = 0
                End If
                If SiteContents(iCount).strDateOut.Length Then
                    SiteContents(iCount).DateOut = DateYYMMDD(SiteContents(iCount).strDateOut)
                Else
                    SiteContents(iCount).DateOut = 0
                End If
                If SiteContents(iCount).strHazard.Length Then
                    SiteContents(iCount).Hazard = CInt(SiteContents(iCount).strHazard)
                Else
                    SiteContents(iCount).Hazard = 0
                End If
                If SiteContents(iCount).strRegulationApplied.Length Then
                    SiteContents(iCount).RegulationApplied = CInt(SiteContents(iCount).strRegulationApplied)
                Else
                    SiteContents(iCount).RegulationApplied = 0
                End If
                iCount = iCount + 1
            End While
        Catch
            MsgBox("Problem opening the Site file.")
        Finally
            ' Runs on both paths; on success, file 1 was already closed after the first pass but
            ' reopened for the second.
            FileClose(1)
        End Try
    End Sub
    ''' <summary>
    ''' Loads Substance.sub from the current directory with the same two-pass pattern as
    ''' ReadSiteFile. It reads three fields per line: name, first quantity and second quantity,
    ''' where the second takes the rest of the line.
    ''' </summary>
    Public Sub ReadChemicalFile()
        Dim iCount, iPosition2, iOffset As Integer
        NoOfChemicals = 0
        Dim strLine, strOldLine As String
        Try
            FileOpen(1, "Substance.sub", OpenMode.Input)
            While Not EOF(1)
                strOldLine = LineInput(1)
                NoOfChemicals = NoOfChemicals + 1
            End While
            FileClose(1)

            If NoOfChemicals < PageSize Then
                ' For example, 3 lines gives 5+3+12-1 = 19, so ChemicalContents has 20 slots.
                ChemicalUpperBoundry = ExtraChemicals + NoOfChemicals + (PageSize - NoOfChemicals) - 1
            Else
                ChemicalUpperBoundry = ExtraChemicals + NoOfChemicals - 1
            End If

            ' Only the text fields are reset below; ReDim without Preserve already leaves the
            ' Double fields at 0.
            ReDim ChemicalContents(ChemicalUpperBoundry)
            For iCount = 0 To ChemicalUpperBoundry
                ChemicalContents(iCount).strChemical = ""
                ChemicalContents(iCount).strQuantity1 = ""
                ChemicalContents(iCount).strQuantity2 = ""
            Next
            FileOpen(1, "Substance.sub", OpenMode.Input)
            ' Unlike ReadSiteFile, records fill from the top index downward: with 3 lines they
            ' land in slots 19, 18 and 17, and slots 0 to 16 stay blank.
            iCount = ChemicalUpperBoundry
            While Not EOF(1)
                strOldLine = LineInput(1)
                strLine = strOldLine
                iPosition2 = strLine.IndexOf(",")
                strLine = strLine.Remove(iPosition2, strLine.Length - iPosition2)
                ChemicalContents(iCount).strChemical = strLine
                iOffset = iPosition2 + 1 'next bit along
                strLine = strOldLine
                strLine = strLine.Remove(0, iOffset)
                iPosition2 = strLine.IndexOf(",")
                strLine = strLine.Remove(iPosition2, strLine.Length - iPosition2)
                ChemicalContents(iCount).strQuantity1 = strLine
                iOffset = iOffset + iPosition2 + 1 'next bit along
                strLine = strOldLine
                strLine = strLine.Remove(0, iOffset)
                ChemicalContents(iCount).strQuantity2 = strLine
                If ChemicalContents(iCount).strQuantity1.Length Then
                    ChemicalContents(iCount).Quantity1 = CDbl(ChemicalContents(iCount).strQuantity1)
                Else
                    ChemicalContents(iCount).Quantity1 = 0
                End If
                If ChemicalContents(iCount).strQuantity2.Length Then
                    ChemicalContents(iCount).Quantity2 = CDbl(ChemicalContents(iCount).strQuantity2)
                Else
                    ChemicalContents(iCount).Quantity2 = 0
                End If
                iCount = iCount - 1
            End While
        Catch
            MsgBox("Problem opening the Substance file.")
        Finally
            FileClose(1)
        End Try
    End Sub
End Module
