Imports System.IO
Public Class MenuQuestion
    Dim udtStrQuestion As ModifAnnale.GererQuestion
    ' Epreuve (1 à 8) et question (1 à 20) posées
    Dim intEpreuve As Integer
    Dim intQuestion As Integer

    ''' <summary>
    ''' Même chemin que ModifAnnale : "B.I.A 2008" et l'épreuve 3 donnent "2008/2008_3.dat".
    ''' </summary>
    Private Function Fichier(ByVal epreuve As Integer) As String
        Return Mid(CStr(AnneeComboBox.SelectedItem), 7) + "/" + Mid(CStr(AnneeComboBox.SelectedItem), 7) + "_" + CStr(epreuve) + ".dat"
    End Function

    Private Sub AnneeComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnneeComboBox.SelectedIndexChanged
        ' L'index revient à -1 à la fin de l'épreuve, pour que la même année puisse être choisie à nouveau
        If AnneeComboBox.SelectedIndex >= 0 Then
            AnneeComboBox.Enabled = False
            ValiderButton.Enabled = True
            For i As Integer = 0 To 7
                Main.intReponseEpreuve(i) = 0
            Next
            intEpreuve = 0
            intQuestion = 20
            QuestionSuivante()
        End If
    End Sub

    Private Sub QuestionSuivante()
        intQuestion = intQuestion + 1
        If intQuestion > 20 Then
            ' Une épreuve dont le fichier n'existe pas est sautée
            Do
                intEpreuve = intEpreuve + 1
            Loop While intEpreuve <= 8 AndAlso Not File.Exists(Fichier(intEpreuve))
            intQuestion = 1
        End If
        If intEpreuve > 8 Then
            AnneeComboBox.SelectedIndex = -1
            ValiderButton.Enabled = False
            Me.Visible = False
            Main.objResultatForm.ShowDialog()
            ' Resultat rouvre le menu avec ShowDialog ; si ce menu a été fermé au lieu de mener à un
            ' autre écran, le programme se termine (sous Mono, Application.Exit ne sort pas de ces
            ' boucles imbriquées)
            If Not Main.objMenuPrincipaleForm.Visible And Not Me.Visible Then
                End
            End If
        Else
            FileOpen(1, Fichier(intEpreuve), OpenMode.Random, OpenAccess.Read, , Len(udtStrQuestion))
            FileGet(1, udtStrQuestion, intQuestion)
            FileClose(1)
            QuestionLabel.Text = udtStrQuestion.Question
            ReponseARadioButton.Text = "A) " + udtStrQuestion.ReponseA
            ReponseBRadioButton.Text = "B) " + udtStrQuestion.ReponseB
            ReponseCRadioButton.Text = "C) " + udtStrQuestion.ReponseC
            ReponseDRadioButton.Text = "D) " + udtStrQuestion.ReponseD
            ReponseARadioButton.Checked = False
            ReponseBRadioButton.Checked = False
            ReponseCRadioButton.Checked = False
            ReponseDRadioButton.Checked = False
        End If
    End Sub

    Private Sub ValiderButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValiderButton.Click
        Dim lettre As String = ""
        If ReponseARadioButton.Checked Then lettre = "A"
        If ReponseBRadioButton.Checked Then lettre = "B"
        If ReponseCRadioButton.Checked Then lettre = "C"
        If ReponseDRadioButton.Checked Then lettre = "D"
        ' Reponse est complétée par des espaces jusqu'à 4 caractères
        If lettre <> "" And lettre = Trim(udtStrQuestion.Reponse) Then
            Main.intReponseEpreuve(intEpreuve - 1) = Main.intReponseEpreuve(intEpreuve - 1) + 1
        End If
        QuestionSuivante()
    End Sub
End Class
