<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuQuestion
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
        Me.AnneeComboBox = New System.Windows.Forms.ComboBox
        Me.QuestionLabel = New System.Windows.Forms.Label
        Me.ReponseARadioButton = New System.Windows.Forms.RadioButton
        Me.ReponseBRadioButton = New System.Windows.Forms.RadioButton
        Me.ReponseCRadioButton = New System.Windows.Forms.RadioButton
        Me.ReponseDRadioButton = New System.Windows.Forms.RadioButton
        Me.ValiderButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'AnneeComboBox
        '
        Me.AnneeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AnneeComboBox.FormattingEnabled = True
        Me.AnneeComboBox.Items.AddRange(New Object() {"B.I.A 2008", "B.I.A 2007", "B.I.A 2006", "B.I.A 2005", "B.I.A 2004", "B.I.A 2003", "B.I.A 2002", "B.I.A 2001", "B.I.A 2000", "B.I.A 1999"})
        Me.AnneeComboBox.Location = New System.Drawing.Point(12, 12)
        Me.AnneeComboBox.Name = "AnneeComboBox"
        Me.AnneeComboBox.Size = New System.Drawing.Size(109, 21)
        Me.AnneeComboBox.TabIndex = 0
        '
        'QuestionLabel
        '
        Me.QuestionLabel.Location = New System.Drawing.Point(12, 48)
        Me.QuestionLabel.Name = "QuestionLabel"
        Me.QuestionLabel.Size = New System.Drawing.Size(718, 40)
        Me.QuestionLabel.TabIndex = 1
        '
        'ReponseARadioButton
        '
        Me.ReponseARadioButton.Location = New System.Drawing.Point(12, 100)
        Me.ReponseARadioButton.Name = "ReponseARadioButton"
        Me.ReponseARadioButton.Size = New System.Drawing.Size(718, 24)
        Me.ReponseARadioButton.TabIndex = 2
        Me.ReponseARadioButton.UseVisualStyleBackColor = True
        '
        'ReponseBRadioButton
        '
        Me.ReponseBRadioButton.Location = New System.Drawing.Point(12, 130)
        Me.ReponseBRadioButton.Name = "ReponseBRadioButton"
        Me.ReponseBRadioButton.Size = New System.Drawing.Size(718, 24)
        Me.ReponseBRadioButton.TabIndex = 3
        Me.ReponseBRadioButton.UseVisualStyleBackColor = True
        '
        'ReponseCRadioButton
        '
        Me.ReponseCRadioButton.Location = New System.Drawing.Point(12, 160)
        Me.ReponseCRadioButton.Name = "ReponseCRadioButton"
        Me.ReponseCRadioButton.Size = New System.Drawing.Size(718, 24)
        Me.ReponseCRadioButton.TabIndex = 4
        Me.ReponseCRadioButton.UseVisualStyleBackColor = True
        '
        'ReponseDRadioButton
        '
        Me.ReponseDRadioButton.Location = New System.Drawing.Point(12, 190)
        Me.ReponseDRadioButton.Name = "ReponseDRadioButton"
        Me.ReponseDRadioButton.Size = New System.Drawing.Size(718, 24)
        Me.ReponseDRadioButton.TabIndex = 5
        Me.ReponseDRadioButton.UseVisualStyleBackColor = True
        '
        'ValiderButton
        '
        Me.ValiderButton.Location = New System.Drawing.Point(645, 230)
        Me.ValiderButton.Name = "ValiderButton"
        Me.ValiderButton.Size = New System.Drawing.Size(85, 23)
        Me.ValiderButton.Enabled = False
        Me.ValiderButton.TabIndex = 6
        Me.ValiderButton.Text = "Valider"
        Me.ValiderButton.UseVisualStyleBackColor = True
        '
        'MenuQuestion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 265)
        Me.Controls.Add(Me.ValiderButton)
        Me.Controls.Add(Me.ReponseDRadioButton)
        Me.Controls.Add(Me.ReponseCRadioButton)
        Me.Controls.Add(Me.ReponseBRadioButton)
        Me.Controls.Add(Me.ReponseARadioButton)
        Me.Controls.Add(Me.QuestionLabel)
        Me.Controls.Add(Me.AnneeComboBox)
        Me.Name = "MenuQuestion"
        Me.Text = "Epreuve"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AnneeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents QuestionLabel As System.Windows.Forms.Label
    Friend WithEvents ReponseARadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ReponseBRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ReponseCRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ReponseDRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ValiderButton As System.Windows.Forms.Button
End Class
