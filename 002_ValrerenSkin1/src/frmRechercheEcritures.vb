' Searches accounting entries in the agfbro (draft) and agfecr (validated) tables by label,
' reference and amount range, and shows the matches in the grid dg. Every criterion checkbox,
' input field and source radio button only enables TimerRecherche. Its Tick builds one WHERE
' clause, refills m_tablerecherche from one or both tables, and splits each amount into expense or
' receipt columns. Grid clicks and keys track the chosen row's ID in m_idEC. ModifierEcriture
' hides the form and opens an entry editor, and the editor's agSaisieTerminee calls DetailOK,
' which reruns the search and selects that row again.
Imports Valreren.Kernel.OutilsCompta
Imports Valreren.Kernel.OutilsReport
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.Outils
Imports Valreren.Kernel.OutilsConv
Imports Valreren.Kernel.OutilsGrille
Imports Valreren.Kernel.OutilsBD
Imports Valreren.Report
Imports Valreren.Kernel

Public Class frmRechercheEcritures
    Inherits modTooltipAide
    ''' <summary>
    ''' Set to True once PreparerTableau has finished.
    ''' </summary>
    Private IsReady As Boolean = False
    ''' <summary>
    ''' Makes sure saved column widths are loaded only once per form instance.
    ''' </summary>
    Private GridOK As Boolean = False
    ''' <summary>
    ''' Data source of dg. PreparerTableau gives it its columns, and each search clears and refills
    ''' its rows.
    ''' </summary>
    Private m_tablerecherche As New DataTable
    ''' <summary>
    ''' ID of the last clicked, navigated or edited row, used to select that row again after a sort
    ''' or an edit.
    ''' </summary>
    Private m_idEC As Integer
    ''' <summary>
    ''' Set by the constructor. Brouillard or EcrituresValidees fixes the searched table; any other
    ''' value lets the user choose.
    ''' </summary>
    Private m_mode As Kernel.OutilsCompta.eEcritures

    ''' <summary>
    ''' The default mode Toutes leaves the source choice panel visible.
    ''' </summary>
    Sub New(Optional ByVal Mode As Kernel.OutilsCompta.eEcritures = eEcritures.Toutes)
        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
        m_mode = Mode
    End Sub
    Private Sub frmRechercheEcritures_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click

    End Sub

    Private Sub frmRechercheEcritures_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saves the column layout that PreparerTableau loads through ChargerParametrageColonnes.
        SauverParametrageColonnes(dg, False, "")
    End Sub
    Private Sub frmRechercheEcritures_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, True, False)
        Me.CancelButton = CtrlExit1.btnExit
        InitialiserDataview(dg, ToolTip1, False)
        dg.AutoGenerateColumns = False
        ' A fixed mode checks its radio button and hides pnlEcritures so the source cannot be
        ' changed. Checking the radio only enables the timer, so no search runs before
        ' PreparerTableau below has built the table.
        Select Case m_mode
            Case eEcritures.Brouillard
                rbBRO.Checked = True
                pnlEcritures.Visible = False
                ChangerTitre(Me, "Titre00067", "")

            Case eEcritures.EcrituresValidees
                rbECR.Checked = True
                pnlEcritures.Visible = False
                ChangerTitre(Me, "Titre00066", "")

            Case Else
                ChangerTitre(Me, "Titre00066", "")
        End Select
        PreparerTableau()
        EffacerErreurs()
        ' The visible input is the inner Saisie control, so it receives the same tooltip as its
        ' container.
        ToolTip1.SetToolTip(cLIB.Saisie, ToolTip1.GetToolTip(cLIB))
        ToolTip1.SetToolTip(cREF.Saisie, ToolTip1.GetToolTip(cREF))
        ToolTip1.SetToolTip(cMTE1.Saisie, ToolTip1.GetToolTip(cMTE1))
        ToolTip1.SetToolTip(cMTE2.Saisie, ToolTip1.GetToolTip(cMTE2))
        ' Checking both boxes enables the label and reference fields. cLIB is checked last, so its
        ' input ends up with the focus. Any exception here is ignored.
        Try
            cbREF.Checked = True
            cbLIB.Checked = True
        Catch ex As Exception

        End Try

    End Sub
    Private Sub frmRechercheEcritures_TooltipActivationChange(ByVal Etat As Boolean) Handles MyBase.agTooltipActivationChange

        ' Passes the base form's tooltip on/off state to every child control that has its own
        ' ToolTip.
        cLIB.ToolTip1.Active = Etat
        cREF.ToolTip1.Active = Etat
        cMTE1.ToolTip1.Active = Etat
        cMTE2.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat
        CtrlExit1.ToolTip1.Active = Etat
        ToolTip1.Active = Etat

    End Sub

    Private Sub frmRechercheEcritures_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' Grows the grid and moves the bottom buttons by however much the form is taller than 295.
        ' For example, a height of 395 gives delta 100, a grid height of 188 and buttons at Top
        ' 310. At 295 or less nothing is moved.
        Dim delta As Integer = Me.Height - 295
        If delta > 0 Then
            dg.Height = 88 + delta
            CtrlPreviewPrint1.Top = 210 + delta
            btnModifier.Top = 210 + delta
            CtrlExit1.Top = 210 + delta
        Else

        End If
    End Sub

    Private Sub frmRechercheEcritures_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' When the grid has focus its keys are not forwarded here; dg_KeyDown handles them
        ' instead.
        If Me.ActiveControl.Name.ToLower <> "dg" Then TraiterKeyDown(sender, e)

    End Sub

    Private Sub frmRechercheEcritures_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)

    End Sub
    ''' <summary>
    ''' Fill builds the table's columns from this query on agfbro, using the ID &lt; 0 filter. TYP
    ''' is not in this list, so the first search's Fill adds it at the end of the table.
    ''' </summary>
    Private Sub PreparerTableau()
        Dim Req As New OleDb.OleDbDataAdapter("SELECT '' as V, DAT, LIB, REF, ACT, MTE, MON, CPT, CTP, PCT, ID, RLV FROM         agfbro where ID < 0", Params.iUtilisateur.Base)
        Req.Fill(m_tablerecherche)
        ' Computed columns filled by TimerRecherche_Tick: expense amount and currency, receipt
        ' amount and currency, and the signed amount MTET.
        m_tablerecherche.Columns.Add("MTED", GetType(Double))
        m_tablerecherche.Columns.Add("MOND", GetType(String))
        m_tablerecherche.Columns.Add("MTER", GetType(Double))
        m_tablerecherche.Columns.Add("MONR", GetType(String))
        m_tablerecherche.Columns.Add("MTET", GetType(Double))
        dg.DataSource = m_tablerecherche
        ' Rows display sorted by date, then reference, then ID.
        m_tablerecherche.DefaultView.Sort = "DAT, REF, ID"
        If GridOK = False Then
            GridOK = True
            ' Initial widths for the 14 grid columns, passed to ChargerParametrageColonnes.
            Dim Largeurs() As Integer = {22, 66, 186, 60, 60, 72, 17, 72, 17, 48, 21, 46, 10, 66}
            ChargerParametrageColonnes(dg, Largeurs, "")
        End If
        ' For Protection.Version above 70 the form becomes 87 pixels wider and moves 44 to the
        ' left, about half the growth. Right-edge controls shift by 87 and btnModifier by 44.
        If Protection.Version > 70 Then

            Me.Left = Me.Left - 44
            Me.Width = Me.Width + 87
            dg.Width += 87
            CtrlExit1.Left += 87
            pnlEcritures.Left += 87
            btnModifier.Left += 44
        End If
        IsReady = True
    End Sub

#Region "activation des fleches de recherches et gestion des erreurs"

    ''' <summary>
    ''' Clears the error icons on the four criterion fields.
    ''' </summary>
    Private Sub EffacerErreurs()
        With ErrorProvider1
            .SetError(cLIB, "")
            .SetError(cREF, "")
            .SetError(cMTE1, "")
            .SetError(cMTE2, "")

        End With
    End Sub

    Private Sub cLIB_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cLIB.agSaisieTerminee
        ' Each handler keeps its own previous error so Kernel.OutilsEcran.Erreur can replace it.
        ' Any changed value schedules a new search.
        Static OldError As String = ""
        Kernel.OutilsEcran.Erreur(Erreur, OldError, ErrorProvider1, Ctrl)
        If ValeurModifiee = True Then
            TimerRecherche.Enabled = True
        Else

        End If
        OldError = Erreur
    End Sub

    Private Sub cREF_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cREF.agSaisieTerminee
        Static OldError As String = ""
        Kernel.OutilsEcran.Erreur(Erreur, OldError, ErrorProvider1, Ctrl)
        If ValeurModifiee = True Then
            TimerRecherche.Enabled = True
        Else

        End If
        OldError = Erreur
    End Sub

    Private Sub cMTE1_agSaisieTerminee(Ctrl As Control, Erreur As String, ValeurModifiee As Boolean) Handles cMTE1.agSaisieTerminee
        Static OldError As String = ""
        Kernel.OutilsEcran.Erreur(Erreur, OldError, ErrorProvider1, Ctrl)
        If ValeurModifiee = True Then
            ' If a minimum is entered while the maximum is still 0, the maximum copies it. For
            ' example, 150 and 0 becomes a search for exactly 150 to 150.
            If cMTE1.agValue <> 0 And cMTE2.agValue = 0 Then cMTE2.agValue = cMTE1.agValue
            TimerRecherche.Enabled = True
        End If
        OldError = Erreur
    End Sub

    Private Sub cMTE2_agSaisieTerminee(Ctrl As Control, Erreur As String, ValeurModifiee As Boolean) Handles cMTE2.agSaisieTerminee
        Static OldError As String = ""
        Kernel.OutilsEcran.Erreur(Erreur, OldError, ErrorProvider1, Ctrl)
        If ValeurModifiee = True Then
            TimerRecherche.Enabled = True
        End If
        OldError = Erreur
    End Sub

