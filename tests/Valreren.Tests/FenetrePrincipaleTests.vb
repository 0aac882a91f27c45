Imports System.IO
Imports Valreren.Kernel
Imports Valreren.Skin1

''' <summary>
''' La fenêtre principale démarrée comme le programme la démarre (frmMain et son Load), ses menus et sa barre
''' d'outils selon l'utilisateur et l'exercice, les menus Système ▸ Choix de l'utilisateur et Aide ▸ Index, et le
''' mot de passe personnel devant un écran protégé.
''' </summary>
<Collection("Programme")>
Public Class FenetrePrincipaleTests

    <Fact>
    Public Sub Le_demarrage_passe_par_la_demonstration_le_choix_de_l_utilisateur_l_astuce_et_les_avertissements_legaux()
        Using w As New FenetrePrincipale("00")
            Assert.Equal({"frmDemonstration", "frmChoixUtilisateur", "frmLSV"}, w.Ecrans)
            Assert.NotEqual("", w.Astuce)
            Assert.Equal("Valreren - 00 Jeu d'essai", w.Main.Text)
            Assert.Equal(0, Params.iUtilisateur.Numero)
            Assert.Same(w.Main, Params.iSysteme.MainForm)
            ' le brouillard du jeu d'essai (janvier à mars) a plus de 45 jours
            Assert.Contains("Il existe des recettes non validées de plus de 45 jours", Assert.Single(w.Messages))
        End Using
    End Sub

    <Fact>
    Public Sub Les_menus_et_la_barre_d_outils_suivent_l_utilisateur_et_l_exercice_archive()
        For Each Annee In {"2024", "2025"}
            Directory.CreateDirectory(Path.Combine(Programme.Dossier, "00", Annee))
            File.Copy(Path.Combine(Programme.Dossier, "livre", "valreren.mdb"), Path.Combine(Programme.Dossier, "00", Annee, "valreren.mdb"))
        Next
        Using w As New FenetrePrincipale("00")
            ' l'utilisateur 0 régénère son jeu d'essai, mais n'a ni analyses annuelles ni importation ; ses archives se choisissent et se purgent
            Assert.Equal({True, False, False, True, True}, w.Actifs("RegénérationDujeuDessaiToolStripMenuItem", "AnalysesAnnuellesToolStripMenuItem",
                         "ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem", "ChoixDeLexerciceactifArchivéToolStripMenuItem", "PurgeDeLexerciceLePlusAncienToolStripMenuItem"))
            Assert.True(w.Outil("ToolStripButton1").Enabled)

            ' l'exercice archivé le plus ancien : consultations seulement, et il ne se purge pas
            Assert.True(frmChangementExercice.ChangerExercice(2024))
            w.Main.ActualiserEcran()
            Assert.Equal({False, False, False, False, True}, w.Actifs("TablesToolStripMenuItem", "ChoixDeLutilisateurToolStripMenuItem", "RegénérationDujeuDessaiToolStripMenuItem",
                         "PurgeDeLexerciceLePlusAncienToolStripMenuItem", "InterrogationParcompteToolStripMenuItem"))
            Assert.Equal({False, False, True, True}, {"ToolStripButton1", "ToolStripButton13", "ToolStripButton8", "ToolStripButton20"}.Select(Function(n) w.Outil(n).Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub Le_choix_de_l_utilisateur_ouvre_l_utilisateur_01_avec_ses_menus()
        Dim Creee As Boolean = Not File.Exists(Path.Combine(Programme.Dossier, "01", "valreren.mdb"))
        OutilsUtilisateur.CreerBaseUtilisateur(1)
        Try
            Using w As New FenetrePrincipale("00")
                ' depuis le menu : ni écran de démonstration ni astuce ; l'utilisateur ouvert n'est pas proposé
                Dim Proposes As String() = Nothing
                w.Pendant(AddressOf w.Menu("ChoixDeLutilisateurToolStripMenuItem").PerformClick, New Dictionary(Of String, Action(Of Form)) From {
                          {"frmChoixUtilisateur", Sub(f)
                                                      Proposes = DirectCast(FenetrePrincipale.Zone(f, "lstUtilisateurs"), ListBox).Items.Cast(Of String).ToArray()
                                                      FenetrePrincipale.ChoisirUtilisateur(f, "01")
                                                  End Sub}})
                Assert.Equal({"frmDemonstration", "frmChoixUtilisateur", "frmLSV", "frmChoixUtilisateur"}, w.Ecrans)
                Assert.Equal({"01 Démonstration"}, Proposes)
                Assert.Equal(1, Params.iUtilisateur.Numero)
                Assert.Equal("Valreren - 01 Démonstration", w.Main.Text)
                Assert.Equal({False, True, True}, w.Actifs("RegénérationDujeuDessaiToolStripMenuItem", "AnalysesAnnuellesToolStripMenuItem", "ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem"))
                ' la base de l'utilisateur choisi en lecture seule : le message, et l'utilisateur ouvert le reste
                Dim Base00 As String = Path.Combine(Programme.Dossier, "00", "valreren.mdb")
                File.SetAttributes(Base00, FileAttributes.ReadOnly)
                Try
                    Dim Messages = w.Pendant(AddressOf w.Menu("ChoixDeLutilisateurToolStripMenuItem").PerformClick, New Dictionary(Of String, Action(Of Form)) From {
                                             {"frmChoixUtilisateur", Sub(f) FenetrePrincipale.ChoisirUtilisateur(f, "00")}})
                    Assert.Equal({Ressources.LireChaine("MsgRODatabase1")}, Messages)
                    Assert.Equal(1, Params.iUtilisateur.Numero)
                Finally
                    File.SetAttributes(Base00, FileAttributes.Normal)
                End Try
            End Using
        Finally
            If Creee Then Directory.Delete(Path.Combine(Programme.Dossier, "01"), True)
        End Try
    End Sub

    <Fact>
    Public Sub Les_menus_reviennent_a_la_fermeture_de_la_fenetre_de_test()
        Using w As New FenetrePrincipale("00")
            w.Menu("FenêtreDeTestToolStripMenuItem").PerformClick()
            Application.DoEvents()
            Assert.False(w.Menu("TablesToolStripMenuItem").Enabled)
            w.Main.MdiChildren.OfType(Of Test)().Single().Close()
            Application.DoEvents()
            Assert.True(w.Menu("TablesToolStripMenuItem").Enabled)
            ' le menu Développement, rouvert à la fermeture, est refermé avant la fenêtre principale
            w.Menu("DéveloppementToolStripMenuItem").HideDropDown()
        End Using
    End Sub

    <Fact>
    Public Sub L_index_de_l_aide_absent_donne_le_message_du_programme()
        Using w As New FenetrePrincipale("00")
            Assert.False(File.Exists(Params.iSysteme.FichierAide))
            Assert.Equal({Ressources.LireChaine("Err00091", False).Replace("%FILE%", Params.iSysteme.FichierAide)}, Dialogues.Pendant(AddressOf w.Menu("IndexToolStripMenuItem").PerformClick))
        End Using
    End Sub

    <Fact>
    Public Sub Le_mot_de_passe_personnel_refuse_trois_fois_un_mot_faux_et_ouvre_l_ecran_sur_le_bon()
        Using w As New FenetrePrincipale("00")
            Params.iUtilisateur.MdpPerso = Protection.Crypter("SECRET")
            Dim Balance = Function() w.Main.MdiChildren.FirstOrDefault(Function(f) TypeOf f Is frmBalanceDeTresorerie)
            Dim Saisir = Function(Mots As String()) New Dictionary(Of String, Action(Of Form)) From {
                {"frmMotDePasse", Sub(f)
                                      For Each Mot In Mots
                                          FenetrePrincipale.Valider(FenetrePrincipale.Zone(f, "TextBox1"), Mot)
                                      Next
                                  End Sub}}
            Dim Messages = w.Pendant(AddressOf w.Menu("BalanceDetrésorerieToolStripMenuItem").PerformClick, Saisir({"FAUX", "AUTRE", "ENCORE"}))
            Assert.Equal({1, 2, 3}.Select(Function(i) Ressources.LireChaine("MsgInvalidPassword" & i)), Messages)
            Assert.Null(Balance())
            ' le mot saisi est mis en majuscules
            Assert.Empty(w.Pendant(AddressOf w.Menu("BalanceDetrésorerieToolStripMenuItem").PerformClick, Saisir({"secret"})))
            Assert.NotNull(Balance())
            Balance().Close()
        End Using
    End Sub

End Class

''' <summary>
''' frmMain démarré par son Load (paramètres système, chaînes, bases système, écran de démonstration, choix de
''' l'utilisateur, astuce, avertissements légaux), les écrans modaux recevant les réponses d'un utilisateur. A la
''' fin, la fenêtre principale de la fixture et la base livrée de l'utilisateur 0 sont rendues.
''' </summary>
Friend Class FenetrePrincipale
    Implements IDisposable

    Public ReadOnly Main As New frmMain
    ''' <summary>Les écrans modaux auxquels on a répondu, dans l'ordre.</summary>
    Public ReadOnly Ecrans As New List(Of String)
    ''' <summary>Les boîtes de message du démarrage.</summary>
    Public ReadOnly Messages As List(Of String)
    Public Astuce As String = ""
    Private ReadOnly m_Principale As Form = Params.iSysteme.MainForm
    Private ReadOnly m_Statut As StatusBar = OutilsEcran.iParametresUI.BarreDeStatus
    Private ReadOnly m_Zone As Drawing.Size = OutilsEcran.iParametresUI.TailleZonePrincipale

    Public Sub New(ByVal Utilisateur As String)
        ' au démarrage, aucun utilisateur n'est chargé
        Params.FermerBaseUtilisateur()
        Params.iUtilisateur = New Params.ParametresUtilisateur
        Messages = Pendant(AddressOf Main.Show, New Dictionary(Of String, Action(Of Form)) From {
            {"frmDemonstration", Sub(f) Cliquer(f, "ctrlDemo")},
            {"frmChoixUtilisateur", Sub(f) ChoisirUtilisateur(f, Utilisateur)},
            {"frmLSV", Sub(f)
                           Astuce = Zone(f, "lblAstuce").Text
                           Cliquer(f, "ctrlFermer")
                       End Sub}})
        If Main.IsDisposed Then Throw New Exception("démarrage abandonné : " & String.Join(", ", Ecrans) & " | " & String.Join(" | ", Messages))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Mono peint encore les menus déroulants de la fenêtre détruite et y lève une NullReferenceException
        ' (ToolStripDropDownMenu.CalculateConnectedArea) : sans gestionnaire, Application.Exit fermerait les
        ' fenêtres du test suivant. Ces messages sont traités ici ; toute autre exception fait échouer le test.
        Dim Autres As New List(Of Exception)
        Dim Gestionnaire As Threading.ThreadExceptionEventHandler = Sub(o, e)
                                                                          If Not e.Exception.StackTrace.Contains("ToolStripDropDownMenu.CalculateConnectedArea") Then Autres.Add(e.Exception)
                                                                      End Sub
        AddHandler Application.ThreadException, Gestionnaire
        Main.Dispose()
        Application.DoEvents()
        RemoveHandler Application.ThreadException, Gestionnaire
        Params.iSysteme.MainForm = m_Principale
        OutilsEcran.iParametresUI.FenetrePrincipale = m_Principale
        OutilsEcran.iParametresUI.BarreDeStatus = m_Statut
        OutilsEcran.iParametresUI.TailleZonePrincipale = m_Zone
        Programme.RemettreBaseLivree()
        If Autres.Count > 0 Then Throw Autres(0)
    End Sub

    ''' <summary>
    ''' Pendant l'action, chaque écran nommé qui s'affiche reçoit sa réponse, une fois, après la fin de son
    ''' chargement ; les boîtes de message sont fermées par Dialogues, qui rend leur texte.
    ''' </summary>
    Public Function Pendant(ByVal Action As Action, ByVal Reponses As Dictionary(Of String, Action(Of Form)), ParamArray Boites() As DialogResult) As List(Of String)
        Dim Vus As New HashSet(Of Form), Repondus As New Dictionary(Of Form, Date), Erreurs As New List(Of String)
        ' un écran sans réponse prévue, dont la réponse échoue ou qui reste ouvert deux secondes après elle est
        ' abandonné (Abort) : le test échoue sans attendre
        Dim Abandonner = Sub(f As Form, Motif As String)
                             Erreurs.Add(f.GetType().Name & " : " & Motif)
                             f.DialogResult = DialogResult.Abort
                         End Sub
        Dim Repondre = Sub(f As Form)
                           ' l'écran s'affiche avant la fin de son Load, qui peut traiter les messages (DoEvents) : tant que
                           ' son code est en cours, la réponse attend le passage suivant du minuteur
                           If New StackTrace().GetFrames().Any(Function(x) x.GetMethod()?.DeclaringType Is f.GetType()) Then
                               Vus.Remove(f)
                               Return
                           End If
                           Ecrans.Add(f.GetType().Name)
                           Try
                               Reponses(f.GetType().Name)(f)
                               Repondus(f) = Now
                           Catch ex As Exception
                               Abandonner(f, ex.Message)
                           End Try
                       End Sub
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible And x.Modal And Not Vus.Contains(x) And x.GetType().Name <> "MessageBoxForm").ToList()
                                   Vus.Add(f)
                                   f.BeginInvoke(Repondre, f)
                               Next
                               For Each f In Repondus.Keys.Where(Function(x) x.Visible And Now > Repondus(x).AddSeconds(2)).ToList()
                                   Repondus.Remove(f)
                                   Abandonner(f, "resté ouvert")
                               Next
                           End Sub
        t.Start()
        Try
            Pendant = Dialogues.Pendant(Action, Boites).ToList()
        Finally
            t.Stop()
        End Try
        If Erreurs.Count > 0 Then Throw New Exception(String.Join(" | ", Erreurs))
    End Function

    ''' <summary>L'entrée de menu de la fenêtre principale, par son nom.</summary>
    Public Function Menu(ByVal Nom As String) As ToolStripMenuItem
        Return Entrees(Main.MainMenuStrip.Items).Single(Function(m) m.Name = Nom)
    End Function

    Private Shared Function Entrees(ByVal Items As ToolStripItemCollection) As IEnumerable(Of ToolStripMenuItem)
        Return Items.OfType(Of ToolStripMenuItem).SelectMany(Function(m) {m}.Concat(Entrees(m.DropDownItems)))
    End Function

    ''' <summary>Vrai pour chaque entrée de menu active, dans l'ordre des noms.</summary>
    Public Function Actifs(ParamArray Noms() As String) As Boolean()
        Return Noms.Select(Function(n) Menu(n).Enabled).ToArray()
    End Function

    ''' <summary>Le bouton de la barre d'outils, par son nom.</summary>
    Public Function Outil(ByVal Nom As String) As ToolStripItem
        Return DirectCast(Zone(Main, "ToolStrip1"), ToolStrip).Items(Nom)
    End Function

    Public Shared Function Zone(ByVal f As Control, ByVal Nom As String) As Control
        Return f.Controls.Find(Nom, True)(0)
    End Function

    ''' <summary>Clique un bouton, ou le bouton d'un ctrlBoutonEncadre.</summary>
    Public Shared Sub Cliquer(ByVal f As Control, ByVal Nom As String)
        Dim c As Control = Zone(f, Nom)
        If Not TypeOf c Is Button Then c = c.Controls.Find("Button1", True)(0)
        DirectCast(c, Button).PerformClick()
    End Sub

    ''' <summary>Tape un texte dans la zone puis la touche Entrée.</summary>
    Public Shared Sub Valider(ByVal c As Control, ByVal Texte As String)
        c.Text = Texte
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(Keys.Enter)})
    End Sub

    Public Shared Sub ChoisirUtilisateur(ByVal f As Form, ByVal Utilisateur As String)
        Dim Liste = DirectCast(Zone(f, "lstUtilisateurs"), ListBox)
        Liste.SelectedItem = Liste.Items.Cast(Of String).First(Function(s) s.StartsWith(Utilisateur & " "))
        Cliquer(f, "ctrlOuvrir")
    End Sub
End Class
