' A four-step wizard dialog that finishes a third-party-payer or NOEMIE remittance, with one panel
' per step held in m_phase. Step 1 offers a preview or print of the journal of selected payers,
' step 2 chooses whether global payment entries are generated, step 3 takes a statement date, and
' step 4 shows the confirm button. Previous and Next on ctrlPS move between steps, and
' AfficherSelonPhase redraws the panels, buttons and focus after each move. The caller learns the
' outcome only through agSelectionTerminee, which is raised once on confirm or on a confirmed
' cancel, just before the form closes.
#Region "Imports"
Option Explicit On

Imports System.Data
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsReport
Imports Valreren.Report
Imports System.Drawing
Imports System.Windows.Forms
#End Region

Public Class frmTraitementTPSuite
    Inherits modTooltipAide

#Region "Variables privées"
    Private m_typetp As String = ""     'CODE du tiers-payant : COM, NOE,...
    Public Enum eMode
        TraitementTP = 1
        TraitementNOEMIE = 2
    End Enum
    ''' <summary>
    ''' Current wizard step, kept between 1 and 4 by the navigation handlers; each value shows the
    ''' panel of the same number.
    ''' </summary>
    Private m_phase As Integer = 1
    Private m_dateremise As Date
    Private m_montant As Double
    Private m_nombre As Integer
    Private m_editiondemandee As Boolean = False
    Private m_comptetres As String
    Private m_mode As eMode
    Private m_datedereleve As Date
    Private m_donnees As DataTable
    Private m_tri As String
#End Region

