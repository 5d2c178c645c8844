Imports System.Collections.Concurrent
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Fait tourner le programme comme un utilisateur : sous Mono, une fenêtre reste liée au fil qui
''' l'a créée, donc tout passe par un seul fil ; les étapes sont jouées une à une par un minuteur,
''' y compris pendant un ShowDialog.
''' </summary>
Module Pilote
    Private ReadOnly travaux As New BlockingCollection(Of Action)
    Private fil As Thread

    Sub Executer(ByVal travail As Action)
        If fil Is Nothing Then
            fil = New Thread(Sub()
                                 For Each t As Action In travaux.GetConsumingEnumerable()
                                     t()
                                 Next
                             End Sub)
            fil.IsBackground = True
            fil.SetApartmentState(ApartmentState.STA)
            fil.Start()
        End If
        Dim erreur As Exception = Nothing
        Dim fini As New ManualResetEventSlim
        travaux.Add(Sub()
                        Try
                            travail()
                        Catch ex As Exception
                            erreur = ex
                        End Try
                        fini.Set()
                    End Sub)
        If Not fini.Wait(TimeSpan.FromSeconds(120)) Then Throw New TimeoutException("le programme ne répond plus")
        If erreur IsNot Nothing Then Throw New Exception(erreur.Message, erreur)
    End Sub

    ''' <summary>Un dossier de travail neuf, comme data/ : nbUtilisateur.txt et les dossiers des années.</summary>
    Function NouveauDossier(ByVal utilisateurs As String) As String
        Dim dossier As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        For annee As Integer = 1999 To 2008
            Directory.CreateDirectory(Path.Combine(dossier, CStr(annee)))
        Next
        File.WriteAllText(Path.Combine(dossier, "nbUtilisateur.txt"), utilisateurs)
        Environment.CurrentDirectory = dossier
        Return dossier
    End Function

    ''' <summary>Ecrit les 20 questions d'une épreuve ; reponses donne la bonne réponse de chacune.</summary>
    Sub EcrireEpreuve(ByVal chemin As String, ByVal reponses As String)
        Dim question As ModifAnnale.GererQuestion
        FileOpen(9, chemin, OpenMode.Random, OpenAccess.Write, , Len(question))
        For i As Integer = 1 To 20
            question.Question = (i & ") question " & i).PadRight(250)
            question.ReponseA = ("reponse A" & i).PadRight(150)
            question.ReponseB = ("reponse B" & i).PadRight(150)
            question.ReponseC = ("reponse C" & i).PadRight(150)
            question.ReponseD = ("reponse D" & i).PadRight(150)
            question.Reponse = Mid(reponses, i, 1).PadRight(4)
            FilePut(9, question, i)
        Next
        FileClose(9)
    End Sub

    ''' <summary>Le MessageBox ouvert : son texte (le champ où Mono le garde), puis la réponse donnée.</summary>
    Function Repondre(ByVal reponse As DialogResult) As String
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso TypeOf f IsNot Resultat AndAlso TypeOf f IsNot MenuPrincipale AndAlso TypeOf f IsNot ModifAnnale Then
                Dim texte As String = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                f.DialogResult = reponse
                Return texte
            End If
        Next
        Throw New Exception("aucun message ouvert")
    End Function

    ''' <summary>
    ''' Lance Sub Main sur des formulaires neufs et joue les étapes ; le programme doit se terminer
    ''' de lui-même après la dernière.
    ''' </summary>
    Sub Demarrer(ByVal ParamArray etapes() As Action)
        Executer(Sub()
                     ' Vide la file du fil, où la fin du lancement précédent peut avoir laissé un message de sortie
                     Application.DoEvents()
                     Main.objMenuPrincipaleForm = New MenuPrincipale
                     Main.objMenuQuestionForm = New MenuQuestion
                     Main.objResultatFrom = New Resultat
                     Dim erreur As Exception = Nothing
                     Dim n As Integer = 0
                     Dim relais As New Control
                     relais.CreateControl()
                     Dim poignee As IntPtr = relais.Handle
                     Dim minuteur As New Windows.Forms.Timer With {.Interval = 150}
                     AddHandler minuteur.Tick, Sub()
                                                   n = n + 1
                                                   If n <= etapes.Length And erreur Is Nothing Then
                                                       Dim etape As Action = etapes(n - 1)
                                                       relais.BeginInvoke(Sub()
                                                                              Try
                                                                                  etape()
                                                                              Catch ex As Exception
                                                                                  erreur = ex
                                                                                  Application.Exit()
                                                                              End Try
                                                                          End Sub)
                                                   ElseIf n > etapes.Length + 20 Then
                                                       If erreur Is Nothing Then erreur = New Exception("le programme ne s'est pas terminé")
                                                       Application.Exit()
                                                   End If
                                               End Sub
                     minuteur.Start()
                     Main.Main()
                     minuteur.Stop()
                     relais.Dispose()
                     If erreur IsNot Nothing Then Throw erreur
                 End Sub)
    End Sub
End Module
