Imports System.ComponentModel
Imports Valreren.Kernel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Démarrage et fermeture"

    ''' <summary>
    ''' Démarrage : paramètres système, chaînes, bases système, fond d'écran, choix de l'utilisateur.
    ''' Sans utilisateur chargé (abandon), le programme se termine.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        iParametresUI.FenetrePrincipale = Me
        iParametresUI.BarreDeStatus = StatusBar1
        Params.iSysteme.MainForm = Me

        If Not Params.ChargerParametresSysteme() OrElse Not Ressources.ChargerChaines() OrElse Not Params.OuvrirBasesSysteme() Then
            Close()
            Exit Sub
        End If

        Me.Text = uiMain.TitrePrincipal()
        m_Fond = New frmFondMain
        m_Fond.MdiParent = Me
        m_Fond.Show()
        PositionnerEvenementsMenus()

        ChoisirUtilisateur(False)
        If Params.iUtilisateur.Numero = -1 Then
            Close()
            Exit Sub
        End If

        ' Position et taille de la fenêtre enregistrées pour l'utilisateur
        If Params.iEcran.EtatPrincipal = FormWindowState.Maximized Then
            WindowState = FormWindowState.Maximized
        ElseIf Params.iEcran.TaillePrincipal.Width >= MIN_WIDTH And Params.iEcran.TaillePrincipal.Height >= MIN_HEIGHT Then
            StartPosition = FormStartPosition.Manual
            Bounds = New Rectangle(Params.iEcran.PositionPrincipal, Params.iEcran.TaillePrincipal)
        End If
        ActualiserEcran()
        OutilsCompta.check_obligations_legales(False)
        If FISImaj2.VerifierEtInstallerMAJ() Then Close()
    End Sub

    ''' <summary>
    ''' A la première demande de fermeture, la sauvegarde est proposée (sauf si l'utilisateur l'a
    ''' refusée dans ses paramètres) ; ensuite les paramètres de l'utilisateur et la position de la
    ''' fenêtre sont enregistrés.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        If Params.iUtilisateur.Numero = -1 Then Exit Sub
        If Not m_SauvegardeProposee And Not Params.iUtilisateur.NePasProposerSauvegarde And Not Params.iUtilisateur.ModeArchive Then
            m_SauvegardeProposee = True
            e.Cancel = True
            Sauvegarder()
            Exit Sub
        End If
        Params.SauverParametresUtilisateur(Me)
        OutilsEcran.SauverDernierUtilisateurOuvert()
    End Sub

    ''' <summary>Echap ferme l'écran actif quand le paramètre "Quitter sur Echap" est coché.</summary>
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape And Params.iEcran.QuitterSurEsc Then
            If ActiveMdiChild IsNot Nothing AndAlso ActiveMdiChild IsNot m_Fond Then
                ActiveMdiChild.Close()
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        If WindowState = FormWindowState.Minimized Then Exit Sub
        If m_Fond IsNot Nothing Then m_Fond.DefinirTaille()
    End Sub

    ''' <summary>Les écrans ouverts ou fermés changent les menus et la barre d'outils actifs.</summary>
    Private Sub frmMain_MdiChildActivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MdiChildActivate
        If Params.iUtilisateur.Numero <> -1 Then PositionnerMenusEtOutils()
    End Sub

    ''' <summary>Voyants majuscules et pavé numérique de la barre d'état.</summary>
    Private Sub TimerLocks_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerLocks.Tick
        StatusBarPanel2.Text = IIf(uiMain.LireLock(Keys.CapsLock), "MAJ", "")
        StatusBarPanel3.Text = IIf(uiMain.LireLock(Keys.NumLock), "NUM", "")
    End Sub

    ''' <summary>Titre, fond d'écran, menus et barre d'outils selon l'utilisateur et l'exercice chargés.</summary>
    Public Sub ActualiserEcran()
        Me.Text = uiMain.TitrePrincipal()
        ' le texte des boutons de la barre d'outils selon le paramètre de l'utilisateur
        For Each Bouton As ToolStripItem In ToolStrip1.Items
            Bouton.DisplayStyle = IIf(Params.iEcran.TexteSurBarreOutils, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Image)
        Next
        If m_Fond IsNot Nothing Then
            m_Fond.DefinirTaille()
            m_Fond.Rafraichir()
        End If
        PositionnerMenusEtOutils()
    End Sub

    ''' <summary>Recharge l'utilisateur courant (après une importation qui a remplacé ses données).</summary>
    Public Sub RechargerUtilisateur()
        If Params.ChargerParametresUtilisateur(Params.iUtilisateur.Numero, 0) Then ActualiserEcran()
    End Sub

    ''' <summary>Ouvre un écran dans la fenêtre principale ; sa fermeture rend les menus.</summary>
    Private Sub OuvrirEcran(ByVal frm As Form)
        Try
            AddHandler frm.FormClosed, AddressOf AllFormClosed
            frm.MdiParent = Me
            frm.Show()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

#End Region

#Region "Menus Utilisateur, Quitter, Le saviez-vous"

    Private Sub ChoixDeLutilisateurToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChoixDeLutilisateurToolStripMenuItem.Click
        ChoisirUtilisateur(True)
        ActualiserEcran()
    End Sub

    Private Sub QuitterAg2035ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles QuitterAg2035ToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub LeSaviezvousToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LeSaviezvousToolStripMenuItem.Click
        Dim frm As New frmLSV(frmLSV.MODE.ModeAvecCheckbox)
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub

#End Region

#Region "Sauvegarde et échanges"

    Private Sub SauvegardeDesDonnéesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SauvegardeDesDonnéesToolStripMenuItem.Click
        Sauvegarder()
    End Sub

    Private Sub RestaurationDesDonnéesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RestaurationDesDonnéesToolStripMenuItem.Click
        Restaurer()
    End Sub

    Private Sub ExportationDesTablesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportationDesTablesToolStripMenuItem.Click
        OutilsSauvegardeEtExport.ExportationDesTables()
        ' la fenêtre d'attente fermée, les menus sont rendus
        PositionnerMenusEtOutils()
    End Sub

    Private Sub ImportationDesTablesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImportationDesTablesToolStripMenuItem.Click
        ' les paramètres de l'utilisateur viennent des tables importées
        If OutilsSauvegardeEtExport.ImportationDesTables() Then RechargerUtilisateur()
        PositionnerMenusEtOutils()
    End Sub

    Private Sub ExportationDesÉcrituresToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportationDesÉcrituresToolStripMenuItem.Click
        OuvrirEcran(New frmExportation)
    End Sub

    Private Sub ImportationDesÉcrituresToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImportationDesÉcrituresToolStripMenuItem.Click
        If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") Then Exit Sub
        OuvrirEcran(New frmImportation)
    End Sub

    Private Sub ChargementDuneBaseUTILISATEURValreren5xToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChargementDuneBaseUTILISATEURValreren5xToolStripMenuItem.Click
        ChargerBaseFoxpro(frmChargementFoxpro.MODE.BaseUtilisateur)
    End Sub

    Private Sub ChargementDuneBaseSYSTEMEValreren5xToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChargementDuneBaseSYSTEMEValreren5xToolStripMenuItem.Click
        ChargerBaseFoxpro(frmChargementFoxpro.MODE.BaseSysteme)
    End Sub

    Private Sub ChargementDuneBaseTEMPORAIREValreren5xToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChargementDuneBaseTEMPORAIREValreren5xToolStripMenuItem.Click
        ChargerBaseFoxpro(frmChargementFoxpro.MODE.BaseTemporaire)
    End Sub

    ''' <summary>Charge les tables .DBF de l'ancienne version dans une base ; l'utilisateur est rechargé après sa base.</summary>
    Private Sub ChargerBaseFoxpro(ByVal Mode As frmChargementFoxpro.MODE)
        Using Frm As New frmChargementFoxpro(Mode)
            If Frm.ShowDialog(Me) = DialogResult.OK And Mode = frmChargementFoxpro.MODE.BaseUtilisateur Then RechargerUtilisateur()
        End Using
    End Sub

