' Provides a form for editing the twenty questions of one exam paper for one year, each stored as
' a fixed-length record in a random-access file chosen by the year and exam combo boxes. Changing
' the year or exam reads all twenty records into the tabQuestion cache, and picking a question
' copies its cached entry into the text boxes. Opening any combo's drop-down compares the text
' boxes with the cached entry and, if the user confirms, writes them back to the cache and to the
' file. Both file handlers use file number 1 and close it before returning.
Option Strict On
Option Explicit On
Public Class ModifAnnale
    ''' <summary>
    ''' Record layout for the random-access file; the VBFixedString sizes give 250 + 4×150 + 4 = 854
    ''' characters, so every record has the same length and record n can be addressed directly.
    ''' </summary>
    Structure GererQuestion
        <VBFixedString(250)> Public Question As String
        <VBFixedString(150)> Public ReponseA As String
        <VBFixedString(150)> Public ReponseB As String
        <VBFixedString(150)> Public ReponseC As String
        <VBFixedString(150)> Public ReponseD As String
        <VBFixedString(4)> Public Reponse As String
    End Structure

    ''' <summary>
    ''' Scratch record used for each FileGet and FilePut; Len of it also supplies the record length
    ''' passed to FileOpen, so reads and writes share one layout.
    ''' </summary>
    Dim udtStrQuestion As GererQuestion
    ''' <summary>
    ''' Cache of the twenty records for the current year and exam; record n of the file is held at
    ''' index n - 1.
    ''' </summary>
    Dim tabQuestion(19) As GererQuestion
    ''' <summary>
    ''' Colour restored when the pointer leaves the return button; it is taken from AnneeLabel, not
    ''' from the button.
    ''' </summary>
    Dim couleur As Color



    
    ''' <summary>
    ''' Hides this form rather than closing it, so the cache and selections are still there when it
    ''' is shown again.
    ''' </summary>
    Private Sub RetourButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RetourButton.Click
        Me.Visible = False
        objMenuPrincipaleForm.Visible = True

    End Sub

    ''' <summary>
    ''' Stores AnneeLabel's colour before highlighting, so MouseLeave returns the button to the
    ''' label's colour.
    ''' </summary>
    Private Sub RetourButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles RetourButton.MouseHover
        Dim button As Button

        button = CType(sender, Button)
        couleur = AnneeLabel.BackColor
        button.BackColor = Color.Gold
    End Sub

    Private Sub RetourButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RetourButton.MouseLeave
        Dim button As Button

        button = CType(sender, Button)

        button.BackColor = couleur
    End Sub

  
    Private Sub ModifAnnale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The lists are filled only when both combos are empty, so items are never added twice.
        If EpreuveComboBox.Items.Count = 0 And AnneeComboBox.Items.Count = 0 Then
            ' Remplir les combobox
            ' -----------------------
            AnneeComboBox.Items.Add("B.I.A 2008")
            AnneeComboBox.Items.Add("B.I.A 2007")
            AnneeComboBox.Items.Add("B.I.A 2006")
            AnneeComboBox.Items.Add("B.I.A 2005")
            AnneeComboBox.Items.Add("B.I.A 2004")
            AnneeComboBox.Items.Add("B.I.A 2003")
            AnneeComboBox.Items.Add("B.I.A 2002")
            AnneeComboBox.Items.Add("B.I.A 2001")
            AnneeComboBox.Items.Add("B.I.A 2000")
            AnneeComboBox.Items.Add("B.I.A 1999")

            EpreuveComboBox.Items.Add("Epreuve n° 1 : Aérodynamique et mécanique du vol")
            EpreuveComboBox.Items.Add("Epreuve n° 2 : Connaissance des aéronefs")
            EpreuveComboBox.Items.Add("Epreuve n° 3 : METEOROLOGIE")
            EpreuveComboBox.Items.Add("Epreuve n° 4 : NAVIGATION - SECURITE - REGLEMENTATION")
            EpreuveComboBox.Items.Add("Epreuve n° 5 : HISTOIRE DE L'AIR ET DE L'ESPACE")
            EpreuveComboBox.Items.Add("Epreuve n° 6 : EPREUVE FACULTATIVE D'AEROMODELISME")
            EpreuveComboBox.Items.Add("Epreuve n° 7 : EPREUVE FACULTATIVE DE VOL LIBRE")
            EpreuveComboBox.Items.Add("Epreuve n° 8 : EPREUVE FACULTATIVE D'U.L.M ")

            QuestionComboBox.Items.Add("Qestion n° 1")
            QuestionComboBox.Items.Add("Qestion n° 2")
            QuestionComboBox.Items.Add("Qestion n° 3")
            QuestionComboBox.Items.Add("Qestion n° 4")
            QuestionComboBox.Items.Add("Qestion n° 5")
            QuestionComboBox.Items.Add("Qestion n° 6")
            QuestionComboBox.Items.Add("Qestion n° 7")
            QuestionComboBox.Items.Add("Qestion n° 8")
            QuestionComboBox.Items.Add("Qestion n° 9")
            QuestionComboBox.Items.Add("Qestion n° 10")
            QuestionComboBox.Items.Add("Qestion n° 11")
            QuestionComboBox.Items.Add("Qestion n° 12")
            QuestionComboBox.Items.Add("Qestion n° 13")
            QuestionComboBox.Items.Add("Qestion n° 14")
            QuestionComboBox.Items.Add("Qestion n° 15")
            QuestionComboBox.Items.Add("Qestion n° 16")
            QuestionComboBox.Items.Add("Qestion n° 17")
            QuestionComboBox.Items.Add("Qestion n° 18")
            QuestionComboBox.Items.Add("Qestion n° 19")
            QuestionComboBox.Items.Add("Qestion n° 20")

            ' The year is selected first, while the exam combo still has no selection, so
            ' chargerQuestion skips it; selecting the exam then triggers the only load, for
            ' example 2008/2008_2.dat.
            AnneeComboBox.SelectedIndex = 0
            EpreuveComboBox.SelectedIndex = 1


        End If
    End Sub

    ''' <summary>
    ''' Handles DropDown rather than SelectedIndexChanged, so it runs while the old selection is
    ''' still current and the text boxes still hold the question being edited.
    ''' </summary>
    Private Sub P_Enregistrer(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuestionComboBox.DropDown, EpreuveComboBox.DropDown, AnneeComboBox.DropDown
        'Il faut enregister dans le fichier

        Dim reponse As DialogResult
        ' Comma-separated list of the fields whose text differs from the cache, shown in the
        ' confirmation message.
        Dim champ As String


        If QuestionComboBox.SelectedIndex >= 0 And AnneeComboBox.SelectedIndex >= 0 And EpreuveComboBox.SelectedIndex >= 0 Then
            'Methode facile
            '--------------
            champ = ""
            ' The record number is the selected question's: Mid(…, 12) of "Qestion n° 7" gives
            ' record 7 and tabQuestion(6); the list has not changed yet when it is opened.
            If QuestionTextBox.Text <> tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).Question Then
                champ = champ + "Question, "
            End If
            If ReponseATextBox.Text <> tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseA Then
                champ = champ + "Reponse A, "
            End If
            If ReponseBTextBox.Text <> tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseB Then
                champ = champ + "Reponse B, "
            End If
            If ReponseCTextBox.Text <> tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseC Then
                champ = champ + "Reponse C, "
            End If
            If ReponseDTextBox.Text <> tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseD Then
                champ = champ + "Reponse D, "
            End If
            If ReponseTextBox.Text <> tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).Reponse Then
                champ = champ + "Reponse, "
            End If
            If champ <> "" Then
                ' Drops the trailing ", " left by the last field added, e.g. "Question, Reponse, "
                ' becomes "Question, Reponse".
                champ = Mid(champ, 1, Len(champ) - 2)
                reponse = MessageBox.Show("Vous avez changée l'intitulé du (des) champ(s) suivant(s) : " + champ, "", MessageBoxButtons.YesNo)
                If reponse = DialogResult.Yes Then
                    ' Path built as the year's folder plus year_exam.dat: "B.I.A 2007" from
                    ' position 7 gives "2007" and "Epreuve n° 3 : …" at position 12 gives "3", so
                    ' "2007/2007_3.dat".
                    FileOpen(1, Mid(CStr(AnneeComboBox.SelectedItem), 7) + _
                            "/" + Mid(CStr(AnneeComboBox.SelectedItem), 7) + "_" + Mid((CStr(EpreuveComboBox.SelectedItem)), 12, 1) + ".dat", _
                            OpenMode.Random, OpenAccess.Write, , Len(udtStrQuestion))
                    ' Padding fills each field to its fixed width, so the cache holds the same
                    ' padded text that a later read returns.
                    udtStrQuestion.Question = QuestionTextBox.Text.PadRight(250)
                    udtStrQuestion.ReponseA = ReponseATextBox.Text.PadRight(150)
                    udtStrQuestion.ReponseB = ReponseBTextBox.Text.PadRight(150)
                    udtStrQuestion.ReponseC = ReponseCTextBox.Text.PadRight(150)
                    udtStrQuestion.ReponseD = ReponseDTextBox.Text.PadRight(150)
                    udtStrQuestion.Reponse = ReponseTextBox.Text.PadRight(4)
                    ' Updating the cache makes the next comparison for this question find no
                    ' change unless the user edits again.
                    tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).Question = udtStrQuestion.Question
                    tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseA = udtStrQuestion.ReponseA
                    tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseB = udtStrQuestion.ReponseB
                    tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseC = udtStrQuestion.ReponseC
                    tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseD = udtStrQuestion.ReponseD
                    tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).Reponse = udtStrQuestion.Reponse
                    ' Writes only the selected question's record, using the same number taken from
                    ' its list text.
                    FilePut(1, udtStrQuestion, CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)))
                    FileClose(1)
                End If
            End If



        End If
    End Sub

    ''' <summary>
    ''' Reloads the cache whenever the year or exam changes; it does not save, because P_Enregistrer
    ''' has already run when that combo's drop-down opened.
    ''' </summary>
    Private Sub chargerQuestion(ByVal sender As Object, ByVal e As System.EventArgs) Handles EpreuveComboBox.SelectedIndexChanged, AnneeComboBox.SelectedIndexChanged
        Dim enregistrement As System.ValueType
        Dim chemin As String

        If AnneeComboBox.SelectedIndex >= 0 And EpreuveComboBox.SelectedIndex >= 0 Then
            chemin = Mid(CStr(AnneeComboBox.SelectedItem), 7) + _
                    "/" + Mid(CStr(AnneeComboBox.SelectedItem), 7) + "_" + Mid((CStr(EpreuveComboBox.SelectedItem)), 12, 1) + ".dat"
            ' With no file, the else branch empties every cache entry, so a new paper starts blank
            ' instead of keeping the previous paper's text.
            If System.IO.File.Exists(chemin) = True Then
                FileOpen(1, chemin, OpenMode.Random, OpenAccess.Read, , Len(udtStrQuestion))
                ' Reads records 1 to 20 in order into indexes 0 to 19.
                For i As Integer = 1 To 20
                    enregistrement = udtStrQuestion
                    ' FileGet takes a ValueType by reference, so the structure is boxed into
                    ' enregistrement and unboxed after the read.
                    FileGet(1, enregistrement, i)
                    udtStrQuestion = CType(enregistrement, GererQuestion)
                    tabQuestion(i - 1).Question = udtStrQuestion.Question
                    tabQuestion(i - 1).ReponseA = udtStrQuestion.ReponseA
                    tabQuestion(i - 1).ReponseB = udtStrQuestion.ReponseB
                    tabQuestion(i - 1).ReponseC = udtStrQuestion.ReponseC
                    tabQuestion(i - 1).ReponseD = udtStrQuestion.ReponseD
                    tabQuestion(i - 1).Reponse = udtStrQuestion.Reponse
                Next
                FileClose(1)
            Else
                For i As Integer = 1 To 20
                    tabQuestion(i - 1).Question = ""
                    tabQuestion(i - 1).ReponseA = ""
                    tabQuestion(i - 1).ReponseB = ""
                    tabQuestion(i - 1).ReponseC = ""
                    tabQuestion(i - 1).ReponseD = ""
                    tabQuestion(i - 1).Reponse = ""
                Next
            End If

            ' With no question selected, SelectedItem is Nothing, CStr gives an empty string and
            ' Val gives 0, so the text boxes are left unchanged.
            If Val(Mid(CStr(QuestionComboBox.SelectedItem), 12)) <> 0 Then
                QuestionTextBox.Text = tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).Question
                ReponseATextBox.Text = tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseA
                ReponseBTextBox.Text = tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseB
                ReponseCTextBox.Text = tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseC
                ReponseDTextBox.Text = tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseD
                ReponseTextBox.Text = tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).Reponse
            End If

           
        End If
    End Sub

    ''' <summary>
    ''' Reads only from the cache; any edit to the previous question was offered for saving when the
    ''' drop-down opened.
    ''' </summary>
    Private Sub ChangementDeQuestion(ByVal sender As Object, ByVal e As System.EventArgs) Handles QuestionComboBox.SelectedIndexChanged
        QuestionTextBox.Text = tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).Question
        ReponseATextBox.Text = tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseA
        ReponseBTextBox.Text = tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseB
        ReponseCTextBox.Text = tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseC
        ReponseDTextBox.Text = tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).ReponseD
        ReponseTextBox.Text = tabQuestion(CInt(Mid(CStr(QuestionComboBox.SelectedItem), 12)) - 1).Reponse
       
    End Sub
End Class
