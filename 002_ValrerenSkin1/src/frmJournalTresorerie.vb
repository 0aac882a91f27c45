' Lets the user choose a date range and a report layout for a treasury journal of either expenses
' or receipts, then opens frmListeEcrituresParDate to preview or print it. The mode given to the
' constructor sets the title, which option panel shows and which radio combinations allow
' printing. Every date or radio change runs VerifierSaisie, which flags a start date later than
' the end date and enables preview and print only when the form has no errors and the layout
' choice is complete. Edition forces both dates to validate again before it builds the listing
' form, and shows that form only when it has records.
Imports Valreren.Kernel
Imports Valreren.Report

Public Class frmJournalTresorerie
    Inherits modTooltipAide

#Region " Code généré par le Concepteur Windows Form "

    Public Enum eMode
        Depenses = 1
        Recettes = 2
    End Enum
    ''' <summary>
    ''' Set only by the constructor; Load, VerifierSaisie and Edition read it to pick the title, the
    ''' panel layout, the allowed radio combinations and the expense or receipt report kind.
    ''' </summary>
    Dim m_mode As eMode

    Public Sub New(ByVal Mode As eMode)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        m_mode = Mode
    End Sub

#End Region

#Region "ToolTip"

    ''' <summary>
    ''' Each child control has its own ToolTip1, so each one is switched along with the form's own
    ''' ToolTip1.
    ''' </summary>
    Private Sub frmJournalTresorerie_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        CtrlExit1.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat
        DateDeb.ToolTip1.Active = Etat
        DateFin.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

#End Region

#Region "Chargement du formulaire"

    Private Sub frmJournalTresorerie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmJournalTresorerie_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    Public Sub frmJournalTresorerie_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Init ToolTip et HelpProvider
        InitialiserModele(Me.ToolTip1, Me.HelpProvider1, False, Nothing, Nothing)

        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)
        CancelButton = CtrlExit1.btnExit

        ChangerTitre(Me, IIf(m_mode = eMode.Depenses, "Titre00098", "Titre00099"), "")
        HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine("Aide00013", False))

        ' When Protection reports a version above 72, the form is widened to 597 and the exit
        ' control is aligned with the right edge of MyPanel4; otherwise a fixed narrow layout is
        ' used.
        If Protection.Version() > 72 Then
            'cas G3
            Me.Width = 597
            CtrlExit1.Left = Me.MyPanel4.Left + MyPanel4.Width - CtrlExit1.Width
        Else
            Me.Width = 335
            CtrlExit1.Left = 263
        End If

        Centrer(Me)

        ' User number 0 gets the whole current fiscal year, from 1 January to 31 December; any
        ' other user gets 1 January up to the current moment.
        If Params.iUtilisateur.Numero = 0 Then
            DateDeb.agDateValue = Date.Parse("01/01/" & Params.iUtilisateur.ExerciceEC)
            DateFin.agDateValue = Date.Parse("31/12/" & Params.iUtilisateur.ExerciceEC)
        Else
            DateDeb.agDateValue = Date.Parse("01/01/" & Params.iUtilisateur.ExerciceEC)
            DateFin.agDateValue = Now
        End If

        ' Errors are cleared so that the first VerifierSaisie call starts from a clean state.
        ErrorProvider1.SetError(DateDeb, "")
        ErrorProvider1.SetError(DateFin, "")

        ' The hint is copied onto the inner Saisie box, so hovering over the entry area shows the
        ' same text as the date control.
        ToolTip1.SetToolTip(DateDeb.Saisie, ToolTip1.GetToolTip(DateDeb))
        ToolTip1.SetToolTip(DateFin.Saisie, ToolTip1.GetToolTip(DateFin))

        ContextMenuStrip = MnuPreviewPrint1
        MnuPreviewPrint1.agControleAssocie = CtrlPreviewPrint1

        ' In expense mode Panel1 is hidden; rbDET moves down 30 pixels while rbCOND and Panel2
        ' move up 20 to close the layout.
        If m_mode = eMode.Recettes Then
            Panel1.Visible = True
        Else
            Panel1.Visible = False
            rbDET.Top += 30
            rbCOND.Top -= 20
            Panel2.Top -= 20
        End If

        ' Sets the first preview and print state from the default dates and radios.
        VerifierSaisie()

    End Sub