#End Region

#Region "Coloration grille"

    Private Sub dg_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dg.CellFormatting
        ' Column 0 holds the V marker, shown in green. Columns 5 and 7 turn red, selected or not,
        ' when their value is negative.
        If e.ColumnIndex = 0 Then e.CellStyle.ForeColor = Color.Green
        If e.ColumnIndex = 5 Or e.ColumnIndex = 7 Then
            If DBnullDonneDoubleZero(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) < 0 Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            Else
            End If
        End If
    End Sub

#End Region

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

#Region "Clics Checkbox"

    Private Sub cbLIB_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbLIB.CheckedChanged
        ' Checking only enables and focuses the field; the search starts when input finishes.
        ' Unchecking clears and disables the field and searches again at once.
        If cbLIB.Checked = True Then
            cLIB.Enabled = True
            Me.ActiveControl = cLIB.Saisie
        Else
            cLIB.agValue = ""
            cLIB.Enabled = False
            TimerRecherche.Enabled = True
        End If
    End Sub

    Private Sub cbREF_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbREF.CheckedChanged
        If cbREF.Checked = True Then
            cREF.Enabled = True
            Me.ActiveControl = cREF.Saisie
        Else
            cREF.agValue = ""
            cREF.Enabled = False
            TimerRecherche.Enabled = True
        End If
    End Sub


    Private Sub cbMTE_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbMTE.CheckedChanged
        ' Same pattern for the amount range, with both bounds reset to 0 when unchecked.
        If cbMTE.Checked = True Then
            cMTE1.Enabled = True
            cMTE2.Enabled = True
            Me.ActiveControl = cMTE1.Saisie
        Else
            cMTE1.agValue = 0
            cMTE2.agValue = 0
            cMTE1.Enabled = False
            cMTE2.Enabled = False
            TimerRecherche.Enabled = True
        End If

    End Sub


