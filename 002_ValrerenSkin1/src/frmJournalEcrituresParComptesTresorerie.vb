' A report-selection form: the user picks up to ten treasury accounts (checkboxes ct0 to ct9), a
' date range, a pointing date, which entries to include, and a detailed or condensed layout, then
' previews or prints the report. The mode given to the constructor sets the title and which
' entry-kind radio buttons can be used at load. Every input change goes through VerifierSaisie,
' which turns the preview and print buttons on only when at least one account is ticked, the
' layout options agree and no error is shown. Zyva turns the choices into enum values and a list
' of account indices, then opens the detailed or condensed report form.
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

Public Class frmJournalEcrituresParComptesTresorerie
#Region "Déclarations des variables d'instance"

    ''' <summary>
    ''' Replaced by the constructor argument and read only in Load, where it picks the title and the
    ''' usable entry kinds.
    ''' </summary>
    Private m_mode As eMode = eMode.Brouillard

#End Region

#Region "Constructeurs et destructeur"

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist; the mode is stored before Load
    ''' reads it.
    ''' </summary>
    Public Sub New(ByVal mode As eMode)

        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        Me.m_mode = mode

    End Sub

#End Region


#Region " Gestion des évènements du Tooltip "

    ''' <summary>
    ''' Passes the form-wide tooltip on/off state to the tooltips of the composite controls and to
    ''' the form's own tooltip.
    ''' </summary>
    Private Sub frmJournalEcrituresParComptesTresorerie_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange

        CtrlExit1.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat

        DateDeb.ToolTip1.Active = Etat
        DateFin.ToolTip1.Active = Etat
        DatePoint.ToolTip1.Active = Etat


        Me.ToolTip1.Active = Etat

    End Sub

#End Region

#Region " Gestion des touches au niveau de la fiche en général "

    Private Sub frmJournalEcrituresParComptesTresorerie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        TraiterKeyDown(sender, e)

    End Sub

    Private Sub frmJournalEcrituresParComptesTresorerie_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

#End Region

#Region " frmJournalEcrituresParComptesTresorerie_Load "

    ''' <summary>
    ''' Sets defaults before anything is checked. Dates are filled in and errors cleared before the
    ''' account boxes are laid out, and the pnt and cumuls handlers are added last.
    ''' </summary>
    Public Sub frmJournalEcrituresParComptesTresorerie_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)

        Me.CancelButton = CtrlExit1.btnExit

        ' In Brouillard mode only bro_ecr1 is usable and it is selected. In LivresCaissesBanques
        ' mode bro_ecr1 is disabled and bro_ecr2 is selected, with bro_ecr3 as the alternative.
        Select Case Me.m_mode
            Case eMode.Brouillard
                ChangerTitre(Me, "Titre00001", "")
                HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine("Aide00011", False))
                ' Journal des écritures de chaque comptes brouillard
                Me.bro_ecr1.Enabled = True
                Me.bro_ecr2.Enabled = False
                Me.bro_ecr3.Enabled = False
                Me.bro_ecr1.Checked = True

            Case eMode.LivresCaissesBanques
                ChangerTitre(Me, "Titre00002", "")
                Me.bro_ecr1.Enabled = False
                Me.bro_ecr2.Enabled = True
                Me.bro_ecr3.Enabled = True
                Me.bro_ecr2.Checked = True
        End Select

        ' User number 0 gets the whole fiscal year (1 January to 31 December of ExerciceEC). Any
        ' other user gets 1 January of that year up to the current moment.
        If Params.iUtilisateur.Numero = 0 Then
            Me.DateDeb.agDateValue = Date.Parse("01/01/" & Params.iUtilisateur.ExerciceEC)
            Me.DateFin.agDateValue = Date.Parse("31/12/" & Params.iUtilisateur.ExerciceEC)
        Else
            Me.DateDeb.agDateValue = Date.Parse("01/01/" & Params.iUtilisateur.ExerciceEC)
            Me.DateFin.agDateValue = Now
        End If

        Me.DatePoint.agDateValue = Now

        ' Clears any error marks so that EnErreur, used by VerifierSaisie and Zyva, starts from a
        ' clean state.
        Me.ErrorProvider1.SetError(DateDeb, "")
        Me.ErrorProvider1.SetError(DateFin, "")
        Me.ErrorProvider1.SetError(DatePoint, "")

        ' positionnement des comptes de trésorerie selon paramétrage
        PositionnerComptesTres()

        ' These handlers are attached by code, so each change to the pointing or cumul options
        ' re-runs VerifierSaisie.
        AddHandler pnt1.CheckedChanged, AddressOf AllCheckedChanged
        AddHandler pnt2.CheckedChanged, AddressOf AllCheckedChanged
        AddHandler pnt3.CheckedChanged, AddressOf AllCheckedChanged
        AddHandler cumuls1.CheckedChanged, AddressOf AllCheckedChanged
        AddHandler cumuls2.CheckedChanged, AddressOf AllCheckedChanged

        ' Positionnement des tooltips sur les contrôles composites
        ToolTip1.SetToolTip(DateDeb.Saisie, ToolTip1.GetToolTip(DateDeb))
        ToolTip1.SetToolTip(DateFin.Saisie, ToolTip1.GetToolTip(DateFin))
        ToolTip1.SetToolTip(DatePoint.Saisie, ToolTip1.GetToolTip(DatePoint))

        ' Evènements permettant de gérer la couleur de fond des ctrls avec les tooltips.
        ' Le tooltip est affecté du menu contextuel
        Me.ContextMenuStrip = Me.MnuPreviewPrint1

        ' Positionnement de la propriété agControleAssocie pour le contextMenu qui
        ' doit positionner la couleur du fond colonne des grilles
        MnuPreviewPrint1.agControleAssocie = CtrlPreviewPrint1

    End Sub

