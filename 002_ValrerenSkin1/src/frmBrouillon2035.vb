Imports Valreren.Kernel
Imports Valreren.Report

''' <summary>
''' Impression du brouillon de la déclaration 2035 de l'exercice en cours : avec ou sans centimes,
''' sur les écritures validées seules ou avec le brouillard.
''' </summary>
Public Class frmBrouillon2035
    Inherits modTooltipAide

    ''' <summary>
    ''' Each composite control has its own tooltip, which has to follow the form's own.
    ''' </summary>
    Private Sub frmBrouillon2035_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        CtrlExit1.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    ''' <summary>
    ''' Key handling goes to the shared screen routines, with the matching KeyPress handler below.
    ''' </summary>
    Private Sub frmBrouillon2035_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmBrouillon2035_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    Private Sub frmBrouillon2035_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyBase.InitialiserModele(Me.ToolTip1, HelpProvider1, False, Nothing, Nothing)
        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTaille(Me, False, False)
        Me.CancelButton = CtrlExit1.btnExit
        OutilsEcran.ChangerTitre(Me, "Titre00102", "")
        HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine("Aide00015", False))

        ' %1 in the label becomes the year of the exercise in progress.
        lblExercice.Text = Ressources.LireChaine("rptLib00009", False).Replace("%1", CStr(Params.iUtilisateur.ExerciceEC))
        rbVAL.Text = Ressources.LireChaine("rptLib00037", False)
        rbBRO.Text = Ressources.LireChaine("rptLib00040", False)

        ' Right-clicking the form opens MnuPreviewPrint1, which is linked to CtrlPreviewPrint1
        ' through agControleAssocie.
        Me.ContextMenuStrip = Me.MnuPreviewPrint1
        MnuPreviewPrint1.agControleAssocie = Me.CtrlPreviewPrint1
    End Sub

    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        Edition(OutilsReport.eModeImpression.Apercu)
    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        Edition(OutilsReport.eModeImpression.Impression)
    End Sub

    ''' <summary>
    ''' Preview and print share this routine: the report covers the exercise starting on the first
    ''' of January of ExerciceEC, with cents when cbCentimes is checked, and includes the brouillard
    ''' when rbBRO is checked rather than the validated entries alone.
    ''' </summary>
    Private Sub Edition(ByVal mode As OutilsReport.eModeImpression)
        Try
            Dim frm As New frmEdition2035(mode, Me, New Date(Params.iUtilisateur.ExerciceEC, 1, 1), cbCentimes.Checked, rbBRO.Checked)
            ' When the report finds nothing (NoRecord), no dialog opens, but the form is still
            ' disposed; an exception is shown and this form stays open.
            If Not frm.NoRecord Then frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Close()
    End Sub

End Class
