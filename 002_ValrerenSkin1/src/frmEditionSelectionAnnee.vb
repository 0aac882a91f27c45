' A dialog that asks for a year and, depending on the mode passed to the constructor, opens one of
' four annual report forms for preview or printing. The constructor hides panel p1 and records the
' mode. Load then sets the title and fills the year combo. Each change to the year, or to the
' rbDET/rbCOND choice, re-runs validation, which enables or disables the preview and print
' buttons. In amortisation mode, a report with non-zero amounts is followed by a form for
' generating the matching entries, after which this dialog closes.
Imports Valreren.Kernel
Imports Valreren.Report

Public Class frmEditionSelectionAnnee
    Inherits modTooltipAide
#Region "Enumérations"
    Public Enum eMode
        TableauAnnuelParCompte = 1
        TableauAnnuelCumulsActes = 2
        TableauAnnuelCumulsCoeff = 3
        TableauAnnuelAmortissements = 4
    End Enum
    Public Enum eModeDate
        ExEnCoursEtExArchives = 1
        ToutesAnnees = 2
    End Enum
#End Region

#Region "Variables"
    ''' <summary>
    ''' While False, VerifierSaisie ignores rbDET/rbCOND and enables printing on the year check
    ''' alone.
    ''' </summary>
    Private m_choixCondenseDetaille As Boolean = False       ' Choix d'édition condensée ou detaille 
    Private m_mode As eMode
    Private m_modedate As eModeDate

#End Region
#Region "Evènements propres au module"
    Public Sub New(ByVal Mode As eMode, ByVal ChaineAide As String, ByVal ModeDate As eModeDate)
        MyBase.New()

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        'Ajoutez une initialisation quelconque après l'appel InitializeComponent()
        Me.m_mode = Mode
        Me.m_modedate = ModeDate
        ' Declared but never read.
        Dim memeTaillecompte As Boolean = False
        Me.p1.Visible = False
        ' With p1 hidden, the buttons move up into its place (10 pixels above its top), and the
        ' form shrinks by the panel height plus a 25-pixel margin.
        Me.CtrlPreviewPrint1.Top = Me.p1.Top - 10
        Me.CtrlExit1.Top = Me.p1.Top - 10
        Me.Height = Me.Height - (Me.p1.Height + 25)
        HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine(ChaineAide, False))


        ' Only this mode makes the combo editable, so a year outside the list can be typed; in the
        ' other mode the choice is limited to the loaded years.
        If Me.m_modedate = eModeDate.ToutesAnnees Then
            cmbAnnee.DropDownStyle = ComboBoxStyle.DropDown
            ToolTip1.SetToolTip(cmbAnnee, Ressources.LireChaine("Tooltip00017", False))
        End If
    End Sub
#Region "Tooltip Aide"

    ''' <summary>
    ''' Applies the base form's tooltip on/off state to the form's own tooltip and to the tooltips
    ''' of both button controls.
    ''' </summary>
    Private Sub frmEditionSelectionAnnee_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        CtrlExit1.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

#End Region
    Private Sub frmEditionSelectionAnnee_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmEditionSelectionAnnee_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    Public Sub frmEditionSelectionAnnee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyBase.InitialiserModele(Me.ToolTip1, HelpProvider1, False, Nothing, Nothing)

        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTaille(Me, False, False)
        ' Escape triggers the exit button, which closes the form.
        Me.CancelButton = CtrlExit1.btnExit

        Select Case Me.m_mode
            Case eMode.TableauAnnuelParCompte
                OutilsEcran.ChangerTitre(Me, "Titre00112", "")
            Case eMode.TableauAnnuelCumulsActes
                OutilsEcran.ChangerTitre(Me, "Titre00113", "")
            Case eMode.TableauAnnuelCumulsCoeff
                OutilsEcran.ChangerTitre(Me, "Titre00114", "")
            Case eMode.TableauAnnuelAmortissements
                OutilsEcran.ChangerTitre(Me, "Titre00115", "")
        End Select

        ChargerComboAnnees()

        Me.ContextMenuStrip = Me.MnuPreviewPrint1
        MnuPreviewPrint1.agControleAssocie = Me.CtrlPreviewPrint1

        ' Run once after the combo is filled, so the buttons match the initially selected year.
        VerifierSaisie()
    End Sub