#End Region

#Region " PositionnerComptesTres "

    ''' <summary>
    ''' For indices 0 to 9, finds the control named "ct" plus the index anywhere in the form. Each
    ''' one is assumed to exist and to be a ctrlCheckBox. Index 8, and any index with no configured
    ''' account, is always hidden. A visible box shows "number - label". If the label is empty, the
    ''' box is disabled and gets no click handler; otherwise clicking its inner checkbox re-runs
    ''' VerifierSaisie. Every box, hidden or not, gets CT0's tooltip.
    ''' </summary>
    Private Sub PositionnerComptesTres()
        Dim trouve() As Control
        For i As Integer = 0 To 9
            trouve = Me.Controls.Find("ct" & i, True)
            If i = 8 Or IsNothing(Params.iCompta.ComptesTresorerie(i)) Then
                trouve(0).Visible = False
            Else
                trouve(0).Visible = True
                trouve(0).Text = CType(Params.iCompta.ComptesTresorerie(i).NoCompte, String) _
                                    & " - " & Params.iCompta.ComptesTresorerie(i).Libelle
                If Params.iCompta.ComptesTresorerie(i).Libelle = "" Then
                    trouve(0).Enabled = False
                Else
                    AddHandler CType(trouve(0), ctrlCheckBox).CheckBox1.Click, AddressOf ALLCT_Click
                End If
            End If
            ' positionnement tooltip
            ToolTip1.SetToolTip(CType(trouve(0), ctrlCheckBox).CheckBox1, ToolTip1.GetToolTip(CT0))
        Next i
    End Sub

#End Region

#Region " Gestion des points dans les ck auto supp "

    ''' <summary>
    ''' Shared handler for pnt1 to pnt3 and cumuls1 and cumuls2.
    ''' </summary>
    Private Sub AllCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        VerifierSaisie()

    End Sub

#End Region

#Region " CheckedChanged des radiobutton de format "

#Region " det_CheckedChanged "

    ''' <summary>
    ''' The detailed layout uses the pointing filters, and the condensed layout uses the per-page
    ''' cumul options. As radio buttons, switching fires both det and cond handlers, and each sets
    ''' the same enabled states.
    ''' </summary>
    Private Sub det_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles det.CheckedChanged

        pnt1.Enabled = det.Checked
        pnt2.Enabled = det.Checked
        pnt3.Enabled = det.Checked
        cumuls1.Enabled = Not det.Checked
        cumuls2.Enabled = Not det.Checked

        VerifierSaisie()

    End Sub

#End Region

#Region " cond_CheckedChanged "

    Private Sub cond_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cond.CheckedChanged

        pnt1.Enabled = Not cond.Checked
        pnt2.Enabled = Not cond.Checked
        pnt3.Enabled = Not cond.Checked
        cumuls1.Enabled = cond.Checked
        cumuls2.Enabled = cond.Checked

        VerifierSaisie()

    End Sub

#End Region

#End Region

#Region " VerifierSaisie "

#Region " DateDeb_SaisieTerminee "

    ''' <summary>
    ''' The Static OldErr keeps this control's previous error text between calls. OutilsEcran.Erreur
    ''' receives both the old and the new error, and OldErr is updated only after VerifierSaisie has
    ''' run.
    ''' </summary>
    Private Sub DateDeb_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateDeb.agSaisieTerminee

        Static OldErr As String = ""

        OutilsEcran.Erreur(Erreur, OldErr, ErrorProvider1, Ctrl)

        VerifierSaisie()

        OldErr = Erreur

    End Sub

