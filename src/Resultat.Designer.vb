<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Resultat
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.infoLabel = New System.Windows.Forms.Label()
        Me.epreuve1Label = New System.Windows.Forms.Label()
        Me.epreuve2Label = New System.Windows.Forms.Label()
        Me.retourButton = New System.Windows.Forms.Button()
        Me.epreuve4Label = New System.Windows.Forms.Label()
        Me.epreuve3Label = New System.Windows.Forms.Label()
        Me.epreuve5Label = New System.Windows.Forms.Label()
        Me.epreuve7Label = New System.Windows.Forms.Label()
        Me.epreuve8Label = New System.Windows.Forms.Label()
        Me.epreuve6Label = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'infoLabel
        '
        Me.infoLabel.AutoSize = True
        Me.infoLabel.Location = New System.Drawing.Point(102, 9)
        Me.infoLabel.Name = "infoLabel"
        Me.infoLabel.Size = New System.Drawing.Size(78, 13)
        Me.infoLabel.TabIndex = 0
        Me.infoLabel.Text = "Vous avez eu :"
        '
        'epreuve1Label
        '
        Me.epreuve1Label.AutoSize = True
        Me.epreuve1Label.Location = New System.Drawing.Point(12, 31)
        Me.epreuve1Label.Name = "epreuve1Label"
        Me.epreuve1Label.Size = New System.Drawing.Size(52, 13)
        Me.epreuve1Label.TabIndex = 1
        Me.epreuve1Label.Text = "epreuve1"
        '
        'epreuve2Label
        '
        Me.epreuve2Label.AutoSize = True
        Me.epreuve2Label.Location = New System.Drawing.Point(12, 56)
        Me.epreuve2Label.Name = "epreuve2Label"
        Me.epreuve2Label.Size = New System.Drawing.Size(52, 13)
        Me.epreuve2Label.TabIndex = 2
        Me.epreuve2Label.Text = "epreuve2"
        '
        'retourButton
        '
        Me.retourButton.Location = New System.Drawing.Point(103, 227)
        Me.retourButton.Name = "retourButton"
        Me.retourButton.Size = New System.Drawing.Size(109, 34)
        Me.retourButton.TabIndex = 3
        Me.retourButton.Text = "Menu Principale"
        Me.retourButton.UseVisualStyleBackColor = True
        '
        'epreuve4Label
        '
        Me.epreuve4Label.AutoSize = True
        Me.epreuve4Label.Location = New System.Drawing.Point(12, 106)
        Me.epreuve4Label.Name = "epreuve4Label"
        Me.epreuve4Label.Size = New System.Drawing.Size(52, 13)
        Me.epreuve4Label.TabIndex = 4
        Me.epreuve4Label.Text = "epreuve4"
        '
        'epreuve3Label
        '
        Me.epreuve3Label.AutoSize = True
        Me.epreuve3Label.Location = New System.Drawing.Point(12, 81)
        Me.epreuve3Label.Name = "epreuve3Label"
        Me.epreuve3Label.Size = New System.Drawing.Size(52, 13)
        Me.epreuve3Label.TabIndex = 5
        Me.epreuve3Label.Text = "epreuve3"
        '
        'epreuve5Label
        '
        Me.epreuve5Label.AutoSize = True
        Me.epreuve5Label.Location = New System.Drawing.Point(12, 131)
        Me.epreuve5Label.Name = "epreuve5Label"
        Me.epreuve5Label.Size = New System.Drawing.Size(52, 13)
        Me.epreuve5Label.TabIndex = 6
        Me.epreuve5Label.Text = "epreuve5"
        '
        'epreuve7Label
        '
        Me.epreuve7Label.AutoSize = True
        Me.epreuve7Label.Location = New System.Drawing.Point(12, 181)
        Me.epreuve7Label.Name = "epreuve7Label"
        Me.epreuve7Label.Size = New System.Drawing.Size(52, 13)
        Me.epreuve7Label.TabIndex = 7
        Me.epreuve7Label.Text = "epreuve7"
        '
        'epreuve8Label
        '
        Me.epreuve8Label.AutoSize = True
        Me.epreuve8Label.Location = New System.Drawing.Point(12, 206)
        Me.epreuve8Label.Name = "epreuve8Label"
        Me.epreuve8Label.Size = New System.Drawing.Size(52, 13)
        Me.epreuve8Label.TabIndex = 8
        Me.epreuve8Label.Text = "epreuve8"
        '
        'epreuve6Label
        '
        Me.epreuve6Label.AutoSize = True
        Me.epreuve6Label.Location = New System.Drawing.Point(12, 156)
        Me.epreuve6Label.Name = "epreuve6Label"
        Me.epreuve6Label.Size = New System.Drawing.Size(52, 13)
        Me.epreuve6Label.TabIndex = 9
        Me.epreuve6Label.Text = "epreuve6"
        '
        'Resultat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 273)
        Me.Controls.Add(Me.epreuve6Label)
        Me.Controls.Add(Me.epreuve8Label)
        Me.Controls.Add(Me.epreuve7Label)
        Me.Controls.Add(Me.epreuve5Label)
        Me.Controls.Add(Me.epreuve3Label)
        Me.Controls.Add(Me.epreuve4Label)
        Me.Controls.Add(Me.retourButton)
        Me.Controls.Add(Me.epreuve2Label)
        Me.Controls.Add(Me.epreuve1Label)
        Me.Controls.Add(Me.infoLabel)
        Me.Name = "Resultat"
        Me.Text = "Resultat"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents infoLabel As System.Windows.Forms.Label
    Friend WithEvents epreuve1Label As System.Windows.Forms.Label
    Friend WithEvents epreuve2Label As System.Windows.Forms.Label
    Friend WithEvents retourButton As System.Windows.Forms.Button
    Friend WithEvents epreuve4Label As System.Windows.Forms.Label
    Friend WithEvents epreuve3Label As System.Windows.Forms.Label
    Friend WithEvents epreuve5Label As System.Windows.Forms.Label
    Friend WithEvents epreuve7Label As System.Windows.Forms.Label
    Friend WithEvents epreuve8Label As System.Windows.Forms.Label
    Friend WithEvents epreuve6Label As System.Windows.Forms.Label
End Class
