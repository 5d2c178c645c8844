<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Fait tourner le programme comme un utilisateur, chaque lancement sur un fil neuf : sous Mono, une
''' fenêtre reste liée au fil qui l'a créée. Les étapes sont jouées une à une par un minuteur, y compris
''' pendant un ShowDialog.
''' </summary>
Module Pilote
    ''' <summary>
    ''' Background so that a program stuck in its message loop cannot keep the test process alive;
    ''' STA because Windows Forms needs a single-threaded apartment.
    ''' </summary>
    Private Function Fil(ByVal travail As ThreadStart) As Thread
        Dim t As New Thread(travail)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Runs the work on a fresh thread and waits up to 60 seconds; an exception caught on that
    ''' thread is thrown again here with the same message, so the test fails on the calling thread.
    ''' </summary>
    Sub Executer(ByVal travail As Action)
        Dim erreur As Exception = Nothing
        Dim t As Thread = Fil(Sub()
                                  Try
                                      travail()
                                  Catch ex As Exception
                                      erreur = ex
                                  End Try
                              End Sub)
        If Not t.Join(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("le programme ne répond plus")
        If erreur IsNot Nothing Then Throw New Exception(erreur.Message, erreur)
    End Sub

    ''' <summary>Un dossier de travail neuf, comme data/ : nbUtilisateur.txt et les dossiers des années.</summary>
    Function NouveauDossier(ByVal utilisateurs As String) As String
        Dim dossier As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        For annee As Integer = 1999 To 2008
            Directory.CreateDirectory(Path.Combine(dossier, CStr(annee)))
        Next
        File.WriteAllText(Path.Combine(dossier, "nbUtilisateur.txt"), utilisateurs)
        ' The program opens nbUtilisateur.txt and the year folders by relative path, so the
        ' current directory must point here before Demarrer.
        Environment.CurrentDirectory = dossier
        Return dossier
    End Function

    ''' <summary>Ecrit les 20 questions d'une épreuve ; reponses donne la bonne réponse de chacune.</summary>
    Sub EcrireEpreuve(ByVal chemin As String, ByVal reponses As String)
        Dim question As ModifAnnale.GererQuestion
        FileOpen(9, chemin, OpenMode.Random, OpenAccess.Write, , Len(question))
        For i As Integer = 1 To 20
            ' Each field is padded to its full width (250, 150 and 4 characters); record i holds
            ' question i, numbered from 1 as FileGet in MenuQuestion reads it.
            question.Question = (i & ") question " & i).PadRight(250)
            question.ReponseA = ("reponse A" & i).PadRight(150)
            question.ReponseB = ("reponse B" & i).PadRight(150)
            question.ReponseC = ("reponse C" & i).PadRight(150)
            question.ReponseD = ("reponse D" & i).PadRight(150)
            ' Character i of reponses is the answer of question i, e.g. "ABCD..." gives question 2
            ' the answer "B" followed by three spaces.
            question.Reponse = Mid(reponses, i, 1).PadRight(4)
            FilePut(9, question, i)
        Next
        FileClose(9)
    End Sub

    ''' <summary>Le MessageBox ouvert : son texte (le champ où Mono le garde), puis la réponse donnée.</summary>
    Function Repondre(ByVal reponse As DialogResult) As String
        ' Finds the open message box by its type name and reads its text by reflection; setting
        ' DialogResult closes the modal box, so the step that opened it can go on. Throws when no
        ' box is open.
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" Then
                Dim texte As String = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                f.DialogResult = reponse
                Return texte
            End If
        Next
        Throw New Exception("aucun message ouvert")
    End Function

    ''' <summary>
    ''' Lance Sub Main sur des formulaires neufs et joue les étapes, la dernière sans ShowDialog ;
    ''' rend True si le programme s'est terminé ensuite.
    ''' </summary>
    Function Demarrer(ByVal ParamArray etapes() As Action) As Boolean
        Dim erreur As Exception = Nothing
        ' faites is set after the last step or on the first error; termine is set once Sub Main
        ' returns.
        Dim faites As New ManualResetEventSlim
        Dim termine As New ManualResetEventSlim
        Fil(Sub()
                Main.objMenuPrincipaleForm = New MenuPrincipale
                Main.objMenuQuestionForm = New MenuQuestion
                Main.objResultatForm = New Resultat
                Dim n As Integer = 0
                Dim relais As New Control
                ' Reading Handle creates the window handle, which BeginInvoke needs before any
                ' step is posted.
                Dim poignee As IntPtr = relais.Handle
                Dim minuteur As New Windows.Forms.Timer With {.Interval = 150}
                AddHandler minuteur.Tick, Sub()
                                              If n < etapes.Length And Not faites.IsSet Then
                                                  Dim etape As Action = etapes(n)
                                                  n = n + 1
                                                  Dim derniere As Boolean = n = etapes.Length
                                                  ' The step is posted to the message loop instead of
                                                  ' running inside Tick, so Tick returns at once; a
                                                  ' step that calls ShowDialog blocks there, and later
                                                  ' ticks run the next steps inside that dialog's
                                                  ' loop.
                                                  relais.BeginInvoke(Sub()
                                                                         Try
                                                                             etape()
                                                                             ' Only the last step signals the end, after it
                                                                             ' returns, so a last step that blocked in ShowDialog
                                                                             ' would leave faites unset until the timeout.
                                                                             If derniere Then faites.Set()
                                                                         Catch ex As Exception
                                                                             erreur = ex
                                                                             faites.Set()
                                                                         End Try
                                                                     End Sub)
                                              End If
                                          End Sub
                ' Exceptions thrown in event handlers reach ThreadException rather than the step's
                ' Try; only the first error is kept.
                AddHandler Application.ThreadException, Sub(sender, e)
                                                            If erreur Is Nothing Then erreur = e.Exception
                                                            faites.Set()
                                                        End Sub
                minuteur.Start()
                Main.Main()
                termine.Set()
            End Sub)
        If Not faites.Wait(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("le programme ne répond plus")
        If erreur IsNot Nothing Then Throw New Exception(erreur.Message, erreur)
        ' True only if Sub Main returned within three seconds after the last step, e.g. because
        ' that step closed the menu.
        Return termine.Wait(TimeSpan.FromSeconds(3))
    End Function
End Module
