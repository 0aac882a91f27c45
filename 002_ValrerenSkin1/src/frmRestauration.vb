' Restore dialog: the user picks a mode, compressed (1) or uncompressed (2), and a source folder,
' then restores the user folder from that source. Load reads the saved backup parameters into the
' four fields, and ActiverBoutons keeps the radio buttons, the restore button and the source
' button in step with that state. Each radio click sets the mode and opens the folder picker. On
' confirmation, the parameters are saved back and the form hides behind a wait window while the
' restore runs, then closes.
Imports Valreren.Kernel
Imports System.IO

Public Class frmRestauration

    Inherits modTooltipAide

    ''' <summary>
    ''' 0 means no mode chosen, 1 compressed, 2 uncompressed, as the journal text on restore shows.
    ''' </summary>
    Private m_choix As Integer
    ''' <summary>
    ''' Source folder path. Empty means none chosen, which also hides the source button.
    ''' </summary>
    Private m_cible As String
    ''' <summary>
    ''' Filled when the parameters are loaded and reused when they are saved after confirmation.
    ''' </summary>
    Private m_da As OleDb.OleDbDataAdapter
    Private m_dt As DataTable

    ''' <summary>
    ''' The custom buttons carry their own ToolTip, so the toggle must reach them as well as the
    ''' form's.
    ''' </summary>
    Private Sub frmRestauration_agTooltipActivationChange1(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ToolTip1.Active = Etat
        ctrlRestaurer.ToolTip1.Active = Etat
        ctrlAnnuler.ToolTip1.Active = Etat
    End Sub

#Region " Evènements COMMUNS AUX FENETRES "

    Private Sub frmRestauration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmRestauration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    Private Sub frmRestauration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        ChangerLook(Me, True, True, 3)
        ChangerTaille(Me)

        Me.CancelButton = Me.ctrlAnnuler.Button1

        ' Stays disabled until ActiverBoutons has checked the loaded mode and folder.
        ctrlRestaurer.Button1.Enabled = False
        OutilsSauvegardeEtExport.ChargerParametresSauvegarde(m_da, m_dt, m_choix, m_cible)
        ActiverBoutons()

    End Sub

#End Region

#Region " Evènements PROPRES A LA FENETRE "

    ''' <summary>
    ''' Annule le processus de restauration et revient au menu principal
    ''' </summary>
    Private Sub ctrlAnnuler_agClick() Handles ctrlAnnuler.agClick

        Me.Close()

    End Sub

    Private Sub ActiverBoutons()

        ' A missing folder or mode forces m_choix to 0. For example, mode 1 with an empty folder
        ' becomes 0, so neither radio button ends up checked.
        If m_cible = "" Or m_choix = 0 Then
            ctrlRestaurer.Button1.Enabled = False
            m_choix = 0
        Else
            ctrlRestaurer.Button1.Enabled = True
        End If

        ' Both buttons are cleared first so that mode 0 leaves neither one selected.
        rbComp.Checked = False
        rbNoComp.Checked = False

        If m_choix = 1 Then
            rbComp.Checked = True
        ElseIf m_choix = 2 Then
            rbNoComp.Checked = True
        End If

        AjouterAntislash(m_cible)

        If m_cible = "" Then
            btnSource.Visible = False
        Else
            btnSource.Text = Ressources.LireChaine("Lib00052") & uiSauvegardeRestauration.DeterminerCibleReelle(m_choix, m_cible)
            btnSource.Visible = True
        End If

    End Sub

    Private Sub rbComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbComp.Click
        m_choix = 1
        SelectionnerCible()
    End Sub

    Private Sub rbNoComp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNoComp.Click
        m_choix = 2
        SelectionnerCible()
    End Sub

    Private Sub SelectionnerCible()
        Me.FolderBrowserDialog1.Description = Ressources.LireChaine("Titre00061")
        Me.FolderBrowserDialog1.SelectedPath = m_cible
        ' The dialog result is not checked. On cancel, SelectedPath keeps the value set just
        ' above, so the previous folder is kept.
        Me.FolderBrowserDialog1.ShowDialog()
        m_cible = Me.FolderBrowserDialog1.SelectedPath()
        ActiverBoutons()
    End Sub

    Private Sub btnCible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSource.Click
        SelectionnerCible()
    End Sub

    Private Sub ctrlRestaurer_agClick() Handles ctrlRestaurer.agClick

        ' The folder may have disappeared since it was chosen. Setting m_choix to 0 makes the next
        ' block reset the buttons and stop.
        If Not IO.Directory.Exists(m_cible) Then
            Dim sMsg As String = Ressources.LireChaine("Err00036")
            sMsg = sMsg.Replace("%1", m_cible)
            MessageErreur("Titre00062", "", "", sMsg)
            m_choix = 0
        End If

        ''+ Controle de validité du répertoire source
        If m_choix = 0 Then
            ActiverBoutons()
            Exit Sub
        End If

        Dim sMessage As String = Ressources.LireChaine(IIf(m_choix = 1, "Msg000044", "Msg000042"))
        ' %1 becomes the program folder in compressed mode and the user folder otherwise. %2
        ' becomes the real source.
        sMessage = sMessage.Replace("%1", IIf(m_choix = 1, Application.StartupPath, Params.iUtilisateur.DossierUtilisateur))
        sMessage = sMessage.Replace("%2", uiSauvegardeRestauration.DeterminerCibleReelle(m_choix, m_cible))

        If Confirmer("", "Titre00063", sMessage) = MsgBoxResult.Yes Then

            ' Parameters are stored only once the user has confirmed.
            OutilsSauvegardeEtExport.EnregistrerParametresSauvegarde(m_da, m_dt, m_choix, m_cible)

            Me.Hide()

            Dim frmAtt As Form = OuvrirFenetreAttente(Ressources.LireChaine("Msg000043"))
            Attendre(2)

            Journal("Restauration du dossier " & Params.iUtilisateur.DossierUtilisateur & " a partir de " & m_cible & " en mode " & IIf(m_choix = 1, "COMPRESSE", "NON COMPRESSE"))
            uiSauvegardeRestauration.Restaurer(m_cible, IIf(m_choix = 1, True, False))

            FermerFenetreAttente(frmAtt)

            ' Runs after the restore call returns and the wait window is closed.
            Me.Close()

        End If


    End Sub

#End Region

End Class
