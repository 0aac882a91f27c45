' Collects a date range, an account range, a choice among draft and validated entries, and a
' detailed or condensed layout, then opens frmListeEcrituresParCompte for preview or printing. The
' mode given to the constructor decides which entry-scope radio buttons can be used. Every change
' to an input goes through VerifierSaisie, which marks errors and turns the preview and print
' buttons on or off. Zyva forces a final check, maps the choices onto the listing form's enums,
' and shows that form only when it has records.
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.Outils
Imports Valreren.Kernel.Ressources
Imports Valreren.Kernel.OutilsReport
Imports Valreren.Kernel.Params
Imports Valreren.Kernel
Imports Valreren.Report

Public Class frmJournalEcrituresParComptesNomenclature
    Inherits Valreren.Skin1.modTooltipAide

    ''' <summary>
    ''' Brouillard allows only bro_ecr1; GrandLivreComptes allows only bro_ecr2 and bro_ecr3.
    ''' </summary>
    Enum eMode
        Brouillard = 1
        GrandLivreComptes = 2
    End Enum
    Enum ePointage
        NonPointees = 1
        UniquementPartPrivee = 2
    End Enum
    ''' <summary>
    ''' Replaced by the constructor before Load reads it to choose the title and radio buttons.
    ''' </summary>
    Dim m_mode As eMode = eMode.Brouillard

    Public Sub New(ByVal mode As eMode)

        InitializeComponent()
        m_mode = mode
    End Sub

    ''' <summary>
    ''' Turns tooltips on or off for the child controls as well as for the form's own ToolTip1.
    ''' </summary>
    Private Sub frmJournalEcrituresParComptesNomenclature_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        Me.CtrlExit1.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat

        DateDeb.ToolTip1.Active = Etat
        DateFin.ToolTip1.Active = Etat
        cCPT1.ToolTip1.Active = Etat
        cCPT2.ToolTip1.Active = Etat

        Me.ToolTip1.Active = Etat
    End Sub


    Private Sub selJournalDetailleEcrituresParComptes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub

    Private Sub selJournalDetailleEcrituresParComptes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub
    ''' <summary>
    ''' The default period depends on the user: user number 0 gets the whole fiscal year, and any
    ''' other user gets 1 January of that year up to the current moment. The date strings are in
    ''' day/month/year order, so parsing them depends on the current culture reading that order.
    ''' </summary>
    Public Sub frmSelectionJournalEcrituresParComptes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        InitialiserModele(Me.ToolTip1, Me.HelpProvider1, False, Nothing, Nothing)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)
        Me.CancelButton = CtrlExit1.btnExit

        Select Case m_mode
            Case eMode.Brouillard
                ChangerTitre(Me, "Titre00091", "")
                HelpProvider1.SetHelpKeyword(Me, LireChaine("Aide00012", False))

                bro_ecr1.Enabled = True : bro_ecr2.Enabled = False : bro_ecr3.Enabled = False
                bro_ecr1.Checked = True
            Case eMode.GrandLivreComptes
                ChangerTitre(Me, "Titre00092", "")
                bro_ecr1.Enabled = False : bro_ecr2.Enabled = True : bro_ecr3.Enabled = True
                bro_ecr2.Checked = True
        End Select

        If iUtilisateur.Numero = 0 Then
            DateDeb.agDateValue = Date.Parse("01/01/" & iUtilisateur.ExerciceEC)
            DateFin.agDateValue = Date.Parse("31/12/" & iUtilisateur.ExerciceEC)
        Else
            DateDeb.agDateValue = Date.Parse("01/01/" & iUtilisateur.ExerciceEC)
            DateFin.agDateValue = Now()
        End If

        ' Clears any error marks left on the four input fields.
        ErrorProvider1.SetError(DateDeb, "") : ErrorProvider1.SetError(DateFin, "") : ErrorProvider1.SetError(cCPT1, "")
        ErrorProvider1.SetError(cCPT2, "")

        ' The pointing and cumulative radio buttons only need to re-run the check; det and cond
        ' have their own handlers, which also switch which group is enabled.
        AddHandler pnt1.CheckedChanged, New EventHandler(AddressOf AllCheckedChanged)
        AddHandler pnt3.CheckedChanged, New EventHandler(AddressOf AllCheckedChanged)
        AddHandler cumuls1.CheckedChanged, New EventHandler(AddressOf AllCheckedChanged)
        AddHandler cumuls2.CheckedChanged, New EventHandler(AddressOf AllCheckedChanged)

        ' Copies each composite control's tooltip onto its inner Saisie box, so hovering over the
        ' text shows the same hint.
        ToolTip1.SetToolTip(DateDeb.Saisie, ToolTip1.GetToolTip(DateDeb))
        ToolTip1.SetToolTip(DateFin.Saisie, ToolTip1.GetToolTip(DateFin))
        ToolTip1.SetToolTip(cCPT1.Saisie, ToolTip1.GetToolTip(cCPT1))
        ToolTip1.SetToolTip(cCPT2.Saisie, ToolTip1.GetToolTip(cCPT2))

        Me.ContextMenuStrip = MnuPreviewPrint1
        MnuPreviewPrint1.agControleAssocie = CtrlPreviewPrint1
    End Sub

    Private Sub AllCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        VerifierSaisie()
    End Sub

    ''' <summary>
    ''' A detailed layout uses the pointing options and not the cumulative ones. If no pointing
    ''' option is checked, pnt1 is chosen so the check can still pass.
    ''' </summary>
    Private Sub det_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles det.CheckedChanged
        pnt1.Enabled = det.Checked : pnt3.Enabled = det.Checked
        cumuls1.Enabled = Not det.Checked : cumuls2.Enabled = Not det.Checked
        If det.Checked Then
            If Not pnt1.Checked And Not pnt3.Checked Then
                pnt1.Checked = True
            End If
        End If
        VerifierSaisie()
    End Sub

    ''' <summary>
    ''' Mirror of det: a condensed layout enables the cumulative options and disables the pointing
    ''' ones.
    ''' </summary>
    Private Sub cond_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cond.CheckedChanged
        pnt1.Enabled = Not cond.Checked : pnt3.Enabled = Not cond.Checked
        cumuls1.Enabled = cond.Checked : cumuls2.Enabled = cond.Checked
        VerifierSaisie()
    End Sub

    Private Sub DateDeb_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateDeb.agSaisieTerminee
        ' Each handler has its own Static copy of the previous error. This lets OutilsEcran.Erreur
        ' replace the old message, and it is updated only after VerifierSaisie has run.
        Static ErreurPrecedente As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrecedente, ErrorProvider1, Ctrl)
        VerifierSaisie()
        ErreurPrecedente = Erreur
    End Sub

    Private Sub DateFin_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateFin.agSaisieTerminee
        Static ErreurPrecedente As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrecedente, ErrorProvider1, Ctrl)
        ' Once the end date changes, the date-order error on DateDeb is cleared. VerifierSaisie
        ' then sets it again only if the dates are still reversed, because it adds that error only
        ' when DateDeb has none.
        If ValeurModifiee Then
            If ErrorProvider1.GetError(DateDeb) = LireChaine("ErrDatesDebEtFin", False) Then
                ErrorProvider1.SetError(DateDeb, "")
            End If

        End If

        VerifierSaisie()
        ErreurPrecedente = Erreur
    End Sub

    Private Sub cCPT1_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCPT1.agSaisieTerminee
        Static ErreurPrecedente As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrecedente, ErrorProvider1, Ctrl)
        ' Keeps the range ordered by string comparison. For example, if cCPT1 becomes "411000"
        ' while cCPT2 is "401000" or empty, cCPT2 is set to "411000".
        If ValeurModifiee Then
            If cCPT2.agValue = "" Or cCPT2.agValue < cCPT1.agValue Then
                cCPT2.agValue = cCPT1.agValue
            End If
        End If
        VerifierSaisie()
        ErreurPrecedente = Erreur
    End Sub

    Private Sub cCPT2_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCPT2.agSaisieTerminee
        Static ErreurPrecedente As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrecedente, ErrorProvider1, Ctrl)
        ' Same rule the other way round: an empty or larger start account is lowered to the end
        ' account.
        If ValeurModifiee Then
            If cCPT1.agValue = "" Or cCPT1.agValue > cCPT2.agValue Then
                cCPT1.agValue = cCPT2.agValue
            End If
        End If

        VerifierSaisie()
        ErreurPrecedente = Erreur
    End Sub

    Private Sub VerifierSaisie()
        ' The Static flag makes any nested call return at once, so changes made here cannot start
        ' the check again while it is running.
        Static EnCours As Boolean = False
        If EnCours Then Exit Sub
        EnCours = True

        Dim ok As Boolean

        'Vérifier la validité des dates
        If DateDeb.agDateValue > DateFin.agDateValue Then
            ' An error already on DateDeb is left as it is. Reversed dates do not clear ok; they
            ' block the buttons through EnErreur instead.
            If ErrorProvider1.GetError(DateDeb) = "" Then
                OutilsEcran.Erreur(LireChaine("ErrDatesDebEtFin", False), "", ErrorProvider1, DateDeb)
            End If
        End If

        ok = True

        If cCPT1.agValue > cCPT2.agValue Then
            If ErrorProvider1.GetError(cCPT1) = "" Then
                OutilsEcran.Erreur(LireChaine("Err00045", False), "", ErrorProvider1, cCPT1)
            End If
        End If

        ' An empty account blocks the buttons without showing an error mark.
        If cCPT1.agValue = "" Or cCPT2.agValue = "" Then
            ok = False
        End If

        'Sélection
        If (Not det.Checked And Not cond.Checked) Then
            ok = False
        ElseIf det.Checked Then
            If Not pnt1.Checked And Not pnt3.Checked Then
                ok = False
            End If
        ElseIf cond.Checked Then
            If Not cumuls1.Checked And Not cumuls2.Checked Then
                ok = False
            End If
        End If

        'Bouton aperçu et bouton impression
        If Not ok Or EnErreur(Me, ErrorProvider1) Then
            CtrlPreviewPrint1.agPreviewActif = False : CtrlPreviewPrint1.agPrintActif = False
        Else
            CtrlPreviewPrint1.agPreviewActif = True : CtrlPreviewPrint1.agPrintActif = True
        End If


        ' The graph option appears only when validated entries are included and the end account
        ' compares at or above "900000" as a string. For example, "950000" shows it and "899999"
        ' hides it. Hiding it also unchecks it, so a hidden box is never sent as checked.
        cbGRAP.Visible = (bro_ecr2.Checked Or bro_ecr3.Checked) And cCPT2.agValue >= "900000"
        If cbGRAP.Visible = False Then cbGRAP.Checked = False

        EnCours = False
    End Sub


    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        Zyva(True)
    End Sub
    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        Zyva(False)
    End Sub

    Private Sub Zyva(ByVal ApercuUniquement As Boolean)
        Dim frm As frmListeEcrituresParCompte
        ' Commits the field being edited and forces each control to validate. DoEvents lets the
        ' resulting SaisieTerminee handlers run before the final VerifierSaisie and the error
        ' check.
        OutilsEcran.TerminerSaisie(Me)
        DateDeb.agVerifierSaisie(True, True)
        DateFin.agVerifierSaisie(True, True)
        cCPT1.agVerifierSaisie(True, True)
        cCPT2.agVerifierSaisie(True, True)

        Application.DoEvents()

        VerifierSaisie()

        If EnErreur(Me, ErrorProvider1) = True Then Exit Sub

        Dim mode As eModeImpression

        If ApercuUniquement = True Then
            mode = eModeImpression.Apercu
        Else : mode = eModeImpression.Impression
        End If

        Dim bro As frmListeEcrituresParCompte.brouillard

        ' Each entry-scope radio button maps to one brouillard value; if none is checked, bro
        ' keeps its default value.
        If bro_ecr1.Checked Then
            bro = frmListeEcrituresParCompte.brouillard.brouillardseul
        ElseIf bro_ecr2.Checked Then
            bro = frmListeEcrituresParCompte.brouillard.broetval
        ElseIf bro_ecr3.Checked Then
            bro = frmListeEcrituresParCompte.brouillard.valideesseules
        End If
        ' True only when the graph box is both visible and checked.
        Dim grapp As Boolean = IIf(cbGRAP.Visible And cbGRAP.Checked = True, True, False)

        If det.Checked Then
            Try

                ' The last argument, det.Checked And pnt3.Checked, is true only for a detailed
                ' listing with pnt3 selected; in the condensed branch it is always False.
                frm = New frmListeEcrituresParCompte(mode, Me, bro, DateDeb.agDateValue, DateFin.agDateValue, cCPT1.agValue,
                                                     cCPT2.agValue, frmListeEcrituresParCompte.typeetat.detaille,
                                                        frmListeEcrituresParCompte.typeselection.parcompte, grapp, det.Checked And pnt3.Checked)
                ' The listing is shown only if it found records, but it is disposed either way.
                ' Any exception is reported and leaves this form open.
                If frm.NoRecord = False Then
                    frm.ShowDialog()
                End If
                frm.Dispose()
            Catch ex As Exception
                AfficherException(ex, "", "")
            End Try
        ElseIf cond.Checked Then
            Try
                Dim typeetat As frmListeEcrituresParCompte.typeetat
                typeetat = frmListeEcrituresParCompte.typeetat.condensesstotjour
                ' cumuls1 selects the condensed layout with daily totals, and cumuls2 the one
                ' without them.
                If cumuls1.Checked Then
                    typeetat = frmListeEcrituresParCompte.typeetat.condenseavtotjour
                Else
                    typeetat = frmListeEcrituresParCompte.typeetat.condensesstotjour
                End If

                frm = New frmListeEcrituresParCompte(mode, Me, bro, DateDeb.agDateValue, DateFin.agDateValue, cCPT1.agValue,
                                                    cCPT2.agValue, typeetat,
                                                        frmListeEcrituresParCompte.typeselection.parcompte, grapp, det.Checked And pnt3.Checked)
                If frm.NoRecord = False Then
                    frm.ShowDialog()
                End If
                frm.Dispose()
            Catch ex As Exception
                AfficherException(ex, "", "")
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Closes the form; the Escape key does the same, because Load set CancelButton to this
    ''' control's button.
    ''' </summary>
    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

 
End Class
