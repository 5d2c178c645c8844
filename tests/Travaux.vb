Imports System.Reflection

Public Class Travaux
    Private Shared ReadOnly latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)

    Private Shared Function Menu() As MenuPrincipale
        Return Main.objMenuPrincipaleForm
    End Function

    Private Shared Function Ouvert(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().First()
    End Function

    Private Shared Sub Remplir(ByVal f As Utilisateur, ByVal nom As String, ByVal prenom As String, ByVal age As String, ByVal ville As String)
        f.NomTextBox.Text = nom
        f.PrenomTextBox.Text = prenom
        f.AgeTextBox.Text = age
        f.AdresseTextBox.Text = "1 rue de l'Air"
        f.VilleTextBox.Text = ville
        f.CodePostalTextBox.Text = "75001"
    End Sub

    <Fact>
    Public Sub LeMenuListeLesUtilisateursEtLeFermerTermineLeProgramme()
        NouveauDossier("2" & vbCrLf & "Dupont Jean" & vbCrLf & "Martin Paul" & vbCrLf)
        Dim liste As String = ""
        Demarrer(Sub() liste = String.Join(",", Menu.UtilisateurComboBox.Items.Cast(Of String)()),
                 Sub() Menu.Close())
        Assert.Equal("Dupont Jean,Martin Paul", liste)
    End Sub

    <Fact>
    Public Sub EnregistrerDesUtilisateursLesRangeParOrdreAlphabetique()
        Dim dossier As String = NouveauDossier("0" & vbCrLf)
        Dim visible As Boolean = True
        Demarrer(Sub() Menu.UtilisateurButton.PerformClick(),
                 Sub()
                     Remplir(Ouvert(Of Utilisateur)(), "Martin", "Paul", "16", "Lyon")
                     Ouvert(Of Utilisateur)().SaveButton.PerformClick()
                 End Sub,
                 Sub() Menu.UtilisateurButton.PerformClick(),
                 Sub()
                     Remplir(Ouvert(Of Utilisateur)(), "Durand", "Luc", "15", "Paris")
                     Ouvert(Of Utilisateur)().SaveButton.PerformClick()
                     visible = Ouvert(Of Utilisateur)().Visible
                     Assert.Equal({"Durand Luc", "Martin Paul"}, Menu.UtilisateurComboBox.Items.Cast(Of String)())
                 End Sub,
                 Sub() Menu.Close())
        Assert.False(visible)
        Assert.Equal({"2", "Durand Luc", "Martin Paul"}, File.ReadAllLines(Path.Combine(dossier, "nbUtilisateur.txt")))
        Dim fiches As String = File.ReadAllText(Path.Combine(dossier, "utilisateur.dat"), latin1)
        Assert.Equal(2 * 82, fiches.Length)
        Assert.StartsWith("Durand         Luc            15", fiches.Substring(82))
    End Sub

    <Fact>
    Public Sub UneCaseVideEstNommeeEtRienNEstEnregistre()
        Dim dossier As String = NouveauDossier("0" & vbCrLf)
        Dim message As String = ""
        Demarrer(Sub() Menu.UtilisateurButton.PerformClick(),
                 Sub()
                     Remplir(Ouvert(Of Utilisateur)(), "", "Paul", "", "Lyon")
                     Ouvert(Of Utilisateur)().SaveButton.PerformClick()
                 End Sub,
                 Sub() message = Repondre(DialogResult.OK),
                 Sub() Menu.Close())
        Assert.Contains("case suivante(s) : Nom, Age", message)
        Assert.Equal({"0"}, File.ReadAllLines(Path.Combine(dossier, "nbUtilisateur.txt")))
        Assert.Equal(0L, New FileInfo(Path.Combine(dossier, "utilisateur.dat")).Length)
    End Sub

    <Fact>
    Public Sub LesCasesFiltrentCeQuiEstTape()
        Executer(Sub()
                     Dim f As New Utilisateur
                     Dim passe = Function(boite As TextBox, touche As Char) As Boolean
                                     Dim e As New KeyPressEventArgs(touche)
                                     GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(boite, {e})
                                     Return Not e.Handled
                                 End Function
                     For Each boite As TextBox In {f.NomTextBox, f.PrenomTextBox, f.VilleTextBox}
                         Assert.Equal({True, True, True, True, False, False, False}, ("aZ-" & Chr(8) & "3 é").Select(Function(c) passe(boite, c)))
                     Next
                     Assert.Equal({True, True, False, False}, "09a-".Select(Function(c) passe(f.CodePostalTextBox, c)))
                     f.Dispose()
                 End Sub)
    End Sub
End Class
