Imports System.IO
Public Class Utilisateur
    'declaration de la couleur qui va être utilisé dans Private Sub CurseurSurTextBox pour avoir la couleur de la textBox non selectionner
    Dim couleur As Color

#Region "Déclaration des variables "

    ''' <summary>
    ''' Changing a field width here changes the record length and shifts every record already stored
    ''' in utilisateur.dat.
    ''' </summary>
    Structure GererUtilisateur
        <VBFixedString(15)> Dim Nom As String
        <VBFixedString(15)> Dim Prenom As String
        <VBFixedString(2)> Dim Age As String
        <VBFixedString(30)> Dim Adresse As String
        <VBFixedString(15)> Dim Ville As String
        <VBFixedString(5)> Dim CP As String
    End Structure

#End Region

#Region "Procedures du bouton"

    Private Sub affichageLettre(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NomTextBox.KeyPress, PrenomTextBox.KeyPress, VilleTextBox.KeyPress
        'appel l'evenement key press qui permet de faire un calcul entre la valeur de la case tapper et une liste de caractere permettant donc de ne pas taper autre chose que
        'des lettres  [ Appel l'evenement clavier ] Appeller par quand peondre sur une touce affiche une valeur ou action
        If (LCase(e.KeyChar) < "a" Or UCase(e.KeyChar) > "Z") And e.KeyChar <> Chr(8) And e.KeyChar <> "-" Then
            e.Handled = True
        End If
    End Sub

    Private Sub affichageChiffre(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodePostalTextBox.KeyPress
        'appel l'evenement key press qui permet le calcul de la valeur entré est faire un test de cette valeur et afficher si elle correspond (uniquement les chiffres)
        'affichage que de chiffre 
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> Chr(8) Then
            ' Backspace is let through as well as the digits.
            e.Handled = True
        End If
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' initialise la veriable numeroEnregistrement à la place qu'occupe le dernier utilisateur enregistrer et tester si les cases sont vide avec une value (pareil que Nothing)
        Dim objGererUtilisateur As GererUtilisateur
        Dim titreTextBox As TextBox
        Dim objNbCase As New Collection
        Dim i As Integer 'variable compteur
        Dim ctrl As Control
        Dim chaine As String
        Dim nbEnregistrement As Integer 'nombre d'utilisateur enregistrer
        Dim listeUtilisateur As StreamReader = File.OpenText("nbUtilisateur.txt")
        ' The first line of nbUtilisateur.txt holds the number of records; the names follow on the
        ' next lines.
        nbEnregistrement = CInt(listeUtilisateur.ReadLine)
        listeUtilisateur.Close()
        ' Each record is read and written with a length equal to the structure (15+15+2+30+15+5 =
        ' 82), so utilisateur.dat only reads back correctly while every record uses that same
        ' length.
        FileOpen(2, "utilisateur.dat", OpenMode.Random, OpenAccess.ReadWrite, , Len(objGererUtilisateur))
        For Each ctrl In Me.Controls
            If TypeOf (ctrl) Is TextBox Then
                titreTextBox = ctrl
                If titreTextBox.Text = "" Then
                    ' Removes the last seven characters, the "TextBox" suffix, so
                    ' "CodePostalTextBox" is reported as "CodePostal".
                    objNbCase.Add(Mid(titreTextBox.Name, 1, Len(titreTextBox.Name) - 7))
                End If
            End If
        Next ctrl
        'permet de vérifier si toute les cases ont été saisie et si la variable de compteur est vide
        If objNbCase.Count = 0 Then
            'rempli les variables 
            objGererUtilisateur.Nom = NomTextBox.Text.PadRight(15)
            ' PadRight fills each field out to its fixed width with spaces.
            objGererUtilisateur.Prenom = PrenomTextBox.Text.PadRight(15)
            objGererUtilisateur.Age = AgeTextBox.Text.PadRight(2)
            objGererUtilisateur.Adresse = AdresseTextBox.Text.PadRight(30)
            objGererUtilisateur.Ville = VilleTextBox.Text.PadRight(15)
            objGererUtilisateur.CP = CodePostalTextBox.Text.PadRight(5)
            'enregistre les variables dans le fichier a la place qu'occupe le dernier utilisateur enregistrer plus 1
            FilePut(2, objGererUtilisateur, nbEnregistrement + 1)
            'augmente la place du dernier utilisateur enregistrer pour une futur enregistrement
            nbEnregistrement = nbEnregistrement + 1
            ' boucle qui parcour les utilisateurs pour en faire une liste 
            For i = 1 To nbEnregistrement
                'appel le créateur de strUtilisateur pour le retailler afin qu'il puisse prendre la nouvelle valeur
                'ajoute à la liste le contenue de l'utilisateur qui est saisie (ajoute seulement le nom et le prenom dans strUtilistaeur)
                'variable déclarer ds le main
                'appel la structure des utilisateurs pour la copier dans une variable qui va etre utiliser
                FileGet(2, objGererUtilisateur, i)
                ' Enlarges the array by one slot each turn while keeping earlier names; name i
                ' goes into index i - 1.
                ReDim Preserve Main.strUtilisateur(i - 1)
                'on manipule c'est valeurs afin de supprimer les espaces 
                Main.strUtilisateur(i - 1) = Replace(objGererUtilisateur.Nom, " ", "") + " " + Replace(objGererUtilisateur.Prenom, " ", "")
            Next i
            ' trie la liste par ordre alphabétique 
            Array.Sort(Main.strUtilisateur)
            'on ouvre le fichier
            Dim fichier As StreamWriter = File.CreateText("nbUtilisateur.txt")
            ' The count is written first because the reload below reads it before the names.
            fichier.WriteLine(nbEnregistrement)
            For i = 0 To nbEnregistrement - 1
                'on rempli le fichier par ordre alphanumerique
                fichier.WriteLine(Main.strUtilisateur(i))
            Next
            fichier.Close()
            For Each ctrl In Me.Controls
                If TypeOf (ctrl) Is TextBox Then
                    titreTextBox = ctrl
                    titreTextBox.Text = ""
                End If
            Next ctrl
            ' The form is hidden, not closed, and the boxes were emptied just before.
            Me.Visible = False
        Else
            chaine = ""
            ' The controls were added in reverse order in the designer, so reading the collection
            ' backwards lists the empty fields in the order they appear on the form (Nom first,
            ' Age last).
            For i = objNbCase.Count To 1 Step -1
                chaine = chaine & objNbCase.Item(i) & ", "
            Next i
            ' Removes the trailing ", " left by the last field.
            chaine = Mid(chaine, 1, Len(chaine) - 2)
            MessageBox.Show("Vous n'avez pas rempli la ou les case suivante(s) : " & chaine)
            objNbCase.Clear()
        End If
        ' The file is closed in both branches, after a save and after a failed check.
        FileClose(2)
        ' The list on the main menu is rebuilt from the file even when nothing was saved.
        objMenuPrincipaleForm.ChargerUtilisateurs()
    End Sub

#End Region

#Region "Procedures de changement de couleur "

    Private Sub TextBoxPlusSelectionner(ByVal sender As Object, ByVal e As System.EventArgs) Handles NomTextBox.LostFocus, PrenomTextBox.LostFocus, AdresseTextBox.LostFocus, VilleTextBox.LostFocus, CodePostalTextBox.LostFocus, AgeTextBox.LostFocus
        'passe de la fonction qui permet de changer la couleur d'une textBox
        Dim zoneTexte As TextBox
        zoneTexte = sender
        zoneTexte.BackColor = couleur
    End Sub 'TextBoxPlusSelectionner

    Private Sub TextBoxSelectionner(ByVal sender As Object, ByVal e As System.EventArgs) Handles NomTextBox.GotFocus, PrenomTextBox.GotFocus, AdresseTextBox.GotFocus, VilleTextBox.GotFocus, CodePostalTextBox.GotFocus, AgeTextBox.GotFocus
        'passe de la fonction qui permet de changer la couleur d'une textBox
        Dim zoneTexte As TextBox
        zoneTexte = sender
        ' The colour from before focus is kept so that LostFocus can put it back after the red;
        ' under the mouse the box is turquoise, and CurseurSurTextBox has kept its colour.
        If zoneTexte.BackColor <> Color.PaleTurquoise Then
            couleur = zoneTexte.BackColor
        End If
        zoneTexte.BackColor = Color.Red
    End Sub 'TextBoxSelectionner

    Private Sub CurseurSurTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles NomTextBox.MouseEnter, PrenomTextBox.MouseEnter, AdresseTextBox.MouseEnter, VilleTextBox.MouseEnter, CodePostalTextBox.MouseEnter, AgeTextBox.MouseEnter
        'passe de la fonction qui permet de changer la couleur d'une textBox
        Dim zoneTexte As TextBox
        zoneTexte = sender
        ' Red marks the box that has focus; hovering leaves it red, and the colour kept for it.
        If zoneTexte.BackColor <> Color.Red Then
            couleur = zoneTexte.BackColor
            zoneTexte.BackColor = Color.PaleTurquoise
        End If
    End Sub 'CurseurSurTextBox

    Private Sub InitialiserCouleurTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles NomTextBox.MouseLeave, PrenomTextBox.MouseLeave, AdresseTextBox.MouseLeave, VilleTextBox.MouseLeave, CodePostalTextBox.MouseLeave, AgeTextBox.MouseLeave
        'passe de la fonction qui permet de changer la couleur d'une textBox
        Dim zoneTexte As TextBox
        zoneTexte = sender
        If zoneTexte.BackColor <> Color.Red Then
            zoneTexte.BackColor = couleur
        End If
    End Sub

    Private Sub saveButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.MouseHover
        'passe de la fonction qui permet de changer la couleur d'une textBox
        couleur = NomLabel.BackColor
        Me.SaveButton.BackColor = Color.Gold
    End Sub 'saveButton_MouseHover

    Private Sub saveButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.MouseLeave
        'passe de la fonction qui permet de changer la couleur d'une textBox
        Me.SaveButton.BackColor = couleur
    End Sub 'saveButton_MouseLeave



#End Region

End Class
