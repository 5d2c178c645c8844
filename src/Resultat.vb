''' <summary>
''' Displays how many correct answers were recorded for each of eight trials, read from
''' Main.intReponseEpreuve when the form loads; its return button hides this form and reopens the
''' main menu as a modal dialog.
''' </summary>
Public Class Resultat

    Private Sub Resultat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Array indexes 0 to 7 map to trials 1 to 8, so the array needs at least eight entries or
        ' loading throws.
        Me.epreuve1Label.Text = Main.intReponseEpreuve(0) & " bonne(s) reponse(s) à la 1er epreuve"
        Me.epreuve2Label.Text = Main.intReponseEpreuve(1) & " bonne(s) reponse(s) à la 2éme epreuve"
        Me.epreuve3Label.Text = Main.intReponseEpreuve(2) & " bonne(s) reponse(s) à la 3éme epreuve"
        Me.epreuve4Label.Text = Main.intReponseEpreuve(3) & " bonne(s) reponse(s) à la 4éme epreuve"
        Me.epreuve5Label.Text = Main.intReponseEpreuve(4) & " bonne(s) reponse(s) à la 5éme epreuve"
        Me.epreuve6Label.Text = Main.intReponseEpreuve(5) & " bonne(s) reponse(s) à la 6éme epreuve"
        Me.epreuve7Label.Text = Main.intReponseEpreuve(6) & " bonne(s) reponse(s) à la 7éme epreuve"
        Me.epreuve8Label.Text = Main.intReponseEpreuve(7) & " bonne(s) reponse(s) à la 8éme epreuve"
    End Sub


    Private Sub retourButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles retourButton.Click
        ' Re-enables the year choice on the question menu form before going back.
        Main.objMenuQuestionForm.AnneeComboBox.Enabled = True
        Main.objResultatForm.Visible = False
        ' ShowDialog blocks this handler until the menu closes.
        Main.objMenuPrincipaleForm.ShowDialog()
    End Sub
End Class
