Module Main
    ' Les formulaires partagés par tout le programme
    Public objMenuPrincipaleForm As New MenuPrincipale
    Public objMenuQuestionForm As New MenuQuestion
    Public objResultatForm As New Resultat

    ' Nom et prénom des utilisateurs enregistrés, rempli par Utilisateur.SaveButton_Click
    Public strUtilisateur() As String

    ' Nombre de bonnes réponses de chacune des huit épreuves, lu par Resultat_Load
    Public intReponseEpreuve(7) As Integer

    ' Sous Mono, ShowDialog désactive aussi les formulaires cachés, et ne les réactive pas quand le
    ' formulaire modal est caché au lieu d'être fermé (Resultat, le menu rouvert par Resultat) :
    ' un formulaire caché reste donc actif
    Sub ResterActif(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim formulaire As Form = sender
        If Not formulaire.Visible And Not formulaire.Enabled Then
            formulaire.Enabled = True
        End If
    End Sub

    Sub Main()
        AddHandler objMenuPrincipaleForm.EnabledChanged, AddressOf ResterActif
        AddHandler objMenuQuestionForm.EnabledChanged, AddressOf ResterActif
        AddHandler objResultatForm.EnabledChanged, AddressOf ResterActif
        AddHandler Utilisateur.EnabledChanged, AddressOf ResterActif
        Application.Run(objMenuPrincipaleForm)
    End Sub
End Module