#Region "Evènements publics"
    ''' <summary>
    ''' Raised with (False, False, Now) on a confirmed cancel, or with (True, state of rbGENO,
    ''' entered date) on confirm.
    ''' </summary>
    Public Event agSelectionTerminee(ByVal RemiseValidee As Boolean, ByVal GenererEcriture As Boolean, ByVal DateDeReleve As Date)
#End Region

#Region "Initialisation de l'écran et de ses valeurs par défaut"
    ''' <summary>
    ''' Only stores the arguments; the screen texts are built later in Load from Mode, TypeTP,
    ''' nombre and Montant, while Donnees and Tri are passed unchanged to the journal form for
    ''' preview and print.
    ''' </summary>
    Public Sub New(ByVal Mode As eMode, ByVal TypeTP As String, ByVal nombre As Integer, _
            ByVal Montant As Double, ByVal _
            DateDeReleve As Date, ByVal Donnees As DataTable, ByVal Tri As String)
        MyBase.New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        m_typetp = TypeTP
        m_montant = Montant
        m_nombre = nombre
        m_mode = Mode
        m_datedereleve = DateDeReleve
        m_donnees = Donnees
        m_tri = Tri
    End Sub

    ''' <summary>
    ''' Copies the base form's tooltip on/off state to each child control's own ToolTip, so one
    ''' switch controls them all.
    ''' </summary>
    Private Sub frmTraitementTPSuite_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ctrlAnnuler.ToolTip1.Active = Etat
        ctrlValider.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat
        ctrlPS.ToolTip1.Active = Etat
        Me.ToolTip1.Active = Etat
    End Sub

    Private Sub frmTraitementTPSuite_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SauverValeursDefaut()
    End Sub

    Private Sub frmTraitementTPSuite_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmTraitementTPSuite_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    Private Sub frmTraitementTPSuite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiserModele(Me.ToolTip1, Me.HelpProvider1, False, Nothing, Nothing)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)
        ' Escape clicks the inner button of ctrlAnnuler, which leads to the same confirmation as a
        ' mouse click.
        Me.CancelButton = ctrlAnnuler.Button1
        If m_typetp = "DIF" Then
            ChangerTitre(Me, LireChaine("Titre00138", False), "")
        Else
            ChangerTitre(Me, LireChaine("Titre00137", False), "")
        End If
        ' PreparerEcran stacks the panels and overlays the buttons before AfficherSelonPhase
        ' chooses which ones are visible.
        PreparerEcran()
        Centrer(Me)
        AfficherSelonPhase()
        ' The tooltips sit on the container controls, so they are copied onto the inner edit box
        ' and buttons, which are what the mouse actually hovers.
        Me.ToolTip1.SetToolTip(cRLV.Saisie, Me.ToolTip1.GetToolTip(cRLV))
        Me.ToolTip1.SetToolTip(ctrlAnnuler.Button1, Me.ToolTip1.GetToolTip(ctrlAnnuler))
        Me.ToolTip1.SetToolTip(ctrlValider.Button1, Me.ToolTip1.GetToolTip(ctrlValider))

        ' Starts with no error on the date, because ctrlPS_agBouton2Click refuses to leave step 3
        ' while cRLV carries an error text.
        ErrorProvider1.SetError(cRLV, "")
        PositionnerValeursDefaut()
    End Sub

    ''' <summary>
    ''' When no statement date was given (m_datedereleve still equals New Date(), 01/01/0001), the
    ''' default depends on iUtilisateur.Numero. For example, with Numero 0 and ExerciceEC 2023 the
    ''' date becomes 31/12/2023; with any other Numero it becomes the current date and time.
    ''' </summary>
    Private Sub PositionnerValeursDefaut()
        'par défaut, on positionne la date de remise à l'xercice comptable en cours
        If iUtilisateur.Numero = 0 Then
            If m_datedereleve = New Date() Then
                cRLV.agDateValue = New Date(iUtilisateur.ExerciceEC, 12, 31)
            Else
                cRLV.agDateValue = m_datedereleve
            End If
        Else
            If m_datedereleve = New Date() Then
                cRLV.agDateValue = Now
            Else
                cRLV.agDateValue = m_datedereleve
            End If
        End If

        'par défaut, on génère les écriture de paiment global
        rbGENO.Checked = True
    End Sub

    Private Sub SauverValeursDefaut()
    End Sub

    ''' <summary>
    ''' All four panels are moved onto pnl1's position so that only visibility tells the steps
    ''' apart. The preview/print control takes the confirm button's spot, which is safe because one
    ''' shows only at step 1 and the other only at step 4.
    ''' </summary>
    Private Sub PreparerEcran()
        Me.Width = 483
        Me.Height = 309
        pnl2.Location = pnl1.Location
        pnl3.Location = pnl1.Location
        pnl4.Location = pnl1.Location
        CtrlPreviewPrint1.Top = ctrlValider.Top
        CtrlPreviewPrint1.Left = ctrlValider.Left
        lblImp.Text = LireChaine(IIf(m_typetp = "DIF", "Lib00137", "Lib00138"), False)
        Dim LIBTP As String = ""
        ' A single payer uses the Lib00132 template and several use Lib00133 with %NBRE set to the
        ' count; for example, 3 COM payers give Lib00133 with %NBRE as 3 and %LIBTP as Lib00134
        ' followed by " COM". NOEMIE mode never uses the payer code.
        If m_nombre = 1 Then
            If m_mode = eMode.TraitementTP Then
                If m_typetp = "DIF" Then
                    LIBTP = LireChaine("Lib00135", False)
                Else
                    LIBTP = LireChaine("Lib00134", False) & " " & m_typetp
                End If
                lblTrt.Text = LireChaine("Lib00132", False).Replace("%LIBTP", LIBTP)
            Else
                lblTrt.Text = LireChaine("Lib00132", False).Replace("%LIBTP", LireChaine("Lib00134", False) & " ")
            End If
        Else
            If m_mode = eMode.TraitementTP Then
                If m_typetp = "DIF" Then
                    LIBTP = LireChaine("Lib00136", False)
                Else
                    LIBTP = LireChaine("Lib00134", False) & " " & m_typetp
                End If
                lblTrt.Text = LireChaine("Lib00133", False).Replace("%NBRE", CStr(m_nombre)).Replace("%LIBTP", LIBTP)
            Else
                lblTrt.Text = LireChaine("Lib00133", False).Replace("%NBRE", CStr(m_nombre)).Replace("%LIBTP", LireChaine("Lib00148", False))
            End If
        End If
        PreparerEcranSuivantRbGEN()
    End Sub

    ''' <summary>
    ''' Rebuilds the amount sentence whenever the generation choice changes. Montant goes through
    ''' Format "0.00", so 1234.5 shows as 1234.50. With rbGENO the text comes from Lib00149;
    ''' otherwise Lib00150 has %CECES filled with the singular or plural wording.
    ''' </summary>
    Private Sub PreparerEcranSuivantRbGEN()
        Dim LIBTP As String, CECES As String
        If rbGENO.Checked Then
            lblTrt2.Text = LireChaine("Lib00149", False).Replace("%MT", Format(m_montant, "0.00"))
        Else
            CECES = LireChaine("Lib00150", False)
            If m_nombre = 1 Then
                If m_typetp = "DIF" Then
                    LIBTP = LireChaine("Lib00135", False)
                Else
                    LIBTP = LireChaine("Lib00134", False)
                End If
                CECES = CECES.Replace("%CECES", LireChaine("Lib00151", False)).Replace("%LIBTP", LIBTP)
            Else
                If m_typetp = "DIF" Then
                    LIBTP = LireChaine("Lib00136", False)
                Else
                    LIBTP = LireChaine("Lib00134", False)
                End If
                ' %LIBTP is left in place here because the shared Replace below fills it in for
                ' both the singular and plural cases.
                CECES = CECES.Replace("%CECES", LireChaine("Lib00152", False))
            End If
            lblTrt2.Text = CECES.Replace("%MT", Format(m_montant, "0.00")).Replace("%LIBTP", LIBTP)
        End If
        ' The extra line is shown only in third-party-payer mode when global entries are chosen.
        lblTrt3.Visible = m_mode = eMode.TraitementTP And rbGENO.Checked
    End Sub

#End Region

#Region "Navigation"

    Private Sub ctrlAnnuler_agClick() Handles ctrlAnnuler.agClick
        Dim Msg As String
        Msg = LireChaine("Msg000093", False).Replace("%LIBTP", LireChaine(IIf(m_typetp = "DIF", "Lib00136", "Lib00134"), False))
        ' Answering No leaves the form open at its current step and raises nothing.
        If Confirmer("", "Titre00075", Msg, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            RaiseEvent agSelectionTerminee(False, False, Now)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reads a per-mode system setting; the value 1 means step 1, the journal screen, is skipped
    ''' for that mode.
    ''' </summary>
    Private Function nepasafficherecranbordereau() As Boolean
        If m_mode = eMode.TraitementTP Then
            If LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "TPSUPECRANBOR", TypeParametre.Valeur) = 1 Then Return True
        Else
            If m_mode = eMode.TraitementNOEMIE Then
                If LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "NOEMIESUPECRANBOR", TypeParametre.Valeur) = 1 Then Return True
            End If
        End If
        Return False
    End Function

    Private Sub AfficherSelonPhase()
        ' The skip only moves step 1 to step 2, so the Previous button can never bring back the
        ' hidden journal step.
        If nepasafficherecranbordereau() Then If m_phase = 1 Then m_phase = 2
        pnl1.Visible = m_phase = 1
        pnl2.Visible = m_phase = 2
        pnl3.Visible = m_phase = 3
        pnl4.Visible = m_phase = 4
        ' Previous is disabled at step 1 and also at step 2 when step 1 is skipped, since going
        ' back would only bounce to step 2 again.
        ctrlPS.agBouton1Actif = Not (m_phase = 1) And Not (nepasafficherecranbordereau() And m_phase = 2)
        ctrlPS.agBouton2Actif = Not (m_phase = 4)
        ctrlValider.Visible = m_phase = 4
        CtrlPreviewPrint1.Visible = m_phase = 1
        ' Gives each step a sensible starting focus: Next, the generation choice, the date edit
        ' box, then the confirm button.
        Select Case m_phase
            Case 1
                Me.ActiveControl = Me.ctrlPS.btn2
            Case 2
                Me.ActiveControl = Me.rbGENO
            Case 3
                Me.ActiveControl = Me.cRLV.Saisie
            Case 4
                Me.ActiveControl = Me.ctrlValider.Button1
        End Select
    End Sub

    Private Sub ctrlPS_agBouton1Click() Handles ctrlPS.agBouton1Click
        If m_phase > 1 Then
            m_phase -= 1
        End If
        AfficherSelonPhase()
    End Sub

    Private Sub ctrlPS_agBouton2Click() Handles ctrlPS.agBouton2Click
        ' Leaving the date step is blocked while the date has a recorded error; the error is shown
        ' again at the field instead.
        If m_phase = 3 Then
            If Me.ErrorProvider1.GetError(cRLV) <> "" Then
                OutilsEcran.Erreur(Me.ErrorProvider1.GetError(cRLV), "", Me.ErrorProvider1, cRLV)
                Exit Sub
            End If
        End If
        If m_phase < 4 Then
            m_phase += 1
        End If
        AfficherSelonPhase()
    End Sub

    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        ApercuEtImpression(eModeImpression.Apercu)
    End Sub

    ''' <summary>
    ''' Opens the journal form in preview or print mode, choosing its TP or NOEMIE variant from
    ''' m_mode; NOEMIE passes no payer code. The form is shown only when it found records and is
    ''' disposed in every case. Any exception is displayed, and a print request is noted in
    ''' m_editiondemandee once the attempt is over.
    ''' </summary>
    Private Sub ApercuEtImpression(ByVal mode As eModeImpression)
        Try
            Dim frm As frmJournalTiersPayantsSelectionnes
            If m_mode = eMode.TraitementTP Then
                frm = New frmJournalTiersPayantsSelectionnes(mode, Me, frmJournalTiersPayantsSelectionnes.eMODE.TP, m_typetp, m_donnees, m_tri)
            Else
                frm = New frmJournalTiersPayantsSelectionnes(mode, Me, frmJournalTiersPayantsSelectionnes.eMODE.TPNOEMIE, "", m_donnees, m_tri)
            End If
            If Not frm.NoRecord Then
                frm.ShowDialog()
            End If
            frm.Dispose()
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
        If mode = eModeImpression.Impression Then m_editiondemandee = True
    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        ApercuEtImpression(eModeImpression.Impression)
    End Sub

