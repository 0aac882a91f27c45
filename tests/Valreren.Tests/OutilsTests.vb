Imports System.IO
Imports Valreren.Kernel

''' <summary>
''' Programmes et sites extérieurs : la liste des mises à jour et leur téléchargement, le téléchargement du
''' formulaire 2035, l'échange avec DDEclient.exe. Les sites sont servis sur ce poste par stubs/ServeurWeb.
''' </summary>
<Collection("Programme")>
Public Class OutilsTests
    ''' <summary>
    ''' PORT is kept as a string because it is joined into the server's command line and the URLs.
    ''' It is turned into a number only for the TCP probe.
    ''' </summary>
    Private Const PORT As String = "8036"
    ''' <summary>
    ''' All tests here share this temporary folder. Each test creates it when needed and overwrites
    ''' its own files in it, and nothing here deletes it.
    ''' </summary>
    Private Shared ReadOnly Scratch As String = Path.Combine(Path.GetTempPath(), "valreren_outils_tests")

    ''' <summary>Le stand-in des serveurs web, sur le dossier Racine, répondant déjà.</summary>
    Private Shared Function DemarrerServeur(ByVal Racine As String) As Process
        ' The server's path is built from the test folder by swapping the "tests\Valreren.Tests"
        ' segment for "stubs\ServeurWeb". If Programme.Dossier lacks that segment, Replace leaves
        ' the path unchanged.
        Dim exe = Path.Combine(Programme.Dossier.Replace(Path.Combine("tests", "Valreren.Tests"), Path.Combine("stubs", "ServeurWeb")), "ServeurWeb.exe")
        ' The server gets the port and the quoted root folder as arguments, so a root that
        ' contains spaces still arrives as one argument.
        Dim p = Process.Start(New ProcessStartInfo(exe, PORT & " """ & Racine & """") With {.UseShellExecute = False})
        ' This polls up to 100 times, 100 ms apart, so it waits about 10 seconds for the port to
        ' accept a connection. Each connection is closed at once, since it only shows that the
        ' server is listening.
        For i = 1 To 100
            Try
                Using c As New Net.Sockets.TcpClient("localhost", CInt(PORT))
                End Using
                Exit For
            Catch ex As Exception
                ' A refused connection, or any other failure, just waits and tries again.
                Threading.Thread.Sleep(100)
            End Try
        Next
        ' The process is returned even if no attempt succeeded, and each caller kills it in its
        ' Finally block.
        Return p
    End Function

    <Fact>
    Public Sub La_liste_des_mises_a_jour_offre_la_derniere_version_plus_recente_de_meme_version_majeure_et_mineure()
        Directory.CreateDirectory(Scratch)
        File.WriteAllLines(Path.Combine(Scratch, "Ag2035v7.txt"), {"# commentaire", "' 7,3,9999,http://h/note.ex_", "7,3,9511,http://h/meme.ex_",
                           "7,4,9999,http://h/autre.ex_", "8,3,9999,http://h/v8.ex_", "7,3,9700,ftp://h/ftp.ex_", "7,3,9700", "7,3,9600,http://h/nouvelle.ex_"})
        ' The expected result follows from the list. The "#" and "'" lines are not taken. 9511 is
        ' not newer than the current build, and 7,4 and 8,3 do not match the major and minor
        ' version. The ftp line and the line without a link are rejected, which leaves the 9600
        ' http line.
        Assert.Equal("http://h/nouvelle.ex_", FISImaj2.AnalyserListeMAJ(Scratch, "Ag2035v7", 7, 3, 9511))
        ' With current build 9600, none of the remaining lines qualifies, so an empty string is
        ' expected.
        Assert.Equal("", FISImaj2.AnalyserListeMAJ(Scratch, "Ag2035v7", 7, 3, 9600))
        ' un lien sécurisé est offert comme les autres
        File.WriteAllLines(Path.Combine(Scratch, "Ag2035v7.txt"), {"7,3,9700,https://h/sure.ex_"})
        Assert.Equal("https://h/sure.ex_", FISImaj2.AnalyserListeMAJ(Scratch, "Ag2035v7", 7, 3, 9600))
    End Sub

    <Fact>
    Public Sub La_mise_a_jour_offerte_est_telechargee_dans_FISImaj_et_une_liste_a_jour_le_dit()
        ' The root served by the server holds the update list under majlogiciel, next to the file
        ' it points to.
        Dim racine = Path.Combine(Scratch, "www"), liste = Path.Combine(racine, "majlogiciel", "Ag2035v7.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(liste))
        File.WriteAllText(Path.Combine(racine, "majlogiciel", "maj.ex_"), "mise a jour")
        Dim v = FileVersionInfo.GetVersionInfo(Params.iSysteme.ExecutableAg)
        Dim ligne = v.FileMajorPart & "," & v.FileMinorPart & ","
        File.WriteAllText(liste, ligne & v.FileBuildPart + 1 & ",http://localhost:" & PORT & "/majlogiciel/maj.ex_")
        ' These three shared settings are saved so the Finally block can restore them, since
        ' Params is global to all tests.
        Dim site = Params.iSysteme.SiteWebDALNERIA, fisimaj = Params.iSysteme.DossierFISImaj, numero = Params.iUtilisateur.Numero
        Dim serveur = DemarrerServeur(racine)
        Try
            ' un utilisateur de la version complète (la version de démonstration ne cherche pas de mise à jour)
            Params.iUtilisateur.UtilisateurDemo = False : Params.iUtilisateur.Numero = 1
            Params.iSysteme.SiteWebDALNERIA = "http://localhost:" & PORT
            Params.iSysteme.DossierFISImaj = Path.Combine(Scratch, "FISImaj")
            ' Removing an earlier download folder means the check below can only find a file that
            ' this run downloaded.
            If Directory.Exists(Params.iSysteme.DossierFISImaj) Then Directory.Delete(Params.iSysteme.DossierFISImaj, True)
            ' Oui : télécharger ; Annuler : ne pas fermer le programme pour l'installer
            Dim messages = Dialogues.Pendant(Sub() Assert.False(FISImaj2.VerifierEtInstallerMAJ(True)), DialogResult.Yes, DialogResult.Cancel)
            ' Exactly two messages are expected: the offer, whose text names the file, and the
            ' install question that was answered with Cancel.
            Assert.Equal(2, messages.Count)
            Assert.Contains("maj.ex_", messages(0))
            ' The downloaded file must have the content that the server serves.
            Assert.Equal("mise a jour", File.ReadAllText(Path.Combine(Params.iSysteme.DossierFISImaj, "maj.ex_")))

            ' Now the build equals the executable's build, so nothing is newer and the single
            ' message Msg000123 is expected.
            File.WriteAllText(liste, ligne & v.FileBuildPart & ",http://localhost:" & PORT & "/majlogiciel/maj.ex_")
            Assert.Equal({Ressources.LireChaine("Msg000123", False)}, Dialogues.Pendant(Sub() FISImaj2.VerifierEtInstallerMAJ(True)))
        Finally
            ' Killing the server frees the port for the next test. UtilisateurDemo is set back to
            ' True rather than to a saved value.
            serveur.Kill()
            Params.iSysteme.SiteWebDALNERIA = site : Params.iSysteme.DossierFISImaj = fisimaj
            Params.iUtilisateur.UtilisateurDemo = True : Params.iUtilisateur.Numero = numero
        End Try
    End Sub

    <Fact>
    Public Sub Un_formulaire_2035_absent_du_site_de_telechargement_donne_le_message_du_programme()
        Directory.CreateDirectory(Scratch)
        Dim site = Params.iSysteme.SiteTelechargement
        ' The server serves Scratch, but the site points to an "absent" path that is never created
        ' there, so the download fails and message Err00048 is expected.
        Dim serveur = DemarrerServeur(Scratch)
        Try
            Params.iSysteme.SiteTelechargement = "http://localhost:" & PORT & "/absent"
            Assert.Equal({Ressources.LireChaine("Err00048", False)}, Dialogues.Pendant(AddressOf OutilsCompta.TelechargementDeclaration2035))
        Finally
            serveur.Kill()
            Params.iSysteme.SiteTelechargement = site
        End Try
    End Sub

    <Fact>
    Public Sub Chaque_ligne_du_journal_est_ecrite_dans_Journal_log()
        Dim journal = Path.Combine(Application.StartupPath, "Journal.log")
        ' The log's existing bytes are saved (Nothing when there is no log) so the Finally block
        ' can restore the file or delete the one the test created.
        Dim avant As Byte() = If(File.Exists(journal), File.ReadAllBytes(journal), Nothing)
        Try
            ' la première ligne vient d'un autre fil d'exécution : sous les tests, My.Application.Log refuse alors
            ' la seconde, comme il le fait dans le programme dès son second appel
            Dim t As New Threading.Thread(Sub() OutilsDev.Journal("Premiere ligne du test"))
            ' Join makes sure the other thread has written its line before the second call.
            t.Start() : t.Join()
            OutilsDev.Journal("Seconde ligne du test", False)
            Dim lignes = File.ReadAllLines(journal)
            ' EndsWith lets the first line carry any text before its content, while the second
            ' line must match exactly. Both lines carry "Util00".
            Assert.EndsWith("Util00 Premiere ligne du test", lignes(lignes.Length - 2))
            Assert.Equal("Util00 Seconde ligne du test", lignes.Last())
        Finally
            If avant Is Nothing Then File.Delete(journal) Else File.WriteAllBytes(journal, avant)
        End Try
    End Sub

    <Fact>
    Public Sub Le_nom_du_patient_est_lu_par_DDEclient_dans_le_logiciel_du_cabinet()
        Directory.CreateDirectory(Scratch)
        Dim echange = Path.Combine(Scratch, "cabinet.ini")
        ' The exchange file is an INI file: a section with two keys.
        File.WriteAllLines(echange, {"[Patient]", "nom=MARTIN", "prenom=Claire"})
        With Params.iUtilisateur
            Try
                ' DDE_Applic names the section, DDE_File the file, and DDE_Name1 and DDE_Name2 the
                ' keys. The expected label is the two values joined by one space.
                .DDE_Applic = "Patient" : .DDE_File = echange : .DDE_Name1 = "nom" : .DDE_Name2 = "prenom"
                Assert.Equal("MARTIN Claire", Outils.DDE_LireLibelle())
                ' "*" : pas de liaison
                .DDE_Applic = "*"
                Assert.Equal("", Outils.DDE_LireLibelle())
            Finally
                ' The fields are cleared to empty strings, not to the values they held before.
                .DDE_Applic = "" : .DDE_File = "" : .DDE_Name1 = "" : .DDE_Name2 = ""
            End Try
        End With
    End Sub

End Class