#End Region

#Region " DateFin_SaisieTerminee "

    Private Sub DateFin_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateFin.agSaisieTerminee

        Static OldErr As String = ""

        OutilsEcran.Erreur(Erreur, OldErr, ErrorProvider1, Ctrl)

        ' When the end date changes, the date-order error that VerifierSaisie puts on DateDeb is
        ' removed, since VerifierSaisie never removes it itself; it is set again if the dates are
        ' still out of order. Other errors on DateDeb are kept.
        If ValeurModifiee Then
            If ErrorProvider1.GetError(DateDeb) = Ressources.LireChaine("ErrDatesDebEtFin", False) Then
                ErrorProvider1.SetError(DateDeb, "")
            End If
        End If

        VerifierSaisie()

        OldErr = Erreur
    End Sub

#End Region

#Region " DatePoint_SaisieTerminee "

    Private Sub DatePoint_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DatePoint.agSaisieTerminee

        Static OldErr As String = ""

        ' Same pattern as the other date fields: report the error, re-check, then remember it.
        OutilsEcran.Erreur(Erreur, OldErr, ErrorProvider1, Ctrl)

        VerifierSaisie()

        OldErr = Erreur

    End Sub

#End Region

#Region " ALLCT_Click "

    Private Sub ALLCT_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        VerifierSaisie()

    End Sub

