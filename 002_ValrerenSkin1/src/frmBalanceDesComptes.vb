' Lets the user pick a start date, an end date and one of two options (bro_ecr2, bro_ecr3), then
' preview or print the balance report. Date entry events show errors through ErrorProvider1 and
' clear m_balanceOK when a value changes. VerifierSaisie checks that the start date is not after
' the end date and turns the preview and print buttons on or off. Zyva validates everything again,
' calls EdiBac only if m_balanceOK is False, and then shows the report form as a modal dialog.
' Changing either date or either option resets m_balanceOK, so the next preview or print calls
' EdiBac again.
#Region "Imports"
Option Explicit On

Imports Microsoft.VisualBasic.DateAndTime

Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.OutilsReport

#End Region

Public Class frmBalanceDesComptes
    Inherits Valreren.Skin1.modTooltipAide

#Region "Déclarations"
    ''' <summary>
    ''' True once EdiBac has run for the current dates and option, so repeated previews and prints
    ''' skip it until an input changes.
    ''' </summary>
    Private m_balanceOK As Boolean = False
#End Region

#Region "Evenements Form"
    Public Sub New()
        MyBase.New()

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

    End Sub

    Private Sub frmBalanceDesComptes_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        CtrlExit1.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat
        DateDeb.ToolTip1.Active = Etat
        DateFin.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub selJournalDetailleEcrituresParComptes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        TraiterKeyDown(sender, e)
    End Sub

    Private Sub selJournalDetailleEcrituresParComptes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    Public Sub frmBalanceDesComptes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)

        Me.CancelButton = CtrlExit1.btnExit
        ChangerTitre(Me, "Titre00095", "")

        bro_ecr2.Enabled = True
        bro_ecr3.Enabled = True

        bro_ecr2.Checked = True

        ' User number 0 gets the whole calendar year of ExerciceEC; any other user gets 1 January
        ' of that year through to now.
        If Params.iUtilisateur.Numero = 0 Then
            DateDeb.agDateValue = Date.Parse("01/01/" & Params.iUtilisateur.ExerciceEC)
            DateFin.agDateValue = Date.Parse("31/12/" & Params.iUtilisateur.ExerciceEC)
        Else
            DateDeb.agDateValue = Date.Parse("01/01/" & Params.iUtilisateur.ExerciceEC)
            DateFin.agDateValue = Now
        End If


        ErrorProvider1.SetError(DateDeb, "")
        ErrorProvider1.SetError(DateFin, "")

        ' Gives the inner Saisie control the same tooltip as its date control, so hovering over
        ' the entry box shows the help too.
        ToolTip1.SetToolTip(DateDeb.Saisie, ToolTip1.GetToolTip(DateDeb))
        ToolTip1.SetToolTip(DateFin.Saisie, ToolTip1.GetToolTip(DateFin))

        Me.ContextMenuStrip = MnuPreviewPrint1
        MnuPreviewPrint1.agControleAssocie = CtrlPreviewPrint1
    End Sub

#End Region

#Region "Syntaxe normalisée"

    Private Sub DateDeb_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateDeb.agSaisieTerminee
        ' Static, so it keeps this handler's previous error message between calls and passes it to
        ' Erreur with the new one.
        Static msgPrec As String = ""
        OutilsEcran.Erreur(Erreur, msgPrec, ErrorProvider1, Ctrl)

        If ValeurModifiee Then

            m_balanceOK = False

        End If

        VerifierSaisie()

        msgPrec = Erreur
    End Sub

    Private Sub DateFin_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateFin.agSaisieTerminee
        Static msgPrec As String = ""
        OutilsEcran.Erreur(Erreur, msgPrec, ErrorProvider1, Ctrl)

        If ValeurModifiee Then

            m_balanceOK = False

            ' Only the date-order message is cleared here; any other error on DateDeb stays. For
            ' example, start 01/03 and end 01/02 flags DateDeb; changing the end to 31/03 clears
            ' the flag, and VerifierSaisie finds no conflict.
            If ErrorProvider1.GetError(DateDeb) = LireChaine("ErrDatesDebEtFin", False) Then

                '' Si le message d'erreur relatif à la différence entre les deux dates est affiché
                ErrorProvider1.SetError(DateDeb, "")

            End If

        End If

        VerifierSaisie()

        msgPrec = Erreur

    End Sub

    Private Sub VerifierSaisie()
        ' Static lock that makes a nested call return at once while a check is running; it is
        ' released at the end of the method.
        Static Verrou As Boolean = False
        If Verrou Then

            Exit Sub

        Else

            Verrou = True

        End If

        If DateDeb.agDateValue > DateFin.agDateValue Then

            ' Adds the order message only when DateDeb has no error yet, so an error already shown
            ' there is not replaced.
            If ErrorProvider1.GetError(DateDeb) = "" Then

                Erreur(LireChaine("ErrDatesDebEtFin", False), "", ErrorProvider1, DateDeb)

            End If

        End If

        ' Looks at every error on the form, not just the dates, to enable or disable both buttons
        ' together.
        If EnErreur(Me, ErrorProvider1) = True Then

            CtrlPreviewPrint1.agPreviewActif = False
            CtrlPreviewPrint1.agPrintActif = False

        Else

            CtrlPreviewPrint1.agPreviewActif = True
            CtrlPreviewPrint1.agPrintActif = True

        End If

        Verrou = False

    End Sub

#End Region

#Region "Evènements boutons"
    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        Zyva(eModeImpression.Apercu)
    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        Zyva(eModeImpression.Impression)
    End Sub

    Private Sub Zyva(ByVal mode As eModeImpression)
        ' Commits any pending entry and forces both dates to validate. DoEvents lets the resulting
        ' handlers run before the final check.
        OutilsEcran.TerminerSaisie(Me)
        Me.DateDeb.agVerifierSaisie(True, True)
        Me.DateFin.agVerifierSaisie(True, True)
        Application.DoEvents()
        VerifierSaisie()

        If EnErreur(Me, ErrorProvider1) Then

            Exit Sub

        End If

        Try

            ' m_balanceOK is set only after EdiBac returns, so if it throws, the flag stays False
            ' and the next click tries again.
            If m_balanceOK = False Then
                EdiBac(CDate(DateDeb.agDateValue), CDate(DateFin.agDateValue), bro_ecr2.Checked)
                m_balanceOK = True
            End If

            Using frm As Valreren.Report.frmBalanceDesComptes = New Valreren.Report.frmBalanceDesComptes(mode, _
                                                Me, _
                                                CDate(DateDeb.agDateValue), _
                                                CDate(DateFin.agDateValue), _
                                                bro_ecr2.Checked, _
                                                Balances.wfbac)

                ' The dialog opens only when the report has records; Using disposes the form in
                ' both cases.
                If frm.NoRecord = False Then

                    frm.ShowDialog()

                End If
            End Using


        Catch ex As Exception
            ' Any exception from EdiBac or from the report is shown to the user instead of being
            ' passed up to the caller.
            AfficherException(ex, "", "")
        End Try

    End Sub


    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' Changing either option makes the computed balance out of date.
    ''' </summary>
    Private Sub bro_ecr2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bro_ecr2.CheckedChanged
        m_balanceOK = False
    End Sub

    Private Sub bro_ecr3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bro_ecr3.CheckedChanged
        m_balanceOK = False
    End Sub
End Class
