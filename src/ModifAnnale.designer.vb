<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModifAnnale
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
        Me.EpreuveLabel = New System.Windows.Forms.Label
        Me.AnneeLabel = New System.Windows.Forms.Label
        Me.EpreuveComboBox = New System.Windows.Forms.ComboBox
        Me.AnneeComboBox = New System.Windows.Forms.ComboBox
        Me.RetourButton = New System.Windows.Forms.Button
        Me.choixQuestionLabel = New System.Windows.Forms.Label
        Me.QuestionComboBox = New System.Windows.Forms.ComboBox
        Me.ReponseALabel = New System.Windows.Forms.Label
        Me.ReponseBLabel = New System.Windows.Forms.Label
        Me.ReponseCLabel = New System.Windows.Forms.Label
        Me.ReponseDLabel = New System.Windows.Forms.Label
        Me.ReponseLabel = New System.Windows.Forms.Label
        Me.ReponseATextBox = New System.Windows.Forms.TextBox
        Me.ReponseBTextBox = New System.Windows.Forms.TextBox
        Me.ReponseCTextBox = New System.Windows.Forms.TextBox
        Me.ReponseDTextBox = New System.Windows.Forms.TextBox
        Me.ReponseTextBox = New System.Windows.Forms.TextBox
        Me.QuestionTextBox = New System.Windows.Forms.TextBox
        Me.QuestionLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'EpreuveLabel
        '
        Me.EpreuveLabel.AutoSize = True
        Me.EpreuveLabel.Location = New System.Drawing.Point(141, 64)
        Me.EpreuveLabel.Name = "EpreuveLabel"
        Me.EpreuveLabel.Size = New System.Drawing.Size(100, 13)
        Me.EpreuveLabel.TabIndex = 2
        Me.EpreuveLabel.Text = "Choix de l'epreuve :"
        '
        'AnneeLabel
        '
        Me.AnneeLabel.AutoSize = True
        Me.AnneeLabel.Location = New System.Drawing.Point(150, 37)
        Me.AnneeLabel.Name = "AnneeLabel"
        Me.AnneeLabel.Size = New System.Drawing.Size(91, 13)
        Me.AnneeLabel.TabIndex = 0
        Me.AnneeLabel.Text = "Choix de l'année :"
        '
        'EpreuveComboBox
        '
        Me.EpreuveComboBox.FormattingEnabled = True
        Me.EpreuveComboBox.Location = New System.Drawing.Point(247, 61)
        Me.EpreuveComboBox.Name = "EpreuveComboBox"
        Me.EpreuveComboBox.Size = New System.Drawing.Size(355, 21)
        Me.EpreuveComboBox.TabIndex = 3
        '
        'AnneeComboBox
        '
        Me.AnneeComboBox.FormattingEnabled = True
        Me.AnneeComboBox.Location = New System.Drawing.Point(246, 34)
        Me.AnneeComboBox.Name = "AnneeComboBox"
        Me.AnneeComboBox.Size = New System.Drawing.Size(109, 21)
        Me.AnneeComboBox.TabIndex = 1
        '
        'RetourButton
        '
        Me.RetourButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.RetourButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RetourButton.Location = New System.Drawing.Point(645, 503)
        Me.RetourButton.Name = "RetourButton"
        Me.RetourButton.Size = New System.Drawing.Size(85, 23)
        Me.RetourButton.TabIndex = 18
        Me.RetourButton.Text = "Retour au Menu"
        Me.RetourButton.UseVisualStyleBackColor = True
        '
        'choixQuestionLabel
        '
        Me.choixQuestionLabel.AutoSize = True
        Me.choixQuestionLabel.Location = New System.Drawing.Point(133, 89)
        Me.choixQuestionLabel.Name = "choixQuestionLabel"
        Me.choixQuestionLabel.Size = New System.Drawing.Size(108, 13)
        Me.choixQuestionLabel.TabIndex = 4
        Me.choixQuestionLabel.Text = "Choix de la question :"
        '
        'QuestionComboBox
        '
        Me.QuestionComboBox.FormattingEnabled = True
        Me.QuestionComboBox.Location = New System.Drawing.Point(247, 86)
        Me.QuestionComboBox.Name = "QuestionComboBox"
        Me.QuestionComboBox.Size = New System.Drawing.Size(108, 21)
        Me.QuestionComboBox.TabIndex = 5
        '
        'ReponseALabel
        '
        Me.ReponseALabel.AutoSize = True
        Me.ReponseALabel.Location = New System.Drawing.Point(25, 217)
        Me.ReponseALabel.Name = "ReponseALabel"
        Me.ReponseALabel.Size = New System.Drawing.Size(66, 13)
        Me.ReponseALabel.TabIndex = 8
        Me.ReponseALabel.Text = "Reponse A :"
        '
        'ReponseBLabel
        '
        Me.ReponseBLabel.AutoSize = True
        Me.ReponseBLabel.Location = New System.Drawing.Point(25, 271)
        Me.ReponseBLabel.Name = "ReponseBLabel"
        Me.ReponseBLabel.Size = New System.Drawing.Size(66, 13)
        Me.ReponseBLabel.TabIndex = 10
        Me.ReponseBLabel.Text = "Reponse B :"
        '
        'ReponseCLabel
        '
        Me.ReponseCLabel.AutoSize = True
        Me.ReponseCLabel.Location = New System.Drawing.Point(25, 325)
        Me.ReponseCLabel.Name = "ReponseCLabel"
        Me.ReponseCLabel.Size = New System.Drawing.Size(66, 13)
        Me.ReponseCLabel.TabIndex = 12
        Me.ReponseCLabel.Text = "Reponse C :"
        '
        'ReponseDLabel
        '
        Me.ReponseDLabel.AutoSize = True
        Me.ReponseDLabel.Location = New System.Drawing.Point(24, 379)
        Me.ReponseDLabel.Name = "ReponseDLabel"
        Me.ReponseDLabel.Size = New System.Drawing.Size(67, 13)
        Me.ReponseDLabel.TabIndex = 14
        Me.ReponseDLabel.Text = "Reponse D :"
        '
        'ReponseLabel
        '
        Me.ReponseLabel.AutoSize = True
        Me.ReponseLabel.Location = New System.Drawing.Point(1, 433)
        Me.ReponseLabel.Name = "ReponseLabel"
        Me.ReponseLabel.Size = New System.Drawing.Size(90, 13)
        Me.ReponseLabel.TabIndex = 16
        Me.ReponseLabel.Text = "Bonne Reponse :"
        '
        'ReponseATextBox
        '
        Me.ReponseATextBox.Location = New System.Drawing.Point(97, 214)
        Me.ReponseATextBox.Name = "ReponseATextBox"
        Me.ReponseATextBox.Size = New System.Drawing.Size(633, 20)
        Me.ReponseATextBox.TabIndex = 9
        '
        'ReponseBTextBox
        '
        Me.ReponseBTextBox.Location = New System.Drawing.Point(97, 268)
        Me.ReponseBTextBox.Name = "ReponseBTextBox"
        Me.ReponseBTextBox.Size = New System.Drawing.Size(633, 20)
        Me.ReponseBTextBox.TabIndex = 11
        '
        'ReponseCTextBox
        '
        Me.ReponseCTextBox.Location = New System.Drawing.Point(97, 322)
        Me.ReponseCTextBox.Name = "ReponseCTextBox"
        Me.ReponseCTextBox.Size = New System.Drawing.Size(633, 20)
        Me.ReponseCTextBox.TabIndex = 13
        '
        'ReponseDTextBox
        '
        Me.ReponseDTextBox.Location = New System.Drawing.Point(97, 376)
        Me.ReponseDTextBox.Name = "ReponseDTextBox"
        Me.ReponseDTextBox.Size = New System.Drawing.Size(633, 20)
        Me.ReponseDTextBox.TabIndex = 15
        '
        'ReponseTextBox
        '
        Me.ReponseTextBox.Location = New System.Drawing.Point(97, 430)
        Me.ReponseTextBox.Name = "ReponseTextBox"
        Me.ReponseTextBox.Size = New System.Drawing.Size(61, 20)
        Me.ReponseTextBox.TabIndex = 17
        '
        'QuestionTextBox
        '
        Me.QuestionTextBox.Location = New System.Drawing.Point(86, 127)
        Me.QuestionTextBox.Name = "QuestionTextBox"
        Me.QuestionTextBox.Size = New System.Drawing.Size(644, 20)
        Me.QuestionTextBox.TabIndex = 7
        '
        'QuestionLabel
        '
        Me.QuestionLabel.AutoSize = True
        Me.QuestionLabel.Location = New System.Drawing.Point(25, 130)
        Me.QuestionLabel.Name = "QuestionLabel"
        Me.QuestionLabel.Size = New System.Drawing.Size(55, 13)
        Me.QuestionLabel.TabIndex = 6
        Me.QuestionLabel.Text = "Question :"
        '
        'ModifAnnale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 538)
        Me.Controls.Add(Me.QuestionTextBox)
        Me.Controls.Add(Me.QuestionLabel)
        Me.Controls.Add(Me.ReponseTextBox)
        Me.Controls.Add(Me.ReponseDTextBox)
        Me.Controls.Add(Me.ReponseCTextBox)
        Me.Controls.Add(Me.ReponseBTextBox)
        Me.Controls.Add(Me.ReponseATextBox)
        Me.Controls.Add(Me.ReponseLabel)
        Me.Controls.Add(Me.ReponseDLabel)
        Me.Controls.Add(Me.ReponseCLabel)
        Me.Controls.Add(Me.ReponseBLabel)
        Me.Controls.Add(Me.ReponseALabel)
        Me.Controls.Add(Me.QuestionComboBox)
        Me.Controls.Add(Me.choixQuestionLabel)
        Me.Controls.Add(Me.RetourButton)
        Me.Controls.Add(Me.EpreuveLabel)
        Me.Controls.Add(Me.AnneeLabel)
        Me.Controls.Add(Me.EpreuveComboBox)
        Me.Controls.Add(Me.AnneeComboBox)
        Me.Name = "ModifAnnale"
        Me.Text = "modifAnnale"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EpreuveLabel As System.Windows.Forms.Label
    Friend WithEvents AnneeLabel As System.Windows.Forms.Label
    Friend WithEvents EpreuveComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents AnneeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RetourButton As System.Windows.Forms.Button
    Friend WithEvents choixQuestionLabel As System.Windows.Forms.Label
    Friend WithEvents QuestionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ReponseALabel As System.Windows.Forms.Label
    Friend WithEvents ReponseBLabel As System.Windows.Forms.Label
    Friend WithEvents ReponseCLabel As System.Windows.Forms.Label
    Friend WithEvents ReponseDLabel As System.Windows.Forms.Label
    Friend WithEvents ReponseLabel As System.Windows.Forms.Label
    Friend WithEvents ReponseATextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReponseBTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReponseCTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReponseDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReponseTextBox As System.Windows.Forms.TextBox
    Friend WithEvents QuestionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents QuestionLabel As System.Windows.Forms.Label
End Class