#End Region
#Region "Verification des saisies"
    Private Sub VerifierSaisie()
        ' Static flag that survives between calls; setting the error or button state can raise
        ' events that call back here, and the flag makes those nested calls return at once.
        Static bEnCours As Boolean = False

        If bEnCours Then Exit Sub
        bEnCours = True

        ' The year is checked in every mode, as the combo's change handlers already do.
        If Not AnneeOK() Then
            OutilsEcran.Erreur(Ressources.LireChaine("Err00053", False), "", Me.ErrorProvider1, Me.cmbAnnee)
        Else
            OutilsEcran.Erreur("", "", Me.ErrorProvider1, Me.cmbAnnee)
        End If
        ' Buttons are disabled first and re-enabled only if every condition below holds, so any
        ' failure leaves them off.
        Me.CtrlPreviewPrint1.agPreviewActif = False
        Me.CtrlPreviewPrint1.agPrintActif = False

        ' When m_choixCondenseDetaille is True, one of the two radio buttons must also be checked.
        If Not m_choixCondenseDetaille Or (m_choixCondenseDetaille And (Me.rbDET.Checked Or Me.rbCOND.Checked)) Then
            If Not OutilsEcran.EnErreur(Me, Me.ErrorProvider1) Then
                Me.CtrlPreviewPrint1.agPreviewActif = True
                Me.CtrlPreviewPrint1.agPrintActif = True
            End If
        End If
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
    Private Sub Edition(ByVal mode As OutilsReport.eModeImpression)
        ' Ends any pending entry before the error check, so that the check sees the last value
        ' typed.
        OutilsEcran.TerminerSaisie(Me)
        If Not OutilsEcran.EnErreur(Me, Me.ErrorProvider1) Then

            Try
                Select Case Me.m_mode
                    Case eMode.TableauAnnuelCumulsCoeff
                        ' The typed year becomes January 1 of that year; for example "Y" gives New
                        ' Date(Y, 1, 1). AnneeOK has already required a number between 1900 and
                        ' the current year.
                        Dim fecca As New frmEditionCumulCoefficientActes(mode, Me, New Date(CInt(Val(cmbAnnee.Text)), 1, 1))
                        ' The report form is shown only when it has records, but it is disposed in
                        ' both cases.
                        If Not fecca.NoRecord Then fecca.ShowDialog()
                        fecca.Dispose()
                    Case eMode.TableauAnnuelCumulsActes
                        Dim fecna As New frmEditionCumulNombreActes(mode, Me, New Date(CInt(Val(cmbAnnee.Text)), 1, 1))
                        If Not fecna.NoRecord Then fecna.ShowDialog()
                        fecna.Dispose()
                    Case eMode.TableauAnnuelParCompte
                        Dim fecma As New frmEditionCumulMontantActes(mode, Me, New Date(CInt(Val(cmbAnnee.Text)), 1, 1))
                        If Not fecma.NoRecord Then fecma.ShowDialog()
                        fecma.Dispose()
                    Case eMode.TableauAnnuelAmortissements
                        Dim fetaa As New frmTableauAnnuelDesAmortissements(mode, Me, CInt(Val(cmbAnnee.Text)))
                        If Not fetaa.NoRecord Then
                            ' Amounts are captured before the dialog is shown and decide whether
                            ' generation is offered; the generation form itself reads the amounts
                            ' again after the dialog closes.
                            Dim mtDot As Double = fetaa.MtDotation
                            Dim mtRein As Double = fetaa.MtReintegration
                            fetaa.ShowDialog()

                            If (mtDot <> 0) Or (mtRein <> 0) Then
                                Dim fgea As New frmGenerationEcrituresAmortissement(CInt(Val(cmbAnnee.Text)), fetaa.MtDotation, fetaa.MtReintegration)
                                ' Hidden while the generation form is modal, then closed, so the
                                ' user returns to the caller and not to this dialog.
                                Me.Hide()
                                fgea.ShowDialog()
                                fgea.Dispose()
                                Me.Close()
                            End If
                        End If
                        fetaa.Dispose()
                End Select


            Catch exp As System.Exception
                ' Any failure while building or showing a report is displayed and does not close
                ' the dialog.
                Outils.AfficherException(exp, "", "")
            End Try

        End If
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Close()
    End Sub

