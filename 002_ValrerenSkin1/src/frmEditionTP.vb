Imports Valreren.Kernel
Imports Valreren.Report

''' <summary>
''' Edition des tiers payants dus (actes du brouillard) ou traités (actes validés, réglés dans une
''' période facultative) : période des actes, tiers payant (tous si vide), présentation, puis
''' aperçu ou impression.
''' </summary>
Public Class frmEditionTP
    Inherits modTooltipAide
#Region "Enumérations"
    ''' <summary>
    ''' Dus and Traites select the report's data; the value drives the layout in the constructor,
    ''' the title in Load and the EmodeTP passed to the report in Edition.
    ''' </summary>
    Public Enum eMode
        Dus = 1
        Traites = 2
    End Enum
#End Region

    ''' <summary>
    ''' Set once by the constructor and read again by Load and Edition.
    ''' </summary>
    Private m_mode As eMode

#Region "Evènements propres au module"
    Public Sub New(ByVal Mode As eMode)
        MyBase.New()

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        m_mode = Mode
        ' La période de règlement ne concerne que les tiers payants traités
        If m_mode = eMode.Dus Then
            ' Hiding the settlement panel would leave a gap, so the next panel takes its place and
            ' the buttons and form move up by the panel height plus a 10-pixel margin.
            ' MyPanel2.Top and Height are still read after the panel is hidden, which works
            ' because hiding a control does not change its bounds.
            MyPanel2.Visible = False
            MyPanel3.Top = MyPanel2.Top
            CtrlPreviewPrint1.Top -= MyPanel2.Height + 10
            CtrlExit1.Top -= MyPanel2.Height + 10
            Height -= MyPanel2.Height + 10
        End If
    End Sub

    Private Sub frmEditionTP_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        CtrlExit1.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat
        DateDeb.ToolTip1.Active = Etat
        DateFin.ToolTip1.Active = Etat
        RlvDeb.ToolTip1.Active = Etat
        RlvFin.ToolTip1.Active = Etat
        cTIE.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub frmEditionTP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmEditionTP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    Private Sub frmEditionTP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyBase.InitialiserModele(Me.ToolTip1, HelpProvider1, False, Nothing, Nothing)

        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTaille(Me, False, False)
        Me.CancelButton = CtrlExit1.btnExit
        OutilsEcran.ChangerTitre(Me, IIf(m_mode = eMode.Dus, "rptTitre00038", "rptTitre00025"), "")
        HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine("Titre00106", False))

        ' Les actes de l'exercice en cours, réglés à n'importe quelle date
        DateDeb.agDateValue = New Date(Params.iUtilisateur.ExerciceEC, 1, 1)
        DateFin.agDateValue = New Date(Params.iUtilisateur.ExerciceEC, 12, 31)
        ' Blank settlement bounds mean no settlement filter; VerifierSaisie compares them only
        ' once both hold a date.
        RlvDeb.agTextValue = ""
        RlvFin.agTextValue = ""
        cTIE.agValue = ""
        cTIE.agLibelle = ""
        ' Errors left from an earlier input are cleared, so the first VerifierSaisie starts from
        ' the defaults alone.
        For Each c As Control In New Control() {DateDeb, DateFin, RlvDeb, RlvFin, cTIE}
            ErrorProvider1.SetError(c, "")
        Next
        ' The tooltip set on cTIE is copied to its inner input box so that it also shows over that
        ' box.
        ToolTip1.SetToolTip(cTIE.Saisie, ToolTip1.GetToolTip(cTIE))

        Me.ContextMenuStrip = Me.MnuPreviewPrint1
        MnuPreviewPrint1.agControleAssocie = Me.CtrlPreviewPrint1

        ' Runs the checks once so the preview and print buttons already match the default values
        ' before any input.
        VerifierSaisie()
    End Sub
#End Region

