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
            Bounds = New Rectangle(Params.iEcran.PositionPrincipal, Params.iEcran.TaillePrincipal)
        End If
        ActualiserEcran()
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
                f.MdiParent = Me
                AddHandler f.FormClosed, AddressOf AllFormClosed
                f.Show()
        End Select
        If Menu IsNot Nothing Then
            Menu.PerformClick()
            ' un écran ouvert depuis la barre d'outils ne rouvre pas de menu en se fermant
            SauverDernierMenu(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Le fond reste derrière les écrans : sous Mono, l'écran qui se réaffiche à la fin d'une saisie
    ''' (Visible = True) resterait caché par le fond, activé à la fermeture de l'écran de saisie.
    ''' </summary>
    Private Sub GarderFondDerriere(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MdiChildActivate
        If m_Fond IsNot Nothing Then m_Fond.SendToBack()
    End Sub

#End Region

    ' DECLARATIONS PROVISOIRES (compilation)
    Public Function ChercherDataGridView() As Control
        Return Nothing
    End Function

End Class