#End Region

    Private Sub TimerRecherche_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerRecherche.Tick
        Dim s As String
        ' The timer is disabled first, so each batch of enable requests causes exactly one search.
        ' Preview and print stay off until rows are found.
        TimerRecherche.Enabled = False
        CtrlPreviewPrint1.agPreviewActif = False
        CtrlPreviewPrint1.agPrintActif = False
        ' With no criterion checked, or every value empty or zero, the grid is emptied and no
        ' query runs.
        If (cbLIB.Checked = False And cbREF.Checked = False And cbMTE.Checked = False) _
        Or (cLIB.agValue = "" And cREF.agValue = "" And cMTE1.agValue = 0 And cMTE2.agValue = 0) Then
            m_tablerecherche.Rows.Clear()
            Exit Sub
        End If

        ' Validates every field again, including the min ≤ max rule. DoEvents lets the error icons
        ' update before EnErreur checks them; any error clears the results.
        cLIB.agVerifierSaisie(True, True)
        cREF.agVerifierSaisie(True, True)
        cMTE1.agVerifierSaisie(True, True)
        cMTE2.agVerifierSaisie(True, True)
        VerifierMontants()
        Application.DoEvents()
        If EnErreur(Me, ErrorProvider1) = True Then
            m_tablerecherche.Rows.Clear()
            Exit Sub
        End If

        ' Label and reference match as substrings through like '%…%' after
        ' EnleverCaracteresPourRecherche. The amount range is inclusive at both ends.
        s = ""
        If cbLIB.Checked = True And cLIB.agValue <> "" Then
            AjouterWhere(s, "LIB like '%" & EnleverCaracteresPourRecherche(cLIB.agValue) & "%'")
        End If
        If cbREF.Checked = True And cREF.agValue <> "" Then
            AjouterWhere(s, "REF like '%" & EnleverCaracteresPourRecherche(cREF.agValue) & "%'")
        End If
        If cbMTE.Checked = True Then
            AjouterWhere(s, "MTE >= " & Montant2MontantSQL(cMTE1.agValue) & " AND " & "MTE <= " & Montant2MontantSQL(cMTE2.agValue))
        End If

        Me.Cursor = Cursors.WaitCursor
        m_tablerecherche.Rows.Clear()
        btnModifier.Visible = False
        ' Draft rows get an empty V and validated rows get the validation character. With rbALL
        ' both queries fill the same table, so the second one appends its rows.
        If rbBRO.Checked = True Or rbALL.Checked = True Then
            Dim Req As New OleDb.OleDbDataAdapter("SELECT '' as V, DAT, TYP, LIB, REF, ACT, MTE, MON, CPT, CTP, PCT, ID, RLV FROM agfbro" & s, Params.iUtilisateur.Base)
            Req.Fill(m_tablerecherche)
        End If

        If rbECR.Checked = True Or rbALL.Checked = True Then
            Dim Req2 As New OleDb.OleDbDataAdapter("SELECT '" & Params.iCompta.CaractereValidation & "' as V, DAT, TYP, LIB, REF, ACT, MTE, MON, CPT, CTP, PCT, ID, RLV FROM agfecr" & s, Params.iUtilisateur.Base)
            Req2.Fill(m_tablerecherche)
        End If
        ' Column indexes follow the table layout: 5 is MTE, converted using 6, which is MON.
        Dim ChampsConvertibles As Integer() = {5}
        ConvertirEnEuros(m_tablerecherche, 6, ChampsConvertibles)
        ' MTET starts as DBNull, so it ends up as the signed amount. For example, a type D row
        ' with MTE 40 gets MTED 40 and MTET -40, and an R row with MTE 40 gets MTER 40 and MTET
        ' 40.
        For Each row As DataRow In m_tablerecherche.Rows
            If row("TYP") = "D" Then     'Cas Dépenses
                row("MTED") = row("MTE")
                row("MOND") = row("MON")
                row("MTET") = DBnullDonneDoubleZero(row("MTET")) - row("MTED")
            Else                         'Cas Recettes (R ou V)
                row("MTER") = row("MTE")
                row("MONR") = row("MON")
                row("MTET") = DBnullDonneDoubleZero(row("MTET")) + row("MTER")
            End If
        Next

        dg.ClearSelection()
        CtrlPreviewPrint1.agPreviewActif = m_tablerecherche.Rows.Count > 0
        CtrlPreviewPrint1.agPrintActif = m_tablerecherche.Rows.Count > 0
        ' Refreshes the sort indicator after the rows are reloaded.
        AfficherColonneTriee(dg, -1, False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub rbBRO_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbBRO.CheckedChanged
        ' Switching radios raises CheckedChanged for both buttons; enabling the timer twice still
        ' gives one search.
        TimerRecherche.Enabled = True
    End Sub

    Private Sub rbecr_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbECR.CheckedChanged
        TimerRecherche.Enabled = True
    End Sub

    Private Sub rball_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbALL.CheckedChanged
        TimerRecherche.Enabled = True
    End Sub
    Private Sub VerifierMontants()
        ' Flags cMTE1 with the Err00038 message when the minimum is above the maximum. When the
        ' amount filter is off both values are 0, so this never triggers.
        Dim ErrMontant As String = Kernel.Ressources.LireChaine("Err00038", False)
        Static OldError As String = ""

        If cMTE1.agValue > cMTE2.agValue Then
            Kernel.OutilsEcran.Erreur(ErrMontant, OldError, ErrorProvider1, cMTE1)
            OldError = ErrMontant
        Else
        End If
    End Sub

    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        ApercuEtImpression(eModeImpression.Apercu)
    End Sub

    Private Sub ApercuEtImpression(mode As eModeImpression)
        Try
            ' Maps the source radio buttons to the report's Brouillard choice.
            Dim Brct As frmListeEcrituresSurCriteres.Brouillard = frmListeEcrituresSurCriteres.Brouillard.broetval
            If rbBRO.Checked = True Then
                Brct = frmListeEcrituresSurCriteres.Brouillard.brouillardseul
            ElseIf rbECR.Checked = True Then
                Brct = frmListeEcrituresSurCriteres.Brouillard.valideesseules
            Else
                Brct = frmListeEcrituresSurCriteres.Brouillard.broetval
            End If
            ' With the amount filter off the report gets Double.MinValue and Double.MaxValue, so
            ' every amount is covered. The current result table is passed as well.
            Dim frm As New frmListeEcrituresSurCriteres(mode, Me, Brct, _
        cLIB.agValue, cREF.agValue, IIf(cbMTE.Checked, cMTE1.agValue, Double.MinValue), IIf(cbMTE.Checked, cMTE2.agValue, Double.MaxValue), m_tablerecherche)
            ' The dialog opens only when the report found records, and it is disposed either way.
            If frm.NoRecord = False Then frm.ShowDialog()
            frm.Dispose()

        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try

    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        ApercuEtImpression(eModeImpression.Impression)
    End Sub

    Private Sub PrevisualiserToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrevisualiserToolStripMenuItem.Click
        ' The menu items act only when the matching button is active, so an empty result cannot be
        ' previewed or printed.
        If CtrlPreviewPrint1.agPreviewActif = True Then CtrlPreviewPrint1_agPreviewClick()
    End Sub

    Private Sub Previsualiser2ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Previsualiser2ToolStripMenuItem.Click
        If CtrlPreviewPrint1.agPreviewActif = True Then CtrlPreviewPrint1_agPreviewClick()
    End Sub

    Private Sub ImprimerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImprimerToolStripMenuItem.Click
        If CtrlPreviewPrint1.agPrintActif = True Then CtrlPreviewPrint1_agPrintClick()
    End Sub

    Private Sub Imprimer2ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Imprimer2ToolStripMenuItem.Click
        If CtrlPreviewPrint1.agPrintActif = True Then CtrlPreviewPrint1_agPrintClick()
    End Sub
    Private Sub RaccourcisImpression_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles RaccourcisImpression.Opening
        ' Cancelling Opening means this context menu is never shown.
        e.Cancel = True
    End Sub

#Region "Clics souris sur la grille"

    Private Sub dg_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dg.CellMouseClick
        ' A click on any data row records its ID, while header clicks (row -1) do not. A right
        ' click goes straight to editing with the clicked column.
        If e.RowIndex <> -1 Then m_idEC = IDselectionne(dg, "ID")
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ModifierEcriture(e.RowIndex, e.ColumnIndex)
            Exit Sub
        End If



        If e.RowIndex <> -1 Then
            Dim Verrou As String = dg.Rows(e.RowIndex).Cells(0).Value
            ' The Modify button shows only for rows with a blank V marker, which are draft rows.
            btnModifier.Visible = (Verrou.Trim = "")
        End If

    End Sub

    ''' <summary>
    ''' Called through agSaisieTerminee when an editor closes. If an entry was changed, the Tick
    ''' runs directly; it disables the timer again, so no second search follows. Then the tracked
    ''' row is selected again.
    ''' </summary>
    Private Sub DetailOK(DernierIdModifie As Integer)
        Me.Visible = True
        If DernierIdModifie <> 0 Then
            TimerRecherche.Enabled = True
            TimerRecherche_Tick(Me, New EventArgs)
        End If
        Valreren.Kernel.OutilsGrille.SelectionnerID(dg, m_idEC, "ID")
        Me.ActiveControl = dg
    End Sub

    Private Sub btnModifier_agClick() Handles btnModifier.agClick
        If dg.SelectedRows.Count = 0 Then Exit Sub
        ModifierEcriture(dg.SelectedRows(0).Index, 0)
    End Sub

    ''' <summary>
    ''' Selects the row and records its ID. Editing is refused in archive mode and for validated
    ''' rows. The entry type is then read from AGFBRO: "A" opens frmSaisieActes, "D" or "R" opens
    ''' frmSaisieDepensesRecettes, and any other type does nothing.
    ''' </summary>
    Private Sub ModifierEcriture(ligneDG As Integer, colonneDG As Integer)
        If ligneDG < 0 Then Exit Sub
        Dim ColSelection As Integer = 0
        dg.ClearSelection()
        dg.Rows(ligneDG).Selected = True
        m_idEC = Valreren.Kernel.OutilsGrille.IDselectionne(dg, "ID")
        If Params.iUtilisateur.ModeArchive = True Then
            MessageInformation("Titre00022", "Msg000015", "", "")
            Exit Sub
        End If
        If dg.Rows(ligneDG).Cells(0).Value.trim <> "" Then
            MessageInformation("Titre00022", "Msg000016", "", "")
            Exit Sub
        End If
        Dim Qui As String = LireElement("select TYP from AGFBRO where ID = " & m_idEC, Params.iUtilisateur.Base, Nothing)
        Select Case Qui
            Case "A"
                ColSelection = 0
                ' Maps the clicked grid column to the editor's starting column. For example, grid
                ' column 9 on an "A" entry opens at column 8, and columns 5 to 8 all open on the
                ' amount.
                Select Case colonneDG
                    Case 1 : ColSelection = 13
                    Case 2 : ColSelection = 0
                    Case 3 : ColSelection = 1
                    Case 4 : ColSelection = 3
                    Case 5 To 8 : ColSelection = 5
                    Case 9 : ColSelection = 8
                    Case 10 : ColSelection = 10
                    Case 11 : ColSelection = 0
                End Select

                ' The editor opens as an MDI child with today's date, and this form stays hidden
                ' until DetailOK.
                Dim f As New frmSaisieActes(New Date(Now.Year, Now.Month, Now.Day), m_idEC, ColSelection)
                f.MdiParent = MdiParent
                Me.Visible = False
                AddHandler f.agSaisieTerminee, AddressOf DetailOK
                f.Show()
            Case "D", "R"
                ColSelection = 1
                ' Same mapping idea for expense and receipt entries, whose editor uses its own
                ' column order.
                Select Case colonneDG
                    Case 1 : ColSelection = 0
                    Case 2 : ColSelection = 1
                    Case 3 : ColSelection = 2
                    Case 4 : ColSelection = 0
                    Case 5 To 8 : ColSelection = 3
                    Case 9 : ColSelection = 5
                    Case 10 : ColSelection = 7
                    Case 11 : ColSelection = 8
                End Select
                Dim f As New frmSaisieDepensesRecettes(IIf(Qui = "D", frmSaisieDepensesRecettes.eMODE.Depenses, frmSaisieDepensesRecettes.eMODE.Recettes), New Date(Now.Year, Now.Month, Now.Day), m_idEC, ColSelection)
                f.MdiParent = MdiParent
                Me.Visible = False
                AddHandler f.agSaisieTerminee, AddressOf DetailOK
                f.Show()
            Case Else
        End Select
    End Sub
#End Region


    Private Sub dg_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellContentClick

    End Sub

    Private Sub dg_SelectionChanged(sender As Object, e As System.EventArgs) Handles dg.SelectionChanged
        If dg.SelectedRows.Count > 0 Then
            ' Keeps the Modify button in step with the selected row's V marker.
            btnModifier.Visible = (dg.SelectedRows(0).Cells(0).Value.Trim = "")
        Else
            btnModifier.Visible = False
        End If
    End Sub

    Private Sub dg_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
        ' Ctrl+Enter (key code 13) edits the selected row from column 0.
        If e.Control = True And e.KeyCode = 13 Then
            If dg.SelectedRows.Count > 0 Then ModifierEcriture(dg.SelectedRows(0).Index, 0)
        End If
    End Sub

    Private Sub CtrlPreviewPrint1_Load(sender As Object, e As EventArgs) Handles CtrlPreviewPrint1.Load

    End Sub

    Private Sub dg_Sorted(sender As Object, e As EventArgs) Handles dg.Sorted
        AfficherColonneTriee(dg, -1, False)
        ' After a user sort, the tracked row is selected again, but only when its ID is positive.
        If m_idEC > 0 Then
            SelectionnerID(dg, m_idEC, "ID")
        Else
        End If
    End Sub
    Private Sub dg_KeyUp(sender As Object, e As KeyEventArgs) Handles dg.KeyUp
        ' Keyboard navigation updates the tracked ID so DetailOK and dg_Sorted reselect the right
        ' row.
        m_idEC = IDselectionne(dg, "ID")
    End Sub
End Class
