Partial Public Class ChemicalForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Substance1 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA1 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB1 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB2 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA2 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA6 As System.Windows.Forms.TextBox
    Friend WithEvents Substance2 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB3 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA3 As System.Windows.Forms.TextBox
    Friend WithEvents Substance3 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB4 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA4 As System.Windows.Forms.TextBox
    Friend WithEvents Substance4 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB5 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA5 As System.Windows.Forms.TextBox
    Friend WithEvents Substance5 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB10 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA10 As System.Windows.Forms.TextBox
    Friend WithEvents Substance10 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB9 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA9 As System.Windows.Forms.TextBox
    Friend WithEvents Substance9 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB8 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA8 As System.Windows.Forms.TextBox
    Friend WithEvents Substance8 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB7 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA7 As System.Windows.Forms.TextBox
    Friend WithEvents Substance7 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB6 As System.Windows.Forms.TextBox
    Friend WithEvents Substance6 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB15 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA15 As System.Windows.Forms.TextBox
    Friend WithEvents Substance15 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB14 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA14 As System.Windows.Forms.TextBox
    Friend WithEvents Substance14 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB13 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA13 As System.Windows.Forms.TextBox
    Friend WithEvents Substance13 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB12 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA12 As System.Windows.Forms.TextBox
    Friend WithEvents Substance12 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityB11 As System.Windows.Forms.TextBox
    Friend WithEvents QuantityA11 As System.Windows.Forms.TextBox
    Friend WithEvents Substance11 As System.Windows.Forms.TextBox
    Friend WithEvents UpArrow As System.Windows.Forms.Button
    Friend WithEvents DownArrow As System.Windows.Forms.Button
    Friend WithEvents Finished As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ChemicalForm))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Finished = New System.Windows.Forms.Button
        Me.Substance1 = New System.Windows.Forms.TextBox
        Me.QuantityA1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.QuantityB1 = New System.Windows.Forms.TextBox
        Me.QuantityB2 = New System.Windows.Forms.TextBox
        Me.QuantityA2 = New System.Windows.Forms.TextBox
        Me.Substance2 = New System.Windows.Forms.TextBox
        Me.QuantityB3 = New System.Windows.Forms.TextBox
        Me.QuantityA3 = New System.Windows.Forms.TextBox
        Me.Substance3 = New System.Windows.Forms.TextBox
        Me.QuantityB4 = New System.Windows.Forms.TextBox
        Me.QuantityA4 = New System.Windows.Forms.TextBox
        Me.Substance4 = New System.Windows.Forms.TextBox
        Me.QuantityB5 = New System.Windows.Forms.TextBox
        Me.QuantityA5 = New System.Windows.Forms.TextBox
        Me.Substance5 = New System.Windows.Forms.TextBox
        Me.QuantityB10 = New System.Windows.Forms.TextBox
        Me.QuantityA10 = New System.Windows.Forms.TextBox
        Me.Substance10 = New System.Windows.Forms.TextBox
        Me.QuantityB9 = New System.Windows.Forms.TextBox
        Me.QuantityA9 = New System.Windows.Forms.TextBox
        Me.Substance9 = New System.Windows.Forms.TextBox
        Me.QuantityB8 = New System.Windows.Forms.TextBox
        Me.QuantityA8 = New System.Windows.Forms.TextBox
        Me.Substance8 = New System.Windows.Forms.TextBox
        Me.QuantityB7 = New System.Windows.Forms.TextBox
        Me.QuantityA7 = New System.Windows.Forms.TextBox
        Me.Substance7 = New System.Windows.Forms.TextBox
        Me.QuantityB6 = New System.Windows.Forms.TextBox
        Me.QuantityA6 = New System.Windows.Forms.TextBox
        Me.Substance6 = New System.Windows.Forms.TextBox
        Me.QuantityB15 = New System.Windows.Forms.TextBox
        Me.QuantityA15 = New System.Windows.Forms.TextBox
        Me.Substance15 = New System.Windows.Forms.TextBox
        Me.QuantityB14 = New System.Windows.Forms.TextBox
        Me.QuantityA14 = New System.Windows.Forms.TextBox
        Me.Substance14 = New System.Windows.Forms.TextBox
        Me.QuantityB13 = New System.Windows.Forms.TextBox
        Me.QuantityA13 = New System.Windows.Forms.TextBox
        Me.Substance13 = New System.Windows.Forms.TextBox
        Me.QuantityB12 = New System.Windows.Forms.TextBox
        Me.QuantityA12 = New System.Windows.Forms.TextBox
        Me.Substance12 = New System.Windows.Forms.TextBox
        Me.QuantityB11 = New System.Windows.Forms.TextBox
        Me.QuantityA11 = New System.Windows.Forms.TextBox
        Me.Substance11 = New System.Windows.Forms.TextBox
        Me.UpArrow = New System.Windows.Forms.Button
        Me.DownArrow = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(80, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Substance  Description"
        '
        'Finished
        '
        Me.Finished.Location = New System.Drawing.Point(232, 560)
        Me.Finished.Name = "Finished"
        Me.Finished.Size = New System.Drawing.Size(56, 32)
        Me.Finished.TabIndex = 1
        Me.Finished.Text = "Finished"
        '
        'Substance1
        '
        Me.Substance1.Location = New System.Drawing.Point(16, 56)
        Me.Substance1.Name = "Substance1"
        Me.Substance1.Size = New System.Drawing.Size(256, 20)
        Me.Substance1.TabIndex = 2
        Me.Substance1.Text = ""
        '
        'QuantityA1
        '
        Me.QuantityA1.Location = New System.Drawing.Point(296, 56)
        Me.QuantityA1.Name = "QuantityA1"
        Me.QuantityA1.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA1.TabIndex = 3
        Me.QuantityA1.Text = ""
        Me.QuantityA1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(280, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Regulations 1-6 apply"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(312, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "(tonnes)"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(424, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "(tonnes)"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(392, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Regulations 1-14 apply"
        '
        'QuantityB1
        '
        Me.QuantityB1.Location = New System.Drawing.Point(408, 56)
        Me.QuantityB1.Name = "QuantityB1"
        Me.QuantityB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.QuantityB1.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB1.TabIndex = 9
        Me.QuantityB1.Text = ""
        Me.QuantityB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityB2
        '
        Me.QuantityB2.Location = New System.Drawing.Point(408, 88)
        Me.QuantityB2.Name = "QuantityB2"
        Me.QuantityB2.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB2.TabIndex = 13
        Me.QuantityB2.Text = ""
        Me.QuantityB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA2
        '
        Me.QuantityA2.Location = New System.Drawing.Point(296, 88)
        Me.QuantityA2.Name = "QuantityA2"
        Me.QuantityA2.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA2.TabIndex = 12
        Me.QuantityA2.Text = ""
        Me.QuantityA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance2
        '
        Me.Substance2.Location = New System.Drawing.Point(16, 88)
        Me.Substance2.Name = "Substance2"
        Me.Substance2.Size = New System.Drawing.Size(256, 20)
        Me.Substance2.TabIndex = 11
        Me.Substance2.Text = ""
        '
        'QuantityB3
        '
        Me.QuantityB3.Location = New System.Drawing.Point(408, 120)
        Me.QuantityB3.Name = "QuantityB3"
        Me.QuantityB3.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB3.TabIndex = 16
        Me.QuantityB3.Text = ""
        Me.QuantityB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA3
        '
        Me.QuantityA3.Location = New System.Drawing.Point(296, 120)
        Me.QuantityA3.Name = "QuantityA3"
        Me.QuantityA3.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA3.TabIndex = 15
        Me.QuantityA3.Text = ""
        Me.QuantityA3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance3
        '
        Me.Substance3.Location = New System.Drawing.Point(16, 120)
        Me.Substance3.Name = "Substance3"
        Me.Substance3.Size = New System.Drawing.Size(256, 20)
        Me.Substance3.TabIndex = 14
        Me.Substance3.Text = ""
        '
        'QuantityB4
        '
        Me.QuantityB4.Location = New System.Drawing.Point(408, 152)
        Me.QuantityB4.Name = "QuantityB4"
        Me.QuantityB4.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB4.TabIndex = 19
        Me.QuantityB4.Text = ""
        Me.QuantityB4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA4
        '
        Me.QuantityA4.Location = New System.Drawing.Point(296, 152)
        Me.QuantityA4.Name = "QuantityA4"
        Me.QuantityA4.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA4.TabIndex = 18
        Me.QuantityA4.Text = ""
        Me.QuantityA4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance4
        '
        Me.Substance4.Location = New System.Drawing.Point(16, 152)
        Me.Substance4.Name = "Substance4"
        Me.Substance4.Size = New System.Drawing.Size(256, 20)
        Me.Substance4.TabIndex = 17
        Me.Substance4.Text = ""
        '
        'QuantityB5
        '
        Me.QuantityB5.Location = New System.Drawing.Point(408, 184)
        Me.QuantityB5.Name = "QuantityB5"
        Me.QuantityB5.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB5.TabIndex = 22
        Me.QuantityB5.Text = ""
        Me.QuantityB5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA5
        '
        Me.QuantityA5.Location = New System.Drawing.Point(296, 184)
        Me.QuantityA5.Name = "QuantityA5"
        Me.QuantityA5.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA5.TabIndex = 21
        Me.QuantityA5.Text = ""
        Me.QuantityA5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance5
        '
        Me.Substance5.Location = New System.Drawing.Point(16, 184)
        Me.Substance5.Name = "Substance5"
        Me.Substance5.Size = New System.Drawing.Size(256, 20)
        Me.Substance5.TabIndex = 20
        Me.Substance5.Text = ""
        '
        'QuantityB10
        '
        Me.QuantityB10.Location = New System.Drawing.Point(408, 344)
        Me.QuantityB10.Name = "QuantityB10"
        Me.QuantityB10.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB10.TabIndex = 37
        Me.QuantityB10.Text = ""
        Me.QuantityB10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA10
        '
        Me.QuantityA10.Location = New System.Drawing.Point(296, 344)
        Me.QuantityA10.Name = "QuantityA10"
        Me.QuantityA10.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA10.TabIndex = 36
        Me.QuantityA10.Text = ""
        Me.QuantityA10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance10
        '
        Me.Substance10.Location = New System.Drawing.Point(16, 344)
        Me.Substance10.Name = "Substance10"
        Me.Substance10.Size = New System.Drawing.Size(256, 20)
        Me.Substance10.TabIndex = 35
        Me.Substance10.Text = ""
        '
        'QuantityB9
        '
        Me.QuantityB9.Location = New System.Drawing.Point(408, 312)
        Me.QuantityB9.Name = "QuantityB9"
        Me.QuantityB9.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB9.TabIndex = 34
        Me.QuantityB9.Text = ""
        Me.QuantityB9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA9
        '
        Me.QuantityA9.Location = New System.Drawing.Point(296, 312)
        Me.QuantityA9.Name = "QuantityA9"
        Me.QuantityA9.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA9.TabIndex = 33
        Me.QuantityA9.Text = ""
        Me.QuantityA9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance9
        '
        Me.Substance9.Location = New System.Drawing.Point(16, 312)
        Me.Substance9.Name = "Substance9"
        Me.Substance9.Size = New System.Drawing.Size(256, 20)
        Me.Substance9.TabIndex = 32
        Me.Substance9.Text = ""
        '
        'QuantityB8
        '
        Me.QuantityB8.Location = New System.Drawing.Point(408, 280)
        Me.QuantityB8.Name = "QuantityB8"
        Me.QuantityB8.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB8.TabIndex = 31
        Me.QuantityB8.Text = ""
        Me.QuantityB8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA8
        '
        Me.QuantityA8.Location = New System.Drawing.Point(296, 280)
        Me.QuantityA8.Name = "QuantityA8"
        Me.QuantityA8.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA8.TabIndex = 30
        Me.QuantityA8.Text = ""
        Me.QuantityA8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance8
        '
        Me.Substance8.Location = New System.Drawing.Point(16, 280)
        Me.Substance8.Name = "Substance8"
        Me.Substance8.Size = New System.Drawing.Size(256, 20)
        Me.Substance8.TabIndex = 29
        Me.Substance8.Text = ""
        '
        'QuantityB7
        '
        Me.QuantityB7.Location = New System.Drawing.Point(408, 248)
        Me.QuantityB7.Name = "QuantityB7"
        Me.QuantityB7.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB7.TabIndex = 28
        Me.QuantityB7.Text = ""
        Me.QuantityB7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA7
        '
        Me.QuantityA7.Location = New System.Drawing.Point(296, 248)
        Me.QuantityA7.Name = "QuantityA7"
        Me.QuantityA7.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA7.TabIndex = 27
        Me.QuantityA7.Text = ""
        Me.QuantityA7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance7
        '
        Me.Substance7.Location = New System.Drawing.Point(16, 248)
        Me.Substance7.Name = "Substance7"
        Me.Substance7.Size = New System.Drawing.Size(256, 20)
        Me.Substance7.TabIndex = 26
        Me.Substance7.Text = ""
        '
        'QuantityB6
        '
        Me.QuantityB6.Location = New System.Drawing.Point(408, 216)
        Me.QuantityB6.Name = "QuantityB6"
        Me.QuantityB6.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB6.TabIndex = 25
        Me.QuantityB6.Text = ""
        Me.QuantityB6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA6
        '
        Me.QuantityA6.Location = New System.Drawing.Point(296, 216)
        Me.QuantityA6.Name = "QuantityA6"
        Me.QuantityA6.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA6.TabIndex = 24
        Me.QuantityA6.Text = ""
        Me.QuantityA6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance6
        '
        Me.Substance6.Location = New System.Drawing.Point(16, 216)
        Me.Substance6.Name = "Substance6"
        Me.Substance6.Size = New System.Drawing.Size(256, 20)
        Me.Substance6.TabIndex = 23
        Me.Substance6.Text = ""
        '
        'QuantityB15
        '
        Me.QuantityB15.Location = New System.Drawing.Point(408, 504)
        Me.QuantityB15.Name = "QuantityB15"
        Me.QuantityB15.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB15.TabIndex = 52
        Me.QuantityB15.Text = ""
        Me.QuantityB15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA15
        '
        Me.QuantityA15.Location = New System.Drawing.Point(296, 504)
        Me.QuantityA15.Name = "QuantityA15"
        Me.QuantityA15.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA15.TabIndex = 51
        Me.QuantityA15.Text = ""
        Me.QuantityA15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance15
        '
        Me.Substance15.Location = New System.Drawing.Point(16, 504)
        Me.Substance15.Name = "Substance15"
        Me.Substance15.Size = New System.Drawing.Size(256, 20)
        Me.Substance15.TabIndex = 50
        Me.Substance15.Text = ""
        '
        'QuantityB14
        '
        Me.QuantityB14.Location = New System.Drawing.Point(408, 472)
        Me.QuantityB14.Name = "QuantityB14"
        Me.QuantityB14.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB14.TabIndex = 49
        Me.QuantityB14.Text = ""
        Me.QuantityB14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA14
        '
        Me.QuantityA14.Location = New System.Drawing.Point(296, 472)
        Me.QuantityA14.Name = "QuantityA14"
        Me.QuantityA14.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA14.TabIndex = 48
        Me.QuantityA14.Text = ""
        Me.QuantityA14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance14
        '
        Me.Substance14.Location = New System.Drawing.Point(16, 472)
        Me.Substance14.Name = "Substance14"
        Me.Substance14.Size = New System.Drawing.Size(256, 20)
        Me.Substance14.TabIndex = 47
        Me.Substance14.Text = ""
        '
        'QuantityB13
        '
        Me.QuantityB13.Location = New System.Drawing.Point(408, 440)
        Me.QuantityB13.Name = "QuantityB13"
        Me.QuantityB13.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB13.TabIndex = 46
        Me.QuantityB13.Text = ""
        Me.QuantityB13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA13
        '
        Me.QuantityA13.Location = New System.Drawing.Point(296, 440)
        Me.QuantityA13.Name = "QuantityA13"
        Me.QuantityA13.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA13.TabIndex = 45
        Me.QuantityA13.Text = ""
        Me.QuantityA13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance13
        '
        Me.Substance13.Location = New System.Drawing.Point(16, 440)
        Me.Substance13.Name = "Substance13"
        Me.Substance13.Size = New System.Drawing.Size(256, 20)
        Me.Substance13.TabIndex = 44
        Me.Substance13.Text = ""
        '
        'QuantityB12
        '
        Me.QuantityB12.Location = New System.Drawing.Point(408, 408)
        Me.QuantityB12.Name = "QuantityB12"
        Me.QuantityB12.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB12.TabIndex = 43
        Me.QuantityB12.Text = ""
        Me.QuantityB12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA12
        '
        Me.QuantityA12.Location = New System.Drawing.Point(296, 408)
        Me.QuantityA12.Name = "QuantityA12"
        Me.QuantityA12.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA12.TabIndex = 42
        Me.QuantityA12.Text = ""
        Me.QuantityA12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance12
        '
        Me.Substance12.Location = New System.Drawing.Point(16, 408)
        Me.Substance12.Name = "Substance12"
        Me.Substance12.Size = New System.Drawing.Size(256, 20)
        Me.Substance12.TabIndex = 41
        Me.Substance12.Text = ""
        '
        'QuantityB11
        '
        Me.QuantityB11.Location = New System.Drawing.Point(408, 376)
        Me.QuantityB11.Name = "QuantityB11"
        Me.QuantityB11.Size = New System.Drawing.Size(80, 20)
        Me.QuantityB11.TabIndex = 40
        Me.QuantityB11.Text = ""
        Me.QuantityB11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'QuantityA11
        '
        Me.QuantityA11.Location = New System.Drawing.Point(296, 376)
        Me.QuantityA11.Name = "QuantityA11"
        Me.QuantityA11.Size = New System.Drawing.Size(80, 20)
        Me.QuantityA11.TabIndex = 39
        Me.QuantityA11.Text = ""
        Me.QuantityA11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Substance11
        '
        Me.Substance11.Location = New System.Drawing.Point(16, 376)
        Me.Substance11.Name = "Substance11"
        Me.Substance11.Size = New System.Drawing.Size(256, 20)
        Me.Substance11.TabIndex = 38
        Me.Substance11.Text = ""
        '
        'UpArrow
        '
        Me.UpArrow.Image = CType(resources.GetObject("UpArrow.Image"), System.Drawing.Image)
        Me.UpArrow.Location = New System.Drawing.Point(504, 56)
        Me.UpArrow.Name = "UpArrow"
        Me.UpArrow.Size = New System.Drawing.Size(16, 16)
        Me.UpArrow.TabIndex = 53
        '
        'DownArrow
        '
        Me.DownArrow.Image = CType(resources.GetObject("DownArrow.Image"), System.Drawing.Image)
        Me.DownArrow.Location = New System.Drawing.Point(504, 504)
        Me.DownArrow.Name = "DownArrow"
        Me.DownArrow.Size = New System.Drawing.Size(16, 16)
        Me.DownArrow.TabIndex = 54
        '
        'ChemicalForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(528, 605)
        Me.Controls.Add(Me.DownArrow)
        Me.Controls.Add(Me.UpArrow)
        Me.Controls.Add(Me.QuantityB15)
        Me.Controls.Add(Me.QuantityA15)
        Me.Controls.Add(Me.Substance15)
        Me.Controls.Add(Me.QuantityB14)
        Me.Controls.Add(Me.QuantityA14)
        Me.Controls.Add(Me.Substance14)
        Me.Controls.Add(Me.QuantityB13)
        Me.Controls.Add(Me.QuantityA13)
        Me.Controls.Add(Me.Substance13)
        Me.Controls.Add(Me.QuantityB12)
        Me.Controls.Add(Me.QuantityA12)
        Me.Controls.Add(Me.Substance12)
        Me.Controls.Add(Me.QuantityB11)
        Me.Controls.Add(Me.QuantityA11)
        Me.Controls.Add(Me.Substance11)
        Me.Controls.Add(Me.QuantityB10)
        Me.Controls.Add(Me.QuantityA10)
        Me.Controls.Add(Me.Substance10)
        Me.Controls.Add(Me.QuantityB9)
        Me.Controls.Add(Me.QuantityA9)
        Me.Controls.Add(Me.Substance9)
        Me.Controls.Add(Me.QuantityB8)
        Me.Controls.Add(Me.QuantityA8)
        Me.Controls.Add(Me.Substance8)
        Me.Controls.Add(Me.QuantityB7)
        Me.Controls.Add(Me.QuantityA7)
        Me.Controls.Add(Me.Substance7)
        Me.Controls.Add(Me.QuantityB6)
        Me.Controls.Add(Me.QuantityA6)
        Me.Controls.Add(Me.Substance6)
        Me.Controls.Add(Me.QuantityB5)
        Me.Controls.Add(Me.QuantityA5)
        Me.Controls.Add(Me.Substance5)
        Me.Controls.Add(Me.QuantityB4)
        Me.Controls.Add(Me.QuantityA4)
        Me.Controls.Add(Me.Substance4)
        Me.Controls.Add(Me.QuantityB3)
        Me.Controls.Add(Me.QuantityA3)
        Me.Controls.Add(Me.Substance3)
        Me.Controls.Add(Me.QuantityB2)
        Me.Controls.Add(Me.QuantityA2)
        Me.Controls.Add(Me.Substance2)
        Me.Controls.Add(Me.QuantityB1)
        Me.Controls.Add(Me.QuantityA1)
        Me.Controls.Add(Me.Substance1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Finished)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ChemicalForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Substances"
        Me.ResumeLayout(False)

    End Sub
End Class