#End Region

#Region "Choix de l'année"

    Private Sub rbDET_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDET.CheckedChanged
        VerifierSaisie()
    End Sub

    Private Sub rbCOND_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCOND.CheckedChanged
        VerifierSaisie()
    End Sub

    Private Sub ChargerComboAnnees()
        Dim i As Integer = 0
        cmbAnnee.Items.Clear()
        Dim deb As Integer = CInt(Val(Now.Year))
        Dim fin As Integer = CInt(Val(Params.iUtilisateur.ExerciceEC))
        ' Counts down from the current year to the current exercise year. For example, if the
        ' current year is Y and ExerciceEC is Y-2, the items are Y, Y-1, Y-2. If ExerciceEC is
        ' later than the current year, nothing is added and nothing is selected.
        For i = deb To fin Step -1
            cmbAnnee.Items.Add(Trim(CStr(i)))
        Next
        ' Amortisation mode preselects the oldest loaded year, which is the current exercise; the
        ' other modes preselect the current year.
        If m_mode = eMode.TableauAnnuelAmortissements Then
            If cmbAnnee.Items.Count > 0 Then cmbAnnee.SelectedIndex = cmbAnnee.Items.Count - 1
        Else
            If cmbAnnee.Items.Count > 0 Then cmbAnnee.SelectedIndex = 0
        End If

        ' Archived exercises are appended after the selection is made, so they never shift the
        ' preselected index; they are added from the last collection entry back to the first.
        fin = Params.iUtilisateur.ExercicesArchives.Count - 1

        For i = fin To 0 Step -1
            cmbAnnee.Items.Add(Params.iUtilisateur.ExercicesArchives(i))
        Next
    End Sub
    Private Function AnneeOK() As Boolean
        Dim b As Boolean = True

        If Not (IsNumeric(Me.cmbAnnee.Text)) Then
            b = False
        Else
            ' Both bounds are inclusive: 1900 and the current year pass, while 1899 or next year
            ' fail.
            If (Val(Me.cmbAnnee.Text) < 1900) Or (Val(Me.cmbAnnee.Text) > Now.Year()) Then
                b = False
            End If
        End If

        Return b
    End Function
    ''' <summary>
    ''' Leaving the combo runs the full validation, including the ErrorProvider message, which the
    ''' change handlers below do not set.
    ''' </summary>
    Private Sub cmbAnnee_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAnnee.LostFocus
        VerifierSaisie()
    End Sub
    Private Sub cmbAnnee_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAnnee.SelectedValueChanged
        Dim ok As Boolean = AnneeOK()
        ' Sets the buttons from the year check alone, without the error-provider or radio-button
        ' conditions that VerifierSaisie applies.
        CtrlPreviewPrint1.agPreviewActif = ok
        CtrlPreviewPrint1.agPrintActif = ok
    End Sub

    Private Sub cmbAnnee_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAnnee.TextChanged
        Dim ok As Boolean = AnneeOK()
        CtrlPreviewPrint1.agPreviewActif = ok
        CtrlPreviewPrint1.agPrintActif = ok
    End Sub

#End Region


End Class
