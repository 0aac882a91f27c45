' A selection window where the user picks a date range, a range of rubric codes, a detailed or
' condensed layout and one of the bro_ecr choices, then previews or prints the entries listing
' through Report.frmListeEcrituresParCompte. The mode passed to the constructor is read in Load to
' set the title and to decide which bro_ecr choices can be used. Every input handler ends in
' VerifierSaisie, which posts ordering errors and turns the preview and print buttons on or off.
' Zyva forces all fields to validate once more, maps the choices to report enums, and opens the
' report only when it found records.
Imports Valreren.Kernel
Public Class frmJournalEcrituresParRubriques
    Inherits Valreren.Skin1.modTooltipAide

    ''' <summary>
    ''' Chosen by the caller; it decides the window title, the help keyword and which of bro_ecr1,
    ''' bro_ecr2 and bro_ecr3 are enabled.
    ''' </summary>
    Enum eMode
        Brouillard = 1
        GrandLivreComptes = 2
    End Enum

    ''' <summary>
    ''' Holds the mode given to the constructor, which runs before Load reads it here.
    ''' </summary>
    Dim m_mode As eMode = eMode.Brouillard

    Public Sub New(
                   ByVal mode As eMode)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' *** ICI, Ajoutez  du code dans la procédure New après l'appel à InitializeComponent

        m_mode = mode

    End Sub

    ''' <summary>
    ''' Raised by the base class; each composite control has its own ToolTip1, so the on/off state
    ''' is copied to each of them as well as to the form's own.
    ''' </summary>
    Private Sub frmJournalEcrituresParRubrique_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange

        CtrlExit1.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat
        DateDeb.ToolTip1.Active = Etat
        DateFin.ToolTip1.Active = Etat
        cRUB1.ToolTip1.Active = Etat
        cRUB2.ToolTip1.Active = Etat
        ToolTip1.Active = Etat

    End Sub

    ''' <summary>
    ''' Both key handlers pass the event on to the inherited TraiterKeyDown and TraiterKeyPress.
    ''' </summary>
    Private Sub selJournalDetailleEcrituresParComptes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        TraiterKeyDown(sender, e)

    End Sub

    Private Sub selJournalDetailleEcrituresParComptes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        TraiterKeyPress(sender, e)

    End Sub

    Public Sub frmSelectionJournalEcrituresParComptes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)

        'Changer le look de la fenètre (couleurs).
        ChangerLook(Me, True, True, True)

        'Changer la taille de la fenêtre.
        ChangerTaille(Me, False, False)

        'La touche Escape appuyée ferme la fenêtre.
        Me.CancelButton = CtrlExit1.btnExit

        ' In Brouillard mode only bro_ecr1 can be chosen and the help keyword is set; in
        ' GrandLivreComptes bro_ecr1 is disabled, bro_ecr2 is the default and bro_ecr3 is the
        ' other choice.
        Select Case m_mode
            Case eMode.Brouillard
                ChangerTitre(Me, "Titre00093", "")
                HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine("Aide00012", False))

                bro_ecr1.Enabled = True
                bro_ecr2.Enabled = False
                bro_ecr3.Enabled = False
                bro_ecr1.Checked = True

            Case eMode.GrandLivreComptes
                ChangerTitre(Me, "Titre00094", "")
                bro_ecr1.Enabled = False
                bro_ecr2.Enabled = True
                bro_ecr3.Enabled = True
                bro_ecr2.Checked = True
        End Select

        'Initialiser les dates.
        If Params.iUtilisateur.Numero = 0 Then

            ' User number zero gets the whole year ExerciceEC, from 1 January to 31 December; the
            ' strings are read by Date.Parse under the current culture, so "31/12/" needs a
            ' day-first culture.
            DateDeb.agDateValue = Date.Parse("01/01/" & Params.iUtilisateur.ExerciceEC)
            DateFin.agDateValue = Date.Parse("31/12/" & Params.iUtilisateur.ExerciceEC)

        Else

            ' Any other user number gets a range from 1 January of ExerciceEC up to Now, which
            ' includes the current time of day.
            DateDeb.agDateValue = Date.Parse("01/01/" & Params.iUtilisateur.ExerciceEC)
            DateFin.agDateValue = Now

        End If

        'Effacer les erreurs.
        ErrorProvider1.SetError(DateDeb, "")
        ErrorProvider1.SetError(DateFin, "")
        ErrorProvider1.SetError(cRUB1, "")
        ErrorProvider1.SetError(cRUB2, "")

        'Intercepter les modifications de codes.
        AddHandler cumuls1.CheckedChanged, AddressOf AllCheckedChanged
        ' The cumulative options share one handler, so toggling either one re-validates the form.
        AddHandler cumuls2.CheckedChanged, AddressOf AllCheckedChanged

        ' The tooltip is copied onto the inner Saisie box so hovering the text itself shows the
        ' same tip as the composite control.
        ToolTip1.SetToolTip(DateDeb.Saisie, ToolTip1.GetToolTip(DateDeb))
        ToolTip1.SetToolTip(DateFin.Saisie, ToolTip1.GetToolTip(DateFin))

        ToolTip1.SetToolTip(cRUB1.Saisie, ToolTip1.GetToolTip(cRUB1))
        ToolTip1.SetToolTip(cRUB2.Saisie, ToolTip1.GetToolTip(cRUB2))

        ' The context menu is tied to the preview/print control so it offers the same actions.
        Me.ContextMenuStrip = MnuPreviewPrint1
        MnuPreviewPrint1.agControleAssocie = CtrlPreviewPrint1

    End Sub

    Private Sub AllCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        '-> Vérifier la saisie.

        VerifierSaisie()

    End Sub

    ''' <summary>
    ''' Cumulative options have no meaning for the detailed layout, so they are disabled while det
    ''' is checked.
    ''' </summary>
    Private Sub det_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles det.CheckedChanged

        cumuls1.Enabled = Not det.Checked
        cumuls2.Enabled = Not det.Checked
        VerifierSaisie()

    End Sub

    ''' <summary>
    ''' The cumulative options are enabled only while the condensed layout is selected.
    ''' </summary>
    Private Sub cond_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cond.CheckedChanged

        cumuls1.Enabled = cond.Checked
        cumuls2.Enabled = cond.Checked
        VerifierSaisie()

    End Sub

    Private Sub DateDeb_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateDeb.agSaisieTerminee

        'Traiter l'erreur.
        Static ErrorList As String = ""

        OutilsEcran.Erreur(Erreur, ErrorList, ErrorProvider1, Ctrl)
        VerifierSaisie()

        ErrorList = Erreur

    End Sub

    Private Sub DateFin_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateFin.agSaisieTerminee

        'Traiter l'erreur.
        Static ErrorList As String = ""

        OutilsEcran.Erreur(Erreur, ErrorList, ErrorProvider1, Ctrl)

        'Traiter les incohérences.
        If ValeurModifiee Then

            ' When the end date changes, the start-date error is cleared only if it is the
            ' date-order message, so any other error on DateDeb remains; VerifierSaisie then posts
            ' it again if the dates are still out of order.
            If ErrorProvider1.GetError(DateDeb) = Ressources.LireChaine("ErrDatesDebEtFin", False) Then

                ErrorProvider1.SetError(DateDeb, "")

            End If

        End If

        VerifierSaisie()

        ErrorList = Erreur

    End Sub

    Private Sub crub1_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cRUB1.agSaisieTerminee

        'Traiter l'erreur.
        Static ErrorList As String = ""

        OutilsEcran.Erreur(Erreur, ErrorList, ErrorProvider1, Ctrl)
        If ValeurModifiee Then

            ' Keeps the range ordered: if cRUB2 is empty or lower than the new cRUB1, it takes
            ' cRUB1's value; for example cRUB1 "600" with cRUB2 "400" leaves both at "600".
            If cRUB2.agValue = "" Or cRUB2.agValue < cRUB1.agValue Then
                cRUB2.agValue = cRUB1.agValue
            End If

        End If

        VerifierSaisie()

        ErrorList = Erreur

    End Sub

    Private Sub crub2_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cRUB2.agSaisieTerminee

        'Traiter l'erreur.
        Static ErrorList As String = ""

        OutilsEcran.Erreur(Erreur, ErrorList, ErrorProvider1, Ctrl)
        If ValeurModifiee Then

            ' Mirror of the rule in crub1_SaisieTerminee: an empty or higher cRUB1 is pulled down
            ' to cRUB2's value.
            If cRUB1.agValue = "" Or cRUB1.agValue > cRUB2.agValue Then
                cRUB1.agValue = cRUB2.agValue
            End If

        End If

        VerifierSaisie()

        ErrorList = Erreur

    End Sub

    Private Sub VerifierSaisie()
        ' While one call is running, a nested call made through events it triggers returns at
        ' once.
        Static EnTraitement As Boolean = False
        Dim ok As Boolean

        If EnTraitement Then Exit Sub

        EnTraitement = True

        ' The order error is posted only if DateDeb shows no error yet, so an existing message
        ' there is not replaced; it blocks output through EnErreur rather than through ok.
        If DateDeb.agDateValue > DateFin.agDateValue Then

            If ErrorProvider1.GetError(DateDeb) = "" Then OutilsEcran.Erreur(Ressources.LireChaine("ErrDatesDebEtFin", False), "", ErrorProvider1, DateDeb)

        End If

        ok = True

        ' Same rule for the rubric range, using the Err00046 message on cRUB1.
        If cRUB1.agValue > cRUB2.agValue Then

            If ErrorProvider1.GetError(cRUB1) = "" Then OutilsEcran.Erreur(Ressources.LireChaine("Err00046", False), "", ErrorProvider1, cRUB1)

        End If

        ' Both ends of the rubric range are required.
        If cRUB1.agValue = "" Or cRUB2.agValue = "" Then ok = False

        ' The detailed layout needs nothing more; the condensed layout needs at least one
        ' cumulative option; with no layout chosen nothing can be output.
        If Not det.Checked And Not cond.Checked Then
            ok = False
        ElseIf det.Checked Then
        ElseIf cond.Checked Then

            If Not cumuls1.Checked And Not cumuls2.Checked Then

                ok = False

            End If

        End If

        ' Preview and print are enabled only when every required choice is made and EnErreur finds
        ' no error displayed on the form.
        If Not ok Or EnErreur(Me, ErrorProvider1) Then

            CtrlPreviewPrint1.agPreviewActif = False
            CtrlPreviewPrint1.agPrintActif = False

        Else

            CtrlPreviewPrint1.agPreviewActif = True
            CtrlPreviewPrint1.agPrintActif = True

        End If

        EnTraitement = False

    End Sub

    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick

        Zyva(True)

    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick

        Zyva(False)

    End Sub

    Private Sub Zyva(
                                            ByVal ApercuUniquement As Boolean)
        Dim b As Report.frmListeEcrituresParCompte.brouillard
        Dim modeImpression As Valreren.Kernel.OutilsReport.eModeImpression

        ' Commits and re-validates each field before building the report; DoEvents lets the
        ' resulting updates run before the final check.
        OutilsEcran.TerminerSaisie(Me)
        DateDeb.agVerifierSaisie(True, True)
        DateFin.agVerifierSaisie(True, True)
        cRUB1.agVerifierSaisie(True, True)
        cRUB2.agVerifierSaisie(True, True)

        Application.DoEvents()

        VerifierSaisie()
        ' Only a displayed error stops the run here; the completeness checks of VerifierSaisie act
        ' only through the enabled state of the buttons.
        If EnErreur(Me, ErrorProvider1) Then Exit Sub

        If ApercuUniquement Then modeImpression = OutilsReport.eModeImpression.Apercu Else modeImpression = OutilsReport.eModeImpression.Impression

        ' The three bro_ecr choices map in order to brouillardseul, broetval and valideesseules.
        If bro_ecr1.Checked Then
            b = Report.frmListeEcrituresParCompte.brouillard.brouillardseul
        ElseIf bro_ecr2.Checked Then
            b = Report.frmListeEcrituresParCompte.brouillard.broetval
        ElseIf bro_ecr3.Checked Then
            b = Report.frmListeEcrituresParCompte.brouillard.valideesseules
        End If

        If det.Checked Then

            'D'abord etat détail par rubriques.
            Try

                Dim frm As New Report.frmListeEcrituresParCompte(
                                           modeImpression,
                                           Me,
                                           b,
                                           DateDeb.agDateValue,
                                           DateFin.agDateValue,
                                           cRUB1.agValue,
                                           cRUB2.agValue,
                                           Report.frmListeEcrituresParCompte.typeetat.detaille,
                                           Report.frmListeEcrituresParCompte.typeselection.parrubrique,
                                           False,
                                           False)
                ' The report window is shown only when NoRecord is False, and it is disposed in
                ' either case.
                If Not frm.NoRecord Then
                    frm.ShowDialog()
                End If
                frm.Dispose()

            Catch ex As Exception

                AfficherException(ex, "", "")

            End Try

        ElseIf cond.Checked Then

            'ensuite etat condensé par rubrique avec cumuls ou pas.
            Try
                Dim modeetat As Valreren.Report.frmListeEcrituresParCompte.typeetat

                ' cumuls1 selects condenseavtotjour; cumuls2 or no option leaves
                ' condensesstotjour, so the first assignment is always overwritten.
                modeetat = Report.frmListeEcrituresParCompte.typeetat.condensesstotjour
                If cumuls1.Checked Then
                    modeetat = Report.frmListeEcrituresParCompte.typeetat.condenseavtotjour
                Else
                    modeetat = Report.frmListeEcrituresParCompte.typeetat.condensesstotjour
                End If
                Dim frm As New Report.frmListeEcrituresParCompte(
                                           modeImpression,
                                           Me,
                                           b,
                                           DateDeb.agDateValue,
                                           DateFin.agDateValue,
                                           cRUB1.agValue,
                                           cRUB2.agValue,
                                           modeetat,
                                           Report.frmListeEcrituresParCompte.typeselection.parrubrique,
                                           False,
                                           False)
                If Not frm.NoRecord Then
                    frm.ShowDialog()
                End If
                frm.Dispose()

            Catch ex As Exception

                ' Any exception from building or showing the report is passed to
                ' AfficherException.
                AfficherException(ex, "", "")

            End Try

        End If

    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick

        ' Escape also reaches this button, since Load sets it as the form's CancelButton.
        Me.Close()

    End Sub
End Class
