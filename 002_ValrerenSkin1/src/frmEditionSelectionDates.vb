Imports Valreren.Kernel
Imports Valreren.Report

''' <summary>
''' Choix de la période d'une édition (journal d'activité médicale, chiffre d'affaires journalier,
''' statistiques des actes, éditions de contrôle du brouillard, analyses annuelles), puis aperçu
''' ou impression de l'état ; le cumul des actes par type d'acte est montré par la fenêtre des totaux.
''' </summary>
Public Class frmEditionSelectionDates
    Inherits modTooltipAide
#Region "Enumérations"
    ''' <summary>
    ''' Each value indexes m_titres directly, which is why that array starts with an empty entry at
    ''' index 0; for example, CumulActesParType = 10 reads "rptTitre00013", the same key used as the
    ''' totals window title.
    ''' </summary>
    Public Enum eMode
        JournalActiviteMedicale = 1
        ChiffreAffaireJournalier = 2
        CumulActesParCompte = 3
        ListeActesParType = 4
        ControleDepenses = 5
        ControleRecettes = 6
        ControleActes = 7
        AnalyseComptes = 8
        AnalyseRubriques = 9
        CumulActesParType = 10
    End Enum
#End Region

#Region "Variables"
    ''' <summary>
    ''' Fixed by the constructor; it picks the screen title, whether the option box is shown, and
    ''' which state Edition opens.
    ''' </summary>
    Private m_mode As eMode
    ' Titre de l'écran pour chaque mode (le titre de son état)
    Private Shared ReadOnly m_titres() As String = {"", "Titre00117", "Titre00118", "rptTitre00014", "rptTitre00026", "rptLib00003", "rptLib00004", "rptLib00006", "rptTitre00010", "rptTitre00011", "rptTitre00013"}
#End Region

#Region "Evènements propres au module"
    ''' <summary>
    ''' CleAide is resolved through Ressources to the help keyword of the form.
    ''' </summary>
    Public Sub New(ByVal Mode As eMode, ByVal CleAide As String)
        MyBase.New()

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        m_mode = Mode
        HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine(CleAide, False))

        ' L'option n'existe que pour les journaux (sans détail) et le contrôle des actes (cumul par jour)
        Select Case m_mode
            Case eMode.JournalActiviteMedicale, eMode.ChiffreAffaireJournalier
                cbOption.Text = "Edition sans détail"
            Case eMode.ControleActes
                cbOption.Text = "Avec cumul journalier"
            ' For every other mode the option panel is hidden, and the buttons and the form move
            ' up by its height plus a 10 pixel gap; a 30 pixel panel, for instance, shortens the
            ' form by 40.
            Case Else
                p1.Visible = False
                CtrlPreviewPrint1.Top -= p1.Height + 10
                CtrlExit1.Top -= p1.Height + 10
                Height -= p1.Height + 10
        End Select
    End Sub

    ''' <summary>
    ''' Follows the base class tooltip switch for every control that owns a tooltip, including those
    ''' inside the date and button controls.
    ''' </summary>
    Private Sub frmEditionSelectionDates_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        CtrlExit1.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat
        DateDeb.ToolTip1.Active = Etat
        DateFin.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub frmEditionSelectionDates_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmEditionSelectionDates_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' InitialiserModele must run before the look, size and title are applied.
    ''' </summary>
    Private Sub frmEditionSelectionDates_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyBase.InitialiserModele(Me.ToolTip1, HelpProvider1, False, Nothing, Nothing)

        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTaille(Me, False, False)
        Me.CancelButton = CtrlExit1.btnExit
        OutilsEcran.ChangerTitre(Me, m_titres(m_mode), "")

        ' L'exercice en cours
        DateDeb.agDateValue = New Date(Params.iUtilisateur.ExerciceEC, 1, 1)
        ' Defaults to the whole current fiscal year of the user, from January 1 to December 31.
        DateFin.agDateValue = New Date(Params.iUtilisateur.ExerciceEC, 12, 31)
        ' Error markers start empty so that VerifierSaisie below decides alone whether the buttons
        ' are enabled.
        ErrorProvider1.SetError(DateDeb, "")
        ErrorProvider1.SetError(DateFin, "")
        ' The tooltip of each date control is copied onto its inner entry box, so hovering the
        ' text shows the same help.
        ToolTip1.SetToolTip(DateDeb.Saisie, ToolTip1.GetToolTip(DateDeb))
        ToolTip1.SetToolTip(DateFin.Saisie, ToolTip1.GetToolTip(DateFin))

        ' The right-click menu offers preview and print and acts through the preview/print
        ' control.
        Me.ContextMenuStrip = Me.MnuPreviewPrint1
        MnuPreviewPrint1.agControleAssocie = Me.CtrlPreviewPrint1

        VerifierSaisie()
    End Sub
#End Region

