' A three-step wizard that finishes a bank deposit. The m_phase field decides which of three
' stacked panels is shown: choose the receiving treasury account, then pick slip options and
' preview or print the report, then read a summary and validate. Validation runs in one OLE DB
' transaction. It reads the pending AGFBRO rows for the source account, inserts a withdrawal
' entry, a deposit entry and one entry per pending row into AGFECR, deletes those pending rows,
' and finally raises agRemiseTerminee. Option buttons are loaded from per-user parameters on Load
' and written back on every close.
Imports Valreren.Kernel
Imports Valreren.Report
Public Class frmRemiseEnBanqueSuite
    Inherits modTooltipAide

    ''' <summary>
    ''' Besides the title suffix, exact comparison with "Chèques" or "Cartes bancaires" selects the
    ''' REF prefix and the parameter that can skip the slip step; any other text gets neither.
    ''' </summary>
    Private m_libelle As String = "" 'Libellé du traitement à effectuer
    Private m_phase As Integer = 1 '1=Choix compte - 2=Sous-totaux, ordre chrono/alpha et impression bordereau - 3=Validation du traitement
    ''' <summary>
    ''' These four values are fixed by the constructor and never change afterwards.
    ''' </summary>
    Dim m_dateremise As Date
    Dim m_montant As Double
    Dim m_nombre As Integer
    Dim m_editiondemandee As Boolean = False 'Mémorise si l'utilisateur a lancé une édition au cours de la remise en banque
    ''' <summary>
    ''' Source account code as text. "7" hides the reference option and forces rbIZN, and "6" picks
    ''' the entry label; it is converted with Int() for the report.
    ''' </summary>
    Dim m_comptetres As String

    'Evènement indiquant que la remise est terminée
    Public Event agRemiseTerminee(RemiseValidee As Boolean, comptetreso As Integer)


    ''' <summary>
    ''' Only stores the values; parameters and screen setup wait for Load.
    ''' </summary>
    Public Sub New(LibelleEcritures As String,
                   DateRemise As Date, nombre As Integer, Montant As Double, CompteTres As String)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_libelle = LibelleEcritures
        m_dateremise = DateRemise
        m_montant = Montant
        m_nombre = nombre
        m_comptetres = CompteTres
    End Sub

    ''' <summary>
    ''' Forwards the tooltip on/off state to each composite control's own ToolTip, which the form's
    ''' ToolTip1 does not cover.
    ''' </summary>
    Private Sub frmRemiseEnBanqueSuite_agTooltipActivationChange(Etat As Boolean) Handles Me.agTooltipActivationChange
        ctrlAnnuler.ToolTip1.Active = Etat
        ctrlValider.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat
        ctrlPS.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    ''' <summary>
    ''' Runs on every close, including cancel and successful validation, so the last option choices
    ''' persist.
    ''' </summary>
    Private Sub frmRemiseEnBanqueSuite_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SauverValeursDefaut()
    End Sub

    Private Sub frmRemiseEnBanqueSuite_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmRemiseEnBanqueSuite_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' PreparerEcran must run before AfficherSelonPhase because it moves pnl2 and pnl3 onto pnl1
    ''' and adds the date to the labels that the phase display relies on.
    ''' </summary>
    Private Sub frmRemiseEnBanqueSuite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)

        'Changer le style de tous les contrôles sur cette Form
        ChangerLook(Me, True, True, True)

        'Ajuste automatiquement la taille de tous les contrôles sur la form courante
        ChangerTaille(Me, False, False)

        'Pour permettre à la touche "Esc" de déclencher le contrôle du bouton "Annuler"
        Me.CancelButton = ctrlAnnuler.Button1

        ChangerTitre(Me, "Titre00076", "")
        Me.Text &= " (" & m_libelle & ")"

        'Préparer l'écran
        PreparerEcran()

        'Centrer la Form
        Centrer(Me)

        'Afficher la bonne phase
        AfficherSelonPhase()

        ' Copies each composite control's tooltip onto its inner input or button, so hovering the
        ' inner part shows the same text.
        ToolTip1.SetToolTip(cCTP.Saisie, ToolTip1.GetToolTip(cCTP))
        ToolTip1.SetToolTip(ctrlAnnuler.Button1, ToolTip1.GetToolTip(ctrlAnnuler))
        ToolTip1.SetToolTip(ctrlValider.Button1, ToolTip1.GetToolTip(ctrlValider))

        PositionnerValeursDefaut()
    End Sub

    ''' <summary>
    ''' The account starts at "1" and is replaced by the cheque or card default parameter only when
    ''' that parameter is non-empty; the choice depends on whether the source code is "7".
    ''' </summary>
    Private Sub PositionnerValeursDefaut()
        cCTP.agValue = "1"
        If m_comptetres <> "7" Then
            If LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "DEFCOMPTETRESORERIECHQ", TypeParametre.Texte) <> "" Then cCTP.agValue = LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "DEFCOMPTETRESORERIECHQ", TypeParametre.Texte)
        Else
            If LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "DEFCOMPTETRESORERIECB", TypeParametre.Texte) <> "" Then cCTP.agValue = LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "DEFCOMPTETRESORERIECB", TypeParametre.Texte)

        End If

        ' A stored 0 selects the first button of each pair and any other value selects the second;
        ' for example, 1 checks rbSTO (subtotals).
        Dim res As Integer = LireParametre(iUtilisateur.Base, "agfsys6", "USR", "frmRemiseEnBanque_SousTotaux", TypeParametre.Valeur)
        If res = 0 Then
            rbSTN.Checked = True
        Else
            rbSTO.Checked = True
        End If

        res = LireParametre(iUtilisateur.Base, "agfsys6", "USR", "frmRemiseEnBanque_OrdreChrono", TypeParametre.Valeur)
        If res = 0 Then
            rbOCC.Checked = True
        Else
            rbOCA.Checked = True
        End If

        If m_comptetres <> "7" Then
            res = LireParametre(iUtilisateur.Base, "agfsys6", "USR", "frmRemiseEnBanque_ImpRef", TypeParametre.Valeur)
            If res = 0 Then
                rbIZN.Checked = True
            Else
                rbIZO.Checked = True
            End If
        Else
            ' When the source code is "7", the reference option is forced and its stored
            ' preference is neither read here nor saved later.
            rbIZN.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Writes 0 or 1 in the same encoding PositionnerValeursDefaut reads. Skipping ImpRef when the
    ''' source code is "7" keeps the forced value from overwriting the saved choice.
    ''' </summary>
    Private Sub SauverValeursDefaut()
        SauverParametre(iUtilisateur.Base, "agfsys6", "USR", "frmRemiseEnBanque_SousTotaux", CInt(IIf(rbSTN.Checked, 0, 1)), Double.MinValue, Nothing, Nothing, Nothing)
        SauverParametre(iUtilisateur.Base, "agfsys6", "USR", "frmRemiseEnBanque_OrdreChrono", CInt(IIf(rbOCC.Checked, 0, 1)), Double.MinValue, Nothing, Nothing, Nothing)
        If m_comptetres <> "7" Then SauverParametre(iUtilisateur.Base, "agfsys6", "USR", "frmRemiseEnBanque_ImpRef", CInt(IIf(rbIZN.Checked, 0, 1)), Double.MinValue, Nothing, Nothing, Nothing)
    End Sub

    Private Sub PreparerEcran()

        ' Only one panel is visible at a time, so all three are stacked at pnl1's position and the
        ' form is shrunk to fit one, in the scale the panels were laid out in (Mono enlarges them to its font).
        Width = 483 * pnl1.Width \ 453
        ' Integer division scales the design size to the current panel size: with pnl1.Width = 453
        ' the form is 483 wide, and with 906 it becomes 966.
        Height = 309 * pnl1.Height \ 176

        pnl2.Location = pnl1.Location
        pnl3.Location = pnl1.Location

        ' Appends the deposit date to the label's designer text and copies the result to the two
        ' other panels.
        lblRemise1.Text += m_dateremise.ToShortDateString
        lblRemise2.Text = lblRemise1.Text
        lblRemise3.Text = lblRemise1.Text

        ' Preview/print and Valider share one spot; AfficherSelonPhase shows the first only in
        ' phase 2 and the second only in phase 3.
        CtrlPreviewPrint1.Top = ctrlValider.Top
        CtrlPreviewPrint1.Left = ctrlValider.Left

        If m_comptetres = "7" Then
            Panel3.Visible = False
        End If
    End Sub

    Private Sub ctrlAnnuler_agClick() Handles ctrlAnnuler.agClick
        ' Nothing is written on cancel; the event reports failure before the form closes.
        If Confirmer("", "Titre00075", "", "Msg000055", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            RaiseEvent agRemiseTerminee(False, 0)
            Me.Close()
        End If
    End Sub

    Private Sub AfficherSelonPhase()
        If m_phase = 3 Then
            ' The template is chosen for one item or several, and its %NBRE, %COMPTE, %MONTANT and
            ' %DATE placeholders are replaced. The format string groups the amount's digits by
            ' threes with literal spaces.
            Dim st As String = LireChaine(IIf(m_nombre = 1, "Lib00067", "Lib00068"), False)
            st = st.Replace("%NBRE", CStr(m_nombre))
            st = st.Replace("%COMPTE", cCTP.agLibelle)
            st = st.Replace("%MONTANT", Format(m_montant, "### ### ### ##0.00 €"))
            st = st.Replace("%DATE", CStr(m_dateremise))
            lblInfo.Text = st
        End If

        pnl1.Visible = m_phase = 1
        pnl2.Visible = m_phase = 2
        pnl3.Visible = m_phase = 3

        ' Previous is off in phase 1 and Next is off in phase 3, so the phase stays between 1 and
        ' 3.
        ctrlPS.agBouton1Actif = m_phase <> 1
        ctrlPS.agBouton2Actif = m_phase <> 3

        ctrlValider.Visible = m_phase = 3
        CtrlPreviewPrint1.Visible = m_phase = 2

        'Transmettre le focus
        ActiveControl = CType(IIf(m_phase <> 3, ctrlPS.btn2, ctrlValider.Button1), Control)
    End Sub

    Private Sub ctrlPS_agBouton1Click() Handles ctrlPS.agBouton1Click
        ' Going back is always one step: from phase 3 it lands on phase 2 even when the slip step
        ' was skipped on the way forward.
        If m_phase > 1 Then m_phase -= 1
        AfficherSelonPhase()
    End Sub

    Private Sub ctrlPS_agBouton2Click() Handles ctrlPS.agBouton2Click
        ' An account is required before moving on from any phase.
        If cCTP.agValue = "" Then
            MsgBox("Choisissez un compte de trésorerie pour la remise en banque")
            Exit Sub
        End If

        If m_phase < 3 Then m_phase += 1
        ' When the matching "no slip" parameter equals 1, the slip phase is skipped: for "Chèques"
        ' with PASBORDEREAUCHQ = 1, Next goes from 1 to 2 and then directly to 3.
        If (m_libelle = "Chèques" And LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "PASBORDEREAUCHQ", TypeParametre.Valeur) = 1) _
            Or (m_libelle = "Cartes bancaires" And LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "PASBORDEREAUCB", TypeParametre.Valeur) = 1) Then
            If m_phase = 2 Then m_phase = 3
        End If
        AfficherSelonPhase()
    End Sub

    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        ApercuEtImpression(Kernel.eModeImpression.Apercu)
    End Sub

    Private Sub ApercuEtImpression(mode As OutilsReport.eModeImpression)
        ' Does nothing outside phase 2, so the menu items have no effect in other phases.
        If m_phase = 2 Then
            Try
                Dim trietat As Report.frmRemiseEnBanque.tri
                ' Sort mapping: subtotals + chronological gives bqechrono, subtotals +
                ' alphabetical gives bqealpha, and without subtotals gives chrono or alpha.
                If rbSTO.Checked Then
                    If rbOCC.Checked Then
                        trietat = Report.frmRemiseEnBanque.tri.bqechrono
                    Else
                        trietat = Report.frmRemiseEnBanque.tri.bqealpha
                    End If
                Else
                    If rbOCC.Checked Then
                        trietat = Report.frmRemiseEnBanque.tri.chrono
                    Else
                        trietat = Report.frmRemiseEnBanque.tri.alpha
                    End If
                End If
                ' Int() runs on the two account codes; a code that cannot be converted throws, and
                ' the Catch below shows the error.
                Dim frm As New Report.frmRemiseEnBanque(mode,
                Me, trietat,
                Int(m_comptetres), Int(cCTP.agValue), rbIZN.Checked, m_dateremise)

                ' The dialog is shown only when the report found rows, but the report form is
                ' disposed in both cases.
                If Not frm.NoRecord Then frm.ShowDialog()
                frm.Dispose()
            Catch ex As Exception
                AfficherException(ex, "", "")
            End Try
            ' Set even if the report raised an error or had no rows, so any attempt counts as an
            ' edition for the validation check.
            m_editiondemandee = True
        End If
    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        ApercuEtImpression(Kernel.eModeImpression.Impression)
    End Sub

    Private Sub PrevisualiserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrevisualiserToolStripMenuItem.Click
        ApercuEtImpression(Kernel.eModeImpression.Apercu)
    End Sub

    Private Sub Previsualiser2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Previsualiser2ToolStripMenuItem.Click
        ApercuEtImpression(Kernel.eModeImpression.Apercu)
    End Sub

    Private Sub ImprimerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimerToolStripMenuItem.Click
        ApercuEtImpression(Kernel.eModeImpression.Impression)
    End Sub

    Private Sub Imprimer2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Imprimer2ToolStripMenuItem.Click
        ApercuEtImpression(Kernel.eModeImpression.Impression)
    End Sub

    Private Sub ctrlValider_agClick() Handles ctrlValider.agClick
        If cCTP.agValue = "" Then
            MsgBox("Choisissez un compte de trésorerie pour la remise en banque")
            ctrlValider.Enabled = True
            Exit Sub
        End If
        ' Disabling the button stops a second click during the database work; each early exit
        ' below re-enables it.
        ctrlValider.Enabled = False

        ' When the slip is skipped for this payment type, no warning is asked. Otherwise, if
        ' nothing was previewed or printed, answering No sends the user back to phase 2.
        If (m_libelle = "Chèques" And LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "PASBORDEREAUCHQ", TypeParametre.Valeur) = 1) _
            Or (m_libelle = "Cartes bancaires" And LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "PASBORDEREAUCB", TypeParametre.Valeur) = 1) Then

        Else

            If Not m_editiondemandee Then
                If Confirmer("", "Titre00073", "", "Msg000056", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.No Then
                    m_phase = 2
                    AfficherSelonPhase()
                    ctrlValider.Enabled = True
                    Exit Sub
                End If
            End If
        End If

        Dim frm = OuvrirFenetreAttente(LireChaine("Lib00069", False), "")

        ' Both select commands are tied to this transaction, so reads, inserts and the delete
        ' commit or roll back together.
        Dim trans As OleDb.OleDbTransaction = iUtilisateur.Base.BeginTransaction
        ' OLE DB uses positional ? markers, so parameters must be added in CTP then FLA order;
        ' their names are ignored.
        Dim st As String = " where CTP = ? and MON = '2' and FLA = ?"
        Dim oladp As New OleDb.OleDbDataAdapter("select * from AGFBRO " & st, iUtilisateur.Base)
        oladp.SelectCommand.Transaction = trans
        ' If() turns a Nothing account into an empty string, and concatenating with "" turns the
        ' selection character into text.
        oladp.SelectCommand.Parameters.AddWithValue("CTP", If(m_comptetres, ""))
        oladp.SelectCommand.Parameters.AddWithValue("FLA", "" & iCompta.CaractereSelection)
        Dim oleCB As New OleDb.OleDbCommandBuilder(oladp)
        Dim dt As New DataTable
        oladp.Fill(dt)

        ' This select is used to get the AGFECR columns for NewRow. Only the rows added below are
        ' inserted by Update, through the command builder's generated INSERT.
        Dim oladpECR As New OleDb.OleDbDataAdapter("select * from AGFECR where id < 0", iUtilisateur.Base)
        oladpECR.SelectCommand.Transaction = trans
        Dim oleCBECR As New OleDb.OleDbCommandBuilder(oladpECR)
        Dim dtECR As New DataTable
        oladpECR.Fill(dtECR)

        'Enregistrer les deux écritures de remises
        '=========================================

        'Retrait
        '--------
        Dim datrowecr As DataRow = dtECR.NewRow
        datrowecr("DAT") = m_dateremise
        datrowecr("RUB") = "61"
        datrowecr("CTP") = m_comptetres
        datrowecr("MTE") = m_montant
        datrowecr("PCT") = 0
        datrowecr("LIB") = LireChaine(IIf(m_comptetres = "6", "Lib00070", "Lib00071"), False)
        datrowecr("REF") = ""
        If m_libelle = "Chèques" Then
            ' REF is the prefix plus the date as yyMMdd, so always six digits after CH or CB.
            datrowecr("REF") = "CH" & Format(m_dateremise, "yyMMdd")
        ElseIf m_libelle = "Cartes bancaires" Then
            datrowecr("REF") = "CB" & Format(m_dateremise, "yyMMdd")
        Else
            'Autre libellé de ligne d'écriture
            '=================================
        End If
        datrowecr("TYP") = "D"
        'selon le compte de trésorerie émetteur : 61=Chèques à vérifier & 71=credit d'encaissement à vérifier
        datrowecr("ACT") = ""
        datrowecr("AUT") = 0
        datrowecr("CPT") = iCompta.DefVirInterneRetrait
        datrowecr("TIE") = ""
        datrowecr("COE") = 1
        datrowecr("FLA") = ""
        datrowecr("PNT") = "#"
        datrowecr("MON") = "2"
        datrowecr("RLV") = m_dateremise
        datrowecr("DVA") = iCompta.Datevalidation

        dtECR.Rows.Add(datrowecr)

        'Dépôt
        '------'
        datrowecr = dtECR.NewRow
        datrowecr("DAT") = m_dateremise
        datrowecr("RUB") = "71"
        datrowecr("CTP") = cCTP.agValue
        datrowecr("MTE") = m_montant
        datrowecr("PCT") = 0
        datrowecr("LIB") = LireChaine(IIf(m_comptetres = "6", "Lib00070", "Lib00071"), False)
        datrowecr("REF") = ""
        If m_libelle = "Chèques" Then
            datrowecr("REF") = "CH" & Format(m_dateremise, "yyMMdd")
        ElseIf m_libelle = "Cartes bancaires" Then
            datrowecr("REF") = "CB" & Format(m_dateremise, "yyMMdd")
        Else
            'Autre libellé de ligne d'écriture
            '=================================
        End If
        datrowecr("TYP") = "R"
        'selon le compte de trésorerie émetteur : 61=Chèques à vérifier & 71=credit d'encaissement à vérifier
        datrowecr("ACT") = ""
        datrowecr("AUT") = 0
        datrowecr("CPT") = iCompta.DefVirInterneApport
        datrowecr("TIE") = ""
        datrowecr("COE") = 1
        datrowecr("FLA") = ""
        datrowecr("PNT") = ""
        datrowecr("MON") = "2"
        datrowecr("DVA") = iCompta.Datevalidation

        dtECR.Rows.Add(datrowecr)


        'Enregistrer nouvelles ecritures de banque
        '=========================================
        For Each rw As DataRow In dt.Rows
            datrowecr = dtECR.NewRow
            TransfererEcriture(rw, datrowecr)
            datrowecr("FLA") = ""
            datrowecr("PNT") = "#" 'Marquer les écritures pointées
            datrowecr("RLV") = m_dateremise
            datrowecr("DVA") = iCompta.Datevalidation
            dtECR.Rows.Add(datrowecr)
        Next

        ' The insert and delete use the same CTP/MON/FLA filter as the read. On any error the
        ' transaction rolls back, the wait window closes, the button is re-enabled and the form
        ' stays open.
        Try
            oladpECR.Update(dtECR)

            'supprimer les écritures dans AGFBRO
            '===================================
            Dim cmd As New OleDb.OleDbCommand("delete from AGFBRO " & st, iUtilisateur.Base, trans)
            cmd.Parameters.AddWithValue("CTP", If(m_comptetres, ""))
            cmd.Parameters.AddWithValue("FLA", "" & iCompta.CaractereSelection)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            AfficherException(ex, "", "")
            FermerFenetreAttente(frm)
            trans.Rollback()
            ctrlValider.Enabled = True
            Exit Sub
        End Try
        ' Commit happens only after both the insert and the delete succeeded.
        trans.Commit()

        FermerFenetreAttente(frm)
        RaiseEvent agRemiseTerminee(True, cCTP.agValue)
        Me.Close()
    End Sub

    Private Sub ctrlValider_Load(sender As Object, e As EventArgs) Handles ctrlValider.Load

    End Sub

    Private Sub ctrlPS_Load(sender As Object, e As EventArgs) Handles ctrlPS.Load

    End Sub

    Private Sub cCTP_Load(sender As Object, e As EventArgs) Handles cCTP.Load

    End Sub
End Class