#Region "Raccourcis d'impression"

    Private Sub PrevisualiserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrevisualiserToolStripMenuItem.Click
        ApercuEtImpression(eModeImpression.Apercu)
    End Sub

    Private Sub Previsualiser2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Previsualiser2ToolStripMenuItem.Click
        ApercuEtImpression(eModeImpression.Apercu)
    End Sub

    Private Sub ImprimerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimerToolStripMenuItem.Click
        ApercuEtImpression(eModeImpression.Impression)
    End Sub

    Private Sub Imprimer2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Imprimer2ToolStripMenuItem.Click
        ApercuEtImpression(eModeImpression.Impression)
    End Sub

#End Region

#End Region

#Region "Validation"

    ''' <summary>
    ''' The form is hidden before the event is raised, so whatever the handler does happens with the
    ''' dialog already off screen; the generation flag is simply whether rbGENO is checked.
    ''' </summary>
    Private Sub ctrlValider_agClick() Handles ctrlValider.agClick
        Me.Visible = False
        RaiseEvent agSelectionTerminee(True, IIf(rbGENO.Checked, True, False), cRLV.agDateValue)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The error text from the date control is recorded on ErrorProvider1 here, and that is what
    ''' the step-3 check in ctrlPS_agBouton2Click reads. The Static default message keeps its value
    ''' across calls.
    ''' </summary>
    Private Sub cRLV_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cRLV.agSaisieTerminee
        Static MsgErrDefaut As String = ""
        OutilsEcran.Erreur(Erreur, MsgErrDefaut, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then
        End If
    End Sub

#End Region

#Region "Traitements depuis l'impression"

    ''' <summary>
    ''' Both radio buttons redraw the amount sentence and the visibility of lblTrt3 when clicked.
    ''' </summary>
    Private Sub rbGENN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGENN.Click
        PreparerEcranSuivantRbGEN()
    End Sub

    Private Sub rbGENO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGENO.Click
        PreparerEcranSuivantRbGEN()
    End Sub

    Private Sub ctrlPS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctrlPS.Load

    End Sub

    Private Sub ctrlValider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctrlValider.Load

    End Sub

#End Region

End Class
