Partial Public Class SiteYesNo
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NoButton As System.Windows.Forms.Button
    Friend WithEvents YesButton As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.NoButton = New System.Windows.Forms.Button
        Me.YesButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(64, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Do you wish to save changes?"
        '
        'NoButton
        '
        Me.NoButton.Location = New System.Drawing.Point(152, 56)
        Me.NoButton.Name = "NoButton"
        Me.NoButton.Size = New System.Drawing.Size(80, 24)
        Me.NoButton.TabIndex = 4
        Me.NoButton.Text = "No"
        '
        'YesButton
        '
        Me.YesButton.Location = New System.Drawing.Point(48, 56)
        Me.YesButton.Name = "YesButton"
        Me.YesButton.Size = New System.Drawing.Size(80, 24)
        Me.YesButton.TabIndex = 3
        Me.YesButton.Text = "Yes"
        '
        'SiteYesNo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(280, 101)
        Me.Controls.Add(Me.NoButton)
        Me.Controls.Add(Me.YesButton)
        Me.Controls.Add(Me.Label1)
        Me.Name = "SiteYesNo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

End Class