#End Region

#Region "Vérif saisie"

    Private Sub DateDeb_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateDeb.agSaisieTerminee
        ' Keeps the previous error across calls so OutilsEcran.Erreur gets both the new and the
        ' old message; it is replaced only after VerifierSaisie has run.
        Static sDateDeb As String = ""

        OutilsEcran.Erreur(Erreur, sDateDeb, ErrorProvider1, Ctrl)
        VerifierSaisie()
        sDateDeb = Erreur

    End Sub

    Private Sub DateFin_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateFin.agSaisieTerminee
        Static sDateFin As String = ""

        OutilsEcran.Erreur(Erreur, sDateFin, ErrorProvider1, Ctrl)

        'seulement si ValeurModifiee
        If ValeurModifiee Then
            'cas n°3878 : errmsg sur date debut invalide plus valide => efface
            If ErrorProvider1.GetError(DateDeb) = Ressources.LireChaine("ErrDatesDebEtFin", False) Then ErrorProvider1.SetError(DateDeb, "")
        End If

        ' If the ordering error on DateDeb was just cleared but start still exceeds end, this call
        ' sets it again.
        VerifierSaisie()
        sDateFin = Erreur

    End Sub

    Private Sub VerifierSaisie()
        ' A nested call, for example one raised by events while this one runs, returns at once;
        ' the flag is reset at the end.
        Static sVerifSaisieEncours As Boolean = False

        If sVerifSaisieEncours Then Exit Sub
        sVerifSaisieEncours = True

        If DateDeb.agDateValue > DateFin.agDateValue Then
            ' The ordering error is set only when DateDeb has no error yet, so a date entry error
            ' on it is never overwritten.
            If ErrorProvider1.GetError(DateDeb) = "" Then
                OutilsEcran.Erreur(Ressources.LireChaine("ErrDatesDebEtFin", False), "", ErrorProvider1, DateDeb)
            End If
        End If

        ' Both actions start disabled and are turned back on only when a condition below holds.
        CtrlPreviewPrint1.agPreviewActif = False
        CtrlPreviewPrint1.agPrintActif = False
        'pas d'erreur de saisie
        If Not EnErreur(Me, ErrorProvider1) Then
            If m_mode = eMode.Depenses Then
                ' And binds tighter than Or: detail alone is enough, while condensed also needs
                ' CONDA or CONDS checked.
                If rbDET.Checked = True Or rbCOND.Checked = True And (rbCONDA.Checked = True Or rbCONDS.Checked = True) Then
                    'activation imprimer et print
                    CtrlPreviewPrint1.agPreviewActif = True
                    CtrlPreviewPrint1.agPrintActif = True
                End If
            Else
                ' Receipts: detail needs NOM or PASNOM, and condensed needs CONDA or CONDS; for
                ' example, COND checked with neither sub-option leaves printing disabled.
                If rbDET.Checked = True And (rbNOM.Checked = True Or rbPASNOM.Checked = True) Or rbCOND.Checked = True And (rbCONDA.Checked = True Or rbCONDS.Checked = True) Then
                    'activation imprimer et print
                    CtrlPreviewPrint1.agPreviewActif = True
                    CtrlPreviewPrint1.agPrintActif = True
                End If
            End If
        End If

        sVerifSaisieEncours = False

    End Sub

#End Region 'Vérif saisie

