Option Strict Off
Option Explicit On
Partial Public Class SiteForm
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SiteForm))
        Me.Label1 = New System.Windows.Forms.Label
        Me.FinishedButton = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.Consignment1 = New System.Windows.Forms.TextBox
        Me.Quantity1 = New System.Windows.Forms.TextBox
        Me.DateIn1 = New System.Windows.Forms.TextBox
        Me.DateOut1 = New System.Windows.Forms.TextBox
        Me.DateOut2 = New System.Windows.Forms.TextBox
        Me.DateIn2 = New System.Windows.Forms.TextBox
        Me.Quantity2 = New System.Windows.Forms.TextBox
        Me.Consignment2 = New System.Windows.Forms.TextBox
        Me.DateOut4 = New System.Windows.Forms.TextBox
        Me.DateIn4 = New System.Windows.Forms.TextBox
        Me.Quantity4 = New System.Windows.Forms.TextBox
        Me.Consignment4 = New System.Windows.Forms.TextBox
        Me.DateOut3 = New System.Windows.Forms.TextBox
        Me.DateIn3 = New System.Windows.Forms.TextBox
        Me.Quantity3 = New System.Windows.Forms.TextBox
        Me.Consignment3 = New System.Windows.Forms.TextBox
        Me.DateOut8 = New System.Windows.Forms.TextBox
        Me.DateIn8 = New System.Windows.Forms.TextBox
        Me.Quantity8 = New System.Windows.Forms.TextBox
        Me.Consignment8 = New System.Windows.Forms.TextBox
        Me.DateOut7 = New System.Windows.Forms.TextBox
        Me.DateIn7 = New System.Windows.Forms.TextBox
        Me.Quantity7 = New System.Windows.Forms.TextBox
        Me.Consignment7 = New System.Windows.Forms.TextBox
        Me.DateOut6 = New System.Windows.Forms.TextBox
        Me.DateIn6 = New System.Windows.Forms.TextBox
        Me.Quantity6 = New System.Windows.Forms.TextBox
        Me.Consignment6 = New System.Windows.Forms.TextBox
        Me.DateOut5 = New System.Windows.Forms.TextBox
        Me.DateIn5 = New System.Windows.Forms.TextBox
        Me.Quantity5 = New System.Windows.Forms.TextBox
        Me.Consignment5 = New System.Windows.Forms.TextBox
        Me.DateOut9 = New System.Windows.Forms.TextBox
        Me.DateIn9 = New System.Windows.Forms.TextBox
        Me.Quantity9 = New System.Windows.Forms.TextBox
        Me.Consignment9 = New System.Windows.Forms.TextBox
        Me.DateOut10 = New System.Windows.Forms.TextBox
        Me.DateIn10 = New System.Windows.Forms.TextBox
        Me.Quantity10 = New System.Windows.Forms.TextBox
        Me.Consignment10 = New System.Windows.Forms.TextBox
        Me.DateOut15 = New System.Windows.Forms.TextBox
        Me.DateIn15 = New System.Windows.Forms.TextBox
        Me.Quantity15 = New System.Windows.Forms.TextBox
        Me.Consignment15 = New System.Windows.Forms.TextBox
        Me.DateOut14 = New System.Windows.Forms.TextBox
        Me.DateIn14 = New System.Windows.Forms.TextBox
        Me.Quantity14 = New System.Windows.Forms.TextBox
        Me.Consignment14 = New System.Windows.Forms.TextBox
        Me.DateOut13 = New System.Windows.Forms.TextBox
        Me.DateIn13 = New System.Windows.Forms.TextBox
        Me.Quantity13 = New System.Windows.Forms.TextBox
        Me.Consignment13 = New System.Windows.Forms.TextBox
        Me.DateOut12 = New System.Windows.Forms.TextBox
        Me.DateIn12 = New System.Windows.Forms.TextBox
        Me.Quantity12 = New System.Windows.Forms.TextBox
        Me.Consignment12 = New System.Windows.Forms.TextBox
        Me.DateOut11 = New System.Windows.Forms.TextBox
        Me.DateIn11 = New System.Windows.Forms.TextBox
        Me.Quantity11 = New System.Windows.Forms.TextBox
        Me.Consignment11 = New System.Windows.Forms.TextBox
        Me.Hazard1 = New System.Windows.Forms.ComboBox
        Me.Hazard2 = New System.Windows.Forms.ComboBox
        Me.Hazard3 = New System.Windows.Forms.ComboBox
        Me.Hazard4 = New System.Windows.Forms.ComboBox
        Me.Hazard5 = New System.Windows.Forms.ComboBox
        Me.Hazard6 = New System.Windows.Forms.ComboBox
        Me.Hazard7 = New System.Windows.Forms.ComboBox
        Me.Hazard14 = New System.Windows.Forms.ComboBox
        Me.Hazard13 = New System.Windows.Forms.ComboBox
        Me.Hazard12 = New System.Windows.Forms.ComboBox
        Me.Hazard11 = New System.Windows.Forms.ComboBox
        Me.Hazard10 = New System.Windows.Forms.ComboBox
        Me.Hazard9 = New System.Windows.Forms.ComboBox
        Me.Hazard8 = New System.Windows.Forms.ComboBox
        Me.Hazard15 = New System.Windows.Forms.ComboBox
        Me.Regulations1 = New System.Windows.Forms.ComboBox
        Me.Regulations2 = New System.Windows.Forms.ComboBox
        Me.Regulations4 = New System.Windows.Forms.ComboBox
        Me.Regulations3 = New System.Windows.Forms.ComboBox
        Me.Regulations5 = New System.Windows.Forms.ComboBox
        Me.Regulations10 = New System.Windows.Forms.ComboBox
        Me.Regulations9 = New System.Windows.Forms.ComboBox
        Me.Regulations8 = New System.Windows.Forms.ComboBox
        Me.Regulations7 = New System.Windows.Forms.ComboBox
        Me.Regulations6 = New System.Windows.Forms.ComboBox
        Me.Regulations15 = New System.Windows.Forms.ComboBox
        Me.Regulations14 = New System.Windows.Forms.ComboBox
        Me.Regulations13 = New System.Windows.Forms.ComboBox
        Me.Regulations12 = New System.Windows.Forms.ComboBox
        Me.Regulations11 = New System.Windows.Forms.ComboBox
        Me.Substance1 = New System.Windows.Forms.ComboBox
        Me.Substance2 = New System.Windows.Forms.ComboBox
        Me.Substance4 = New System.Windows.Forms.ComboBox
        Me.Substance3 = New System.Windows.Forms.ComboBox
        Me.Substance5 = New System.Windows.Forms.ComboBox
        Me.Substance10 = New System.Windows.Forms.ComboBox
        Me.Substance9 = New System.Windows.Forms.ComboBox
        Me.Substance8 = New System.Windows.Forms.ComboBox
        Me.Substance7 = New System.Windows.Forms.ComboBox
        Me.Substance6 = New System.Windows.Forms.ComboBox
        Me.Substance15 = New System.Windows.Forms.ComboBox
        Me.Substance14 = New System.Windows.Forms.ComboBox
        Me.Substance13 = New System.Windows.Forms.ComboBox
        Me.Substance12 = New System.Windows.Forms.ComboBox
        Me.Substance11 = New System.Windows.Forms.ComboBox
        Me.UpArrow = New System.Windows.Forms.Button
        Me.DownArrow = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Consignment Description"
        '
        'FinishedButton
        '
        Me.FinishedButton.Location = New System.Drawing.Point(472, 560)
        Me.FinishedButton.Name = "FinishedButton"
        Me.FinishedButton.Size = New System.Drawing.Size(56, 32)
        Me.FinishedButton.TabIndex = 1
        Me.FinishedButton.Text = "Finished"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(216, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Substance Description"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(448, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Quantity"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(520, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Date In"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(568, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Date Out/Used"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(728, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Hazard"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(864, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 16)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Regulations Applied"
        '
        'Consignment1
        '
        Me.Consignment1.Location = New System.Drawing.Point(8, 56)
        Me.Consignment1.Name = "Consignment1"
        Me.Consignment1.Size = New System.Drawing.Size(128, 20)
        Me.Consignment1.TabIndex = 8
        Me.Consignment1.Text = ""
        '
        'Quantity1
        '
        Me.Quantity1.Location = New System.Drawing.Point(424, 56)
        Me.Quantity1.Name = "Quantity1"
        Me.Quantity1.Size = New System.Drawing.Size(80, 20)
        Me.Quantity1.TabIndex = 10
        Me.Quantity1.Text = ""
        Me.Quantity1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DateIn1
        '
        Me.DateIn1.Location = New System.Drawing.Point(512, 56)
        Me.DateIn1.Name = "DateIn1"
        Me.DateIn1.Size = New System.Drawing.Size(56, 20)
        Me.DateIn1.TabIndex = 11
        Me.DateIn1.Text = ""
        '
        'DateOut1
        '
        Me.DateOut1.Location = New System.Drawing.Point(576, 56)
        Me.DateOut1.Name = "DateOut1"
        Me.DateOut1.Size = New System.Drawing.Size(56, 20)
        Me.DateOut1.TabIndex = 12
        Me.DateOut1.Text = ""
        '
        'DateOut2
        '
        Me.DateOut2.Location = New System.Drawing.Point(576, 88)
        Me.DateOut2.Name = "DateOut2"
        Me.DateOut2.Size = New System.Drawing.Size(56, 20)
        Me.DateOut2.TabIndex = 19
        Me.DateOut2.Text = ""
        '
        'DateIn2
        '
        Me.DateIn2.Location = New System.Drawing.Point(512, 88)
        Me.DateIn2.Name = "DateIn2"
        Me.DateIn2.Size = New System.Drawing.Size(56, 20)
        Me.DateIn2.TabIndex = 18
        Me.DateIn2.Text = ""
        '
        'Quantity2
        '
        Me.Quantity2.Location = New System.Drawing.Point(424, 88)
        Me.Quantity2.Name = "Quantity2"
        Me.Quantity2.Size = New System.Drawing.Size(80, 20)
        Me.Quantity2.TabIndex = 17
        Me.Quantity2.Text = ""
        Me.Quantity2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment2
        '
        Me.Consignment2.Location = New System.Drawing.Point(8, 88)
        Me.Consignment2.Name = "Consignment2"
        Me.Consignment2.Size = New System.Drawing.Size(128, 20)
        Me.Consignment2.TabIndex = 15
        Me.Consignment2.Text = ""
        '
        'DateOut4
        '
        Me.DateOut4.Location = New System.Drawing.Point(576, 152)
        Me.DateOut4.Name = "DateOut4"
        Me.DateOut4.Size = New System.Drawing.Size(56, 20)
        Me.DateOut4.TabIndex = 33
        Me.DateOut4.Text = ""
        '
        'DateIn4
        '
        Me.DateIn4.Location = New System.Drawing.Point(512, 152)
        Me.DateIn4.Name = "DateIn4"
        Me.DateIn4.Size = New System.Drawing.Size(56, 20)
        Me.DateIn4.TabIndex = 32
        Me.DateIn4.Text = ""
        '
        'Quantity4
        '
        Me.Quantity4.Location = New System.Drawing.Point(424, 152)
        Me.Quantity4.Name = "Quantity4"
        Me.Quantity4.Size = New System.Drawing.Size(80, 20)
        Me.Quantity4.TabIndex = 31
        Me.Quantity4.Text = ""
        Me.Quantity4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment4
        '
        Me.Consignment4.Location = New System.Drawing.Point(8, 152)
        Me.Consignment4.Name = "Consignment4"
        Me.Consignment4.Size = New System.Drawing.Size(128, 20)
        Me.Consignment4.TabIndex = 29
        Me.Consignment4.Text = ""
        '
        'DateOut3
        '
        Me.DateOut3.Location = New System.Drawing.Point(576, 120)
        Me.DateOut3.Name = "DateOut3"
        Me.DateOut3.Size = New System.Drawing.Size(56, 20)
        Me.DateOut3.TabIndex = 26
        Me.DateOut3.Text = ""
        '
        'DateIn3
        '
        Me.DateIn3.Location = New System.Drawing.Point(512, 120)
        Me.DateIn3.Name = "DateIn3"
        Me.DateIn3.Size = New System.Drawing.Size(56, 20)
        Me.DateIn3.TabIndex = 25
        Me.DateIn3.Text = ""
        '
        'Quantity3
        '
        Me.Quantity3.Location = New System.Drawing.Point(424, 120)
        Me.Quantity3.Name = "Quantity3"
        Me.Quantity3.Size = New System.Drawing.Size(80, 20)
        Me.Quantity3.TabIndex = 24
        Me.Quantity3.Text = ""
        Me.Quantity3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment3
        '
        Me.Consignment3.Location = New System.Drawing.Point(8, 120)
        Me.Consignment3.Name = "Consignment3"
        Me.Consignment3.Size = New System.Drawing.Size(128, 20)
        Me.Consignment3.TabIndex = 22
        Me.Consignment3.Text = ""
        '
        'DateOut8
        '
        Me.DateOut8.Location = New System.Drawing.Point(576, 280)
        Me.DateOut8.Name = "DateOut8"
        Me.DateOut8.Size = New System.Drawing.Size(56, 20)
        Me.DateOut8.TabIndex = 61
        Me.DateOut8.Text = ""
        '
        'DateIn8
        '
        Me.DateIn8.Location = New System.Drawing.Point(512, 280)
        Me.DateIn8.Name = "DateIn8"
        Me.DateIn8.Size = New System.Drawing.Size(56, 20)
        Me.DateIn8.TabIndex = 60
        Me.DateIn8.Text = ""
        '
        'Quantity8
        '
        Me.Quantity8.Location = New System.Drawing.Point(424, 280)
        Me.Quantity8.Name = "Quantity8"
        Me.Quantity8.Size = New System.Drawing.Size(80, 20)
        Me.Quantity8.TabIndex = 59
        Me.Quantity8.Text = ""
        Me.Quantity8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment8
        '
        Me.Consignment8.Location = New System.Drawing.Point(8, 280)
        Me.Consignment8.Name = "Consignment8"
        Me.Consignment8.Size = New System.Drawing.Size(128, 20)
        Me.Consignment8.TabIndex = 57
        Me.Consignment8.Text = ""
        '
        'DateOut7
        '
        Me.DateOut7.Location = New System.Drawing.Point(576, 248)
        Me.DateOut7.Name = "DateOut7"
        Me.DateOut7.Size = New System.Drawing.Size(56, 20)
        Me.DateOut7.TabIndex = 54
        Me.DateOut7.Text = ""
        '
        'DateIn7
        '
        Me.DateIn7.Location = New System.Drawing.Point(512, 248)
        Me.DateIn7.Name = "DateIn7"
        Me.DateIn7.Size = New System.Drawing.Size(56, 20)
        Me.DateIn7.TabIndex = 53
        Me.DateIn7.Text = ""
        '
        'Quantity7
        '
        Me.Quantity7.Location = New System.Drawing.Point(424, 248)
        Me.Quantity7.Name = "Quantity7"
        Me.Quantity7.Size = New System.Drawing.Size(80, 20)
        Me.Quantity7.TabIndex = 52
        Me.Quantity7.Text = ""
        Me.Quantity7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment7
        '
        Me.Consignment7.Location = New System.Drawing.Point(8, 248)
        Me.Consignment7.Name = "Consignment7"
        Me.Consignment7.Size = New System.Drawing.Size(128, 20)
        Me.Consignment7.TabIndex = 50
        Me.Consignment7.Text = ""
        '
        'DateOut6
        '
        Me.DateOut6.Location = New System.Drawing.Point(576, 216)
        Me.DateOut6.Name = "DateOut6"
        Me.DateOut6.Size = New System.Drawing.Size(56, 20)
        Me.DateOut6.TabIndex = 47
        Me.DateOut6.Text = ""
        '
        'DateIn6
        '
        Me.DateIn6.Location = New System.Drawing.Point(512, 216)
        Me.DateIn6.Name = "DateIn6"
        Me.DateIn6.Size = New System.Drawing.Size(56, 20)
        Me.DateIn6.TabIndex = 46
        Me.DateIn6.Text = ""
        '
        'Quantity6
        '
        Me.Quantity6.Location = New System.Drawing.Point(424, 216)
        Me.Quantity6.Name = "Quantity6"
        Me.Quantity6.Size = New System.Drawing.Size(80, 20)
        Me.Quantity6.TabIndex = 45
        Me.Quantity6.Text = ""
        Me.Quantity6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment6
        '
        Me.Consignment6.Location = New System.Drawing.Point(8, 216)
        Me.Consignment6.Name = "Consignment6"
        Me.Consignment6.Size = New System.Drawing.Size(128, 20)
        Me.Consignment6.TabIndex = 43
        Me.Consignment6.Text = ""
        '
        'DateOut5
        '
        Me.DateOut5.Location = New System.Drawing.Point(576, 184)
        Me.DateOut5.Name = "DateOut5"
        Me.DateOut5.Size = New System.Drawing.Size(56, 20)
        Me.DateOut5.TabIndex = 40
        Me.DateOut5.Text = ""
        '
        'DateIn5
        '
        Me.DateIn5.Location = New System.Drawing.Point(512, 184)
        Me.DateIn5.Name = "DateIn5"
        Me.DateIn5.Size = New System.Drawing.Size(56, 20)
        Me.DateIn5.TabIndex = 39
        Me.DateIn5.Text = ""
        '
        'Quantity5
        '
        Me.Quantity5.Location = New System.Drawing.Point(424, 184)
        Me.Quantity5.Name = "Quantity5"
        Me.Quantity5.Size = New System.Drawing.Size(80, 20)
        Me.Quantity5.TabIndex = 38
        Me.Quantity5.Text = ""
        Me.Quantity5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment5
        '
        Me.Consignment5.Location = New System.Drawing.Point(8, 184)
        Me.Consignment5.Name = "Consignment5"
        Me.Consignment5.Size = New System.Drawing.Size(128, 20)
        Me.Consignment5.TabIndex = 36
        Me.Consignment5.Text = ""
        '
        'DateOut9
        '
        Me.DateOut9.Location = New System.Drawing.Point(576, 312)
        Me.DateOut9.Name = "DateOut9"
        Me.DateOut9.Size = New System.Drawing.Size(56, 20)
        Me.DateOut9.TabIndex = 68
        Me.DateOut9.Text = ""
        '
        'DateIn9
        '
        Me.DateIn9.Location = New System.Drawing.Point(512, 312)
        Me.DateIn9.Name = "DateIn9"
        Me.DateIn9.Size = New System.Drawing.Size(56, 20)
        Me.DateIn9.TabIndex = 67
        Me.DateIn9.Text = ""
        '
        'Quantity9
        '
        Me.Quantity9.Location = New System.Drawing.Point(424, 312)
        Me.Quantity9.Name = "Quantity9"
        Me.Quantity9.Size = New System.Drawing.Size(80, 20)
        Me.Quantity9.TabIndex = 66
        Me.Quantity9.Text = ""
        Me.Quantity9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment9
        '
        Me.Consignment9.Location = New System.Drawing.Point(8, 312)
        Me.Consignment9.Name = "Consignment9"
        Me.Consignment9.Size = New System.Drawing.Size(128, 20)
        Me.Consignment9.TabIndex = 64
        Me.Consignment9.Text = ""
        '
        'DateOut10
        '
        Me.DateOut10.Location = New System.Drawing.Point(576, 344)
        Me.DateOut10.Name = "DateOut10"
        Me.DateOut10.Size = New System.Drawing.Size(56, 20)
        Me.DateOut10.TabIndex = 75
        Me.DateOut10.Text = ""
        '
        'DateIn10
        '
        Me.DateIn10.Location = New System.Drawing.Point(512, 344)
        Me.DateIn10.Name = "DateIn10"
        Me.DateIn10.Size = New System.Drawing.Size(56, 20)
        Me.DateIn10.TabIndex = 74
        Me.DateIn10.Text = ""
        '
        'Quantity10
        '
        Me.Quantity10.Location = New System.Drawing.Point(424, 344)
        Me.Quantity10.Name = "Quantity10"
        Me.Quantity10.Size = New System.Drawing.Size(80, 20)
        Me.Quantity10.TabIndex = 73
        Me.Quantity10.Text = ""
        Me.Quantity10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment10
        '
        Me.Consignment10.Location = New System.Drawing.Point(8, 344)
        Me.Consignment10.Name = "Consignment10"
        Me.Consignment10.Size = New System.Drawing.Size(128, 20)
        Me.Consignment10.TabIndex = 71
        Me.Consignment10.Text = ""
        '
        'DateOut15
        '
        Me.DateOut15.Location = New System.Drawing.Point(576, 504)
        Me.DateOut15.Name = "DateOut15"
        Me.DateOut15.Size = New System.Drawing.Size(56, 20)
        Me.DateOut15.TabIndex = 110
        Me.DateOut15.Text = ""
        '
        'DateIn15
        '
        Me.DateIn15.Location = New System.Drawing.Point(512, 504)
        Me.DateIn15.Name = "DateIn15"
        Me.DateIn15.Size = New System.Drawing.Size(56, 20)
        Me.DateIn15.TabIndex = 109
        Me.DateIn15.Text = ""
        '
        'Quantity15
        '
        Me.Quantity15.Location = New System.Drawing.Point(424, 504)
        Me.Quantity15.Name = "Quantity15"
        Me.Quantity15.Size = New System.Drawing.Size(80, 20)
        Me.Quantity15.TabIndex = 108
        Me.Quantity15.Text = ""
        Me.Quantity15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment15
        '
        Me.Consignment15.Location = New System.Drawing.Point(8, 504)
        Me.Consignment15.Name = "Consignment15"
        Me.Consignment15.Size = New System.Drawing.Size(128, 20)
        Me.Consignment15.TabIndex = 106
        Me.Consignment15.Text = ""
        '
        'DateOut14
        '
        Me.DateOut14.Location = New System.Drawing.Point(576, 472)
        Me.DateOut14.Name = "DateOut14"
        Me.DateOut14.Size = New System.Drawing.Size(56, 20)
        Me.DateOut14.TabIndex = 103
        Me.DateOut14.Text = ""
        '
        'DateIn14
        '
        Me.DateIn14.Location = New System.Drawing.Point(512, 472)
        Me.DateIn14.Name = "DateIn14"
        Me.DateIn14.Size = New System.Drawing.Size(56, 20)
        Me.DateIn14.TabIndex = 102
        Me.DateIn14.Text = ""
        '
        'Quantity14
        '
        Me.Quantity14.Location = New System.Drawing.Point(424, 472)
        Me.Quantity14.Name = "Quantity14"
        Me.Quantity14.Size = New System.Drawing.Size(80, 20)
        Me.Quantity14.TabIndex = 101
        Me.Quantity14.Text = ""
        Me.Quantity14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment14
        '
        Me.Consignment14.Location = New System.Drawing.Point(8, 472)
        Me.Consignment14.Name = "Consignment14"
        Me.Consignment14.Size = New System.Drawing.Size(128, 20)
        Me.Consignment14.TabIndex = 99
        Me.Consignment14.Text = ""
        '
        'DateOut13
        '
        Me.DateOut13.Location = New System.Drawing.Point(576, 440)
        Me.DateOut13.Name = "DateOut13"
        Me.DateOut13.Size = New System.Drawing.Size(56, 20)
        Me.DateOut13.TabIndex = 96
        Me.DateOut13.Text = ""
        '
        'DateIn13
        '
        Me.DateIn13.Location = New System.Drawing.Point(512, 440)
        Me.DateIn13.Name = "DateIn13"
        Me.DateIn13.Size = New System.Drawing.Size(56, 20)
        Me.DateIn13.TabIndex = 95
        Me.DateIn13.Text = ""
        '
        'Quantity13
        '
        Me.Quantity13.Location = New System.Drawing.Point(424, 440)
        Me.Quantity13.Name = "Quantity13"
        Me.Quantity13.Size = New System.Drawing.Size(80, 20)
        Me.Quantity13.TabIndex = 94
        Me.Quantity13.Text = ""
        Me.Quantity13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment13
        '
        Me.Consignment13.Location = New System.Drawing.Point(8, 440)
        Me.Consignment13.Name = "Consignment13"
        Me.Consignment13.Size = New System.Drawing.Size(128, 20)
        Me.Consignment13.TabIndex = 92
        Me.Consignment13.Text = ""
        '
        'DateOut12
        '
        Me.DateOut12.Location = New System.Drawing.Point(576, 408)
        Me.DateOut12.Name = "DateOut12"
        Me.DateOut12.Size = New System.Drawing.Size(56, 20)
        Me.DateOut12.TabIndex = 89
        Me.DateOut12.Text = ""
        '
        'DateIn12
        '
        Me.DateIn12.Location = New System.Drawing.Point(512, 408)
        Me.DateIn12.Name = "DateIn12"
        Me.DateIn12.Size = New System.Drawing.Size(56, 20)
        Me.DateIn12.TabIndex = 88
        Me.DateIn12.Text = ""
        '
        'Quantity12
        '
        Me.Quantity12.Location = New System.Drawing.Point(424, 408)
        Me.Quantity12.Name = "Quantity12"
        Me.Quantity12.Size = New System.Drawing.Size(80, 20)
        Me.Quantity12.TabIndex = 87
        Me.Quantity12.Text = ""
        Me.Quantity12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment12
        '
        Me.Consignment12.Location = New System.Drawing.Point(8, 408)
        Me.Consignment12.Name = "Consignment12"
        Me.Consignment12.Size = New System.Drawing.Size(128, 20)
        Me.Consignment12.TabIndex = 85
        Me.Consignment12.Text = ""
        '
        'DateOut11
        '
        Me.DateOut11.Location = New System.Drawing.Point(576, 376)
        Me.DateOut11.Name = "DateOut11"
        Me.DateOut11.Size = New System.Drawing.Size(56, 20)
        Me.DateOut11.TabIndex = 82
        Me.DateOut11.Text = ""
        '
        'DateIn11
        '
        Me.DateIn11.Location = New System.Drawing.Point(512, 376)
        Me.DateIn11.Name = "DateIn11"
        Me.DateIn11.Size = New System.Drawing.Size(56, 20)
        Me.DateIn11.TabIndex = 81
        Me.DateIn11.Text = ""
        '
        'Quantity11
        '
        Me.Quantity11.Location = New System.Drawing.Point(424, 376)
        Me.Quantity11.Name = "Quantity11"
        Me.Quantity11.Size = New System.Drawing.Size(80, 20)
        Me.Quantity11.TabIndex = 80
        Me.Quantity11.Text = ""
        Me.Quantity11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Consignment11
        '
        Me.Consignment11.Location = New System.Drawing.Point(8, 376)
        Me.Consignment11.Name = "Consignment11"
        Me.Consignment11.Size = New System.Drawing.Size(128, 20)
        Me.Consignment11.TabIndex = 78
        Me.Consignment11.Text = ""
        '
        'Hazard1
        '
        Me.Hazard1.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard1.Location = New System.Drawing.Point(640, 56)
        Me.Hazard1.Name = "Hazard1"
        Me.Hazard1.Size = New System.Drawing.Size(216, 21)
        Me.Hazard1.TabIndex = 155
        '
        'Hazard2
        '
        Me.Hazard2.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard2.Location = New System.Drawing.Point(640, 88)
        Me.Hazard2.Name = "Hazard2"
        Me.Hazard2.Size = New System.Drawing.Size(216, 21)
        Me.Hazard2.TabIndex = 156
        '
        'Hazard3
        '
        Me.Hazard3.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard3.Location = New System.Drawing.Point(640, 120)
        Me.Hazard3.Name = "Hazard3"
        Me.Hazard3.Size = New System.Drawing.Size(216, 21)
        Me.Hazard3.TabIndex = 157
        '
        'Hazard4
        '
        Me.Hazard4.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard4.Location = New System.Drawing.Point(640, 152)
        Me.Hazard4.Name = "Hazard4"
        Me.Hazard4.Size = New System.Drawing.Size(216, 21)
        Me.Hazard4.TabIndex = 158
        '
        'Hazard5
        '
        Me.Hazard5.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard5.Location = New System.Drawing.Point(640, 184)
        Me.Hazard5.Name = "Hazard5"
        Me.Hazard5.Size = New System.Drawing.Size(216, 21)
        Me.Hazard5.TabIndex = 159
        '
        'Hazard6
        '
        Me.Hazard6.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard6.Location = New System.Drawing.Point(640, 216)
        Me.Hazard6.Name = "Hazard6"
        Me.Hazard6.Size = New System.Drawing.Size(216, 21)
        Me.Hazard6.TabIndex = 160
        '
        'Hazard7
        '
        Me.Hazard7.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard7.Location = New System.Drawing.Point(640, 248)
        Me.Hazard7.Name = "Hazard7"
        Me.Hazard7.Size = New System.Drawing.Size(216, 21)
        Me.Hazard7.TabIndex = 161
        '
        'Hazard14
        '
        Me.Hazard14.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard14.Location = New System.Drawing.Point(640, 472)
        Me.Hazard14.Name = "Hazard14"
        Me.Hazard14.Size = New System.Drawing.Size(216, 21)
        Me.Hazard14.TabIndex = 168
        '
        'Hazard13
        '
        Me.Hazard13.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard13.Location = New System.Drawing.Point(640, 440)
        Me.Hazard13.Name = "Hazard13"
        Me.Hazard13.Size = New System.Drawing.Size(216, 21)
        Me.Hazard13.TabIndex = 167
        '
        'Hazard12
        '
        Me.Hazard12.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard12.Location = New System.Drawing.Point(640, 408)
        Me.Hazard12.Name = "Hazard12"
        Me.Hazard12.Size = New System.Drawing.Size(216, 21)
        Me.Hazard12.TabIndex = 166
        '
        'Hazard11
        '
        Me.Hazard11.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard11.Location = New System.Drawing.Point(640, 376)
        Me.Hazard11.Name = "Hazard11"
        Me.Hazard11.Size = New System.Drawing.Size(216, 21)
        Me.Hazard11.TabIndex = 165
        '
        'Hazard10
        '
        Me.Hazard10.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard10.Location = New System.Drawing.Point(640, 344)
        Me.Hazard10.Name = "Hazard10"
        Me.Hazard10.Size = New System.Drawing.Size(216, 21)
        Me.Hazard10.TabIndex = 164
        '
        'Hazard9
        '
        Me.Hazard9.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard9.Location = New System.Drawing.Point(640, 312)
        Me.Hazard9.Name = "Hazard9"
        Me.Hazard9.Size = New System.Drawing.Size(216, 21)
        Me.Hazard9.TabIndex = 163
        '
        'Hazard8
        '
        Me.Hazard8.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard8.Location = New System.Drawing.Point(640, 280)
        Me.Hazard8.Name = "Hazard8"
        Me.Hazard8.Size = New System.Drawing.Size(216, 21)
        Me.Hazard8.TabIndex = 162
        '
        'Hazard15
        '
        Me.Hazard15.Items.AddRange(New Object() {"None", "Very Toxic", "Toxic", "Oxidising", "Explosive, Notes 2(a)", "Explosive, Notes 2(b)", "Flammable", "Highly Flammable, Notes 3(b)(i)", "Highly Flammable, Notes 3(b)(ii)", "Extremely Flammable ", "Very toxic to aquatic organisms", "Long-term effects on aquatic organisms", "Acts voilently with water ", "Lets off toxic gas with water"})
        Me.Hazard15.Location = New System.Drawing.Point(640, 504)
        Me.Hazard15.Name = "Hazard15"
        Me.Hazard15.Size = New System.Drawing.Size(216, 21)
        Me.Hazard15.TabIndex = 169
        '
        'Regulations1
        '
        Me.Regulations1.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations1.Location = New System.Drawing.Point(864, 56)
        Me.Regulations1.Name = "Regulations1"
        Me.Regulations1.Size = New System.Drawing.Size(104, 21)
        Me.Regulations1.TabIndex = 170
        '
        'Regulations2
        '
        Me.Regulations2.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations2.Location = New System.Drawing.Point(864, 88)
        Me.Regulations2.Name = "Regulations2"
        Me.Regulations2.Size = New System.Drawing.Size(104, 21)
        Me.Regulations2.TabIndex = 171
        '
        'Regulations4
        '
        Me.Regulations4.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations4.Location = New System.Drawing.Point(864, 152)
        Me.Regulations4.Name = "Regulations4"
        Me.Regulations4.Size = New System.Drawing.Size(104, 21)
        Me.Regulations4.TabIndex = 173
        '
        'Regulations3
        '
        Me.Regulations3.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations3.Location = New System.Drawing.Point(864, 120)
        Me.Regulations3.Name = "Regulations3"
        Me.Regulations3.Size = New System.Drawing.Size(104, 21)
        Me.Regulations3.TabIndex = 172
        '
        'Regulations5
        '
        Me.Regulations5.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations5.Location = New System.Drawing.Point(864, 184)
        Me.Regulations5.Name = "Regulations5"
        Me.Regulations5.Size = New System.Drawing.Size(104, 21)
        Me.Regulations5.TabIndex = 174
        '
        'Regulations10
        '
        Me.Regulations10.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations10.Location = New System.Drawing.Point(864, 344)
        Me.Regulations10.Name = "Regulations10"
        Me.Regulations10.Size = New System.Drawing.Size(104, 21)
        Me.Regulations10.TabIndex = 179
        '
        'Regulations9
        '
        Me.Regulations9.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations9.Location = New System.Drawing.Point(864, 312)
        Me.Regulations9.Name = "Regulations9"
        Me.Regulations9.Size = New System.Drawing.Size(104, 21)
        Me.Regulations9.TabIndex = 178
        '
        'Regulations8
        '
        Me.Regulations8.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations8.Location = New System.Drawing.Point(864, 280)
        Me.Regulations8.Name = "Regulations8"
        Me.Regulations8.Size = New System.Drawing.Size(104, 21)
        Me.Regulations8.TabIndex = 177
        '
        'Regulations7
        '
        Me.Regulations7.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations7.Location = New System.Drawing.Point(864, 248)
        Me.Regulations7.Name = "Regulations7"
        Me.Regulations7.Size = New System.Drawing.Size(104, 21)
        Me.Regulations7.TabIndex = 176
        '
        'Regulations6
        '
        Me.Regulations6.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations6.Location = New System.Drawing.Point(864, 216)
        Me.Regulations6.Name = "Regulations6"
        Me.Regulations6.Size = New System.Drawing.Size(104, 21)
        Me.Regulations6.TabIndex = 175
        '
        'Regulations15
        '
        Me.Regulations15.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations15.Location = New System.Drawing.Point(864, 504)
        Me.Regulations15.Name = "Regulations15"
        Me.Regulations15.Size = New System.Drawing.Size(104, 21)
        Me.Regulations15.TabIndex = 184
        '
        'Regulations14
        '
        Me.Regulations14.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations14.Location = New System.Drawing.Point(864, 472)
        Me.Regulations14.Name = "Regulations14"
        Me.Regulations14.Size = New System.Drawing.Size(104, 21)
        Me.Regulations14.TabIndex = 183
        '
        'Regulations13
        '
        Me.Regulations13.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations13.Location = New System.Drawing.Point(864, 440)
        Me.Regulations13.Name = "Regulations13"
        Me.Regulations13.Size = New System.Drawing.Size(104, 21)
        Me.Regulations13.TabIndex = 182
        '
        'Regulations12
        '
        Me.Regulations12.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations12.Location = New System.Drawing.Point(864, 408)
        Me.Regulations12.Name = "Regulations12"
        Me.Regulations12.Size = New System.Drawing.Size(104, 21)
        Me.Regulations12.TabIndex = 181
        '
        'Regulations11
        '
        Me.Regulations11.Items.AddRange(New Object() {"None", "Regulations 1-6", "Regulations 1-14"})
        Me.Regulations11.Location = New System.Drawing.Point(864, 376)
        Me.Regulations11.Name = "Regulations11"
        Me.Regulations11.Size = New System.Drawing.Size(104, 21)
        Me.Regulations11.TabIndex = 180
        '
        'Substance1
        '
        Me.Substance1.Location = New System.Drawing.Point(144, 56)
        Me.Substance1.Name = "Substance1"
        Me.Substance1.Size = New System.Drawing.Size(272, 21)
        Me.Substance1.TabIndex = 185
        '
        'Substance2
        '
        Me.Substance2.Location = New System.Drawing.Point(144, 88)
        Me.Substance2.Name = "Substance2"
        Me.Substance2.Size = New System.Drawing.Size(272, 21)
        Me.Substance2.TabIndex = 186
        '
        'Substance4
        '
        Me.Substance4.Location = New System.Drawing.Point(144, 152)
        Me.Substance4.Name = "Substance4"
        Me.Substance4.Size = New System.Drawing.Size(272, 21)
        Me.Substance4.TabIndex = 188
        '
        'Substance3
        '
        Me.Substance3.Location = New System.Drawing.Point(144, 120)
        Me.Substance3.Name = "Substance3"
        Me.Substance3.Size = New System.Drawing.Size(272, 21)
        Me.Substance3.TabIndex = 187
        '
        'Substance5
        '
        Me.Substance5.Location = New System.Drawing.Point(144, 184)
        Me.Substance5.Name = "Substance5"
        Me.Substance5.Size = New System.Drawing.Size(272, 21)
        Me.Substance5.TabIndex = 189
        '
        'Substance10
        '
        Me.Substance10.Location = New System.Drawing.Point(144, 344)
        Me.Substance10.Name = "Substance10"
        Me.Substance10.Size = New System.Drawing.Size(272, 21)
        Me.Substance10.TabIndex = 194
        '
        'Substance9
        '
        Me.Substance9.Location = New System.Drawing.Point(144, 312)
        Me.Substance9.Name = "Substance9"
        Me.Substance9.Size = New System.Drawing.Size(272, 21)
        Me.Substance9.TabIndex = 193
        '
        'Substance8
        '
        Me.Substance8.Location = New System.Drawing.Point(144, 280)
        Me.Substance8.Name = "Substance8"
        Me.Substance8.Size = New System.Drawing.Size(272, 21)
        Me.Substance8.TabIndex = 192
        '
        'Substance7
        '
        Me.Substance7.Location = New System.Drawing.Point(144, 248)
        Me.Substance7.Name = "Substance7"
        Me.Substance7.Size = New System.Drawing.Size(272, 21)
        Me.Substance7.TabIndex = 191
        '
        'Substance6
        '
        Me.Substance6.Location = New System.Drawing.Point(144, 216)
        Me.Substance6.Name = "Substance6"
        Me.Substance6.Size = New System.Drawing.Size(272, 21)
        Me.Substance6.TabIndex = 190
        '
        'Substance15
        '
        Me.Substance15.Location = New System.Drawing.Point(144, 504)
        Me.Substance15.Name = "Substance15"
        Me.Substance15.Size = New System.Drawing.Size(272, 21)
        Me.Substance15.TabIndex = 199
        '
        'Substance14
        '
        Me.Substance14.Location = New System.Drawing.Point(144, 472)
        Me.Substance14.Name = "Substance14"
        Me.Substance14.Size = New System.Drawing.Size(272, 21)
        Me.Substance14.TabIndex = 198
        '
        'Substance13
        '
        Me.Substance13.Location = New System.Drawing.Point(144, 440)
        Me.Substance13.Name = "Substance13"
        Me.Substance13.Size = New System.Drawing.Size(272, 21)
        Me.Substance13.TabIndex = 197
        '
        'Substance12
        '
        Me.Substance12.Location = New System.Drawing.Point(144, 408)
        Me.Substance12.Name = "Substance12"
        Me.Substance12.Size = New System.Drawing.Size(272, 21)
        Me.Substance12.TabIndex = 196
        '
        'Substance11
        '
        Me.Substance11.Location = New System.Drawing.Point(144, 376)
        Me.Substance11.Name = "Substance11"
        Me.Substance11.Size = New System.Drawing.Size(272, 21)
        Me.Substance11.TabIndex = 195
        '
        'UpArrow
        '
        Me.UpArrow.Image = CType(resources.GetObject("UpArrow.Image"), System.Drawing.Image)
        Me.UpArrow.Location = New System.Drawing.Point(976, 56)
        Me.UpArrow.Name = "UpArrow"
        Me.UpArrow.Size = New System.Drawing.Size(16, 16)
        Me.UpArrow.TabIndex = 200
        '
        'DownArrow
        '
        Me.DownArrow.Image = CType(resources.GetObject("DownArrow.Image"), System.Drawing.Image)
        Me.DownArrow.Location = New System.Drawing.Point(976, 512)
        Me.DownArrow.Name = "DownArrow"
        Me.DownArrow.Size = New System.Drawing.Size(16, 16)
        Me.DownArrow.TabIndex = 201
        '
        'SiteForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1000, 613)
        Me.Controls.Add(Me.DownArrow)
        Me.Controls.Add(Me.UpArrow)
        Me.Controls.Add(Me.Substance15)
        Me.Controls.Add(Me.Substance14)
        Me.Controls.Add(Me.Substance13)
        Me.Controls.Add(Me.Substance12)
        Me.Controls.Add(Me.Substance11)
        Me.Controls.Add(Me.Substance10)
        Me.Controls.Add(Me.Substance9)
        Me.Controls.Add(Me.Substance8)
        Me.Controls.Add(Me.Substance7)
        Me.Controls.Add(Me.Substance6)
        Me.Controls.Add(Me.Substance5)
        Me.Controls.Add(Me.Substance4)
        Me.Controls.Add(Me.Substance3)
        Me.Controls.Add(Me.Substance2)
        Me.Controls.Add(Me.Substance1)
        Me.Controls.Add(Me.Regulations15)
        Me.Controls.Add(Me.Regulations14)
        Me.Controls.Add(Me.Regulations13)
        Me.Controls.Add(Me.Regulations12)
        Me.Controls.Add(Me.Regulations11)
        Me.Controls.Add(Me.Regulations10)
        Me.Controls.Add(Me.Regulations9)
        Me.Controls.Add(Me.Regulations8)
        Me.Controls.Add(Me.Regulations7)
        Me.Controls.Add(Me.Regulations6)
        Me.Controls.Add(Me.Regulations5)
        Me.Controls.Add(Me.Regulations4)
        Me.Controls.Add(Me.Regulations3)
        Me.Controls.Add(Me.Regulations2)
        Me.Controls.Add(Me.Regulations1)
        Me.Controls.Add(Me.Hazard15)
        Me.Controls.Add(Me.Hazard14)
        Me.Controls.Add(Me.Hazard13)
        Me.Controls.Add(Me.Hazard12)
        Me.Controls.Add(Me.Hazard11)
        Me.Controls.Add(Me.Hazard10)
        Me.Controls.Add(Me.Hazard9)
        Me.Controls.Add(Me.Hazard8)
        Me.Controls.Add(Me.Hazard7)
        Me.Controls.Add(Me.Hazard6)
        Me.Controls.Add(Me.Hazard5)
        Me.Controls.Add(Me.Hazard4)
        Me.Controls.Add(Me.Hazard3)
        Me.Controls.Add(Me.Hazard2)
        Me.Controls.Add(Me.Hazard1)
        Me.Controls.Add(Me.DateOut15)
        Me.Controls.Add(Me.DateIn15)
        Me.Controls.Add(Me.Quantity15)
        Me.Controls.Add(Me.Consignment15)
        Me.Controls.Add(Me.DateOut14)
        Me.Controls.Add(Me.DateIn14)
        Me.Controls.Add(Me.Quantity14)
        Me.Controls.Add(Me.Consignment14)
        Me.Controls.Add(Me.DateOut13)
        Me.Controls.Add(Me.DateIn13)
        Me.Controls.Add(Me.Quantity13)
        Me.Controls.Add(Me.Consignment13)
        Me.Controls.Add(Me.DateOut12)
        Me.Controls.Add(Me.DateIn12)
        Me.Controls.Add(Me.Quantity12)
        Me.Controls.Add(Me.Consignment12)
        Me.Controls.Add(Me.DateOut11)
        Me.Controls.Add(Me.DateIn11)
        Me.Controls.Add(Me.Quantity11)
        Me.Controls.Add(Me.Consignment11)
        Me.Controls.Add(Me.DateOut10)
        Me.Controls.Add(Me.DateIn10)
        Me.Controls.Add(Me.Quantity10)
        Me.Controls.Add(Me.Consignment10)
        Me.Controls.Add(Me.DateOut9)
        Me.Controls.Add(Me.DateIn9)
        Me.Controls.Add(Me.Quantity9)
        Me.Controls.Add(Me.Consignment9)
        Me.Controls.Add(Me.DateOut8)
        Me.Controls.Add(Me.DateIn8)
        Me.Controls.Add(Me.Quantity8)
        Me.Controls.Add(Me.Consignment8)
        Me.Controls.Add(Me.DateOut7)
        Me.Controls.Add(Me.DateIn7)
        Me.Controls.Add(Me.Quantity7)
        Me.Controls.Add(Me.Consignment7)
        Me.Controls.Add(Me.DateOut6)
        Me.Controls.Add(Me.DateIn6)
        Me.Controls.Add(Me.Quantity6)
        Me.Controls.Add(Me.Consignment6)
        Me.Controls.Add(Me.DateOut5)
        Me.Controls.Add(Me.DateIn5)
        Me.Controls.Add(Me.Quantity5)
        Me.Controls.Add(Me.Consignment5)
        Me.Controls.Add(Me.DateOut4)
        Me.Controls.Add(Me.DateIn4)
        Me.Controls.Add(Me.Quantity4)
        Me.Controls.Add(Me.Consignment4)
        Me.Controls.Add(Me.DateOut3)
        Me.Controls.Add(Me.DateIn3)
        Me.Controls.Add(Me.Quantity3)
        Me.Controls.Add(Me.Consignment3)
        Me.Controls.Add(Me.DateOut2)
        Me.Controls.Add(Me.DateIn2)
        Me.Controls.Add(Me.Quantity2)
        Me.Controls.Add(Me.Consignment2)
        Me.Controls.Add(Me.DateOut1)
        Me.Controls.Add(Me.DateIn1)
        Me.Controls.Add(Me.Quantity1)
        Me.Controls.Add(Me.Consignment1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FinishedButton)
        Me.Controls.Add(Me.Label1)
        Me.Name = "SiteForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consignments"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
