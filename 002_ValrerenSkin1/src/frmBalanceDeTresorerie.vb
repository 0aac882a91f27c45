' Builds the balance report form: it collects a year and one of two options, then launches one of
' three reports, each with preview and print buttons. All three reports go through
' CalculerBalance, which fills the shared Balances tables once and reuses them until the year or
' the option changes. m_balanceOK records whether those tables match the current inputs. Changing
' the option or the year clears it, and VerifierSaisie keeps the buttons enabled only while the
' inputs are valid.
Imports Valreren.Kernel
Imports Valreren.Kernel.Outils

Imports Valreren.Kernel.OutilsReport
Imports Valreren.Kernel.OutilsEcran

Public Class frmBalanceDeTresorerie
    Inherits modTooltipAide
    ''' <summary>
    ''' True once CalculerBalance has filled the Balances tables for the current year and option;
    ''' the option and year handlers set it back to False so the next report recomputes.
    ''' </summary>
    Dim m_balanceOK As Boolean = False

    Public Sub New()
        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Each child control has its own ToolTip, so the form's activation state is pushed to each of
    ''' them as well as to the form's own.
    ''' </summary>
    Private Sub frmBalanceTresorerie_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        CtrlExit1.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat
        CtrlPreviewPrint2.ToolTip1.Active = Etat
        CtrlPreviewPrint3.ToolTip1.Active = Etat
        cAnnee.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub frmBalanceTresorerie_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub


    Private Sub frmBalanceTresorerie_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    Public Sub frmBalanceTresorerie_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)

        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)

        Me.CancelButton = CtrlExit1.btnExit

        ChangerTitre(Me, "Titre00097", "")

        ' The year field starts on the user's current exercise year.
        cAnnee.agValue = CStr(Params.iUtilisateur.ExerciceEC)

        ' The inner combo box gets the same tooltip as the composite year control, so hovering
        ' either shows the same text.
        ToolTip1.SetToolTip(cAnnee.cbAnnee, ToolTip1.GetToolTip(cAnnee))

        With CtrlPreviewPrint1
            .ToolTip1.SetToolTip(.ButtonApercu, Ressources.LireChaine("Tooltip00015", False))
            .ToolTip1.SetToolTip(.ButtonImprimer, Ressources.LireChaine("Tooltip00016", False))
        End With

        With CtrlPreviewPrint2
            .ToolTip1.SetToolTip(.ButtonApercu, Ressources.LireChaine("Tooltip00015", False))
            .ToolTip1.SetToolTip(.ButtonImprimer, Ressources.LireChaine("Tooltip00016", False))
        End With

        With CtrlPreviewPrint3
            .ToolTip1.SetToolTip(.ButtonApercu, Ressources.LireChaine("Tooltip00015", False))
            .ToolTip1.SetToolTip(.ButtonImprimer, Ressources.LireChaine("Tooltip00016", False))
        End With

        ' In archive mode bro_ecr3 is forced on and MyPanel3 is disabled, so the user cannot
        ' change that choice.
        If Params.iUtilisateur.ModeArchive Then
            bro_ecr3.Checked = True
            MyPanel3.Enabled = False
        End If
        ' Runs last so the initial button state reflects the archive choice and the loaded year.
        VerifierSaisie()
    End Sub

    ''' <summary>
    ''' The Static flag is shared by all calls, so a call made while another is still running
    ''' returns at once instead of nesting.
    ''' </summary>
    Private Sub VerifierSaisie()
        Static rentrant As Boolean = False

        If rentrant Then Exit Sub
        rentrant = True

        Dim OK As Boolean

        ' OK needs both no field in error and at least one of the two options checked. For
        ' example, a valid year with neither option checked gives OK = False, and all six buttons
        ' are disabled together.
        OK = Not EnErreur(Me, ErrorProvider1) And (bro_ecr2.Checked Or bro_ecr3.Checked)
        CtrlPreviewPrint1.agPreviewActif = OK
        CtrlPreviewPrint1.agPrintActif = OK

        CtrlPreviewPrint2.agPreviewActif = OK
        CtrlPreviewPrint2.agPrintActif = OK

        CtrlPreviewPrint3.agPreviewActif = OK
        CtrlPreviewPrint3.agPrintActif = OK

        rentrant = False
    End Sub

    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        EtatDesSoldes(eModeImpression.Apercu)
    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        EtatDesSoldes(eModeImpression.Impression)
    End Sub

    ''' <summary>
    ''' DoEvents first lets pending input events run, such as a finished year entry clearing
    ''' m_balanceOK. The inputs are then checked again before computing, because the button may have
    ''' been clicked while a field was in error.
    ''' </summary>
    Private Sub EtatDesSoldes(ByVal mode As eModeImpression)
        System.Windows.Forms.Application.DoEvents()
        VerifierSaisie()

        If EnErreur(Me, ErrorProvider1) Then Exit Sub

        Try
            CalculerBalance()
            ' The report receives the year's date, the bro_ecr2 option and the Balances.wfbal3
            ' table that CalculerBalance has just filled or reused.
            With New Valreren.Report.frmBalanceSoldeCaisseEtBanque(mode, Me, cAnnee.agDateValue, bro_ecr2.Checked, Balances.wfbal3)
                ' The dialog is shown only when the report found records, and it is disposed in
                ' both cases.
                If Not .NoRecord Then .ShowDialog()
                .Dispose()
            End With
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try

    End Sub

    Private Sub CtrlPreviewPrint2_agPreviewClick() Handles CtrlPreviewPrint2.agPreviewClick
        BalanceDeTresorerie(eModeImpression.Apercu)
    End Sub

    Private Sub CtrlPreviewPrint2_agPrintClick() Handles CtrlPreviewPrint2.agPrintClick
        BalanceDeTresorerie(eModeImpression.Impression)
    End Sub

    ''' <summary>
    ''' Same sequence as EtatDesSoldes, but this report reads Balances.wfbal1.
    ''' </summary>
    Private Sub BalanceDeTresorerie(ByVal mode As eModeImpression)
        System.Windows.Forms.Application.DoEvents()
        VerifierSaisie()

        If EnErreur(Me, ErrorProvider1) Then Exit Sub

        Try
            CalculerBalance()
            With New Valreren.Report.frmBalanceDeTresorerie(mode, Me, cAnnee.agDateValue, bro_ecr2.Checked, Balances.wfbal1)
                If Not .NoRecord Then .ShowDialog()
                .Dispose()
            End With
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    Private Sub CtrlPreviewPrint3_agPreviewClick() Handles CtrlPreviewPrint3.agPreviewClick
        ReconstitutionResultatFiscal(eModeImpression.Apercu)
    End Sub

    Private Sub CtrlPreviewPrint3_agPrintClick() Handles CtrlPreviewPrint3.agPrintClick
        ReconstitutionResultatFiscal(eModeImpression.Impression)
    End Sub

    ''' <summary>
    ''' Same sequence again; this report reads both Balances.wfbal2 and Balances.fdnp.
    ''' </summary>
    Private Sub ReconstitutionResultatFiscal(ByVal mode As eModeImpression)
        System.Windows.Forms.Application.DoEvents()
        VerifierSaisie()

        If EnErreur(Me, ErrorProvider1) Then Exit Sub

        Try
            CalculerBalance()
            With New Valreren.Report.frmBalanceReconstitutionResultatFiscal(mode, Me, cAnnee.agDateValue, bro_ecr2.Checked, Balances.wfbal2, Balances.fdnp)
                If Not .NoRecord Then .ShowDialog()
                .Dispose()
            End With
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' A change of option makes the cached balances stale and may change which buttons are allowed.
    ''' </summary>
    Private Sub bro_ecr2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles bro_ecr2.CheckedChanged
        m_balanceOK = False
        VerifierSaisie()
    End Sub

    Private Sub bro_ecr3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles bro_ecr3.CheckedChanged
        m_balanceOK = False
        VerifierSaisie()
    End Sub
    ''' <summary>
    ''' Only a real change of year clears the cache; finishing an entry with the same year keeps the
    ''' computed tables.
    ''' </summary>
    Private Sub cAnnee_agSaisieTerminee(Ctrl As System.Windows.Forms.Control, Erreur As String, ValeurModifiee As Boolean) Handles cAnnee.agSaisieTerminee
        If ValeurModifiee Then
            m_balanceOK = False
        End If
    End Sub

    ''' <summary>
    ''' Recomputes only when m_balanceOK is False. If EdiBal1 returns False, EdiBal2 and EdiBal3 are
    ''' skipped and the flag stays False, so the next report click tries again. With the same year
    ''' and option, a second click reuses the tables.
    ''' </summary>
    Private Sub CalculerBalance()
        If Not m_balanceOK AndAlso EdiBal1(cAnnee.agDateValue.Year, bro_ecr2.Checked) Then
            EdiBal2()
            EdiBal3()
            m_balanceOK = True
        End If
    End Sub
End Class