#Region "Edition"

    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        Edition(eModeImpression.Apercu)
    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        Edition(eModeImpression.Impression)
    End Sub

    Private Sub Edition(ByVal mode As eModeImpression)
        ' Order matters: commit pending typing, force both dates to validate, let the resulting
        ' events run, then recheck; any remaining error stops the report.
        OutilsEcran.TerminerSaisie(Me)

        DateDeb.agVerifierSaisie(True, True)
        DateFin.agVerifierSaisie(True, True)

        Application.DoEvents()
        VerifierSaisie()

        If EnErreur(Me, ErrorProvider1) Then Exit Sub

        Try
            Dim eTypeEtat As frmListeEcrituresParDate.eTypeEtat
            Dim eDE_RE As eDepensesRecettes


            ' Expense detail always uses the named layout; receipt detail follows rbNOM. Condensed
            ' uses CONDA for daily totals, and otherwise the layout without them.
            If rbDET.Checked Then
                If m_mode = eMode.Depenses Then
                    eTypeEtat = frmListeEcrituresParDate.eTypeEtat.detailleavecnom
                Else
                    eTypeEtat = IIf(rbNOM.Checked, frmListeEcrituresParDate.eTypeEtat.detailleavecnom, frmListeEcrituresParDate.eTypeEtat.detaillesansnom)
                End If
            Else
                If rbCONDA.Checked Then
                    eTypeEtat = frmListeEcrituresParDate.eTypeEtat.condenseavtotjour
                Else
                    eTypeEtat = frmListeEcrituresParDate.eTypeEtat.condensesstotjour
                End If
            End If

            If m_mode = eMode.Depenses Then
                eDE_RE = eDepensesRecettes.Depenses
            Else
                eDE_RE = eDepensesRecettes.Recettes
            End If

            Dim eTypeEcr As eEcritures
            ' If none of the three options is checked, eTypeEcr keeps the enum's default value.
            If bro_ecr1.Checked Then
                eTypeEcr = eEcritures.Brouillard
            ElseIf bro_ecr2.Checked Then
                eTypeEcr = eEcritures.Toutes
            ElseIf bro_ecr3.Checked Then
                eTypeEcr = eEcritures.EcrituresValidees
            End If

            Dim eRegroup As frmListeEcrituresParDate.eRegroupement
            ' Grouping falls back to Aucun when neither grouping option is checked.
            If regroup_ctp.Checked Then
                eRegroup = frmListeEcrituresParDate.eRegroupement.ParCTP
            ElseIf regroup_cpt.Checked Then
                eRegroup = frmListeEcrituresParDate.eRegroupement.ParCPT
            Else
                eRegroup = frmListeEcrituresParDate.eRegroupement.Aucun
            End If

            ' The listing form is shown only when NoRecord is false; Using disposes it in both
            ' cases.
            Using frm As New frmListeEcrituresParDate(mode, Me, eTypeEcr, DateDeb.agDateValue, DateFin.agDateValue, eTypeEtat, eDE_RE, eRegroup)

                If Not frm.NoRecord Then
                    frm.ShowDialog()
                End If
            End Using

        Catch ex As Exception
            ' Any failure while building or showing the report is displayed instead of being
            ' raised further.
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

#End Region

#Region "Bouton Quitter"

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

#End Region

#Region "RadioButtons"
    Private Sub rbDET_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDET.CheckedChanged
        VerifierSaisie()
        ' NOM and PASNOM can be chosen only while detail is selected.
        rbNOM.Enabled = rbDET.Checked
        rbPASNOM.Enabled = rbDET.Checked
    End Sub

    Private Sub rbCOND_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCOND.CheckedChanged
        VerifierSaisie()
        ' CONDA and CONDS can be chosen only while condensed is selected.
        rbCONDA.Enabled = rbCOND.Checked
        rbCONDS.Enabled = rbCOND.Checked
    End Sub

    Private Sub rbCONDA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCONDA.CheckedChanged
        ' Sub-option changes can complete or break a valid layout, so the check runs again.
        VerifierSaisie()
    End Sub

    Private Sub rbCONDS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCONDS.CheckedChanged
        VerifierSaisie()
    End Sub

    Private Sub rbNOM_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNOM.CheckedChanged
        VerifierSaisie()
    End Sub

    Private Sub rbPASNOM_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPASNOM.CheckedChanged
        VerifierSaisie()
    End Sub
#End Region

End Class
