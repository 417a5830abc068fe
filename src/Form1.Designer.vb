Partial Class Form1
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents SiteExit As System.Windows.Forms.MenuItem
    Friend WithEvents SiteMenu As System.Windows.Forms.MenuItem
    Friend WithEvents SiteOpen As System.Windows.Forms.MenuItem
    Friend WithEvents ChemicalMenu As System.Windows.Forms.MenuItem
    Friend WithEvents ReportsMenu As System.Windows.Forms.MenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.MenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SiteNew As System.Windows.Forms.MenuItem
    Friend WithEvents SiteSave As System.Windows.Forms.MenuItem
    Friend WithEvents SiteCalculateHazards As System.Windows.Forms.MenuItem
    Friend WithEvents ChemicalSubstances As System.Windows.Forms.MenuItem
    Friend WithEvents ChemicalDefinitions As System.Windows.Forms.MenuItem
    Friend WithEvents HazardReport As System.Windows.Forms.MenuItem
    Friend WithEvents OnSiteReport As System.Windows.Forms.MenuItem
    Friend WithEvents DisplayRegulations As System.Windows.Forms.MenuItem
    Friend WithEvents DisplayAbout As System.Windows.Forms.MenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents YellowAlert As System.Windows.Forms.Button
    Friend WithEvents GreenAlert As System.Windows.Forms.Button
    Friend WithEvents RedAlert As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents YellowLabel As System.Windows.Forms.Label
    Friend WithEvents RedLabel As System.Windows.Forms.Label
    Friend WithEvents GreenLabel As System.Windows.Forms.Label
    Friend WithEvents Key As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.SiteMenu = New System.Windows.Forms.MenuItem()
        Me.SiteNew = New System.Windows.Forms.MenuItem()
        Me.SiteOpen = New System.Windows.Forms.MenuItem()
        Me.SiteSave = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.SiteCalculateHazards = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.SiteExit = New System.Windows.Forms.MenuItem()
        Me.ChemicalMenu = New System.Windows.Forms.MenuItem()
        Me.ChemicalSubstances = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.ChemicalDefinitions = New System.Windows.Forms.MenuItem()
        Me.ReportsMenu = New System.Windows.Forms.MenuItem()
        Me.HazardReport = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.OnSiteReport = New System.Windows.Forms.MenuItem()
        Me.HelpMenu = New System.Windows.Forms.MenuItem()
        Me.DisplayRegulations = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.DisplayAbout = New System.Windows.Forms.MenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.YellowAlert = New System.Windows.Forms.Button()
        Me.GreenAlert = New System.Windows.Forms.Button()
        Me.RedAlert = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.YellowLabel = New System.Windows.Forms.Label()
        Me.RedLabel = New System.Windows.Forms.Label()
        Me.GreenLabel = New System.Windows.Forms.Label()
        Me.Key = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SiteMenu, Me.ChemicalMenu, Me.ReportsMenu, Me.HelpMenu})
        '
        'SiteMenu
        '
        Me.SiteMenu.Index = 0
        Me.SiteMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SiteNew, Me.SiteOpen, Me.SiteSave, Me.MenuItem10, Me.SiteCalculateHazards, Me.MenuItem21, Me.SiteExit})
        Me.SiteMenu.Text = "&Site Management"
        '
        'SiteNew
        '
        Me.SiteNew.Index = 0
        Me.SiteNew.Text = "&New Site"
        '
        'SiteOpen
        '
        Me.SiteOpen.Index = 1
        Me.SiteOpen.Text = "&Open Site"
        '
        'SiteSave
        '
        Me.SiteSave.Enabled = False
        Me.SiteSave.Index = 2
        Me.SiteSave.Text = "&Save Site"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 3
        Me.MenuItem10.Text = "-"
        '
        'SiteCalculateHazards
        '
        Me.SiteCalculateHazards.Enabled = False
        Me.SiteCalculateHazards.Index = 4
        Me.SiteCalculateHazards.Text = "Calculate &Hazards"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 5
        Me.MenuItem21.Text = "-"
        '
        'SiteExit
        '
        Me.SiteExit.Index = 6
        Me.SiteExit.Text = "E&xit"
        '
        'ChemicalMenu
        '
        Me.ChemicalMenu.Enabled = False
        Me.ChemicalMenu.Index = 1
        Me.ChemicalMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ChemicalSubstances, Me.MenuItem18, Me.ChemicalDefinitions})
        Me.ChemicalMenu.Text = "&Chemical Management"
        '
        'ChemicalSubstances
        '
        Me.ChemicalSubstances.Index = 0
        Me.ChemicalSubstances.Text = "&Consignments"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 1
        Me.MenuItem18.Text = "-"
        '
        'ChemicalDefinitions
        '
        Me.ChemicalDefinitions.Index = 2
        Me.ChemicalDefinitions.Text = "&Substances"
        '
        'ReportsMenu
        '
        Me.ReportsMenu.Enabled = False
        Me.ReportsMenu.Index = 2
        Me.ReportsMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.HazardReport, Me.MenuItem17, Me.OnSiteReport})
        Me.ReportsMenu.Text = "&Reports"
        '
        'HazardReport
        '
        Me.HazardReport.Index = 0
        Me.HazardReport.MdiList = True
        Me.HazardReport.Text = "&Hazards"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 1
        Me.MenuItem17.Text = "-"
        '
        'OnSiteReport
        '
        Me.OnSiteReport.Index = 2
        Me.OnSiteReport.Text = "&On-Site Substances"
        '
        'HelpMenu
        '
        Me.HelpMenu.Index = 3
        Me.HelpMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.DisplayRegulations, Me.MenuItem15, Me.DisplayAbout})
        Me.HelpMenu.Text = "&Help"
        '
        'DisplayRegulations
        '
        Me.DisplayRegulations.Index = 0
        Me.DisplayRegulations.Text = "&Control of Major Accident Hazards Regulations 1999"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 1
        Me.MenuItem15.Text = "-"
        '
        'DisplayAbout
        '
        Me.DisplayAbout.Index = 2
        Me.DisplayAbout.Text = "&About the Hazard Tacking System"
        '
        'YellowAlert
        '
        Me.YellowAlert.BackColor = System.Drawing.Color.White
        Me.YellowAlert.Enabled = False
        Me.YellowAlert.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YellowAlert.Location = New System.Drawing.Point(352, 88)
        Me.YellowAlert.Name = "YellowAlert"
        Me.YellowAlert.Size = New System.Drawing.Size(104, 32)
        Me.YellowAlert.TabIndex = 9
        Me.YellowAlert.Text = "Regulations 1 - 6 Required"
        '
        'GreenAlert
        '
        Me.GreenAlert.BackColor = System.Drawing.Color.White
        Me.GreenAlert.Enabled = False
        Me.GreenAlert.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GreenAlert.ForeColor = System.Drawing.Color.Black
        Me.GreenAlert.Location = New System.Drawing.Point(240, 88)
        Me.GreenAlert.Name = "GreenAlert"
        Me.GreenAlert.Size = New System.Drawing.Size(104, 32)
        Me.GreenAlert.TabIndex = 6
        Me.GreenAlert.Text = "Regulations not needed"
        '
        'RedAlert
        '
        Me.RedAlert.BackColor = System.Drawing.Color.White
        Me.RedAlert.Cursor = System.Windows.Forms.Cursors.Default
        Me.RedAlert.Enabled = False
        Me.RedAlert.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RedAlert.Location = New System.Drawing.Point(464, 88)
        Me.RedAlert.Name = "RedAlert"
        Me.RedAlert.Size = New System.Drawing.Size(104, 32)
        Me.RedAlert.TabIndex = 12
        Me.RedAlert.Text = "Regulations 1 -14 Required"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(0, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(816, 648)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'YellowLabel
        '
        Me.YellowLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.YellowLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.YellowLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YellowLabel.Location = New System.Drawing.Point(384, 48)
        Me.YellowLabel.Name = "YellowLabel"
        Me.YellowLabel.Size = New System.Drawing.Size(40, 32)
        Me.YellowLabel.TabIndex = 13
        Me.YellowLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RedLabel
        '
        Me.RedLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RedLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RedLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RedLabel.Location = New System.Drawing.Point(496, 48)
        Me.RedLabel.Name = "RedLabel"
        Me.RedLabel.Size = New System.Drawing.Size(40, 32)
        Me.RedLabel.TabIndex = 14
        Me.RedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GreenLabel
        '
        Me.GreenLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GreenLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GreenLabel.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GreenLabel.Location = New System.Drawing.Point(272, 48)
        Me.GreenLabel.Name = "GreenLabel"
        Me.GreenLabel.Size = New System.Drawing.Size(40, 32)
        Me.GreenLabel.TabIndex = 15
        Me.GreenLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Key
        '
        Me.Key.BackColor = System.Drawing.Color.Black
        Me.Key.Location = New System.Drawing.Point(32, 56)
        Me.Key.Name = "Key"
        Me.Key.Size = New System.Drawing.Size(64, 24)
        Me.Key.TabIndex = 666
        Me.Key.Visible = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(816, 617)
        Me.Controls.Add(Me.Key)
        Me.Controls.Add(Me.GreenLabel)
        Me.Controls.Add(Me.RedLabel)
        Me.Controls.Add(Me.YellowLabel)
        Me.Controls.Add(Me.RedAlert)
        Me.Controls.Add(Me.YellowAlert)
        Me.Controls.Add(Me.GreenAlert)
        Me.Controls.Add(Me.PictureBox1)
        Me.Location = New System.Drawing.Point(100, 50)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Hazard Tracking System"
        Me.ResumeLayout(False)

    End Sub

End Class