#Region "Verification des saisies"
    ''' <summary>
    ''' Shared by both dates: the field's own entry error is shown first, then the order between the
    ''' two dates is checked again.
    ''' </summary>
    Private Sub Dates_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateDeb.agSaisieTerminee, DateFin.agSaisieTerminee
        ' Le message n'est répété que s'il change
        OutilsEcran.Erreur(Erreur, ErrorProvider1.GetError(Ctrl), ErrorProvider1, Ctrl)
        VerifierSaisie()
    End Sub

    Private Sub VerifierSaisie()
        ' Per-instance flag that ignores a nested call while a check is running.
        Static bEnCours As Boolean = False
        If bEnCours Then Exit Sub
        bEnCours = True

        ' L'erreur d'ordre des dates, portée par la date de début, suit leurs valeurs
        Dim msg As String = Ressources.LireChaine("ErrDatesDebEtFin", False)
        ' An entry error already on DateDeb takes precedence, so the order message is only set
        ' when that field is clear.
        If DateDeb.agDateValue > DateFin.agDateValue Then
            If ErrorProvider1.GetError(DateDeb) = "" Then OutilsEcran.Erreur(msg, "", ErrorProvider1, DateDeb)
        ElseIf ErrorProvider1.GetError(DateDeb) = msg Then
            ErrorProvider1.SetError(DateDeb, "")
        End If
        ' Preview and print are enabled only when no control of the form carries an error.
        Dim ok As Boolean = Not OutilsEcran.EnErreur(Me, ErrorProvider1)
        CtrlPreviewPrint1.agPreviewActif = ok
        CtrlPreviewPrint1.agPrintActif = ok

        bEnCours = False
    End Sub

#End Region

#Region "Preview Print"
    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        Edition(OutilsReport.eModeImpression.Apercu)
    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        Edition(OutilsReport.eModeImpression.Impression)
    End Sub

    ''' <summary>
    ''' Shared by preview and print; mode is only handed on to the state form and is not used for
    ''' the totals.
    ''' </summary>
    Private Sub Edition(ByVal mode As OutilsReport.eModeImpression)
        ' La saisie en cours est vérifiée avant de lire les dates
        OutilsEcran.TerminerSaisie(Me)
        ' Text still being typed is validated; DoEvents lets the resulting end-of-entry handlers
        ' run before the final check.
        DateDeb.agVerifierSaisie(True, True)
        DateFin.agVerifierSaisie(True, True)
        Application.DoEvents()
        VerifierSaisie()
        If OutilsEcran.EnErreur(Me, ErrorProvider1) Then Exit Sub

        ' The time part is dropped so each state receives whole days.
        Dim d1 As Date = DateDeb.agDateValue.Date, d2 As Date = DateFin.agDateValue.Date
        Try
            ' This mode opens no state form: the rows are shown in the totals window, which
            ' handles printing itself.
            If m_mode = eMode.CumulActesParType Then
                ' Nombre, coefficients et montant par type d'acte, imprimables depuis la fenêtre des totaux
                Dim Actes As DataTable = Statistiques.ChargerActesPourCumuls(d1, d2)
                If Actes.Rows.Count = 0 Then
                    OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
                Else
                    ' The ordinal of column ACT is passed as both column arguments of frmTotaux.
                    Dim Colonne As Integer = Actes.Columns("ACT").Ordinal
                    ' %1 and %2 in the period label are replaced by the two dates in
                    ' day/month/year form.
                    Dim Periode As String = Ressources.LireChaine("rptLib00005", False).Replace("%1", Format(d1, "dd/MM/yyyy")).Replace("%2", Format(d2, "dd/MM/yyyy"))
                    Using Totaux As New frmTotaux(Ressources.LireChaine("rptTitre00013", False), Colonne, Colonne, Actes, "", Periode)
                        Totaux.ShowDialog()
                    End Using
                End If
                ' Leaves before the state selection below; the Using block has already disposed
                ' the totals window.
                Exit Sub
            End If
            ' Chaque état a son propre NoRecord : l'état est lu en liaison tardive
            Dim Etat As Object = Nothing
            ' Every other eMode value has a case here, so Etat is set whenever this point is
            ' reached.
            Select Case m_mode
                Case eMode.JournalActiviteMedicale
                    Etat = New frmEditionJournalActiviteMedicale(mode, Me, d1, d2, cbOption.Checked)
                Case eMode.ChiffreAffaireJournalier
                    Etat = New frmEditionCAJournalier(mode, Me, d1, d2, cbOption.Checked)
                Case eMode.CumulActesParCompte
                    Etat = New frmEditionCumulActesParCompte(mode, Me, d1, d2)
                Case eMode.ListeActesParType
                    Etat = New frmListeActesParType(mode, Me, d1, d2)
                Case eMode.ControleDepenses
                    Etat = New frmEditionControleBrouillardDepensesRecettes(mode, Me, frmEditionControleBrouillardDepensesRecettes.Brouillard.Depenses, d1, d2)
                Case eMode.ControleRecettes
                    Etat = New frmEditionControleBrouillardDepensesRecettes(mode, Me, frmEditionControleBrouillardDepensesRecettes.Brouillard.Recettes, d1, d2)
                Case eMode.ControleActes
                    Etat = New frmEditionControleBrouillardActes(mode, Me, d1, d2, cbOption.Checked)
                ' With d1 in year Y, the state gets January 1 of Y-1 and of Y as the start dates
                ' of the two years, then d1 and d2.
                Case eMode.AnalyseComptes, eMode.AnalyseRubriques
                    ' L'année de la période comparée à la précédente, sur les mêmes jours
                    Etat = New frmAnalyseComparativeDesComptes(mode, Me, New Date(d1.Year - 1, 1, 1), New Date(d1.Year, 1, 1), d1, d2,
                        IIf(m_mode = eMode.AnalyseComptes, frmAnalyseComparativeDesComptes.eMODE.Comptes, frmAnalyseComparativeDesComptes.eMODE.Rubriques))
            End Select
            ' NoRecord and ShowDialog are resolved at run time; when the state finds no rows, no
            ' dialog is shown and the form is still disposed.
            If Not Etat.NoRecord Then Etat.ShowDialog()
            Etat.Dispose()
        Catch ex As Exception
            ' Any failure while loading data or building a state is reported here, and the
            ' selection screen stays open.
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Closing leaves the chosen dates unused; nothing is saved.
    ''' </summary>
    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Close()
    End Sub
#End Region

End Class
