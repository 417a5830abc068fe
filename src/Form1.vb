Partial Class Form1

	Public Sub New()
        MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
		
	End Sub

	Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
		' Runs before the picture and alerts are set up, so an unreadable Control.dat stops the
		' load before anything else is shown.
		CheckLicence()
		
		' Plant.jpg is looked up in the current working directory, not the program folder.
		Dim Path As String = System.IO.Directory.GetCurrentDirectory & System.IO.Path.DirectorySeparatorChar
		
		PictureBox1.BackgroundImage = Image.FromFile(Path & "Plant.jpg")
		
		InitialiseAlerts()
		
	End Sub
	
	''' <summary>
	''' Reads the first line of Control.dat, decrypts it and keeps only the text between the first
	''' and second dots. With the line written below, "...version 1.5." becomes "5".
	''' </summary>
	Private Sub CheckLicence()
	
		Dim NewString As String
		
		' Every file operation in this form uses file number 1, so only one file can be open at a
		' time.
		FileOpen(1, "Control.dat", OpenMode.Input)
		AccessNo = 0
		NewString = DecryptString(LineInput(1))
		Dim Pos As Integer = NewString.IndexOf(".") + 1
		NewString = NewString.Remove(0, Pos)
		
		Pos = NewString.IndexOf(".")
		NewString = NewString.Remove(Pos, NewString.Length - Pos)
		
		FileClose(1)
		ValidLicence = False
		LicenceButtonPressed = False
		' Any other text is parsed by CInt, so a non-numeric middle part raises an exception here.
		If "v4dnq2" = NewString Then
			ValidLicence = True
			Key.Visible = False
		Else
			' Without a matching licence the counter goes up by one on each start and is written
			' back encrypted in the same dotted format, so the next start can read it again.
			AccessNo = CInt(NewString)
			AccessNo = AccessNo + 1
			NewString = "This is the control file for the Hazard Tracking System, version 1." & Convert.ToString(AccessNo) & "."
			FileOpen(1, "Control.dat", OpenMode.Output)
			WriteLine(1, EncryptionModule.EncryptString(NewString))
			FileClose(1)
			Key.Visible = True
			
			Key.Image = System.Drawing.Image.FromFile("Licence.jpg")
			' The Licence form is shown once at the start, the same way Key_Click shows it.
			Dim form As New Licence
			form.ShowDialog()
			If ValidLicence = True Then
				Key.Visible = False
			End If
		End If
	End Sub

	''' <summary>
	''' Menus and alerts are reset before the dialog, so a cancelled or failed creation leaves them
	''' disabled.
	''' </summary>
	Private Sub SiteNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SiteNew.Click
		
		'***************************************************************************************
		' This subroutine is executed if the user selects New Site from the Site Management menu.
		'***************************************************************************************
		
		ChemicalMenu.Enabled = False
		' Clearing both change flags keeps earlier edits from clearing the new results.
		ChemicalFileChanged = False
		SiteSave.Enabled = False
		SiteFileChanged = False
		SiteCalculateHazards.Enabled = False
		ReportsMenu.Enabled = False
		
		InitialiseAlerts()
		
		' Configure the save dialogue box.
		SaveFileDialog1.Filter = "Site (*.sit) | *.sit"
		If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
			Try
				' Open the file.
				FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
				
				' Fake data will be entered in the file so that the screen displays something when it is first opened.
				SiteFileName = SaveFileDialog1.FileName
                ' One placeholder record is written in the seven-field order used by SiteSave:
                ' consignment, chemical, quantity, date in, date out (left empty), hazard,
                ' regulation applied.
                Dim NewString As String = "add details here,0,0," & GetTodaysDate()
                NewString = NewString + ",,0,0"
				
				PrintLine(1, NewString)
				FileClose(1)
				
				' The Site file is open so configure the SiteFile array with the contents of the file.
				ReadSiteFile()
				
				' Enable the Chemical menu.
				ChemicalMenu.Enabled = True
				' Enable the Save option on the Site Management menu.
				SiteSave.Enabled = True
				' Enable the Calculation of Hazards option on the Site Management menu.
				SiteCalculateHazards.Enabled = True
			Catch
				' Display an error message.
				MsgBox("Problem creating the Site file.")
				' Closing file 1 here lets the next FileOpen(1, ...) succeed after a failure.
				FileClose(1)
			End Try
		End If
		' Runs even when the dialog is cancelled.
		ReadChemicalFile()
	End Sub
	
    Private Sub SiteOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SiteOpen.Click
		
		'***************************************************************************************
		' This subroutine is executed if the user selects Open Site from the Site Management menu.
		'***************************************************************************************
		
		ChemicalMenu.Enabled = False
		ChemicalFileChanged = False
		SiteSave.Enabled = False
		SiteFileChanged = False
		SiteCalculateHazards.Enabled = False
		ReportsMenu.Enabled = False
		
		InitialiseAlerts()
		
		' Defines the file types to be shown in the open dialogue box as Site files.
		OpenFileDialog1.Filter = "Site (*.sit) | *.sit"
		
		' If the user presses the Open button in the dialogue box then the subroutine code is executed.
		If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
			' The file is opened and closed at once only to prove it can be read. If FileOpen
			' throws, SiteFileName keeps its previous value.
			Try
				' Any existing files are closed and the dialogue box selected filename opened for input.
				FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input)
				SiteFileName = OpenFileDialog1.FileName
				
				FileClose(1)
				
				' The Site file is now open so configure the SiteFile array with the contents of the file.
				ReadSiteFile()
				
				' Enable the Chemical menu.
				ChemicalMenu.Enabled = True
				' Enable the Save option on the Site Management menu.
				SiteSave.Enabled = True
				' Enable the Calculation of Hazards option on the Site Management menu.
				SiteCalculateHazards.Enabled = True
			Catch
				' Displays an error message.
				MsgBox("Problem opening the Site file.")
				FileClose(1)
			End Try
		End If
		ReadChemicalFile()
	End Sub
	

	Private Sub SiteSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SiteSave.Click
	
		'***************************************************************************************
		' This subroutine is executed if the user selects Save Site from the Site Management menu.
		'***************************************************************************************
		
		' Configure the save dialogue box.
		SaveFileDialog1.Filter = "Site (*.sit) | *.sit"
		If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
			Try
				' Open the file.
				FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
				
				' Store the file name and write the displayed data to it.
				SiteFileName = SaveFileDialog1.FileName
				
				' Consignment records start at index 5, so records 5 to NoOfConsignments + 4 are
				' written.
				For I As Integer = ExtraConsignments To NoOfConsignments + ExtraConsignments - 1
					Dim NewString As String = SiteContents(I).strConsignment
					NewString = NewString & "," & SiteContents(I).strChemical
					NewString = NewString & "," & SiteContents(I).strQuantity
					NewString = NewString & "," & SiteContents(I).strDateIn
					NewString = NewString & "," & SiteContents(I).strDateOut
					NewString = NewString & "," & SiteContents(I).strHazard
					NewString = NewString & "," & SiteContents(I).strRegulationApplied
					PrintLine(1, NewString)
				Next
				
				' Reloading from the file just written makes the in-memory data match what is on
				' disk.
				FileClose(1)
				
				' The Site file is now saved so configure the SiteFile array with the contents of the file.
				ReadSiteFile()
			Catch
				' Displays an error message.
				MsgBox("Problem saving the Site file.")
				FileClose(1)
			End Try
		End If
	End Sub

	''' <summary>
	''' Rebuilds every hazard total from scratch. Results only stay valid until the site or chemical
	''' data changes.
	''' </summary>
	Private Sub SiteCalculateHazards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SiteCalculateHazards.Click
	
		'***************************************************************************************
		' This subroutine is executed if the user selects Calculate Hazards from the Site Management menu.
		'***************************************************************************************
		
		InitialiseAlerts()
		
		' Sizes the Hazards array to hold 14 more elements than there are chemicals.
		ReDim Hazards(NoOfChemicals + ToxicHazards - 1)
		
		' All elements in the Hazard array are initialised.
		For I As Integer = 0 To NoOfChemicals + ToxicHazards - 1
			' Slot 0 holds the count and slots 1 to 50 hold the SiteContents indices of the
			' counted consignments.
			ReDim Hazards(I).Consignments1(MaxConsignmentsPerHazard)
			ReDim Hazards(I).Consignments2(MaxConsignmentsPerHazard)
			Hazards(I).ChemicalNo = 0
			Hazards(I).Description = ""
			Hazards(I).Quantity1 = 0
			Hazards(I).Quantity2 = 0
			Hazards(I).Q1qCalculation = 0
			Hazards(I).Q2qCalculation = 0
			Hazards(I).Limit1 = 0
			Hazards(I).Limit2 = 0
			Hazards(I).AlertType = 0
			For J As Integer = 0 To MaxConsignmentsPerHazard
				Hazards(I).Consignments1(J) = 0
				Hazards(I).Consignments2(J) = 0
			Next
		Next
		
		' Increment SubstanceHazards by 1 for each chemical substance that are needed for the Cumulative part of the calculation.
		SubstanceHazards = 0
		' Only substances with a positive limit in either tier get their own entry. ChemicalNo is
		' counted down from ChemicalUpperBoundry, so it must use the same numbering as
		' SiteContents().Chemical.
		For I As Integer = ChemicalUpperBoundry To ExtraChemicals Step -1
			If ChemicalContents(I).Quantity1 > 0 Or ChemicalContents(I).Quantity2 > 0 Then
				Hazards(SubstanceHazards).ChemicalNo = ChemicalUpperBoundry - I
				Hazards(SubstanceHazards).Description = ChemicalContents(I).strChemical
				Hazards(SubstanceHazards).Limit1 = ChemicalContents(I).Quantity1
				Hazards(SubstanceHazards).Limit2 = ChemicalContents(I).Quantity2
				SubstanceHazards = SubstanceHazards + 1
			End If
		Next
		
		' The fixed category entries are matched against SiteContents().Hazard, not .Chemical. The
		' last of the 14 slots keeps zero limits, so the Limit > 0 checks leave it empty.
		Hazards(SubstanceHazards).ChemicalNo = 1
		Hazards(SubstanceHazards).Description = "Very Toxic"
		Hazards(SubstanceHazards).Limit1 = 5
		Hazards(SubstanceHazards).Limit2 = 20
		Hazards(SubstanceHazards + 1).ChemicalNo = 2
		Hazards(SubstanceHazards + 1).Description = "Toxic"
		Hazards(SubstanceHazards + 1).Limit1 = 50
		Hazards(SubstanceHazards + 1).Limit2 = 200
		Hazards(SubstanceHazards + 2).ChemicalNo = 3
		Hazards(SubstanceHazards + 2).Description = "Oxidising"
		Hazards(SubstanceHazards + 2).Limit1 = 50
		Hazards(SubstanceHazards + 2).Limit2 = 200
		Hazards(SubstanceHazards + 3).ChemicalNo = 4
		Hazards(SubstanceHazards + 3).Description = "Explosive,Note2a"
		Hazards(SubstanceHazards + 3).Limit1 = 50
		Hazards(SubstanceHazards + 3).Limit2 = 200
		Hazards(SubstanceHazards + 4).ChemicalNo = 5
		Hazards(SubstanceHazards + 4).Description = "Explosive,Note2b"
		Hazards(SubstanceHazards + 4).Limit1 = 10
		Hazards(SubstanceHazards + 4).Limit2 = 50
		Hazards(SubstanceHazards + 5).ChemicalNo = 6
		Hazards(SubstanceHazards + 5).Description = "Flammable"
		Hazards(SubstanceHazards + 5).Limit1 = 5000
		Hazards(SubstanceHazards + 5).Limit2 = 50000
		Hazards(SubstanceHazards + 6).ChemicalNo = 7
		Hazards(SubstanceHazards + 6).Description = "Highly Flammable,Note3bi"
		Hazards(SubstanceHazards + 6).Limit1 = 50
		Hazards(SubstanceHazards + 6).Limit2 = 200
		Hazards(SubstanceHazards + 7).ChemicalNo = 8
		Hazards(SubstanceHazards + 7).Description = "Highly Flammable,Note3bii"
		Hazards(SubstanceHazards + 7).Limit1 = 5000
		Hazards(SubstanceHazards + 7).Limit2 = 50000
		Hazards(SubstanceHazards + 8).ChemicalNo = 9
		Hazards(SubstanceHazards + 8).Description = "Extremely Flammable"
		Hazards(SubstanceHazards + 8).Limit1 = 10
		Hazards(SubstanceHazards + 8).Limit2 = 50
		Hazards(SubstanceHazards + 9).ChemicalNo = 10
		Hazards(SubstanceHazards + 9).Description = "Very Toxic to organisms"
		Hazards(SubstanceHazards + 9).Limit1 = 200
		Hazards(SubstanceHazards + 9).Limit2 = 500
		Hazards(SubstanceHazards + 10).ChemicalNo = 11
		Hazards(SubstanceHazards + 10).Description = "Toxic to organisms"
		Hazards(SubstanceHazards + 10).Limit1 = 500
		Hazards(SubstanceHazards + 10).Limit2 = 2000
		Hazards(SubstanceHazards + 11).ChemicalNo = 12
		Hazards(SubstanceHazards + 11).Description = "Acts voilently with water"
		Hazards(SubstanceHazards + 11).Limit1 = 100
		Hazards(SubstanceHazards + 11).Limit2 = 500
		Hazards(SubstanceHazards + 12).ChemicalNo = 13
		Hazards(SubstanceHazards + 12).Description = "Toxic gas with water"
		Hazards(SubstanceHazards + 12).Limit1 = 50
		Hazards(SubstanceHazards + 12).Limit2 = 200
		
		For I As Integer = 0 To SubstanceHazards - 1
			Dim Count1 As Integer = 0
			Dim Count2 As Integer = 0
			Dim Limit1 As Double
			Dim Limit2 As Double
			For J As Integer = ExtraConsignments To NoOfConsignments + ExtraConsignments - 1
				' Count1 < 50 stops at 50 consignments so Consignments1 never overflows; further
				' matches are ignored.
				If Count1 < MaxConsignmentsPerHazard Then
					If Hazards(I).ChemicalNo = SiteContents(J).Chemical Then
    					' A DateOut of zero means the consignment is still on site. Otherwise it
    					' counts only while DateOut is later than today's DateYYMMDD value.
    					If SiteContents(J).DateOut = 0 Or SiteContents(J).DateOut > DateYYMMDD(GetTodaysDate()) Then
    						If Hazards(I).Limit1 > 0 Then
    							' Consignments at or below 2% of the limit are ignored. With
    							' Limit1 50 the cut-off is 1, so 1 is skipped and 1.5 is counted.
    							Limit1 = Hazards(I).Limit1 * 0.02
    							' The lower tier counts only RegulationApplied 0, while the upper
    							' tier below also accepts 1.
    							If SiteContents(J).Quantity > Limit1 And SiteContents(J).RegulationApplied = 0 Then
    								Count1 = Count1 + 1
    								Hazards(I).Quantity1 = Hazards(I).Quantity1 + SiteContents(J).Quantity
    								' Q1q is the sum of quantity divided by limit. Toxic
    								' consignments of 30 and 25 against 50 give 0.6 + 0.5 = 1.1,
    								' which is over 1, so the alert is yellow.
    								Hazards(I).Q1qCalculation = Hazards(I).Q1qCalculation + (SiteContents(J).Quantity / Hazards(I).Limit1)
    								Hazards(I).Consignments1(Count1) = J
    								Hazards(I).Consignments1(0) = Count1
    							End If
    						End If
    					End If
    				End If
    			End If
				If Count2 < MaxConsignmentsPerHazard Then
					If Hazards(I).ChemicalNo = SiteContents(J).Chemical Then
						If SiteContents(J).DateOut = 0 Or SiteContents(J).DateOut > DateYYMMDD(GetTodaysDate()) Then
							If Hazards(I).Limit2 > 0 Then
								Limit2 = Hazards(I).Limit2 * 0.02
								If SiteContents(J).Quantity > Limit2 And SiteContents(J).RegulationApplied < 2 Then
									Count2 = Count2 + 1
									Hazards(I).Quantity2 = Hazards(I).Quantity2 + SiteContents(J).Quantity
									Hazards(I).Q2qCalculation = Hazards(I).Q2qCalculation + (SiteContents(J).Quantity / Hazards(I).Limit2)
									Hazards(I).Consignments2(Count2) = J
									Hazards(I).Consignments2(0) = Count2
								End If
							End If
						End If
					End If
				End If
			Next
		Next
		
		For I As Integer = SubstanceHazards To SubstanceHazards + ToxicHazards - 1
			Dim Count1 As Integer = 0
			Dim Count2 As Integer = 0
			Dim Limit1 As Double
			Dim Limit2 As Double
			For J As Integer = ExtraConsignments To NoOfConsignments + ExtraConsignments - 1
				If Count1 < MaxConsignmentsPerHazard Then
					If Hazards(I).ChemicalNo = SiteContents(J).Hazard Then
						If SiteContents(J).DateOut = 0 Or SiteContents(J).DateOut > DateYYMMDD(GetTodaysDate()) Then
							If Hazards(I).Limit1 > 0 Then
								Limit1 = Hazards(I).Limit1 * 0.02
								If SiteContents(J).Quantity > Limit1 And SiteContents(J).RegulationApplied = 0 Then
									Count1 = Count1 + 1
									Hazards(I).Quantity1 = Hazards(I).Quantity1 + SiteContents(J).Quantity
									Hazards(I).Q1qCalculation = Hazards(I).Q1qCalculation + (SiteContents(J).Quantity / Hazards(I).Limit1)
									Hazards(I).Consignments1(Count1) = J
									Hazards(I).Consignments1(0) = Count1
								End If
							End If
						End If
					End If
				End If
				If Count2 < MaxConsignmentsPerHazard Then
					If Hazards(I).ChemicalNo = SiteContents(J).Hazard Then
						If SiteContents(J).DateOut = 0 Or SiteContents(J).DateOut > DateYYMMDD(GetTodaysDate()) Then
							If Hazards(I).Limit2 > 0 Then
								Limit2 = Hazards(I).Limit2 * 0.02
								If SiteContents(J).Quantity > Limit2 And SiteContents(J).RegulationApplied < 2 Then
									Count2 = Count2 + 1
									Hazards(I).Quantity2 = Hazards(I).Quantity2 + SiteContents(J).Quantity
									Hazards(I).Q2qCalculation = Hazards(I).Q2qCalculation + (SiteContents(J).Quantity / Hazards(I).Limit2)
									Hazards(I).Consignments2(Count2) = J
									Hazards(I).Consignments2(0) = Count2
								End If
							End If
						End If
					End If
				End If
			Next
		Next
		
		For I As Integer = 0 To SubstanceHazards + ToxicHazards - 1
			' Red is tested first, so an entry over both tiers gets AlertType 2 only. Different
			' entries can turn on both the red and yellow indicators.
			If Hazards(I).Limit2 > 0 And Hazards(I).Q2qCalculation > 1 Then
				Hazards(I).AlertType = 2
				RedAlertOn = True
				RedAlert.Enabled = True
				RedAlert.Visible = True
				RedLabel.BackColor = System.Drawing.Color.Red
			ElseIf Hazards(I).Limit1 > 0 And Hazards(I).Q1qCalculation > 1 Then
				Hazards(I).AlertType = 1
				YellowAlertOn = True
				YellowAlert.Enabled = True
				YellowAlert.Visible = True
				YellowLabel.BackColor = System.Drawing.Color.Yellow
			End If
		Next
		
		' The grouped checks run only when no single entry raised an alert. This group is Very
		' Toxic, Toxic and Very Toxic to organisms (offsets 0, 1 and 9).
		If YellowAlertOn = False And RedAlertOn = False Then
			If (Hazards(SubstanceHazards).Q2qCalculation + Hazards(SubstanceHazards + 1).Q2qCalculation + Hazards(SubstanceHazards + 9).Q2qCalculation) > 1 Then
				Hazards(SubstanceHazards).AlertType = 2
				Hazards(SubstanceHazards + 1).AlertType = 2
				Hazards(SubstanceHazards + 9).AlertType = 2
				RedAlertOn = True
				RedAlert.Enabled = True
				RedAlert.Visible = True
				RedLabel.BackColor = System.Drawing.Color.Red
				
			ElseIf (Hazards(SubstanceHazards).Q1qCalculation + Hazards(SubstanceHazards + 1).Q1qCalculation + Hazards(SubstanceHazards + 9).Q1qCalculation) > 1 Then
				Hazards(SubstanceHazards).AlertType = 1
				Hazards(SubstanceHazards + 1).AlertType = 1
				Hazards(SubstanceHazards + 9).AlertType = 1
				YellowAlertOn = True
				YellowAlert.Enabled = True
				YellowAlert.Visible = True
				YellowLabel.BackColor = System.Drawing.Color.Yellow
			End If
		End If
		
		If YellowAlertOn = False And RedAlertOn = False Then
			' This group covers offsets 2 to 8: Oxidising, both Explosive entries and the three
			' Flammable grades.
			If (Hazards(SubstanceHazards + 2).Q2qCalculation + Hazards(SubstanceHazards + 3).Q2qCalculation + Hazards(SubstanceHazards + 4).Q2qCalculation + Hazards(SubstanceHazards + 5).Q2qCalculation + Hazards(SubstanceHazards + 6).Q2qCalculation + Hazards(SubstanceHazards + 7).Q2qCalculation + Hazards(SubstanceHazards + 8).Q2qCalculation) > 1 Then
				Hazards(SubstanceHazards + 2).AlertType = 2
				Hazards(SubstanceHazards + 3).AlertType = 2
				Hazards(SubstanceHazards + 4).AlertType = 2
				Hazards(SubstanceHazards + 5).AlertType = 2
				Hazards(SubstanceHazards + 6).AlertType = 2
				Hazards(SubstanceHazards + 7).AlertType = 2
				Hazards(SubstanceHazards + 8).AlertType = 2
				RedAlertOn = True
				RedAlert.Enabled = True
				RedAlert.Visible = True
				RedLabel.BackColor = System.Drawing.Color.Red
				
			ElseIf (Hazards(SubstanceHazards + 2).Q1qCalculation + Hazards(SubstanceHazards + 3).Q1qCalculation + Hazards(SubstanceHazards + 4).Q1qCalculation + Hazards(SubstanceHazards + 5).Q1qCalculation + Hazards(SubstanceHazards + 6).Q1qCalculation + Hazards(SubstanceHazards + 7).Q1qCalculation + Hazards(SubstanceHazards + 8).Q1qCalculation) > 1 Then
				Hazards(SubstanceHazards + 2).AlertType = 1
				Hazards(SubstanceHazards + 3).AlertType = 1
				Hazards(SubstanceHazards + 4).AlertType = 1
				Hazards(SubstanceHazards + 5).AlertType = 1
				Hazards(SubstanceHazards + 6).AlertType = 1
				Hazards(SubstanceHazards + 7).AlertType = 1
				Hazards(SubstanceHazards + 8).AlertType = 1
				YellowAlertOn = True
				YellowAlert.Enabled = True
				YellowAlert.Visible = True
				YellowLabel.BackColor = System.Drawing.Color.Yellow
			End If
		End If
		
		' Green is set only when neither the single nor the grouped checks raised an alert.
		If YellowAlertOn = False And RedAlertOn = False Then
			GreenAlertOn = True
			GreenAlert.Visible = True
			GreenLabel.BackColor = System.Drawing.Color.LawnGreen
		End If
		'Enable the Reports menu
		ReportsMenu.Enabled = True
		
	End Sub
	
	''' <summary>
	''' End stops the process immediately. No Closing events run, so unsaved site data is not saved
	''' or asked about.
	''' </summary>
	Private Sub SiteExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SiteExit.Click
		'***************************************************************************************
		' This subroutine is executed if the user selects Exit from the Site Management menu.
		'***************************************************************************************
		' The program ends.
		End
	End Sub
	

	Private Sub ChemicalSubstances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChemicalSubstances.Click
		'***************************************************************************************
		' This subroutine is executed if the user selects Consignments from the Chemical Management menu.
		'***************************************************************************************
		' SiteForm is created and displayed. While it is open the main form is not accessible.
		
		Dim form As New SiteForm
		form.ShowDialog()
		
		' After a change, the previous results no longer match the data, so Reports stay disabled
		' until Calculate Hazards is run again.
		If SiteFileChanged = True Then
			' The file has been changed so disable the Reports menu.
			ReportsMenu.Enabled = False
			' Initialise the alert indicators.
			InitialiseAlerts()
			' Reset SiteFileChanged to False.
			SiteFileChanged = False
		End If
	End Sub
	
   
    Private Sub ChemicalDefinitions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChemicalDefinitions.Click
        '***************************************************************************************
        ' This subroutine is executed if the user selects Substances from the Chemical Management menu.
        '***************************************************************************************
        ' ChemicalForm is created and displayed. While it is open the main form is not accessible.


        Dim form As New ChemicalForm
        form.ShowDialog()

        ' While the dialog box was open the user could have changed the ChemicalFile. If they did then the ChemicalFileChanged global variable
        ' is set to True and any existing hazard calculations must be deleted.
        If ChemicalFileChanged = True Then
            ' The file has been changed so disable the Reports menu.
            ReportsMenu.Enabled = False
            ' Initialise the alert indicators.
            InitialiseAlerts()
            ' Reset ChemicalFileChanged to False.
            ChemicalFileChanged = False
        End If
    End Sub

	Private Sub HazardReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HazardReport.Click
		'***************************************************************************************
		' This subroutine is executed if the user selects Hazards from the Reports menu.
		'***************************************************************************************
		
        Dim form As New HazardReport
		form.ShowDialog()
	End Sub
	
	Private Sub OnSiteReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnSiteReport.Click
		'***************************************************************************************
		' This subroutine is executed if the user selects On-Site Substances from the Reports menu.
		'***************************************************************************************
		
        Dim form As New OnSiteReport
		form.ShowDialog()
	End Sub
	
    Private Sub DisplayRegulations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayRegulations.Click
		'***************************************************************************************
		' This subroutine is executed if the user selects Regulations from the Help menu.
		'***************************************************************************************
		
        Dim form As New HelpRegulations
		form.ShowDialog()
	End Sub
	
    Private Sub DisplayAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayAbout.Click
		'***************************************************************************************
		' This subroutine is executed if the user selects About from the Help menu.
		'***************************************************************************************
		
		' The HelpAbout form is created and displayed.
		Dim form As New HelpAbout
		form.ShowDialog()
	End Sub


    Private Sub YellowAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YellowAlert.Click
        '***************************************************************************************
        ' This subroutine is executed if the user selects the Yellow Alert button.
        '***************************************************************************************

        ' YellowAlertDisplay is created and displayed. While it is open the main form is not accessible.
        Dim form As New YellowAlertDisplay
        form.ShowDialog()

    End Sub

    Private Sub RedAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedAlert.Click
        '***************************************************************************************
        ' This subroutine is executed if the user selects the Red Alert button.
        '***************************************************************************************

        ' RedAlertDisplay is created and displayed. While it is open the main form is not accessible.
        Dim form As New RedAlertDisplay
        form.ShowDialog()

    End Sub
	
	''' <summary>
	''' The pale colours mark an indicator as off. The buttons are hidden so they cannot open
	''' reports from an earlier calculation.
	''' </summary>
	Private Sub InitialiseAlerts()
	'***************************************************************************************
	' This subroutine re-sets the properties of all the alert buttons and boxes.
	'***************************************************************************************
		GreenAlertOn = False
		GreenLabel.BackColor = System.Drawing.Color.LightGreen
		GreenAlert.Visible = False
		YellowAlertOn = False
		YellowLabel.BackColor = System.Drawing.Color.LightGoldenrodYellow
		YellowAlert.Visible = False
		YellowAlert.Enabled = False
		RedAlertOn = False
		RedLabel.BackColor = System.Drawing.Color.LightPink
		RedAlert.Visible = False
		RedAlert.Enabled = False
	End Sub
	
	Private Sub Key_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Key.Click
		' Set before the dialog opens, so the Licence form can tell it was opened from this
		' button.
		LicenceButtonPressed = True
		Dim form As New Licence
		form.ShowDialog()
		
		' If a valid licence is entered then the Key button is no longer displayed.
		If ValidLicence = True Then
			Key.Visible = False
		End If
	End Sub
	
End Class