#Region "Verification des saisies"
    ''' <summary>
    ''' Shared by all five input controls: the control's own error is shown first, then the order
    ''' checks and button states are recomputed from every control.
    ''' </summary>
    Private Sub Saisie_Terminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateDeb.agSaisieTerminee, DateFin.agSaisieTerminee, RlvDeb.agSaisieTerminee, RlvFin.agSaisieTerminee, cTIE.agSaisieTerminee
        ' Le message n'est répété que s'il change
        OutilsEcran.Erreur(Erreur, ErrorProvider1.GetError(Ctrl), ErrorProvider1, Ctrl)
        VerifierSaisie()
    End Sub

    Private Sub VerifierSaisie()
        ' Static guard: a call made while the checks are still running returns at once instead of
        ' re-entering them.
        Static bEnCours As Boolean = False
        If bEnCours Then Exit Sub
        bEnCours = True

        VerifierOrdre(DateDeb, DateFin, True)
        ' The settlement dates are compared only when both are dates; with one or both blank, any
        ' order error they carried is removed.
        VerifierOrdre(RlvDeb, RlvFin, IsDate(RlvDeb.agTextValue) And IsDate(RlvFin.agTextValue))
        ' EnErreur looks at the whole form, so an error on any control disables both preview and
        ' print.
        Dim ok As Boolean = Not OutilsEcran.EnErreur(Me, ErrorProvider1)
        CtrlPreviewPrint1.agPreviewActif = ok
        CtrlPreviewPrint1.agPrintActif = ok

        bEnCours = False
    End Sub

    ''' <summary>L'erreur d'ordre des deux dates, portée par la date de début, suit leurs valeurs.</summary>
    Private Sub VerifierOrdre(ByVal Debut As ctrlDate, ByVal Fin As ctrlDate, ByVal Saisies As Boolean)
        Dim msg As String = Ressources.LireChaine("ErrDatesDebEtFin", False)
        If Saisies AndAlso Debut.agDateValue > Fin.agDateValue Then
            ' The order message is set only when the start control has no other error, so a format
            ' error from the control is never overwritten. It is also cleared only when the
            ' current error is this very message. For example, a start later than the end shows
            ' the message, and moving the start back removes it on the next check.
            If ErrorProvider1.GetError(Debut) = "" Then OutilsEcran.Erreur(msg, "", ErrorProvider1, Debut)
        ElseIf ErrorProvider1.GetError(Debut) = msg Then
            ErrorProvider1.SetError(Debut, "")
        End If
    End Sub

#End Region

#Region "Preview Print"
    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        Edition(OutilsReport.eModeImpression.Apercu)
    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        Edition(OutilsReport.eModeImpression.Impression)
    End Sub

    Private Sub Edition(ByVal mode As OutilsReport.eModeImpression)
        ' Pending input is ended and each control re-runs its own checks before the order checks.
        ' DoEvents lets the resulting agSaisieTerminee handlers update ErrorProvider1 first, so
        ' the final EnErreur sees the current state.
        OutilsEcran.TerminerSaisie(Me)
        For Each c As OutilsEcran.IControleAg In New OutilsEcran.IControleAg() {DateDeb, DateFin, RlvDeb, RlvFin, cTIE}
            c.agVerifierSaisie(True, True)
        Next
        Application.DoEvents()
        VerifierSaisie()
        If OutilsEcran.EnErreur(Me, ErrorProvider1) Then Exit Sub

        ' Appending "" to cTIE.agValue turns an empty choice into an empty string rather than
        ' Nothing before it reaches the report.
        Try
            ' Une date de règlement laissée vide n'est pas une borne (Date.MinValue pour l'état)
            Dim frm As New frmEditionTiersPayants(mode, Me,
                IIf(m_mode = eMode.Dus, frmEditionTiersPayants.EmodeTP.Dus, frmEditionTiersPayants.EmodeTP.Traites),
                DateDeb.agDateValue.Date, DateFin.agDateValue.Date,
                IIf(IsDate(RlvDeb.agTextValue), RlvDeb.agDateValue.Date, Nothing), IIf(IsDate(RlvFin.agTextValue), RlvFin.agDateValue.Date, Nothing),
                cTIE.agValue & "",
                IIf(cbSST.Checked, frmEditionTiersPayants.typesstotal.avecsstotmois, frmEditionTiersPayants.typesstotal.sanssstotmois),
                IIf(rbCOND.Checked, frmEditionTiersPayants.typeetat.condense, frmEditionTiersPayants.typeetat.detaille))
            ' When the query finds no rows the dialog is not shown, but the report form is
            ' disposed in both cases.
            If Not frm.NoRecord Then frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            ' Any failure while building or showing the report is displayed, and this form stays
            ' open.
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Close()
    End Sub
#End Region

End Class
