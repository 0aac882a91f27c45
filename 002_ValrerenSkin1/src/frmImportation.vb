Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

''' <summary>
''' Importation des écritures : le fichier choisi dans la table des fichiers import/export (comme pour l'exportation)
''' est lu, affiché par frmImportationAffichage, puis enregistré ; les écritures refusées et leurs motifs sont proposés
''' à l'édition.
''' </summary>
Public Class frmImportation

    Inherits modTooltipAide

    ''' <summary>
    ''' Entries read from the chosen file, filled by ctrlImporter_agClick and saved later by
    ''' Importer.
    ''' </summary>
    Private m_Ecritures As DataTable
    ''' <summary>
    ''' Set by the display form's agSaisieTerminee event; it stays False unless that event reports
    ''' True.
    ''' </summary>
    Private m_Importer As Boolean

    Private Sub frmImportation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me)
        CancelButton = ctrlAnnuler.Button1
        ChangerTitre(Me, "Titre00085")
        ' Le premier fichier de la table est proposé
        Dim dt As DataTable = LireTable("select * from AGFPAR order by code", Params.iUtilisateur.Base)
        ' With an empty table, the file control is left blank.
        If dt.Rows.Count > 0 Then ctrlFichier.agValue = dt.Rows(0)("CODE")
    End Sub

    Private Sub frmImportation_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ToolTip1.Active = Etat
        ctrlImporter.ToolTip1.Active = Etat
        ctrlAnnuler.ToolTip1.Active = Etat
        ctrlFichier.ToolTip1.Active = Etat
    End Sub

    Private Sub frmImportation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmImportation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    Private Sub ctrlFichier_agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles ctrlFichier.agSaisieTerminee
        ' The static previous error makes the message show again only when it changes.
        Static AncErreur As String = ""
        OutilsEcran.Erreur(Erreur, AncErreur, ErrorProvider1, Ctrl)
        AncErreur = Erreur
    End Sub

    Private Sub ctrlAnnuler_agClick() Handles ctrlAnnuler.agClick
        Close()
    End Sub

    Private Sub ctrlImporter_agClick() Handles ctrlImporter.agClick
        ctrlFichier.agVerifierSaisie(True, True)
        Application.DoEvents()
        ' An error anywhere on the form blocks the import. The check comes after DoEvents, so the
        ' validation handlers have already run.
        If EnErreur(Me, ErrorProvider1) Then
            MessageErreur("MsgAttention", "Err00044")
            Exit Sub
        End If
        Dim Chemin As String = ctrlFichier.agCheminFichier
        If Not IO.File.Exists(Chemin) Then
            ' %FILE% in the message is replaced by the path that was not found.
            MessageErreur("Titre00085", "", "", Ressources.LireChaine("Err00091").Replace("%FILE%", Chemin))
            Exit Sub
        End If
        Try
            ' A read failure is shown, and the form stays open for another choice.
            m_Ecritures = OutilsSauvegardeEtExport.LireFichierEcritures(Chemin, ctrlFichier.agTypeFichier)
        Catch ex As Exception
            AfficherException(ex)
            Exit Sub
        End Try
        Dim frm As New frmImportationAffichage(IO.Path.GetFileName(Chemin), m_Ecritures)
        AddHandler frm.agSaisieTerminee, Sub(Continuer As Boolean) m_Importer = Continuer
        frm.ShowDialog()
        frm.Dispose()
        ' l'importation suit la fermeture de l'affichage : sous Mono, une fenêtre d'attente ouverte pendant une boîte
        ' modale ne se ferme plus
        If m_Importer Then Importer()
        ' The form closes whether or not the import ran.
        Close()
    End Sub

    ''' <summary>Enregistre les écritures affichées, puis propose l'édition des refus.</summary>
    Private Sub Importer()
        Dim Refusees As DataTable
        Journal("Importation des ecritures de '" & ctrlFichier.agCheminFichier & "'", True)
        Dim Fenetre As frmAttendre = OuvrirFenetreAttente("", "Titre00085")
        Try
            ' ImporterEcritures returns the rows it refused. An exception leaves Refusees unset,
            ' which is why the method exits early in that case.
            Refusees = OutilsSauvegardeEtExport.ImporterEcritures(m_Ecritures)
        Catch ex As Exception
            AfficherException(ex)
            Exit Sub
        Finally
            ' The waiting window is closed in Finally, both on success and on failure.
            FermerFenetreAttente(Fenetre)
        End Try
        If Refusees.Rows.Count = 0 Then Exit Sub
        ' Two modal editions are shown in turn from the same refused rows: first the entries, then
        ' the reasons.
        For Each Mode As frmEdition.eMode In {frmEdition.eMode.EcrituresRefuseesImportation, frmEdition.eMode.MotifsDeRefusImportation}
            Dim Edition As New frmEdition(Mode, Refusees)
            Edition.ShowDialog()
            Edition.Dispose()
        Next
    End Sub

End Class
