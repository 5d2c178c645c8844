Imports System.IO
Public Class MenuPrincipale

    Private Sub MenuPrincipale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChargerUtilisateurs()
    End Sub

    ''' <summary>Remplit la liste depuis nbUtilisateur.txt, au chargement et après un enregistrement.</summary>
    Sub ChargerUtilisateurs()
        ' nbUtilisateur.txt : le nombre d'utilisateurs sur la première ligne, puis un nom par ligne
        Dim listeUtilisateur As StreamReader = File.OpenText("nbUtilisateur.txt")
        Dim nbEnregistrement As Integer = CInt(listeUtilisateur.ReadLine)
        ' La liste est vidée, car Load revient à chaque ShowDialog et chaque enregistrement la reconstruit
        UtilisateurComboBox.Items.Clear()
        For i As Integer = 0 To nbEnregistrement - 1
            UtilisateurComboBox.Items.Add(listeUtilisateur.ReadLine)
        Next
        listeUtilisateur.Close()
    End Sub

    Private Sub UtilisateurButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtilisateurButton.Click
        Utilisateur.Show()
    End Sub

    Private Sub ModifAnnaleButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifAnnaleButton.Click
        ' "Retour au Menu" de ModifAnnale cache le formulaire et rend le menu visible
        Me.Visible = False
        ModifAnnale.ShowDialog()
    End Sub

    Private Sub EpreuveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EpreuveButton.Click
        Me.Visible = False
        objMenuQuestionForm.Show()
    End Sub
End Class
