<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Utilisateur
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SaveButton = New System.Windows.Forms.Button
        Me.NomTextBox = New System.Windows.Forms.TextBox
        Me.NomLabel = New System.Windows.Forms.Label
        Me.PrenomLabel = New System.Windows.Forms.Label
        Me.PrenomTextBox = New System.Windows.Forms.TextBox
        Me.AgeLabel = New System.Windows.Forms.Label
        Me.AdresseLabel = New System.Windows.Forms.Label
        Me.AdresseTextBox = New System.Windows.Forms.TextBox
        Me.VilleLabel = New System.Windows.Forms.Label
        Me.VilleTextBox = New System.Windows.Forms.TextBox
        Me.CPLabel = New System.Windows.Forms.Label
        Me.CodePostalTextBox = New System.Windows.Forms.TextBox
        Me.AgeTextBox = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(202, 231)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(78, 23)
        Me.SaveButton.TabIndex = 12
        Me.SaveButton.Text = "Sauvegarder"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'NomTextBox
        '
        Me.NomTextBox.Location = New System.Drawing.Point(78, 13)
        Me.NomTextBox.Name = "NomTextBox"
        Me.NomTextBox.Size = New System.Drawing.Size(100, 20)
        Me.NomTextBox.TabIndex = 1
        '
        'NomLabel
        '
        Me.NomLabel.AutoSize = True
        Me.NomLabel.Location = New System.Drawing.Point(2, 19)
        Me.NomLabel.Name = "NomLabel"
        Me.NomLabel.Size = New System.Drawing.Size(35, 13)
        Me.NomLabel.TabIndex = 0
        Me.NomLabel.Text = "Nom :"
        '
        'PrenomLabel
        '
        Me.PrenomLabel.AutoSize = True
        Me.PrenomLabel.Location = New System.Drawing.Point(2, 41)
        Me.PrenomLabel.Name = "PrenomLabel"
        Me.PrenomLabel.Size = New System.Drawing.Size(49, 13)
        Me.PrenomLabel.TabIndex = 2
        Me.PrenomLabel.Text = "Prénom :"
        '
        'PrenomTextBox
        '
        Me.PrenomTextBox.Location = New System.Drawing.Point(78, 38)
        Me.PrenomTextBox.Name = "PrenomTextBox"
        Me.PrenomTextBox.Size = New System.Drawing.Size(100, 20)
        Me.PrenomTextBox.TabIndex = 3
        '
        'AgeLabel
        '
        Me.AgeLabel.AutoSize = True
        Me.AgeLabel.Location = New System.Drawing.Point(5, 67)
        Me.AgeLabel.Name = "AgeLabel"
        Me.AgeLabel.Size = New System.Drawing.Size(32, 13)
        Me.AgeLabel.TabIndex = 4
        Me.AgeLabel.Text = "Age :"
        '
        'AdresseLabel
        '
        Me.AdresseLabel.AutoSize = True
        Me.AdresseLabel.Location = New System.Drawing.Point(2, 93)
        Me.AdresseLabel.Name = "AdresseLabel"
        Me.AdresseLabel.Size = New System.Drawing.Size(51, 13)
        Me.AdresseLabel.TabIndex = 6
        Me.AdresseLabel.Text = "Adresse :"
        '
        'AdresseTextBox
        '
        Me.AdresseTextBox.Location = New System.Drawing.Point(78, 90)
        Me.AdresseTextBox.Name = "AdresseTextBox"
        Me.AdresseTextBox.Size = New System.Drawing.Size(100, 20)
        Me.AdresseTextBox.TabIndex = 7
        '
        'VilleLabel
        '
        Me.VilleLabel.AutoSize = True
        Me.VilleLabel.Location = New System.Drawing.Point(5, 119)
        Me.VilleLabel.Name = "VilleLabel"
        Me.VilleLabel.Size = New System.Drawing.Size(32, 13)
        Me.VilleLabel.TabIndex = 8
        Me.VilleLabel.Text = "Ville :"
        '
        'VilleTextBox
        '
        Me.VilleTextBox.Location = New System.Drawing.Point(78, 116)
        Me.VilleTextBox.Name = "VilleTextBox"
        Me.VilleTextBox.Size = New System.Drawing.Size(100, 20)
        Me.VilleTextBox.TabIndex = 9
        '
        'CPLabel
        '
        Me.CPLabel.AutoSize = True
        Me.CPLabel.Location = New System.Drawing.Point(2, 145)
        Me.CPLabel.Name = "CPLabel"
        Me.CPLabel.Size = New System.Drawing.Size(70, 13)
        Me.CPLabel.TabIndex = 10
        Me.CPLabel.Text = "Code Postal :"
        '
        'CodePostalTextBox
        '
        Me.CodePostalTextBox.Location = New System.Drawing.Point(78, 142)
        Me.CodePostalTextBox.Name = "CodePostalTextBox"
        Me.CodePostalTextBox.Size = New System.Drawing.Size(100, 20)
        Me.CodePostalTextBox.TabIndex = 11
        '
        'AgeTextBox
        '
        Me.AgeTextBox.Location = New System.Drawing.Point(78, 64)
        Me.AgeTextBox.Name = "AgeTextBox"
        Me.AgeTextBox.Size = New System.Drawing.Size(100, 20)
        Me.AgeTextBox.TabIndex = 5
        '
        'Utilisateur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.AgeTextBox)
        Me.Controls.Add(Me.CPLabel)
        Me.Controls.Add(Me.CodePostalTextBox)
        Me.Controls.Add(Me.VilleLabel)
        Me.Controls.Add(Me.VilleTextBox)
        Me.Controls.Add(Me.AdresseLabel)
        Me.Controls.Add(Me.AdresseTextBox)
        Me.Controls.Add(Me.AgeLabel)
        Me.Controls.Add(Me.PrenomLabel)
        Me.Controls.Add(Me.PrenomTextBox)
        Me.Controls.Add(Me.NomLabel)
        Me.Controls.Add(Me.NomTextBox)
        Me.Controls.Add(Me.SaveButton)
        Me.Name = "Utilisateur"
        Me.Text = "Utilisateur"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents NomTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NomLabel As System.Windows.Forms.Label
    Friend WithEvents PrenomLabel As System.Windows.Forms.Label
    Friend WithEvents PrenomTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AgeLabel As System.Windows.Forms.Label
    Friend WithEvents AdresseLabel As System.Windows.Forms.Label
    Friend WithEvents AdresseTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VilleLabel As System.Windows.Forms.Label
    Friend WithEvents VilleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CPLabel As System.Windows.Forms.Label
    Friend WithEvents CodePostalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AgeTextBox As System.Windows.Forms.TextBox
End Class