#End Region

#Region "Editions"

    ' Les éditions dont l'écran de sélection ou l'état existe ; « Cumul des actes par type d'acte »
    ' n'a pas d'état : la fenêtre des totaux le montre et l'imprime.

    Private Sub BalanceDetrésorerieToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BalanceDetrésorerieToolStripMenuItem.Click
        SaisieMdpPersonnel(Ressources.LireChaine("Titre00097", False))
        If Params.iUtilisateur.MdpPersoOK Then OuvrirEcran(New frmBalanceDeTresorerie)
    End Sub

    Private Sub DescomptesNomenclatureToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DescomptesNomenclatureToolStripMenuItem.Click
        SaisieMdpPersonnel(Ressources.LireChaine("rptTitre00010", False))
        If Params.iUtilisateur.MdpPersoOK Then OuvrirEcran(New frmEditionSelectionDates(frmEditionSelectionDates.eMode.AnalyseComptes, "rptTitre00010"))
    End Sub

    Private Sub Desrubriques2035ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Desrubriques2035ToolStripMenuItem.Click
        SaisieMdpPersonnel(Ressources.LireChaine("rptTitre00011", False))
        If Params.iUtilisateur.MdpPersoOK Then OuvrirEcran(New frmEditionSelectionDates(frmEditionSelectionDates.eMode.AnalyseRubriques, "rptTitre00011"))
    End Sub

    Private Sub CumulDesActesParCompteDeTrésorerieToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CumulDesActesParCompteDeTrésorerieToolStripMenuItem.Click
        OuvrirEcran(New frmEditionSelectionDates(frmEditionSelectionDates.eMode.CumulActesParCompte, "rptTitre00014"))
    End Sub

    Private Sub CumulDesActesPartypeDacteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CumulDesActesPartypeDacteToolStripMenuItem.Click
        OuvrirEcran(New frmEditionSelectionDates(frmEditionSelectionDates.eMode.CumulActesParType, "rptTitre00013"))
    End Sub

    Private Sub ListeDesActesParTypeDacteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListeDesActesParTypeDacteToolStripMenuItem.Click
        OuvrirEcran(New frmEditionSelectionDates(frmEditionSelectionDates.eMode.ListeActesParType, "rptTitre00026"))
    End Sub

    Private Sub TableauAnnuelParCompteDeTrésorerieToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TableauAnnuelParCompteDeTrésorerieToolStripMenuItem.Click
        OuvrirEcran(New frmEditionSelectionAnnee(frmEditionSelectionAnnee.eMode.TableauAnnuelParCompte, "Titre00112", frmEditionSelectionAnnee.eModeDate.ExEnCoursEtExArchives))
    End Sub

    Private Sub TableauAnnuelDesCumulsDactesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TableauAnnuelDesCumulsDactesToolStripMenuItem.Click
        OuvrirEcran(New frmEditionSelectionAnnee(frmEditionSelectionAnnee.eMode.TableauAnnuelCumulsActes, "Titre00113", frmEditionSelectionAnnee.eModeDate.ExEnCoursEtExArchives))
    End Sub

    Private Sub TableauAnnuelDesCumulsDecoefficientsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TableauAnnuelDesCumulsDecoefficientsToolStripMenuItem.Click
        OuvrirEcran(New frmEditionSelectionAnnee(frmEditionSelectionAnnee.eMode.TableauAnnuelCumulsCoeff, "Titre00114", frmEditionSelectionAnnee.eModeDate.ExEnCoursEtExArchives))
    End Sub

    Private Sub ListeDesImmobilisationsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListeDesImmobilisationsToolStripMenuItem.Click
        Dim frm As New frmEdition(frmEdition.eMode.ListeFichesImmo, Nothing)
        AddHandler frm.FormClosed, AddressOf AllFormClosed
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub DesdépensesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DesdépensesToolStripMenuItem.Click
        OuvrirEcran(New frmEditionSelectionDates(frmEditionSelectionDates.eMode.ControleDepenses, "rptLib00003"))
    End Sub

    Private Sub DesAutresrecettesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DesAutresrecettesToolStripMenuItem.Click
        OuvrirEcran(New frmEditionSelectionDates(frmEditionSelectionDates.eMode.ControleRecettes, "rptLib00004"))
    End Sub

    Private Sub DesactesMédicauxToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DesactesMédicauxToolStripMenuItem.Click
        OuvrirEcran(New frmEditionSelectionDates(frmEditionSelectionDates.eMode.ControleActes, "rptLib00006"))
    End Sub

    ''' <summary>Ouvre un écran de sélection dans la fenêtre principale, comme les autres éditions.</summary>
#End Region

#Region "Programmes extérieurs"

    Private Sub TéléchargementFormulaire2035DesRevenus2004ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TéléchargementFormulaire2035DesRevenus2004ToolStripMenuItem.Click
        OutilsCompta.TelechargementDeclaration2035()
        ' la fenêtre d'attente fermée, les menus sont rendus
        PositionnerMenusEtOutils()
    End Sub

    Private Sub ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem.Click
        OutilsCompta.EditionDeclaration2035()
    End Sub

    Private Sub PanneauDeConfigurationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PanneauDeConfigurationToolStripMenuItem.Click
        Outils.OuvrirControlPanel()
    End Sub

    Private Sub CommandesMSDOSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CommandesMSDOSToolStripMenuItem.Click
        Outils.OuvrirCMD()
    End Sub

    Private Sub AccèsAuSiteWebAg2035ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AccèsAuSiteWebAg2035ToolStripMenuItem.Click
        Try
            'lancement du browser
            Outils.OuvrirURL(Params.iSysteme.SiteWeb)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Aide ▸ Index : le fichier d'aide nommé par Fichiers.Aide ; s'il manque, le message le nomme.</summary>
    Private Sub IndexToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IndexToolStripMenuItem.Click
        If IO.File.Exists(Params.iSysteme.FichierAide) Then
            Help.ShowHelp(Me, Params.iSysteme.FichierAide)
        Else
            OutilsEcran.MessageErreur("MsgErreur", "", "", Ressources.LireChaine("Err00091", False).Replace("%FILE%", Params.iSysteme.FichierAide))
        End If
    End Sub

#End Region

#Region "Tables"

    Private Sub ReconstitutionDuFichierpatientToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ReconstitutionDuFichierpatientToolStripMenuItem.Click
        If OutilsEcran.Confirmer("", "MsgAttention", "Le fichier des patients va être reconstitué à partir des noms portés par les actes." & vbCrLf & "Voulez-vous continuer ?", "") <> MsgBoxResult.Yes Then Exit Sub
        Try
            Dim n As Integer = frmListePatients.ReconstituerFichier()
            OutilsEcran.MessageInformation("Titre00080", "", "", "Reconstitution terminée : " & n & " patient(s) ajouté(s) au fichier.")
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    Private Sub FichesDimmobilisationsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FichesDimmobilisationsToolStripMenuItem.Click
        OuvrirEcran(New frmFichesImmobilisations)
    End Sub

    Private Sub ComptesDeTrésorerieToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ComptesDeTrésorerieToolStripMenuItem.Click
        OuvrirEcran(New frmCompteTresorerie)
    End Sub

    Private Sub EcriturestypesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EcriturestypesToolStripMenuItem.Click
        OuvrirEcran(New frmEcritureType)
    End Sub

    ''' <summary>
    ''' Tables sans écran propre : l'éditeur de tables du programme sur la table de l'utilisateur (le plan comptable
    ''' AGFPLC, les formats AGFPAR ; les codes des actes, des tiers payants, des références et des banques sont des
    ''' lignes de la table des paramètres AGFSYS), après l'avertissement qui le précède ailleurs.
    ''' </summary>
    Private Sub TablesParEditeur_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NomenclaturecomptableToolStripMenuItem.Click, CodesactesMédicauxToolStripMenuItem.Click,
        TypesDeTierspayantToolStripMenuItem.Click, CodesréférencesToolStripMenuItem.Click, CodesbanquesÉmettricesToolStripMenuItem.Click, FichiersDimportExportToolStripMenuItem.Click
        Dim table As String = "AGFSYS"
        If sender Is NomenclaturecomptableToolStripMenuItem Then table = "AGFPLC"
        If sender Is FichiersDimportExportToolStripMenuItem Then table = "AGFPAR"
        If OutilsEcran.Confirmer("", "MsgAttention", "", "Msg000127", MsgBoxStyle.Critical + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Dim frm As New frmMaintenanceModifTable(Params.iUtilisateur.Base, Params.iUtilisateur.CheminBase, table)
        ' les comptes de trésorerie (lignes MOD) ont pu changer
        AddHandler frm.FormClosed, Sub() Params.ChargerComptesTresorerieUtilisateur(Params.iUtilisateur.Base)
        OuvrirEcran(frm)
    End Sub

#End Region

#Region "Clôture, paramètres, outils"

    Private Sub ClôtureAnnuelleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClôtureAnnuelleToolStripMenuItem.Click
        Try
            Dim myF As New frmCloture
            myF.MdiParent = Me
            AddHandler myF.FormClosed, AddressOf AllFormClosed
            ' la clôture change l'exercice en cours (titre, libellé) et la liste des archives
            AddHandler myF.FormClosed, Sub() ActualiserEcran()
            myF.Show()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>L'écran des paramètres montre les mots de passe : le mot de passe personnel le protège.</summary>
    Private Sub ParamètresUtilisateurToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ParamètresUtilisateurToolStripMenuItem.Click
        SaisieMdpPersonnel(ParamètresUtilisateurToolStripMenuItem.Text.Replace("&", ""))
        If Not Params.iUtilisateur.MdpPersoOK Then Exit Sub
        Dim myF As New frmParametres
        AddHandler myF.FormClosed, AddressOf AllFormClosed
        myF.ShowDialog(Me)
        myF.Dispose()
    End Sub

    ''' <summary>Le code du technicien ouvre l'éditeur des tables de l'utilisateur ou débloque les soldes de trésorerie.</summary>
    Private Sub TélémaintenanceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TélémaintenanceToolStripMenuItem.Click
        Dim myF As New frmMaintenance
        myF.ShowDialog(Me)
        Select Case myF.agResultat
            Case frmMaintenance.eResult.ModificationTables
                Dim f As New frmMaintenanceModifTable(Params.iUtilisateur.Base, IIf(Params.iUtilisateur.ModeArchive, Params.iUtilisateur.CheminBaseArchive, Params.iUtilisateur.CheminBase))
                f.ShowDialog(Me)
                f.Dispose()
            Case frmMaintenance.eResult.DeblocageSoldes
                OutilsCompta.DeblocageDesSoldes()
        End Select
        myF.Dispose()
    End Sub

    ''' <summary>Couper, copier, coller dans la zone de saisie active de l'écran actif ; d'une grille, on copie les cellules choisies.</summary>
    Private Sub CouperCopierColler_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CouperToolStripMenuItem.Click, CopierToolStripMenuItem.Click, CollerToolStripMenuItem.Click
        Dim ctrl As Control = OutilsEcran.ChercherControlePourCopierCouperColler()
        If TypeOf ctrl Is TextBox Then
            With DirectCast(ctrl, TextBox)
                If sender Is CouperToolStripMenuItem Then .Cut()
                If sender Is CopierToolStripMenuItem Then .Copy()
                If sender Is CollerToolStripMenuItem Then .Paste()
            End With
        ElseIf TypeOf ctrl Is DataGridView And sender Is CopierToolStripMenuItem Then
            Dim contenu As DataObject = DirectCast(ctrl, DataGridView).GetClipboardContent()
            If contenu IsNot Nothing Then Clipboard.SetDataObject(contenu)
        End If
    End Sub

    ''' <summary>La grille de l'écran actif (Outils ▸ Grille de données) : celle qui a le focus, sinon la première affichée.</summary>
    Public Function ChercherDataGridView() As Control
        If ActiveMdiChild Is Nothing Then Return Nothing
        If TypeOf ActiveMdiChild.ActiveControl Is DataGridView Then Return ActiveMdiChild.ActiveControl
        Return ChercherGrille(ActiveMdiChild)
    End Function

    Private Function ChercherGrille(ByVal conteneur As Control) As Control
        For Each c As Control In conteneur.Controls
            If TypeOf c Is DataGridView And c.Visible Then Return c
            Dim g As Control = ChercherGrille(c)
            If g IsNot Nothing Then Return g
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Un écran ouvert désactive les menus (PositionnerMenusEtOutils), mais les commandes de la grille
    ''' portent sur l'écran actif : elles sont activées dès qu'il affiche une grille.
    ''' </summary>
    Private Sub OutilsToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles OutilsToolStripMenuItem.DropDownOpening
        If ChercherDataGridView() Is Nothing Then Exit Sub
        GrilleDeDonnéesToolStripMenuItem.Enabled = True
        EnregistrerLaTailleEtLaPositionDesColonnesToolStripMenuItem1.Enabled = True
        RéinitialiserLaTailleEtLaPositionDesColonnesToolStripMenuItem1.Enabled = True
    End Sub

#End Region

#Region "Barre d'outils"

    ''' <summary>
    ''' Travail d'un bouton de la barre d'outils ou d'une entrée de ses menus déroulants, désigné par
    ''' son libellé : le menu qui fait ce travail est exécuté (mêmes contrôles, même écran), ou, pour les
    ''' saisies d'une écriture qui n'ont pas de menu, l'écran de saisie est ouvert.
    ''' </summary>
    Public Sub ExecuterBarreOutils(ByVal Action As String, ByVal frm As Form)
        Dim Menu As ToolStripMenuItem = Nothing
        Select Case Action
            Case "Dépenses", "Dép." : Menu = DépensesToolStripMenuItem
            Case "Actes", "Act." : Menu = ActesMédicauxToolStripMenuItem
            Case "Recettes", "Rec." : Menu = AutresrecettesToolStripMenuItem
            Case "Vir." : Menu = VirementsinternesToolStripMenuItem
            Case "Trans." : Menu = TransfertsDeCompteÀCompteToolStripMenuItem
            Case "Rem." : Menu = ChèquesEtCartesBancairesToolStripMenuItem
            Case "Dépots" : Menu = EspècesToolStripMenuItem
            Case "T.P." : Menu = SuiviEttraitementToolStripMenuItem
            Case SuiviEtTraitementNOEMIEToolStripMenuItem1.Text : Menu = SuiviEtTraitementNOEMIEToolStripMenuItem
            Case "Valid." : Menu = ValidationDuBrouillardToolStripMenuItem
            Case "Point." : Menu = PointageCaisseEtBanquesToolStripMenuItem
            Case "Inter." : Menu = InterrogationParcompteToolStripMenuItem
            Case "Rech." : Menu = RechercheDécrituresToolStripMenuItem
            Case "Ed2035" : Menu = ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem
            Case "Pat." : Menu = FichierDesPatientsToolStripMenuItem
            Case "Immos" : Menu = FichesDimmobilisationsToolStripMenuItem
            Case "Util." : Menu = ChoixDeLutilisateurToolStripMenuItem
            Case "Param." : Menu = ParamètresUtilisateurToolStripMenuItem
            Case "Réorg." : Menu = RéorganisationDesfichiersToolStripMenuItem
            Case "Sauv." : Menu = SauvegardeDesDonnéesToolStripMenuItem
            Case "Rest." : Menu = RestaurationDesDonnéesToolStripMenuItem
            Case "Imp." : Menu = ImportationDesÉcrituresToolStripMenuItem
            Case "Exp." : Menu = ExportationDesÉcrituresToolStripMenuItem
            Case "Aide" : Menu = IndexToolStripMenuItem
            Case "Quitter" : Menu = QuitterAg2035ToolStripMenuItem
            Case AjouterUneDépenseToolStripMenuItem.Text, SaisieDuneRecetteToolStripMenuItem.Text,
                 AjouterUnActeMédicalToolStripMenuItem.Text, SaisieEnGrappeDesActesMédicauxToolStripMenuItem.Text
                ' saisie d'une écriture, comme depuis les brouillards
                If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") Then Exit Sub
                Dim f As Form
                If Action = AjouterUneDépenseToolStripMenuItem.Text Then
                    f = New frmSaisieDepensesRecettes(frmSaisieDepensesRecettes.eMODE.Depenses, OutilsSaisie.DateParDefaut("D"), 0, -1)
                ElseIf Action = SaisieDuneRecetteToolStripMenuItem.Text Then
                    f = New frmSaisieDepensesRecettes(frmSaisieDepensesRecettes.eMODE.Recettes, OutilsSaisie.DateParDefaut("R"), 0, -1)
                Else
                    f = New frmSaisieActes(OutilsSaisie.DateParDefaut("A"), 0, -1, Action = SaisieEnGrappeDesActesMédicauxToolStripMenuItem.Text)
                End If
                OuvrirEcran(f)
        End Select
        If Menu IsNot Nothing Then
            Menu.PerformClick()
            ' un écran ouvert depuis la barre d'outils ne rouvre pas de menu en se fermant
            SauverDernierMenu(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Le fond reste derrière les écrans : sous Mono, l'écran qui se réaffiche à la fin d'une saisie
    ''' (Visible = True) resterait caché par le fond, activé à la fermeture de l'écran de saisie. Le panneau
    ''' PanelFond reste lui aussi derrière la zone des écrans.
    ''' </summary>
    Private Sub GarderFondDerriere(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MdiChildActivate
        If m_Fond IsNot Nothing Then m_Fond.SendToBack()
        PanelFond.SendToBack()
    End Sub

#End Region

End Class
