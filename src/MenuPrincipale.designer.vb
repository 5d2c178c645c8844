<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuPrincipale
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
        Me.UtilisateurComboBox = New System.Windows.Forms.ComboBox
        Me.UtilisateurButton = New System.Windows.Forms.Button
        Me.ModifAnnaleButton = New System.Windows.Forms.Button
        Me.EpreuveButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'UtilisateurComboBox
        '
        Me.UtilisateurComboBox.FormattingEnabled = True
        Me.UtilisateurComboBox.Location = New System.Drawing.Point(12, 12)
        Me.UtilisateurComboBox.Name = "UtilisateurComboBox"
        Me.UtilisateurComboBox.Size = New System.Drawing.Size(268, 21)
        Me.UtilisateurComboBox.TabIndex = 0
        '
        'UtilisateurButton
        '
        Me.UtilisateurButton.Location = New System.Drawing.Point(12, 48)
        Me.UtilisateurButton.Name = "UtilisateurButton"
        Me.UtilisateurButton.Size = New System.Drawing.Size(268, 23)
        Me.UtilisateurButton.TabIndex = 1
        Me.UtilisateurButton.Text = "Nouvel utilisateur"
        Me.UtilisateurButton.UseVisualStyleBackColor = True
        '
        'ModifAnnaleButton
        '
        Me.ModifAnnaleButton.Location = New System.Drawing.Point(12, 77)
        Me.ModifAnnaleButton.Name = "ModifAnnaleButton"
        Me.ModifAnnaleButton.Size = New System.Drawing.Size(268, 23)
        Me.ModifAnnaleButton.TabIndex = 2
        Me.ModifAnnaleButton.Text = "Modifier les annales"
        Me.ModifAnnaleButton.UseVisualStyleBackColor = True
        '
        'EpreuveButton
        '
        Me.EpreuveButton.Location = New System.Drawing.Point(12, 106)
        Me.EpreuveButton.Name = "EpreuveButton"
        Me.EpreuveButton.Size = New System.Drawing.Size(268, 23)
        Me.EpreuveButton.TabIndex = 3
        Me.EpreuveButton.Text = "Passer une épreuve"
        Me.EpreuveButton.UseVisualStyleBackColor = True
        '
        'MenuPrincipale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 141)
        Me.Controls.Add(Me.EpreuveButton)
        Me.Controls.Add(Me.ModifAnnaleButton)
        Me.Controls.Add(Me.UtilisateurButton)
        Me.Controls.Add(Me.UtilisateurComboBox)
        Me.Name = "MenuPrincipale"
        Me.Text = "Menu Principale"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UtilisateurComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents UtilisateurButton As System.Windows.Forms.Button
    Friend WithEvents ModifAnnaleButton As System.Windows.Forms.Button
    Friend WithEvents EpreuveButton As System.Windows.Forms.Button
End Class
