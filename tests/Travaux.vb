Imports System.Reflection

Public Class Travaux
    ''' <summary>
    ''' Code page 28591 maps each byte to one character, so lengths and offsets in the text equal
    ''' byte positions in the record files.
    ''' </summary>
    Private Shared ReadOnly latin1 As Text.Encoding = Text.Encoding.GetEncoding(28591)

    ''' <summary>
    ''' Demarrer replaces the shared menu at each launch, so it is read again at each step rather
    ''' than kept.
    ''' </summary>
    Private Shared Function Menu() As MenuPrincipale
        Return Main.objMenuPrincipaleForm
    End Function

    Private Shared Function Ouvert(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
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
        ' Demarrer returns True because closing the menu ends Application.Run.
        Assert.True(Demarrer(Sub() liste = String.Join(",", Menu.UtilisateurComboBox.Items.Cast(Of String)()),
                             Sub() Menu.Close()))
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
                     ' The list is rebuilt sorted after each save, so Durand comes before Martin
                     ' although saved second.
                     Assert.Equal({"Durand Luc", "Martin Paul"}, Menu.UtilisateurComboBox.Items.Cast(Of String)())
                 End Sub,
                 Sub() Menu.Close())
        Assert.False(visible)
        Assert.Equal({"2", "Durand Luc", "Martin Paul"}, File.ReadAllLines(Path.Combine(dossier, "nbUtilisateur.txt")))
        Dim fiches As String = File.ReadAllText(Path.Combine(dossier, "utilisateur.dat"), latin1)
        ' Two records of 82 characters; the one from offset 82 is the second saved, so
        ' utilisateur.dat keeps save order while the name list is sorted. Nom and Prenom take 15
        ' characters each: "Durand" plus 9 spaces, "Luc" plus 12.
        Assert.Equal(2 * 82, fiches.Length)
        Assert.StartsWith("Durand         Luc            15", fiches.Substring(82))
    End Sub

    <Fact>
    Public Sub UneCaseVideEstNommeeEtRienNEstEnregistre()
        Dim dossier As String = NouveauDossier("0" & vbCrLf)
        Dim message As String = ""
        Demarrer(Sub() Menu.UtilisateurButton.PerformClick(),
                 Sub()
                     ' Nom and Age are empty; saving opens a message box, which the next step
                     ' reads and closes.
                     Remplir(Ouvert(Of Utilisateur)(), "", "Paul", "", "Lyon")
                     Ouvert(Of Utilisateur)().SaveButton.PerformClick()
                 End Sub,
                 Sub() message = Repondre(DialogResult.OK),
                 Sub() Menu.Close())
        Assert.Contains("case suivante(s) : Nom, Age", message)
        Assert.Equal({"0"}, File.ReadAllLines(Path.Combine(dossier, "nbUtilisateur.txt")))
        ' FileInfo.Length throws on a missing file, so utilisateur.dat must exist but stay empty.
        Assert.Equal(0L, New FileInfo(Path.Combine(dossier, "utilisateur.dat")).Length)
    End Sub

    <Fact>
    Public Sub LesCasesFiltrentCeQuiEstTape()
        ' Its own STA thread, without Sub Main, since only the form's handlers are exercised.
        Executer(Sub()
                     Dim f As New Utilisateur
                     Dim passe = Function(boite As TextBox, touche As Char) As Boolean
                                     Dim e As New KeyPressEventArgs(touche)
                                     ' OnKeyPress is protected, hence the reflection; a key the
                                     ' box refuses comes back with Handled set.
                                     GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(boite, {e})
                                     Return Not e.Handled
                                 End Function
                     For Each boite As TextBox In {f.NomTextBox, f.PrenomTextBox, f.VilleTextBox}
                         ' Letters of either case, hyphen and backspace (Chr(8)) pass; digit,
                         ' space and é are refused, in that order.
                         Assert.Equal({True, True, True, True, False, False, False}, ("aZ-" & Chr(8) & "3 é").Select(Function(c) passe(boite, c)))
                     Next
                     Assert.Equal({True, True, False, False}, "09a-".Select(Function(c) passe(f.CodePostalTextBox, c)))
                     f.Dispose()
                 End Sub)
    End Sub
    <Fact>
    Public Sub UneCaseReprendSaCouleurQuandElleNAPlusLeFocus()
        Executer(Sub()
                     Dim f As New Utilisateur
                     Dim origine As Drawing.Color = f.PrenomTextBox.BackColor
                     Dim jouer = Sub(boite As TextBox, evenements As String())
                                     For Each evenement As String In evenements
                                         ' Each name picks a protected On method, e.g. "GotFocus"
                                         ' calls OnGotFocus and raises the event as a real focus
                                         ' change would.
                                         GetType(Control).GetMethod("On" & evenement, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(boite, {EventArgs.Empty})
                                     Next
                                 End Sub
                     ' La souris passe sur la case avant le clic, ou sur la case qui a déjà le focus
                     jouer(f.PrenomTextBox, {"MouseEnter", "GotFocus", "MouseLeave", "LostFocus"})
                     jouer(f.AgeTextBox, {"GotFocus", "MouseEnter", "MouseLeave", "LostFocus"})
                     ' Whatever the order of mouse and focus events, LostFocus must leave both
                     ' boxes with the colour they started with.
                     Assert.Equal({origine, origine}, {f.PrenomTextBox.BackColor, f.AgeTextBox.BackColor})
                     f.Dispose()
                 End Sub)
    End Sub

    <Fact>
    Public Sub ModifierUneAnnaleEcritLaSeuleQuestionAccepteeEtRevientAuMenu()
        Dim dossier As String = NouveauDossier("0" & vbCrLf)
        Dim chemin As String = Path.Combine(dossier, "2008", "2008_3.dat")
        EcrireEpreuve(chemin, "ABCDABCDABCDABCDABCD")
        Dim avant As String = File.ReadAllText(chemin, latin1)
        Dim affiche As String = "", message As String = "", apresOui As String = "", apresNon As String = ""
        Dim menuVisible As Boolean
        Dim m As ModifAnnale = Nothing
        Demarrer(Sub() Menu.ModifAnnaleButton.PerformClick(),
                 Sub()
                     m = Ouvert(Of ModifAnnale)()
                     ' Index 0 is 2008 and index 2 is épreuve 3, file 2008_3.dat; question index 1
                     ' loads question 2 into the boxes.
                     m.AnneeComboBox.SelectedIndex = 0
                     m.EpreuveComboBox.SelectedIndex = 2
                     m.QuestionComboBox.SelectedIndex = 1
                     affiche = m.QuestionTextBox.Text.TrimEnd() & "|" & m.ReponseBTextBox.Text.TrimEnd() & "|" & m.ReponseTextBox.Text.TrimEnd()
                     m.ReponseATextBox.Text = "la portance"
                     m.ReponseTextBox.Text = "A"
                     ' Opening a drop-down after an edit shows the save prompt modally, so the
                     ' next step answers it.
                     m.QuestionComboBox.DroppedDown = True
                 End Sub,
                 Sub() message = Repondre(DialogResult.Yes),
                 Sub()
                     m.QuestionComboBox.DroppedDown = False
                     apresOui = File.ReadAllText(chemin, latin1)
                     m.ReponseBTextBox.Text = "la traînée"
                     ' This edit is declined with No in the next step, so the file must stay as it
                     ' was after Yes.
                     m.EpreuveComboBox.DroppedDown = True
                 End Sub,
                 Sub() Repondre(DialogResult.No),
                 Sub()
                     m.EpreuveComboBox.DroppedDown = False
                     apresNon = File.ReadAllText(chemin, latin1)
                     ' Épreuve 4, sans fichier : la question 2 reste choisie, tapée sans numéro
                     m.EpreuveComboBox.SelectedIndex = 3
                     m.QuestionTextBox.Text = "Quel instrument ?"
                     ' Answered Yes, the prompt writes the typed question into 2008_4.dat, which
                     ' did not exist before.
                     m.AnneeComboBox.DroppedDown = True
                 End Sub,
                 Sub() Repondre(DialogResult.Yes),
                 Sub()
                     m.AnneeComboBox.DroppedDown = False
                     ' Leaving ModifAnnale ends the ShowDialog opened by the first step, so the
                     ' last step runs in the menu's own loop.
                     m.RetourButton.PerformClick()
                 End Sub,
                 Sub()
                     menuVisible = Menu.Visible
                     Menu.Close()
                 End Sub)
        Assert.Equal("2) question 2|reponse B2|B", affiche)
        Assert.EndsWith(": Reponse A, Reponse", message)
        ' Seule la question 2 (854 caractères à partir de 854) a changé
        Assert.Equal(avant.Remove(854, 854), apresOui.Remove(854, 854))
        ' Record 2 starts at 854; after its 250-character question come Reponse A and Reponse B,
        ' 150 each, so 300 characters from 1104.
        Assert.Equal(("la portance".PadRight(150) & "reponse B2").PadRight(300), apresOui.Substring(854 + 250, 300))
        ' The answer is the record's last 4 characters, ending at 2 × 854 = 1708.
        Assert.Equal("A   ", apresOui.Substring(2 * 854 - 4, 4))
        Assert.Equal(apresOui, apresNon)
        Assert.Equal("Quel instrument ?".PadRight(250), File.ReadAllText(Path.Combine(dossier, "2008", "2008_4.dat"), latin1).Substring(854, 250))
        Assert.True(menuVisible)
    End Sub

    ''' <summary>Coche la réponse donnée et la valide.</summary>
    Private Shared Sub Cocher(ByVal lettre As Char)
        Dim q As MenuQuestion = Main.objMenuQuestionForm
        Dim choix As RadioButton() = {q.ReponseARadioButton, q.ReponseBRadioButton, q.ReponseCRadioButton, q.ReponseDRadioButton}
        ' Asc(lettre) - Asc("A") maps A to D onto 0 to 3, e.g. "C" checks ReponseCRadioButton; the
        ' click then scores and loads the next question.
        choix(Asc(lettre) - Asc("A"c)).Checked = True
        q.ValiderButton.PerformClick()
    End Sub

    Private Shared Function Resultats() As String
        Dim r As Resultat = Main.objResultatForm
        ' Each label starts with its score, so the first word of the eight labels gives e.g.
        ' "15,0,7,0,0,0,0,0".
        Return String.Join(",", {r.epreuve1Label, r.epreuve2Label, r.epreuve3Label, r.epreuve4Label, r.epreuve5Label, r.epreuve6Label, r.epreuve7Label, r.epreuve8Label}.Select(Function(l) Split(l.Text, " ")(0)))
    End Function

    <Fact>
    Public Sub UneEpreuveCompteLesBonnesReponsesEtSauteLEpreuveSansFichier()
        Dim dossier As String = NouveauDossier("0" & vbCrLf)
        EcrireEpreuve(Path.Combine(dossier, "2007", "2007_1.dat"), "AAAAAAAAAAAAAAAAAAAA")
        ' The given answers match épreuve 3 for its first seven questions, BCDABCD, then C meets B
        ' for the other thirteen, hence 7.
        EcrireEpreuve(Path.Combine(dossier, "2007", "2007_3.dat"), "BCDABCDBBBBBBBBBBBBB")
        Dim premiere As String = "", questions As New List(Of String), resultat As String = ""
        Dim menuActif As Boolean
        ' 15 bonnes réponses à l'épreuve 1, 7 à l'épreuve 3, qui la suit : il n'y a pas de 2007_2.dat
        Dim reponses As String = "AAAAAAAAAAAAAAABBBBB" & "BCDABCDCCCCCCCCCCCCC"
        Demarrer(Sub() Menu.EpreuveButton.PerformClick(),
                 Sub()
                     ' Index 1 is 2007; selecting it resets the scores and loads question 1 at
                     ' once.
                     Main.objMenuQuestionForm.AnneeComboBox.SelectedIndex = 1
                     premiere = Main.objMenuQuestionForm.QuestionLabel.Text.TrimEnd()
                     ' 39 answers in one step; the 40th is its own step because it ends the year
                     ' and opens Resultat with ShowDialog, which blocks.
                     For i As Integer = 1 To 39
                         Cocher(reponses(i - 1))
                         questions.Add(Main.objMenuQuestionForm.QuestionLabel.Text.TrimEnd())
                     Next
                 End Sub,
                 Sub() Cocher(reponses(39)),
                 Sub()
                     resultat = Resultats()
                     Main.objResultatForm.retourButton.PerformClick()
                 End Sub,
                 Sub() menuActif = Menu.Visible And Menu.Enabled)
        Assert.Equal("1) question 1", premiere)
        ' Read after the 19th answer, this shows question 20; after the 20th comes question 1 of
        ' épreuve 3.
        Assert.Equal("20) question 20", questions(18))
        Assert.Equal("1) question 1", questions(19))
        Assert.Equal("15,0,7,0,0,0,0,0", resultat)
        ' The menu reopened from Resultat must be both visible and enabled.
        Assert.True(menuActif)
    End Sub

    <Fact>
    Public Sub UneDeuxiemeEpreuveDeLaMemeAnneeRepartDeZero()
        Dim dossier As String = NouveauDossier("0" & vbCrLf)
        ' Only épreuve 2 exists, all answers C, so a run of twenty C scores 20 and one ending on D
        ' scores 19.
        EcrireEpreuve(Path.Combine(dossier, "2008", "2008_2.dat"), "CCCCCCCCCCCCCCCCCCCC")
        Dim vus As New List(Of String)
        Dim epreuve As Action = Sub()
                                    Menu.EpreuveButton.PerformClick()
                                    ' Setting SelectedIndex in code works although the box is
                                    ' still disabled from the first run, and it sets the scores
                                    ' back to zero.
                                    Main.objMenuQuestionForm.AnneeComboBox.SelectedIndex = 0
                                    For i As Integer = 1 To 19
                                        Cocher("C"c)
                                    Next
                                End Sub
        Dim resultat As Action = Sub()
                                     ' While Resultat is open the box stays disabled, because
                                     ' resetting its index to -1 skips the body of its handler.
                                     vus.Add(Resultats() & "|" & Main.objMenuQuestionForm.AnneeComboBox.Enabled)
                                     Main.objResultatForm.retourButton.PerformClick()
                                 End Sub
        ' Each run's last answer is a separate step since it opens Resultat modally; the second
        ' run takes place inside the menu that Resultat reopened.
        Demarrer(epreuve, Sub() Cocher("C"c), resultat,
                 epreuve, Sub() Cocher("D"c), resultat,
                 Sub() vus.Add(CStr(Menu.Visible And Menu.Enabled)))
        Assert.Equal({"0,20,0,0,0,0,0,0|False", "0,19,0,0,0,0,0,0|False", "True"}, vus.ToArray())
    End Sub
End Class