#End Region

    ''' <summary>
    ''' The Static dejaLa flag stops re-entry while a check runs, because setting errors or button
    ''' states can raise events that call back here. Steps: flag dates out of order, count ticked
    ''' accounts, check the layout options, then set both buttons together.
    ''' </summary>
    Private Sub VerifierSaisie()

        Static dejaLa As Boolean = False

        If dejaLa Then Return
        dejaLa = True

        If DateDeb.agDateValue > Me.DateFin.agDateValue Then
            ' The order error is set only when DateDeb has no error yet, so an existing message is
            ' not overwritten.
            If Me.ErrorProvider1.GetError(DateDeb) = "" Then _
                                   Erreur(Ressources.LireChaine("ErrDatesDebEtFin", False), "", Me.ErrorProvider1, DateDeb)
        End If


        ' Vérification saisie CT
        Dim i, NbCT As Integer
        Dim trouve() As Control
        NbCT = 0
        ' Counts every ct box whose agValue is true, visible or not; Zyva keeps only visible ones.
        For i = 0 To 9
            trouve = Me.Controls.Find("ct" & i, True)
            If CType(trouve(0), ctrlCheckBox).agValue Then NbCT += 1
        Next i
        ' Point paramétrage " Cumuls par page "
        Dim okParamet As Boolean = True
        ' Rules: a layout must be chosen. Detailed needs one of pnt1 to pnt3, and condensed needs
        ' cumuls1 or cumuls2. For example, with det ticked and no pnt option ticked, the buttons
        ' stay off even when accounts are ticked.
        If Not det.Checked And Not cond.Checked Then
            okParamet = False
        ElseIf det.Checked Then
            If Not pnt1.Checked And Not pnt2.Checked And Not pnt3.Checked Then
                okParamet = False
            End If
        ElseIf cond.Checked Then
            If Not cumuls1.Checked And Not cumuls2.Checked Then
                okParamet = False
            End If
        End If

        If NbCT = 0 Or Not okParamet Or EnErreur(Me, ErrorProvider1) Then
            Me.CtrlPreviewPrint1.agPreviewActif = False
            Me.CtrlPreviewPrint1.agPrintActif = False
        Else
            Me.CtrlPreviewPrint1.agPreviewActif = True
            Me.CtrlPreviewPrint1.agPrintActif = True
        End If
        dejaLa = False
    End Sub

#End Region

#Region " CtrlPreviewPrint1_agPreviewClick, CtrlPreviewPrint1_agPrintClick "

    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick

        Zyva(True)

    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick

        Zyva(False)

    End Sub

    ''' <summary>
    ''' TerminerSaisie commits any pending field input first, which can raise agSaisieTerminee and
    ''' set errors. VerifierSaisie then re-checks, and the report is not built if any error remains.
    ''' </summary>
    Private Sub Zyva(ByVal ApercuUniquement As Boolean)

        OutilsEcran.TerminerSaisie(Me)
        VerifierSaisie()

        If EnErreur(Me, Me.ErrorProvider1) Then Exit Sub

        ' Stockage des saisies
        Dim DCEC As OutilsCompta.eEcritures
        Dim Affich As OutilsReport.eModeImpression
        Dim DCBR As OutilsCompta.ePointage

        ' Détermination CT sélectionnés (indice stocké ds tableau de string local)
        Dim ListeNumerosCT(0) As String
        Dim nbCT As Integer = -1
        Dim NumCT As String
        If ApercuUniquement Then
            Affich = OutilsReport.eModeImpression.Apercu
        Else
            Affich = OutilsReport.eModeImpression.Impression
        End If

        ' A chained single-line If: if no bro_ecr button is checked, DCEC keeps its zero default.
        If bro_ecr1.Checked Then DCEC = OutilsCompta.eEcritures.Brouillard _
                    Else If bro_ecr2.Checked Then DCEC = OutilsCompta.eEcritures.Toutes _
                    Else If bro_ecr3.Checked Then DCEC = OutilsCompta.eEcritures.EcrituresValidees

        ' DCBR is read even for the condensed layout, where the pnt boxes are disabled but keep
        ' their checked state.
        If pnt1.Checked Then DCBR = OutilsCompta.ePointage.Pointees _
                        Else If pnt2.Checked Then DCBR = OutilsCompta.ePointage.NonPointees _
                                    Else If pnt3.Checked Then DCBR = OutilsCompta.ePointage.Toutes

        Dim TrouveCT() As Control
        For i As Integer = 0 To 9 ' ATTENTION 10 comptes de trésorerie max (stockés ds CT0 à CT9)
            TrouveCT = Me.Controls.Find("ct" & i, True)
            If TrouveCT(0).Visible And CType(TrouveCT(0), ctrlCheckBox).agValue Then
                nbCT = nbCT + 1
                ReDim Preserve ListeNumerosCT(nbCT)
                NumCT = i.ToString
                ListeNumerosCT(nbCT) = NumCT
            End If
        Next i

        ' Both report forms get the same filters. The condensed one also gets cumuls1.Checked,
        ' where false means cumuls2. A report is shown as a dialog only when NoRecord is false,
        ' and Using disposes it. Errors raised while building or showing it are reported, not
        ' propagated.
        If Me.det.Checked Then

            Try

                Using f As New Report.frmJournalDetailleEcrituresParComptes(Me, Affich, DCEC, CDate(DateDeb.agDateValue), CDate(DateFin.agDateValue), _
                                                                      ListeNumerosCT, DCBR, CDate(DatePoint.agDateValue))
                    If f.NoRecord = False Then
                        f.ShowDialog()
                    End If
                End Using
            Catch ex As Exception
                Outils.AfficherException(ex, "", "")
            End Try


        ElseIf Me.cond.Checked Then
            Try

                Using f As New Report.frmJournalCondenseEcrituresParComptes(Me, Affich, DCEC, CDate(DateDeb.agDateValue), CDate(DateFin.agDateValue), _
                                                                        ListeNumerosCT, DCBR, cumuls1.Checked, CDate(DatePoint.agDateValue))
                    If f.NoRecord = False Then
                        f.ShowDialog()
                    End If
                End Using
            Catch ex As Exception
                Outils.AfficherException(ex, "", "")
            End Try

        End If


    End Sub

#End Region

#Region " pnt2_CheckedChanged "

    ''' <summary>
    ''' The pointing date is editable only when pnt2 (non-pointed entries) is selected.
    ''' </summary>
    Private Sub pnt2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnt2.CheckedChanged

        If pnt2.Checked Then
            DatePoint.Enabled = True
        Else
            DatePoint.Enabled = False
        End If

    End Sub

#End Region

#Region " CtrlExit1_agClick "

    ''' <summary>
    ''' Load makes btnExit the CancelButton, so Escape also ends here.
    ''' </summary>
    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick

        Me.Close()

    End Sub

#End Region


#Region "Enum"

    ''' <summary>
    ''' Brouillard is the default of m_mode; Load handles only these two values.
    ''' </summary>
    Public Enum eMode
        Brouillard = 1
        LivresCaissesBanques = 2
    End Enum

#End Region

End Class
