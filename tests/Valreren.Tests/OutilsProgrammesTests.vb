Imports System.IO
Imports System.Reflection
Imports Valreren.Kernel
Imports Valreren.Skin1

''' <summary>
''' Les commandes du menu Outils et de Développement de la fenêtre principale (programmes et sites, outils de
''' l'utilisateur, couper / copier / coller, grille de données, date d'une version), l'impression de la
''' déclaration 2035, les touches d'aperçu et d'impression et le bouton des info-bulles des écrans. Les programmes
''' lancés sont de petits scripts de ce poste qui notent leurs arguments.
''' </summary>
<Collection("Programme")>
Public Class OutilsProgrammesTests
    Implements IDisposable

    ''' <summary>
    ''' Scripts and their trace files go in a folder under the system temp directory, so nothing
    ''' lands in the program folder.
    ''' </summary>
    Private Shared ReadOnly Scratch As String = Path.Combine(Path.GetTempPath(), "valreren_programmes_tests")

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so the folder is emptied before
    ''' every test and Lancements only sees lines written by that test.
    ''' </summary>
    Public Sub New()
        If Directory.Exists(Scratch) Then Directory.Delete(Scratch, True)
        Directory.CreateDirectory(Scratch)
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test; restoring the delivered base of user 0 undoes the rows
    ''' written to agfout and agfsys6.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Programme.RemettreBaseLivree()
    End Sub

    ''' <summary>Un script exécutable qui ajoute ses arguments, une ligne par lancement, à Chemin.trace.</summary>
    Private Shared Function Script(ByVal Chemin As String) As String
        ' The shell script appends its arguments, joined by spaces, as one line per launch; a
        ' launch with no argument writes an empty line, which is why the calculator expects a
        ' single empty string.
        File.WriteAllText(Chemin, "#!/bin/sh" & vbLf & "echo ""$@"" >> """ & Chemin & ".trace""" & vbLf)
        ' The file is made executable, and the method waits for that before returning, so the
        ' program under test can start it at once.
        Process.Start("chmod", "+x """ & Chemin & """").WaitForExit()
        Return Chemin
    End Function

    ''' <summary>Les lancements notés par le script (le premier attendu cinq secondes au plus, puis un temps pour un second).</summary>
    Private Shared Function Lancements(ByVal Chemin As String) As String()
        ' Polls up to 100 times at 50 ms, which is five seconds at most, for the trace file to
        ' appear.
        For i = 1 To 100
            If File.Exists(Chemin & ".trace") Then Exit For
            Threading.Thread.Sleep(50)
        Next
        ' A further 200 ms lets a second launch append its line; if the trace never appears, the
        ' result is an empty array rather than an exception.
        Threading.Thread.Sleep(200)
        Return If(File.Exists(Chemin & ".trace"), File.ReadAllLines(Chemin & ".trace"), {})
    End Function

    ''' <summary>La fenêtre principale affichée, sans son démarrage (la fixture a déjà chargé l'utilisateur 0).</summary>
    Private Shared Function FenetrePrincipale() As frmMain
        Dim m As New frmMain
        ' Removing the frmMain_Load handler keeps Show from running the startup screens; a
        ' delegate built on the same instance and method compares equal, so the right handler is
        ' removed.
        GetType(Form).GetEvent("Load").RemoveEventHandler(m, [Delegate].CreateDelegate(GetType(EventHandler), m, "frmMain_Load"))
        m.Show()
        Return m
    End Function

    Private Shared Function Menu(ByVal m As frmMain, ByVal Nom As String) As ToolStripMenuItem
        ' Menu items are read as non-public instance properties of frmMain named after the item,
        ' so a window that is never shown can still be driven.
        Return CType(GetType(frmMain).GetProperty(Nom, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m), ToolStripMenuItem)
    End Function

    <Fact>
    Public Sub Les_programmes_et_les_sites_du_menu_Outils_sont_lances_une_fois_par_leur_reglage()
        ' The window is never shown, so its Load does not run and the commands act on user 0,
        ' already loaded by the fixture.
        Dim m As New frmMain
        ' The configured programs are saved so Finally can put them back even when an assertion
        ' fails.
        Dim calc = Params.iSysteme.CalcExe, ouvrir = Params.iSysteme.OuvrirExe
        Try
            Params.iSysteme.CalcExe = Script(Path.Combine(Scratch, "calc"))
            Params.iSysteme.OuvrirExe = Script(Path.Combine(Scratch, "ouvrir"))
            Menu(m, "CalculatriceToolStripMenuItem").PerformClick()
            Assert.Equal({""}, Lancements(Params.iSysteme.CalcExe))
            ' sites et dossiers par le programme qui les ouvre (dans un ordre quelconque), le dossier avec les séparateurs du système
            Menu(m, "AccèsAuSiteWebAg2035ToolStripMenuItem").PerformClick()
            Menu(m, "OuvrirLeDossierDeLutilisateurToolStripMenuItem").PerformClick()
            ' The two launches may finish in either order, so they are sorted before comparing;
            ' the folder is expected as Path.Combine builds it.
            Assert.Equal({Path.Combine(Programme.Dossier, "00"), Params.iSysteme.SiteWeb}, Lancements(Params.iSysteme.OuvrirExe).OrderBy(Function(l) l))

            ' A path with no file behind it makes the command show MsgInvalidCalc instead of
            ' launching anything.
            Params.iSysteme.CalcExe = Path.Combine(Scratch, "absent")
            Assert.Equal({Ressources.LireChaine("MsgInvalidCalc", False)}, Dialogues.Pendant(Sub() Menu(m, "CalculatriceToolStripMenuItem").PerformClick()))
        Finally
            Params.iSysteme.CalcExe = calc : Params.iSysteme.OuvrirExe = ouvrir
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Les_outils_de_l_utilisateur_s_ajoutent_au_menu_Outils_et_lancent_leur_commande()
        Dim outil = Script(Path.Combine(Scratch, "outil"))
        ' OleDb binds ? parameters by position, so the two AddWithValue calls must follow the
        ' order of the values in the statement.
        Dim cmd As New OleDb.OleDbCommand("insert into agfout (LIBELLE, PROGRAMME) values ('Mon outil', ?), ('Outil absent', ?)", Params.iUtilisateur.Base)
        cmd.Parameters.AddWithValue("?", outil & " --rapport")
        cmd.Parameters.AddWithValue("?", Path.Combine(Scratch, "absent"))
        cmd.ExecuteNonQuery()
        Dim m As New frmMain
        Dim outils = Menu(m, "OutilsToolStripMenuItem").DropDownItems
        ' ChargerUtilisateur is non-public and is invoked by reflection with user number 0.
        Dim charger = Sub() GetType(frmMain).GetMethod("ChargerUtilisateur", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, {0})
        Dim n = outils.Count
        charger()
        ' un séparateur et les deux outils ; un second chargement les remplace
        charger()
        ' Two loads add three items, not six, which shows the second load replaces the entries
        ' added by the first.
        Assert.Equal(n + 3, outils.Count)
        outils.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Mon outil").PerformClick()
        ' The text after the program path in PROGRAMME reaches the script as its arguments.
        Assert.Equal({"--rapport"}, Lancements(outil))
        ' A missing program gives Err00033, with %1 replaced by the path that was tried.
        Assert.Equal({Ressources.LireChaine("Err00033", False).Replace("%1", Path.Combine(Scratch, "absent"))},
                     Dialogues.Pendant(Sub() outils.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Outil absent").PerformClick()))
        m.Dispose()
    End Sub

    <Fact>
    Public Sub L_impression_de_la_declaration_2035_lance_son_programme_avec_le_dossier_de_l_utilisateur_et_l_annee()
        Dim annee = Params.iSysteme.Version.ExerciceDeclaration2035
        ' In VB, & binds looser than -, so annee - 1 is computed before concatenation: for 2025
        ' this gives ed2025n.exe and ed2024n.exe.
        Dim edition = Path.Combine(Programme.Dossier, "ed" & annee & "n.exe"), precedent = Path.Combine(Programme.Dossier, "ed" & annee - 1 & "n.exe")
        Dim m As New frmMain
        Dim imprimer = Sub() Menu(m, "ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem").PerformClick()
        Try
            ' With neither program present, only Err00052 is shown.
            Assert.Equal({Ressources.LireChaine("Err00052", False)}, Dialogues.Pendant(imprimer))
            ' seul le programme de l'année précédente : il est lancé, après un message
            Script(precedent)
            Assert.Equal({Ressources.LireChaine("Msg000076", False).Replace("%ANNEE1", annee).Replace("%ANNEE2", annee - 1)}, Dialogues.Pendant(imprimer))
            ' The script echoes the user folder with its trailing backslash, then the year of the
            ' program that was found.
            Assert.Equal({"00\ " & annee - 1}, Lancements(precedent))
            Script(edition)
            ' When this year's program exists, it is launched with no message, even though last
            ' year's is still present.
            Assert.Empty(Dialogues.Pendant(imprimer))
            Assert.Equal({"00\ " & annee}, Lancements(edition))
        Finally
            ' These files sit in the program folder, not in the scratch folder, so they are
            ' deleted here.
            For Each f In {edition, precedent, edition & ".trace", precedent & ".trace"}
                File.Delete(f)
            Next
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Couper_copier_coller_portent_sur_la_zone_de_saisie_ou_la_grille_de_l_ecran_actif()
        ' The previous MainForm is kept so Finally can restore it after the test points it at this
        ' window.
        Dim m = FenetrePrincipale(), principale = Params.iSysteme.MainForm
        Dim recherche As New frmRechercheEcritures(OutilsCompta.eEcritures.Brouillard) With {.MdiParent = m}
        Dim brouillard As New frmBrouillardDepenses(OutilsCompta.eEcritures.Brouillard) With {.MdiParent = m}
        Try
            Params.iSysteme.MainForm = m
            recherche.Show()
            ' la zone de saisie d'un contrôle de l'écran
            Dim zone = Ecrans.Zone(Of TextBox)(Ecrans.Zone(Of ctrlSaisie)(recherche, "cLIB"), "Saisie")
            zone.Text = "Martin Paul"
            zone.Focus()
            ' Selecting 7 characters takes "Martin " with its space; cutting leaves "Paul", and
            ' pasting at position 4 appends it, giving "PaulMartin ".
            zone.Select(0, 7)
            Menu(m, "CopierToolStripMenuItem").PerformClick()
            Assert.Equal("Martin ", Clipboard.GetText())
            Menu(m, "CouperToolStripMenuItem").PerformClick()
            Assert.Equal("Paul", zone.Text)
            zone.Select(4, 0)
            Menu(m, "CollerToolStripMenuItem").PerformClick()
            Assert.Equal("PaulMartin ", zone.Text)
            ' d'une grille on copie les cellules choisies
            brouillard.Show()
            Dim grille = Ecrans.Zone(Of DataGridView)(brouillard, "dg")
            ' Making the grid the active control sends Copy to it; with only cell (0,1) selected,
            ' the clipboard holds that one value.
            brouillard.ActiveControl = grille
            grille.ClearSelection()
            grille.Rows(0).Cells(1).Selected = True
            Menu(m, "CopierToolStripMenuItem").PerformClick()
            Assert.Equal(CStr(grille.Rows(0).Cells(1).Value), Clipboard.GetText())
        Finally
            Params.iSysteme.MainForm = principale
            recherche.Close()
            brouillard.Close()
            m.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub La_grille_de_donnees_enregistre_et_reinitialise_la_disposition_des_colonnes()
        Dim m = FenetrePrincipale()
        Dim f As New frmBrouillardDepenses(OutilsCompta.eEcritures.Brouillard) With {.MdiParent = m}
        f.Show()
        Dim grille = Zone(Of DataGridView)(f, "dg")
        ' The saved layout is read from agfsys6 under key ECR and the grid parent's name plus
        ' _ColWidth; it is comma separated, so index 1 is the second column.
        Dim largeurs = Function() CStr(Params.LireParametre(Params.iUtilisateur.Base, "agfsys6", "ECR", grille.Parent.Name & "_ColWidth", Params.TypeParametre.Texte))
        Dim cliquer = Function(Nom As String) Dialogues.Pendant(Sub() Menu(m, Nom).PerformClick())
        grille.Columns(1).Width = 123
        Assert.Equal({Ressources.LireChaine("Msg000086", False).Replace("%ECRAN", grille.Parent.Text)}, cliquer("EnregistrerLaTailleEtLaPositionDesColonnesToolStripMenuItem1"))
        Assert.Equal("123", largeurs().Split(","c)(1))
        Assert.Equal({Ressources.LireChaine("Msg000087", False).Replace("%ECRAN", grille.Parent.Text)}, cliquer("RéinitialiserLaTailleEtLaPositionDesColonnesToolStripMenuItem1"))
        ' After a reset, the stored layout reads as an empty string.
        Assert.Equal("", largeurs())
        ' toutes les grilles, après confirmation
        cliquer("EnregistrerLaTailleEtLaPositionDesColonnesToolStripMenuItem1")
        ' Saving first ensures an ECR row exists; the confirmation, Msg000088, then removes every
        ' ECR row, so the count is zero.
        Assert.Equal({Ressources.LireChaine("Msg000088", False)}, cliquer("RéinitialiserToutesLesGrillesDeDonnéesToolStripMenuItem"))
        Assert.Equal(0, OutilsBD.CompterElements("select * from agfsys6 where CLE = 'ECR'", Params.iUtilisateur.Base))
        f.Close()
        m.Dispose()
    End Sub

    <Fact>
    Public Sub La_date_d_une_version_est_calculee_depuis_son_numero()
        Dim m As New frmMain
        Dim saisir = Function(Reponse As String)
                         ' la boîte de saisie (une forme avec une zone de texte) reçoit la réponse et se valide
                         Return Dialogues.Pendant(Sub() Dialogues.Fenetres(Sub() Menu(m, "CalculerUneDateEnFonctionDuNDeVersionToolStripMenuItem").PerformClick(),
                                                                           Sub(b)
                                                                               ' The callback runs for each window that opens; the
                                                                               ' final message box has no text box and is left to
                                                                               ' Dialogues.
                                                                               If Not b.Controls.OfType(Of TextBox).Any() Then Return
                                                                               ' Nothing leaves the proposed text in place, which
                                                                               ' lets the default value be checked.
                                                                               If Reponse IsNot Nothing Then b.Controls.OfType(Of TextBox).Single().Text = Reponse
                                                                               CType(b.AcceptButton, Button).PerformClick()
                                                                           End Sub))
                     End Function
        ' 9 511 jours après le 01/01/2000, et 3 600 pas de deux secondes
        Assert.Equal({"Date de la version [9511.3600] : 15/01/2026 02:00:00"}, saisir("7.3.9511.3600"))
        ' A number with no dotted parts is refused with the same message as any bad input.
        Assert.Equal({"N° de version invalide."}, saisir("9511"))
        ' des lettres O tapées pour des zéros
        Assert.Equal({"N° de version invalide."}, saisir("7.3.9511.36OO"))
        ' proposé : le numéro du programme
        Dim v = FileVersionInfo.GetVersionInfo(Params.iSysteme.ExecutableAg)
        ' The proposed value is built from the build and private parts of the executable's
        ' version.
        Assert.StartsWith("Date de la version [" & v.ProductBuildPart & "." & v.ProductPrivatePart & "] : ", saisir(Nothing).Single())
        m.Dispose()
    End Sub

    <Fact>
    Public Sub Les_touches_d_apercu_et_d_impression_d_un_ecran_de_selection_lancent_l_etat()
        Dim f As New frmEditionSelectionDates(frmEditionSelectionDates.eMode.ControleDepenses, "rptLib00003")
        f.Show()
        ' les états ouverts (en modal) et leur mode ; l'aperçu est fermé aussitôt, l'état à imprimer se ferme
        ' après la boîte d'impression (annulée) ou le message qui dit l'absence d'imprimante
        Dim etats As New List(Of Form), modes As New List(Of String)
        Dim Traiter = Sub(e As Form)
                          ' Only report forms carry m_ModeImpression; print dialogs and messages
                          ' do not, and they are cancelled.
                          Dim mode = e.GetType().GetField("m_ModeImpression", BindingFlags.NonPublic Or BindingFlags.Instance)
                          ' A form is recorded only once, because the callback can run for it more
                          ' than once.
                          If mode IsNot Nothing And Not etats.Contains(e) Then
                              etats.Add(e)
                              modes.Add(mode.GetValue(e).ToString())
                          End If
                          ' A preview is cancelled at once, while a print form is left to close
                          ' itself after its own dialog.
                          If mode Is Nothing OrElse mode.GetValue(e) = OutilsReport.eModeImpression.Apercu Then e.DialogResult = DialogResult.Cancel
                      End Sub
        ' une touche comme Windows Forms la traite, venue de l'écran
        Dim touche = Sub(k As Keys) GetType(Control).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Message.Create(f.Handle, &H100, New IntPtr(CInt(k)), IntPtr.Zero), k})
        Try
            Dialogues.Pendant(Sub() Dialogues.Fenetres(Sub()
                                                           For Each k In {Keys.Control Or Keys.P, Keys.F6, Keys.Control Or Keys.I, Keys.F7}
                                                               touche(k)
                                                           Next
                                                       End Sub, Traiter))
            Assert.Equal({"Apercu", "Apercu", "Impression", "Impression"}, modes)
            ' dates inversées : les boutons sont éteints, les touches ne font rien
            Zone(Of ctrlDate)(f, "DateDeb").agDateValue = New Date(Params.iUtilisateur.ExerciceEC + 1, 1, 1)
            ' VerifierSaisie is called again so the inverted dates turn the buttons off before the
            ' key is sent.
            f.GetType().GetMethod("VerifierSaisie", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
            Dialogues.Fenetres(Sub() touche(Keys.F6), Traiter)
            ' The count stays at four, so F6 opened no report.
            Assert.Equal(4, modes.Count)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Le_bouton_des_info_bulles_les_allume_ou_les_eteint_et_les_ecrans_suivants_le_suivent()
        ' The tooltip setting is shared by all screens, so it is saved and restored in Finally.
        Dim avant = Params.iEcran.ToolTips
        Dim f As New frmEditionSelectionDates(frmEditionSelectionDates.eMode.ControleDepenses, "rptLib00003")
        f.Show()
        ' ToolTip1 is non-public and is read by reflection to get its Active flag.
        Dim infobulles = Function(e As Form) CType(e.GetType().GetProperty("ToolTip1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(e), ToolTip).Active
        Try
            Assert.Equal(avant, infobulles(f))
            Zone(Of Button)(f, "btnTooltip").PerformClick()
            Assert.Equal(Not avant, Params.iEcran.ToolTips)
            Assert.Equal(Not avant, infobulles(f))
            ' A screen created after the toggle takes its state from the shared setting, not from
            ' the first screen.
            Dim suivant As New frmEditionSelectionDates(frmEditionSelectionDates.eMode.ControleRecettes, "rptLib00004")
            suivant.Show()
            Assert.Equal(Not avant, infobulles(suivant))
            suivant.Close()
        Finally
            Params.iEcran.ToolTips = avant
            f.Close()
        End Try
    End Sub

End Class
