Imports System.IO
Imports OleDb
Imports Valreren.Kernel

Public Class frmSauvegarde
    Inherits modTooltipAide

    Dim m_choix As Integer            ' 0 = pas de choix , 1 = compressée, 2 = non compressée
    Dim m_cible As String             ' Cible de la sauvegarde
    Dim m_da As OleDbDataAdapter
    Dim m_dt As DataTable

    Private Sub frmSauvegarde_agTooltipActivationChange1(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange

        ToolTip1.Active = Etat
        ' The framed buttons have their own tooltips, which must follow the form's tooltip
        ' setting.
        Me.ctrlSauvegarder.ToolTip1.Active = Etat
        Me.ctrlAnnuler.ToolTip1.Active = Etat
    End Sub

    Private Sub frmSauvegarde_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Kernel.OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmSauvegarde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Kernel.OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    Private Sub frmSauvegarde_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Initialiser le modèle commun
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)

        ' Appliquer tous les styles
        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTaille(Me, False, False)

        ' Activer la touche annuler
        Me.CancelButton = ctrlAnnuler.Button1

        ' Titrer le formulaire

        lblTitre.Text = Kernel.Ressources.LireChaine("Lib00050", False) & " " & Format(Params.iUtilisateur.Numero, "00") & " - " & Params.iUtilisateur.Nom

        ' Griser le bouton sauvegarder
        ctrlSauvegarder.Button1.Enabled = False

        ' Charger les paramètres
        OutilsSauvegardeEtExport.ChargerParametresSauvegarde(m_da, m_dt, m_choix, m_cible)

        ' This runs after the saved parameters are loaded, so the buttons and label show the
        ' stored choice and target.
        ActiverBoutons()
    End Sub

    Private Sub ctrlAnnuler_agClick() Handles ctrlAnnuler.agClick
        Params.iSysteme.SauvegardeEnCours = False
        Me.Close()
    End Sub

    Private Sub ActiverBoutons()

        ' Affectation du checked
        If m_cible = "" Or m_choix = 0 Then
            ' Griser le bouton sauvegarder
            ctrlSauvegarder.Button1.Enabled = False
            ' The choice is reset here, so without a target no radio button stays checked and Save
            ' remains disabled until both a mode and a folder are set.
            m_choix = 0
        Else
            ' Dégriser le bouton sauvegarder
            ctrlSauvegarder.Button1.Enabled = True
        End If

        '===========================================================================================================================
        ' bouton compressée

        rbComp.Checked = False
        rbNoComp.Checked = False

        If m_choix = 1 Then
            rbComp.Checked = True
        ElseIf m_choix = 2 Then
            rbNoComp.Checked = True
        End If

        ' Le libellé
        OutilsConv.AjouterAntislash(m_cible)
        ' With an empty target the location button is hidden. It shows again once a folder has
        ' been picked.
        If m_cible = "" Then
            ToolTip1.SetToolTip(btnCible, "")
            btnCible.Visible = False
        Else
            Dim Libelle As String = Ressources.LireChaine("Lib00051", False) & uiSauvegardeRestauration.DeterminerCibleReelle(m_choix, m_cible)
            ' Labels of 80 characters or more are cut to the first 18 and last 60 characters
            ' around " ... ", 83 characters in all. The tooltip keeps the full path.
            If Libelle.Length < 80 Then
                btnCible.Text = Libelle
            Else
                btnCible.Text = Strings.Left(Libelle, 18) + " ... " + Strings.Right(Libelle, 60)
            End If
            ToolTip1.SetToolTip(btnCible, uiSauvegardeRestauration.DeterminerCibleReelle(m_choix, m_cible))
            btnCible.Visible = True
        End If
    End Sub

    Private Sub rbComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbComp.Click
        '===========================================================================================================================
        ' bouton compressée
        m_choix = 1

        SelectionnerCible()
    End Sub

    Private Sub rbNoComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNoComp.Click
        '===========================================================================================================================
        ' bouton non compressée
        m_choix = 2

        SelectionnerCible()
    End Sub

    Private Sub ctrlSauvegarder_agClick() Handles ctrlSauvegarder.agClick

        ' Only the uncompressed backup gets these checks. A drive root such as "C:\" (length 3,
        ' ending in ":\") becomes "C:\Valreren". The target is then refused when it matches,
        ' ignoring case and separator, the start of ExecutableAg; for example "C:\Prog" is refused when the
        ' executable lies under it.
        If m_choix = 2 Then
            ' Cas 1 : racine d'un lecteur
            If Len(m_cible) = 3 And Strings.Right(m_cible, 2) = ":\" Then
                ' On rajoute le répertoire Valreren
                m_cible += "Valreren"

                ' On le crée si non existant
                If Not Directory.Exists(m_cible) Then
                    Try
                        Directory.CreateDirectory(m_cible)
                    Catch ex As Exception

                    End Try
                End If

            End If
            ' Cas 2 : sauvegarde en dossier de l'éxécutable
            If m_cible.Replace("\", "/").ToUpper = Strings.Left(Params.iSysteme.ExecutableAg.Replace("\", "/"), Len(m_cible)).ToUpper Then
                OutilsEcran.MessageErreur("Titre00058", "Err00035", "", "", Nothing, Nothing)
                Exit Sub
            End If
        End If

        ' Si le dossier cible n'existe pas -> Erreur
        Dim Erreur As String
        If Not Directory.Exists(m_cible) Then
            Erreur = Kernel.Ressources.LireChaine("Err00034", False)
            Erreur = Erreur.Replace("%1", m_cible)
            OutilsEcran.MessageErreur("Titre00058", "", "", Erreur, Nothing, Nothing)
            Exit Sub
        End If

        ' With no compression mode chosen, the screen is refreshed instead of saving.
        If m_choix = 0 Then
            ActiverBoutons()
            Exit Sub
        End If

        Dim Msg As String
        Msg = Kernel.Ressources.LireChaine("Msg000040", False)
        Msg = Msg.Replace("%1", m_cible)

        ' Est-ce confirmé ?
        If OutilsEcran.Confirmer("", "Titre00060", Msg, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub

        ' Sauvegarder les paramètres
        OutilsSauvegardeEtExport.EnregistrerParametresSauvegarde(m_da, m_dt, m_choix, m_cible)

        ' Lancer la sauvegarde
        Me.Hide()
        ' The form is hidden first so only the waiting window shows during the backup.
        Dim frm As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000039", False), "")
        Outils.Attendre(2)

        ' On lance la sauvegarde
        OutilsDev.Journal("Sauvegarde du dossier " & Params.iUtilisateur.DossierUtilisateur & " sur " & m_cible & " en mode " & IIf(m_choix = 1, "COMPRESSE", "NON COMPRESSE"), True)
        ' True selects the compressed backup, matching m_choix = 1.
        uiSauvegardeRestauration.Sauvegarder(m_cible, IIf(m_choix = 1, True, False))

        ' On ferme donc la fenêtre d'attente
        OutilsEcran.FermerFenetreAttente(frm)

        ' The flag is cleared here and on cancel, so it never stays set once this screen closes
        ' through either button.
        Params.iSysteme.SauvegardeEnCours = False

        ' On ferme cette fenêtre
        Me.Close()
    End Sub

    Private Sub SelectionnerCible()

        FolderBrowserDialog1.Description = Ressources.LireChaine("Titre00059", False)
        FolderBrowserDialog1.SelectedPath = m_cible
        FolderBrowserDialog1.ShowDialog()
        ' SelectedPath is read whatever ShowDialog returns, so cancelling keeps the path the
        ' dialog was opened with.
        m_cible = FolderBrowserDialog1.SelectedPath
        ActiverBoutons()

    End Sub

    Private Sub btnCible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCible.Click
        SelectionnerCible()
    End Sub

    Private Sub ctrlSauvegarder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctrlSauvegarder.Load
    End Sub


End Class
