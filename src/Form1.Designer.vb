<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ProgramTextBox = New System.Windows.Forms.TextBox()
        Me.VersionNumTextBox = New System.Windows.Forms.TextBox()
        Me.LicenceNumTextBox = New System.Windows.Forms.TextBox()
        Me.DateActivTextBox = New System.Windows.Forms.TextBox()
        Me.ProductKeyTextBox = New System.Windows.Forms.TextBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.ProgramLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.LicenceNumLabel = New System.Windows.Forms.Label()
        Me.DateActivLabel = New System.Windows.Forms.Label()
        Me.ProductKeyLabel = New System.Windows.Forms.Label()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.CancelButton1 = New System.Windows.Forms.Button()
        Me.KeyNumLabel2 = New System.Windows.Forms.Label()
        Me.KeyNumLabel1 = New System.Windows.Forms.Label()
        Me.NextButton = New System.Windows.Forms.Button()
        Me.BackButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.NewButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ProgramTextBox
        '
        Me.ProgramTextBox.Location = New System.Drawing.Point(108, 54)
        Me.ProgramTextBox.Name = "ProgramTextBox"
        Me.ProgramTextBox.Size = New System.Drawing.Size(282, 20)
        Me.ProgramTextBox.TabIndex = 0
        '
        'VersionNumTextBox
        '
        Me.VersionNumTextBox.Location = New System.Drawing.Point(108, 80)
        Me.VersionNumTextBox.Name = "VersionNumTextBox"
        Me.VersionNumTextBox.Size = New System.Drawing.Size(282, 20)
        Me.VersionNumTextBox.TabIndex = 1
        '
        'LicenceNumTextBox
        '
        Me.LicenceNumTextBox.Location = New System.Drawing.Point(108, 106)
        Me.LicenceNumTextBox.Name = "LicenceNumTextBox"
        Me.LicenceNumTextBox.Size = New System.Drawing.Size(282, 20)
        Me.LicenceNumTextBox.TabIndex = 2
        '
        'DateActivTextBox
        '
        Me.DateActivTextBox.Location = New System.Drawing.Point(108, 132)
        Me.DateActivTextBox.Name = "DateActivTextBox"
        Me.DateActivTextBox.Size = New System.Drawing.Size(282, 20)
        Me.DateActivTextBox.TabIndex = 3
        '
        'ProductKeyTextBox
        '
        Me.ProductKeyTextBox.Location = New System.Drawing.Point(108, 158)
        Me.ProductKeyTextBox.Name = "ProductKeyTextBox"
        Me.ProductKeyTextBox.Size = New System.Drawing.Size(282, 20)
        Me.ProductKeyTextBox.TabIndex = 4
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(12, 9)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(149, 13)
        Me.NameLabel.TabIndex = 5
        Me.NameLabel.Text = "EasyInstaller LicenceManager" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ProgramLabel
        '
        Me.ProgramLabel.AutoSize = True
        Me.ProgramLabel.Location = New System.Drawing.Point(12, 57)
        Me.ProgramLabel.Name = "ProgramLabel"
        Me.ProgramLabel.Size = New System.Drawing.Size(71, 13)
        Me.ProgramLabel.TabIndex = 6
        Me.ProgramLabel.Text = "Program tittel:"
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.Location = New System.Drawing.Point(12, 83)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(87, 13)
        Me.VersionLabel.TabIndex = 7
        Me.VersionLabel.Text = "Versjon Nummer:"
        '
        'LicenceNumLabel
        '
        Me.LicenceNumLabel.AutoSize = True
        Me.LicenceNumLabel.Location = New System.Drawing.Point(12, 109)
        Me.LicenceNumLabel.Name = "LicenceNumLabel"
        Me.LicenceNumLabel.Size = New System.Drawing.Size(82, 13)
        Me.LicenceNumLabel.TabIndex = 8
        Me.LicenceNumLabel.Text = "Lisens Nummer:"
        '
        'DateActivLabel
        '
        Me.DateActivLabel.AutoSize = True
        Me.DateActivLabel.Location = New System.Drawing.Point(12, 135)
        Me.DateActivLabel.Name = "DateActivLabel"
        Me.DateActivLabel.Size = New System.Drawing.Size(83, 13)
        Me.DateActivLabel.TabIndex = 9
        Me.DateActivLabel.Text = "Aktiveringsdato:"
        '
        'ProductKeyLabel
        '
        Me.ProductKeyLabel.AutoSize = True
        Me.ProductKeyLabel.Location = New System.Drawing.Point(12, 161)
        Me.ProductKeyLabel.Name = "ProductKeyLabel"
        Me.ProductKeyLabel.Size = New System.Drawing.Size(84, 13)
        Me.ProductKeyLabel.TabIndex = 10
        Me.ProductKeyLabel.Text = "Produkt Nøkkel:"
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(108, 225)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(90, 33)
        Me.SaveButton.TabIndex = 11
        Me.SaveButton.Text = "Lage"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CancelButton1
        '
        Me.CancelButton1.Location = New System.Drawing.Point(300, 225)
        Me.CancelButton1.Name = "CancelButton1"
        Me.CancelButton1.Size = New System.Drawing.Size(90, 33)
        Me.CancelButton1.TabIndex = 12
        Me.CancelButton1.Text = "Avbryt"
        Me.CancelButton1.UseVisualStyleBackColor = True
        '
        'KeyNumLabel2
        '
        Me.KeyNumLabel2.AutoSize = True
        Me.KeyNumLabel2.Location = New System.Drawing.Point(12, 35)
        Me.KeyNumLabel2.Name = "KeyNumLabel2"
        Me.KeyNumLabel2.Size = New System.Drawing.Size(86, 13)
        Me.KeyNumLabel2.TabIndex = 14
        Me.KeyNumLabel2.Text = "Nøkkel Nummer:"
        '
        'KeyNumLabel1
        '
        Me.KeyNumLabel1.AutoSize = True
        Me.KeyNumLabel1.Location = New System.Drawing.Point(109, 34)
        Me.KeyNumLabel1.Name = "KeyNumLabel1"
        Me.KeyNumLabel1.Size = New System.Drawing.Size(48, 13)
        Me.KeyNumLabel1.TabIndex = 15
        Me.KeyNumLabel1.Text = "(number)"
        '
        'NextButton
        '
        Me.NextButton.Location = New System.Drawing.Point(300, 184)
        Me.NextButton.Name = "NextButton"
        Me.NextButton.Size = New System.Drawing.Size(90, 33)
        Me.NextButton.TabIndex = 16
        Me.NextButton.Text = "Neste"
        Me.NextButton.UseVisualStyleBackColor = True
        '
        'BackButton
        '
        Me.BackButton.Location = New System.Drawing.Point(108, 184)
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Size = New System.Drawing.Size(90, 33)
        Me.BackButton.TabIndex = 17
        Me.BackButton.Text = "Tilbake"
        Me.BackButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(204, 184)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(90, 33)
        Me.DeleteButton.TabIndex = 18
        Me.DeleteButton.Text = "Slett lisens"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'NewButton
        '
        Me.NewButton.Location = New System.Drawing.Point(204, 225)
        Me.NewButton.Name = "NewButton"
        Me.NewButton.Size = New System.Drawing.Size(90, 33)
        Me.NewButton.TabIndex = 19
        Me.NewButton.Text = "Ny lisens"
        Me.NewButton.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 270)
        Me.Controls.Add(Me.NewButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.BackButton)
        Me.Controls.Add(Me.NextButton)
        Me.Controls.Add(Me.KeyNumLabel1)
        Me.Controls.Add(Me.KeyNumLabel2)
        Me.Controls.Add(Me.CancelButton1)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.ProductKeyLabel)
        Me.Controls.Add(Me.DateActivLabel)
        Me.Controls.Add(Me.LicenceNumLabel)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.ProgramLabel)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.ProductKeyTextBox)
        Me.Controls.Add(Me.DateActivTextBox)
        Me.Controls.Add(Me.LicenceNumTextBox)
        Me.Controls.Add(Me.VersionNumTextBox)
        Me.Controls.Add(Me.ProgramTextBox)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgramTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VersionNumTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LicenceNumTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DateActivTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ProductKeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents ProgramLabel As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents LicenceNumLabel As System.Windows.Forms.Label
    Friend WithEvents DateActivLabel As System.Windows.Forms.Label
    Friend WithEvents ProductKeyLabel As System.Windows.Forms.Label
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton1 As System.Windows.Forms.Button
    Friend WithEvents KeyNumLabel2 As System.Windows.Forms.Label
    Friend WithEvents KeyNumLabel1 As System.Windows.Forms.Label
    Friend WithEvents NextButton As System.Windows.Forms.Button
    Friend WithEvents BackButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents NewButton As System.Windows.Forms.Button

End Class
