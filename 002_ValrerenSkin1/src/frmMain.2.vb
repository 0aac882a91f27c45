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
        OutilsCompta.check_obligations_legales(False)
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
    End Sub

    ''' <summary>Le code du technicien ouvre l'éditeur des tables de l'utilisateur ou débloque les soldes de trésorerie.</summary>
    Private Sub TélémaintenanceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TélémaintenanceToolStripMenuItem.Click
        Dim myF As New frmMaintenance
        myF.ShowDialog(Me)
        Select Case myF.agResultat
            Case frmMaintenance.eResult.ModificationTables
                Dim f As New frmMaintenanceModifTable(Params.iUtilisateur.Base, IIf(Params.iUtilisateur.ModeArchive, Params.iUtilisateur.CheminBaseArchive, Params.iUtilisateur.CheminBase))
                f.ShowDialog(Me)
            Case frmMaintenance.eResult.DeblocageSoldes
                OutilsCompta.DeblocageDesSoldes()
        End Select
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

    ' DECLARATIONS PROVISOIRES (compilation)
    Public Sub ExecuterBarreOutils(ByVal Action As String, ByVal frm As Form)
    End Sub

End Class
