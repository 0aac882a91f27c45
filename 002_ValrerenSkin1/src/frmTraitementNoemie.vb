' Lists pending rows of the agfbro table (non-empty TIE other than GRAP or DIF, TYP 'A', CTP '9',
' MON '2'), optionally narrowed to one RSP reference picked in cbRSP, and lets the user mark rows
' for processing. Every reload runs through the one-shot TimerRecherche. It clears the FLA marks
' in the database, refills m_tablerecherche, splits rows into an "att" group and a "reg" group,
' and pre-marks groups whose amounts cancel out. Continuing writes the marks back to FLA and opens
' frmTraitementTPSuite, and optionally frmSaisieDepensesRecettes. ValidationTP then moves the
' marked rows from AGFBRO to AGFECR in one transaction and dates matching GRAP entries. The grid,
' the totals grid dgt and the counters all read the same m_tablerecherche, so every change of
' marks is followed by ActualiserSelection.
Imports Valreren.Kernel
Imports OleDb
Imports Valreren.Kernel.Protection
Imports Valreren.Kernel.OutilsCompta
Imports Valreren.Kernel.OutilsGrille
Imports Valreren.Kernel.OutilsConv
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.OutilsBD

Public Class frmTraitementNoemie
    Inherits modTooltipAide

    ''' <summary>
    ''' Set once PreparerTableau has bound the empty table to the grid.
    ''' </summary>
    Private IsReady As Boolean = False
    ''' <summary>
    ''' Guards ChargerParametrageColonnes so the saved column layout is applied only on the first
    ''' PreparerTableau call.
    ''' </summary>
    Private GridOK As Boolean = False
    ''' <summary>
    ''' Shared source of the grid dg, the totals and Preselection; refilled in place on each search
    ''' rather than replaced, so the grid binding stays valid.
    ''' </summary>
    Private m_tablerecherche As New DataTable
    ''' <summary>
    ''' Stays Nothing until the first search; EffacerSelectionsBrouillard uses that to do nothing
    ''' before any data is loaded.
    ''' </summary>
    Private m_adapter As OleDbDataAdapter
    ''' <summary>
    ''' ID of the current grid row, kept so dg_Sorted can reselect it after a sort; reset to 0 on
    ''' each search.
    ''' </summary>
    Private m_idEC As Integer
    ''' <summary>
    ''' Sums of MTE over all loaded rows, per group; computed in TimerRecherche_Tick only.
    ''' </summary>
    Private m_totalatt As Double = 0
    Private m_totalreg As Double = 0
    ''' <summary>
    ''' Sums of MTE over marked rows only, rounded to 2 decimals by CompterLignesSelectionnees;
    ''' their total drives the confirmation in btnContinuer_agClick.
    ''' </summary>
    Private m_cumulatt As Double = 0
    Private m_cumulreg As Double = 0
    ''' <summary>
    ''' Counts of marked rows per group; m_nbselatt alone decides whether btnContinuer is enabled.
    ''' </summary>
    Private m_nbselatt As Integer = 0
    Private m_nbselreg As Integer = 0
    Private m_indexEC As Integer = -1
    ''' <summary>
    ''' Statement date received from frmTraitementTPSuite in agSelectionTerminee and written to RLV
    ''' in ValidationTP.
    ''' </summary>
    Private m_datedereleve As Date = Nothing

    Private Sub frmTraitementNoemie_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click

    End Sub

    ''' <summary>
    ''' Saves the grid column layout before closing so the next opening restores it through
    ''' ChargerParametrageColonnes.
    ''' </summary>
    Private Sub frmTraitementNoemie_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SauverParametrageColonnes(dg, False, "")
        DefinirZoneMessage("", "")
    End Sub

    Private Sub frmTraitementNoemie_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' -------------------------------------------------------------------------------
        ' CHARGEMENT
        ' ----------
        ' -------------------------------------------------------------------------------
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)

        'Initialisation de l'écran
        ChangerLook(Me, True, True, True)
        ' Order matters below: the grid and totals are set up before ChargerComboRSP fills cbRSP,
        ' and the database marks are cleared before the timer starts the first search.
        ChangerTaille(Me, True, False)
        CancelButton = CtrlExit1.btnExit
        ChangerTitre(Me, "Titre00144", "")

        'Initialisation du datagrid
        Call OutilsGrille.InitialiserDataview(dg, ToolTip1, False)
        dg.AutoGenerateColumns = False
        AfficherTotaux()
        ' The combo's text is set from the value ChargerComboRSP returns, which also preselects an
        ' RSP reference for the first search.
        cbRSP.Text = ChargerComboRSP()

        Call PreparerTableau()

        'Initialisations diverses
        Call EffacerErreurs()

        ToolTip1.SetToolTip(btnContinuer.Button1, ToolTip1.GetToolTip(btnContinuer))
        ToolTip1.SetToolTip(dg, Ressources.LireChaine("Tooltip00014", False))

        EffacerToutesSelectionsBrouillard()

        ' Starts the first search through the timer tick instead of calling it here.
        TimerRecherche.Enabled = True

    End Sub

    ''' <summary>
    ''' Keeps the tooltips of the embedded controls in step with the form's own tooltip state.
    ''' </summary>
    Private Sub frmTraitementNoemie_TooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ctrlSelection.ToolTip1.Active = Etat
        CtrlExit1.ToolTip1.Active = Etat
        btnContinuer.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub frmTraitementNoemie_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' 295 is the base form height; only growth is handled, e.g. a height of 395 gives 100, so
        ' dg becomes 222 high and CtrlExit1 moves to top 310.
        Dim DeltaHeight As Integer = Me.Height - 295

        If DeltaHeight > 0 Then
            Me.dg.Height = 122 + DeltaHeight
            Me.CtrlExit1.Top = 210 + DeltaHeight
            Me.dgt.Top = 166 + DeltaHeight
            Me.ctrlSelection.Top = 164 + DeltaHeight
            Me.lblSelection.Top = 161 + DeltaHeight
            Me.btnContinuer.Top = Me.CtrlExit1.Top
        End If
    End Sub

    Private Sub frmTraitementNoemie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys typed in the grid are left to dg_KeyDown; any other control gets the shared
        ' handler.
        If Me.ActiveControl.Name.ToLower <> "dg" Then
            TraiterKeyDown(sender, e)
        End If
    End Sub

    Private Sub frmTraitementNoemie_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    Private Sub PreparerTableau()
        ' The condition ID < 0 returns the columns of agfbro without rows, giving the grid its
        ' column structure before the first search.
        Dim adapter As New OleDbDataAdapter("SELECT DAT,LIB,REF,ACT,COE,CPT,MTE,FLA,ID FROM agfbro where ID < 0", Params.iUtilisateur.Base)
        adapter.Fill(m_tablerecherche)
        ' Sorting the default view on MTE sets the initial grid order; this sort string is also
        ' passed on to frmTraitementTPSuite.
        m_tablerecherche.DefaultView.Sort = "MTE"
        dg.DataSource = m_tablerecherche

        If Not GridOK Then
            GridOK = True

            ' One width per grid column, ten in all, while the query returns nine fields; grid
            ' column 0 holds the selection mark and column 9 holds ID.
            Dim listelargeurs As Integer() = {18, 66, 264, 76, 58, 47, 60, 77, 92, 100}
            ChargerParametrageColonnes(dg, listelargeurs, "")
        End If

        IsReady = True

    End Sub

    Private Sub EffacerErreurs()
        With ErrorProvider1
            .SetError(cbRSP, "")
        End With
    End Sub

    Private Sub dg_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dg.CellFormatting
        ' Column 0 shows the mark in green, and a marked row gets a light cyan background on every
        ' cell.
        If e.ColumnIndex = 0 Then e.CellStyle.ForeColor = Color.Green
        If DBnullDonneVide(dg.Rows(e.RowIndex).Cells(0).Value) <> "" Then
            e.CellStyle.BackColor = Color.LightCyan
        End If
        ' Negative values in column 7 stay red even when the row is selected.
        If e.ColumnIndex = 7 Then
            If DBnullDonneDoubleZero(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) < 0 Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If
        End If

    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        ' Clears all FLA marks in the database before closing so none remain for the next session.
        EffacerToutesSelectionsBrouillard()
        Me.Close()
    End Sub

    Private Sub TimerRecherche_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRecherche.Tick
        ' Disabling first makes the timer one-shot: each later Enabled = True triggers exactly one
        ' reload.
        TimerRecherche.Enabled = False
        m_indexEC = -1
        m_idEC = 0

        Application.DoEvents()

        'Vérification des valeurs saisies
        If EnErreur(Me, ErrorProvider1) Then
            ' When the form's controls report errors, the grid is emptied rather than showing
            ' stale rows.
            m_tablerecherche.Rows.Clear()
            Exit Sub
        End If

        'Création de la requête avec la clause WHERE

        Dim whereString As String = ""

        ' The four filters here match those in ChargerComboRSP and
        ' EffacerToutesSelectionsBrouillard, so the combo, the grid and the mark clearing work on
        ' the same rows.
        AjouterWhere(whereString, "TIE <> '' and TIE <> null and TIE <> 'GRAP' and TIE <> 'DIF'")
        AjouterWhere(whereString, "TYP = 'A'")
        AjouterWhere(whereString, "CTP = '9'")
        If cbRSP.Text.Trim <> "" Then
            ' The ? placeholder is bound positionally to the @LIB parameter added after the
            ' adapter is built.
            AjouterWhere(whereString, "(NOT (ACT = 'REG' and MTE <0)) OR LIB like ?")
        End If
        AjouterWhere(whereString, "MON = '2'")

        'Positionner la bonne valeur pour le curseur de sélection

        Dim formattente As frmAttendre
        Dim commandbuilder As OleDbCommandBuilder

        With Me
            .Cursor = Cursors.WaitCursor
            formattente = OuvrirFenetreAttente(Ressources.LireChaine("Lib00147", False), "")
            ' Rows are cleared, not the table replaced, because dg stays bound to
            ' m_tablerecherche.
            m_tablerecherche.Rows.Clear()

            'Création de l'Foudre
            m_adapter = New OleDbDataAdapter("SELECT DAT,LIB,REF,ACT,COE,CPT,MTE,FLA,ID FROM agfbro" & whereString, Params.iUtilisateur.Base)
            commandbuilder = New OleDbCommandBuilder(m_adapter)
            If cbRSP.Text.Trim <> "" Then
                ' The RSP text is wrapped in % so LIB only needs to contain it, e.g. RSP00123
                ' matches "SOINS (RSP00123456)".
                m_adapter.SelectCommand.Parameters.AddWithValue("@LIB", "%" & cbRSP.Text.Trim & "%")
            End If

            'Remplissage avec la table 
            m_adapter.Fill(m_tablerecherche)
            'Ajout post-filtrage RSP
            If cbRSP.Text.Trim <> "" Then
                Try
                    Dim listedelete As New ArrayList
                    Dim Trow As DataRow
                    For Each Trow In m_tablerecherche.Rows
                        ' Post-filter: a row whose LIB carries any "(RSP" tag is dropped unless
                        ' that tag contains the chosen RSP text; rows without a tag stay.
                        If InStr(Trow.Item("lib"), "(RSP") <> 0 And InStr(Trow.Item("lib"), cbRSP.Text.Trim) = 0 Then
                            listedelete.Add(Trow)
                        End If
                    Next
                    ' Rows are removed in a second loop because removing during the For Each over
                    ' Rows would break the enumeration.
                    For Each Trow In listedelete
                        m_tablerecherche.Rows.Remove(Trow)
                    Next
                Catch ex As Exception

                End Try
            End If

            'Calcul des  totaux
            m_totalatt = 0
            m_totalreg = 0
            For Each trw As DataRow In m_tablerecherche.Rows
                ' Group rule, repeated in CompterLignesSelectionnees and Preselection: ACT 'REG'
                ' with negative MTE, or positive MTE with "(RSP" in LIB, counts as reg; e.g. MTE
                ' -50 with ACT 'REG' is reg, MTE -20 with another ACT is att.
                If (trw("ACT") = "REG" And trw("MTE") < 0) Or (trw("MTE") > 0 And InStr(trw("LIB"), "(RSP") > 0) Then
                    m_totalreg += trw("MTE")
                Else
                    m_totalatt += trw("MTE")
                End If
            Next
            ActualiserSelection()
            ' Preselection marks rows whose amounts cancel and then calls ActualiserSelection
            ' again, so the counters shown are those after preselection.
            Call Preselection()

            dg.ClearSelection()

            'Formatter colonne triée si nécessaire
            OutilsGrille.AfficherColonneTriee(dg, -1, False)

            'Fermer Foudre
            FermerFenetreAttente(formattente)
            .Cursor = Cursors.Default

        End With
        Try
            ' Focus passes through cbRSP before landing on dg; any failure to move focus or select
            ' the first row is ignored.
            Me.ActiveControl = cbRSP
        Catch ex As Exception

        End Try
        
        Try
            Me.ActiveControl = dg
            If dg.Rows.Count > 0 Then
                dg.CurrentCell = dg.Rows(0).Cells(0)
                dg.Rows(0).Selected = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dg_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dg.CellMouseClick
        ' -------------------------------------------------------------------------------
        ' SELECTION D'UNE LIGNE DANS LE DATAGRID
        ' --------------------------------------
        ' -------------------------------------------------------------------------------
        If e.RowIndex <> -1 Then
            ' Any click on a data row records its ID for dg_Sorted; a right click opens the entry
            ' editor, a left click toggles the mark.
            m_idEC = IDselectionne(dg, "ID")
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ModifierEcriture(e.RowIndex, e.ColumnIndex)

        Else
            If e.RowIndex <> -1 Then
                Dim Etat As String = dg.Rows(e.RowIndex).Cells(0).Value
                ' Toggles between empty and the selection character; the counters are then
                ' recomputed from the table's FLA values.
                dg.Rows(e.RowIndex).Cells(0).Value = IIf(Etat = "", Params.iCompta.CaractereSelection, "")
                m_indexEC = e.RowIndex
                ActualiserSelection()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Called back by frmSaisieActes when the edit ends; a nonzero ID means an entry was changed,
    ''' so the database marks are cleared and the list is reloaded, rerunning Preselection.
    ''' </summary>
    Private Sub DetailOK(ByVal DernierIdModifie As Integer)
        Me.Visible = True
        If DernierIdModifie <> 0 Then
            EffacerToutesSelectionsBrouillard()
            TimerRecherche.Enabled = True
        End If
    End Sub

    Private Sub ModifierEcriture(ByVal ligneDG As Integer, ByVal colonneDG As Integer)
        If ligneDG >= 0 Then
            'Sauvegarde des sélections en cours
            Sauvegarder()

            Dim formDetail As frmSaisieActes
            Dim NumeroChamp As Integer = 0

            ' Column 9 holds the row's ID, which identifies the entry to edit.
            m_idEC = dg.Rows(ligneDG).Cells(9).Value

            NumeroChamp = 0
            ' Maps the clicked grid column to the field number passed to frmSaisieActes; columns 0
            ' and 1 share 13, columns 7 and 8 share 5, and any other column keeps 0.
            Select Case colonneDG
                Case 0 : NumeroChamp = 13   'date
                Case 1 : NumeroChamp = 13  'lib
                Case 2 : NumeroChamp = 0   'ref()
                Case 3 : NumeroChamp = 1   'Acte SE
                Case 4 : NumeroChamp = 3
                Case 5 : NumeroChamp = 4   'cpt
                Case 6 : NumeroChamp = 8   'mte
                Case 7 : NumeroChamp = 5   'marqueur de sélection 'flag 
                Case 8 : NumeroChamp = 5   ' marqueur de sélection flag
            End Select

            formDetail = New frmSaisieActes(New Date(Now.Year, Now.Month, Now.Day), m_idEC, NumeroChamp)
            formDetail.MdiParent = Me.MdiParent
            Me.Visible = False
            ' This form stays hidden until frmSaisieActes raises agSaisieTerminee.
            AddHandler formDetail.agSaisieTerminee, AddressOf DetailOK
            formDetail.Show()

        End If
    End Sub

    Private Sub dg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
        ' -------------------------------------------------------------------------------
        ' SAISIE CLAVIER DANS LA SELECTION DE LIGNE DE DATAGRID
        ' -----------------------------------------------------
        ' -------------------------------------------------------------------------------
        If e.Control And e.KeyCode = Keys.Return Then
            If Me.dg.SelectedRows.Count > 0 Then

                ModifierEcriture(Me.dg.SelectedRows(0).Index, 0)
            End If
        Else

            Dim ancienEtat As String

            ' Enter marks the selected row in place; S marks it and moves one row down, so
            ' repeated S presses mark consecutive rows.
            If e.KeyCode = Keys.Return Or e.KeyCode = Keys.S Then
                If Me.dg.SelectedRows.Count > 0 Then
                    ancienEtat = dg.SelectedRows(0).Cells(0).Value
                    dg.SelectedRows(0).Cells(0).Value = Params.iCompta.CaractereSelection
                    ActualiserSelection()
                    If e.KeyCode <> Keys.Return Then
                        SendKeys.Send("{DOWN}")
                    End If
                    ActualiserSelection()
                    dg.ClearSelection()
                End If
            End If
            ' Space and Delete unmark the selected row and move down.
            If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Delete Then

                If Me.dg.SelectedRows.Count > 0 Then
                    ancienEtat = dg.SelectedRows(0).Cells(0).Value
                    
                    dg.SelectedRows(0).Cells(0).Value = ""
                    SendKeys.Send("{DOWN}")
                    ActualiserSelection()
                    dg.ClearSelection()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Rewrites the database marks from the grid: all FLA values under the screen's filters are
    ''' cleared, then each row whose column 0 holds the selection character gets it back by ID from
    ''' column 9; any error is shown and stops the loop.
    ''' </summary>
    Private Sub Sauvegarder()

        'Sauvegarde des changements de sélection de ligne de TP
        Try
            EffacerToutesSelectionsBrouillard()
            For i = 0 To dg.Rows.Count - 1
                If dg.Rows(i).Cells(0).Value = Params.iCompta.CaractereSelection Then

                    Dim CMD As New OleDbCommand("update AGFBRO set FLA=? WHERE ID =?", Params.iUtilisateur.Base)
                    CMD.Parameters.AddWithValue("@FLA", Params.iCompta.CaractereSelection)
                    CMD.Parameters.AddWithValue("@ID", dg.Rows(i).Cells(9).Value)
                    CMD.ExecuteNonQuery()
                End If
            Next

        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes counts and sums per group from FLA, using the same group rule as
    ''' TimerRecherche_Tick; e.g. marked rows of MTE 120 and -100 (ACT 'REG') give m_cumulatt 120,
    ''' m_cumulreg -100 and a return value of 2.
    ''' </summary>
    Private Function CompterLignesSelectionnees() As Integer
        m_nbselatt = 0
        m_nbselreg = 0
        m_cumulatt = 0
        m_cumulreg = 0
        For Each trw As DataRow In m_tablerecherche.Rows
            If trw.Item("FLA").ToString.Trim <> "" Then
                If (trw("ACT") = "REG" And trw("MTE") < 0) Or (trw("MTE") > 0 And InStr(trw("LIB"), "(RSP") > 0) Then
                    m_cumulreg += trw.Item("MTE")
                    m_nbselreg += 1
                Else
                    m_cumulatt += trw.Item("MTE")
                    m_nbselatt += 1

                End If
            End If

        Next
        m_cumulreg = Arrondi(m_cumulreg, 2)
        m_cumulatt = Arrondi(m_cumulatt, 2)

        Return m_nbselatt + m_nbselreg
    End Function

    Private Sub ActualiserSelection()

        CompterLignesSelectionnees()
        ' Continuing needs at least one marked att row; the first selection button only needs
        ' loaded rows.
        btnContinuer.Enabled = m_nbselatt > 0
        ctrlSelection.agBouton1Actif = m_tablerecherche.Rows.Count > 0
        AfficherTotaux()

    End Sub

    Private Sub ChangerSelectionTous(ByVal b As Boolean)
        For Each r As DataRow In m_tablerecherche.Rows
            ' Sets FLA on every loaded row without touching the database; Sauvegarder writes it
            ' later.
            r.Item("FLA") = IIf(b, Params.iCompta.CaractereSelection, "")
        Next
        ActualiserSelection()

    End Sub

    Private Sub btnContinuer_agClick() Handles btnContinuer.agClick

        ' Stops here when VerifierLimite returns True, with the Err00082 message key passed to it.
        If VerifierLimite(eTypeLimite.DepartTraitement, "Err00082") Then Exit Sub

        ' The Double sum converts to Boolean, so any nonzero sum asks for confirmation; e.g.
        ' 120.00 and -100.00 shows 20.00 in the message in place of %MT.
        If (m_cumulatt + m_cumulreg) Then
            Dim msg As String = Ressources.LireChaine("Msg000099", False).Replace("%MT", Format(m_cumulatt + m_cumulreg, "0.00"))
            If Not Confirmer("", "MsgAttention", msg, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If

        ' Marks are saved first, since ValidationTP later selects the rows to move by their FLA
        ' value in the database.
        Sauvegarder()
        ' The reg sum is passed negated, e.g. -100.00 becomes 100.00.
        Dim formTrSuite As New frmTraitementTPSuite(frmTraitementTPSuite.eMode.TraitementNOEMIE, cbRSP.Text.Trim, m_nbselatt, -m_cumulreg, m_datedereleve, m_tablerecherche, m_tablerecherche.DefaultView.Sort)

        formTrSuite.MdiParent = Me.MdiParent
        Me.Visible = False
        AddHandler formTrSuite.agSelectionTerminee, AddressOf agSelectionTerminee
        formTrSuite.Show()

    End Sub

    ''' <summary>
    ''' Returns the trimmed LIB of the first row marked in the table, in table order, or an empty
    ''' string when none is marked.
    ''' </summary>
    Private Function PremierLibelleSelectionne() As String
        For Each r As DataRow In m_tablerecherche.Rows
            If r("FLA") = Params.iCompta.CaractereSelection Then Return r("LIB").ToString.Trim
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Callback of frmTraitementTPSuite: a validated selection stores the statement date, then
    ''' either opens the settlement entry form with the negated reg sum or validates directly; a
    ''' cancelled one only shows this form again.
    ''' </summary>
    Private Sub agSelectionTerminee(ByVal SelectionValidee As Boolean, ByVal GenererEcriture As Boolean, ByVal DateDeReleve As Date)
        If SelectionValidee Then
            m_datedereleve = DateDeReleve
            If GenererEcriture Then
                Dim formReglement As New frmSaisieDepensesRecettes(cbRSP.Text.Trim, DateDeReleve, cbRSP.Text.Trim, -m_cumulreg, frmSaisieDepensesRecettes.eMODE.EcritureReglementTP, "", True, 0, "")
                formReglement.MdiParent = Me.MdiParent
                Me.Visible = False
                AddHandler formReglement.agEcritureReglementTPTerminee, AddressOf EcritureReglementTPTerminee
                formReglement.Show()

            Else
                ValidationTP()
            End If

        Else
            Me.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Callback of frmSaisieDepensesRecettes: cancelling returns to this form with the marks
    ''' unchanged; otherwise the marked rows are validated.
    ''' </summary>
    Private Sub EcritureReglementTPTerminee(ByVal Annulation As Boolean, ByVal MontantSaisi As Double, ByVal DateSaisie As Date, ByVal ReferenceSaisie As String)
        If Annulation Then
            Me.Visible = True
        Else
            ValidationTP()
        End If
    End Sub

    Private Sub dg_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyUp
        m_idEC = IDselectionne(dg, "ID")
    End Sub

    ''' <summary>
    ''' Sorting rebuilds the displayed order, so the sorted column is reformatted and the row with
    ''' m_idEC is selected again.
    ''' </summary>
    Private Sub dg_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.Sorted
        AfficherColonneTriee(dg, -1, False)
        If m_idEC > 0 Then
            SelectionnerID(dg, m_idEC, "ID")
        End If
    End Sub

    ''' <summary>
    ''' Must run after m_datedereleve is set, since every moved row and every updated GRAP row gets
    ''' that date in RLV.
    ''' </summary>
    Private Sub ValidationTP()
        Me.Cursor = Cursors.WaitCursor
        Dim fenetre As Form = OuvrirFenetreAttente(Ressources.LireChaine("Lib00069", False), "")

        Call Sauvegarder()

        'Supprimer les lignes de TP sélectionnées de AGFBRO et AGFECR 
        'créer les lignes de bilan correspondant dans AGFECR
        'pour les lignes de relevé qui font référence au JRN
        Dim whereString As String = " from AGFBRO where (TIE <> '' and TIE <> null) and FLA = ?"
        Dim Trans As OleDbTransaction
        Trans = Params.iUtilisateur.Base.BeginTransaction()
        'Tableau des lignes de TP sélectionnées
        Dim adapterTP As New OleDbDataAdapter("select *" & whereString, Params.iUtilisateur.Base)
        adapterTP.SelectCommand.Transaction = Trans
        adapterTP.SelectCommand.Parameters.AddWithValue("@FLA", Params.iCompta.CaractereSelection)
        Dim commadbuilderTP As New OleDbCommandBuilder(adapterTP)
        Dim tableTP As New DataTable
        adapterTP.Fill(tableTP)
        'Tableau des lignes de ECR
        Dim adapterEcr As New OleDbDataAdapter("select * from AGFECR where ID = 0", Params.iUtilisateur.Base)
        adapterEcr.SelectCommand.Transaction = Trans
        Dim commadbuilderEcr As New OleDbCommandBuilder(adapterEcr)
        Dim tableEcr As New DataTable
        adapterEcr.Fill(tableEcr)
        Dim rowTP As DataRow
        Dim rowEcr As DataRow
        'créer les lignes de bilan correspondant dans AGFECR
        'pour les lignes de relevé qui font référence au JRN
        Dim tabref As New ArrayList
        Dim ref As String = ""
        Dim refLib As String = ""
        For Each rowTP In tableTP.Rows
            rowEcr = tableEcr.NewRow
            ' Each marked row becomes a new AGFECR row with no mark and the statement date in RLV.
            TransfererEcriture(rowTP, rowEcr)
            rowEcr("FLA") = ""
            rowEcr("RLV") = m_datedereleve
            tableEcr.Rows.Add(rowEcr)
            ref = Trim(rowEcr("REF"))
            If ref <> "" Then
                ' References starting with G or FSE are kept as REF<#F>LIB pairs, without
                ' duplicates, for the GRAP update after the commit.
                If Strings.Left(ref, 1) = "G" Or Strings.Left(ref, 3) = "FSE" Then
                    refLib = Trim(rowEcr("REF")) & "<#F>" & Trim(rowEcr("LIB"))
                    If tabref.IndexOf(refLib) < 0 Then
                        tabref.Add(refLib)
                    End If
                End If
            End If
        Next

        Try
            ' The delete and the insert share the transaction, so a failure in either rolls both
            ' back and returns to the form with nothing moved.
            Dim CMD As New OleDbCommand("delete" & whereString, Params.iUtilisateur.Base, Trans)
            CMD.Parameters.AddWithValue("@FLA", Params.iCompta.CaractereSelection)
            CMD.ExecuteNonQuery()
            adapterEcr.Update(tableEcr)
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            Trans.Rollback()
            DefinirZoneMessage("", "")
            Me.Cursor = Cursors.Default
            FermerFenetreAttente(fenetre)
            Me.Visible = True
            Exit Sub
        End Try
        Trans.Commit()

        'Détermination des MONI à traiter
        Dim sql As String
        Try
            Dim id As String = ""
            Dim [lib] As String = ""
            ' Runs after the commit and outside the transaction; the first failing update is shown
            ' and ends the loop, leaving the moved rows in place.
            For Each refLib In tabref
                id = Split(refLib, "<#F>")(0)
                [lib] = Split(refLib, "<#F>")(1)
                ' Only GRAP entries with the same REF and LIB and no statement date yet are dated,
                ' so entries already dated keep their RLV.
                sql = "update agfecr set RLV = " & Date2DateSQL(m_datedereleve) & " where (TIE='GRAP' and REF=? and LIB=? and (RLV is Null))"
                Dim cmd As New OleDbCommand(sql, Params.iUtilisateur.Base)
                cmd.Parameters.AddWithValue("@REF", id)
                cmd.Parameters.AddWithValue("@LIB", [lib])
                Dim nombre As Integer = cmd.ExecuteNonQuery

            Next
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try

        Me.Cursor = Cursors.Default
        FermerFenetreAttente(fenetre)
        Me.Visible = True

        ' Resets the marks and the combo list, since moved rows have left AGFBRO, then reloads
        ' through the timer.
        EffacerToutesSelectionsBrouillard()
        cbRSP.Text = ChargerComboRSP()
        TimerRecherche.Enabled = True
    End Sub

    Private Sub AfficherTotaux()
        ' Only fills dgt once it has its four columns: a label column, att, reg and their combined
        ' total.
        If dgt.Columns.Count = 4 Then
            dgt.Rows.Clear()

            Dim msk As String = "### ### ### ##0.00 €"

            Dim Row1() As String = {Ressources.LireChaine("Lib00144", False), Format(m_totalatt, msk), Format(m_totalreg, msk), ""}
            ' The fourth column of the second row shows the marked att and reg sums added
            ' together, e.g. 120.00 and -100.00 gives 20.00.
            Dim Row2() As String = {Ressources.LireChaine("Lib00145", False), Format(m_cumulatt, msk), Format(m_cumulreg, msk), Format(m_cumulatt + m_cumulreg, msk)}
            Dim Row3() As String = {Ressources.LireChaine("Lib00146", False), Format(m_nbselatt, "0   "), Format(m_nbselreg, "0   "), ""}


            With dgt
                .Rows.Add(Row1)
                .Rows.Add(Row2)
                .Rows.Add(Row3)
                .ClearSelection()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Builds the RSP combo from the LIB of rows passing the screen's filters and returns the
    ''' reference to preselect, or an empty string when none is found.
    ''' </summary>
    Private Function ChargerComboRSP() As String

        Dim whereString As String = ""

        AjouterWhere(whereString, "TIE <> '' and TIE <> null and TIE <> 'GRAP' and TIE <> 'DIF'")
        AjouterWhere(whereString, "TYP = 'A'")
        AjouterWhere(whereString, "CTP = '9'")
        AjouterWhere(whereString, "(NOT (ACT = 'REG' and MTE <0)) OR LIB like '%(RSP%'")
        AjouterWhere(whereString, "MON = '2'")

        Dim adapter As New OleDbDataAdapter("SELECT LIB FROM agfbro" & whereString, Params.iUtilisateur.Base)
        Dim table As New DataTable
        adapter.Fill(table)

        Dim listeRSP As New ArrayList
        Dim ref As String = ""
        Dim pos As Integer = 0
        For Each r As DataRow In table.Rows
            ' Extracts 8 characters starting after the opening parenthesis; e.g. "ABC
            ' (RSP00123456)" gives pos 6, then "RSP00123", kept because its last five characters
            ' are numeric.
            pos = InStr(r.Item("LIB"), "(RSP")
            If pos > 0 Then
                pos += 1
                ref = Strings.Right(r.Item("LIB"), Len(r.Item("LIB")) - pos + 1)
                ref = Strings.Left(ref, 8)
                If IsNumeric(Strings.Right(ref, Len(ref) - 3)) Then
                    If listeRSP.IndexOf(ref) < 0 Then
                        listeRSP.Add(ref)
                    End If
                End If
            End If
        Next

        cbRSP.Items.Clear()
        ' Item 0 is an empty entry, so the combo can show all rows without an RSP filter.
        cbRSP.Items.Add("")
        For Each ref In listeRSP
            cbRSP.Items.Add(ref)
        Next
        If listeRSP.Count > 0 Then
            ' With the agfsys6 parameter RSPPLUSRECENT at 1 the last reference found is returned,
            ' otherwise the first; the offset of 1 skips the empty item.
            If Params.LireParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "RSPPLUSRECENT") = 1 Then
                Return cbRSP.Items(listeRSP.Count)
            Else
                Return cbRSP.Items(1)
            End If
        Else
            Return ""
        End If

    End Function

    Private Sub dgt_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgt.CellFormatting
        If e.ColumnIndex = 0 Then
            e.CellStyle.BackColor = SystemColors.Control
        End If
        ' Any value in dgt beginning with a minus sign, such as a negative total, is drawn in red.
        If Strings.Left(sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, 1) = "-" Then
            e.CellStyle.ForeColor = Color.Red
            e.CellStyle.SelectionForeColor = Color.Red
        End If

    End Sub

    Private Sub cbRSP_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles cbRSP.PreviewKeyDown
        ' Return or Tab does nothing while continuing is possible; otherwise Return, Tab or Down
        ' clears the marks and reloads with the current RSP text.
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) And btnContinuer.Enabled = True Then
        ElseIf e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Down Then 'S'il n'y a pas du tout de TP
            EffacerToutesSelectionsBrouillard()
            TimerRecherche.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Choosing another RSP reference clears the database marks and reloads, which reruns
    ''' Preselection for that reference.
    ''' </summary>
    Private Sub cbRSP_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRSP.SelectedValueChanged
        EffacerToutesSelectionsBrouillard()
        TimerRecherche.Enabled = True
    End Sub

    ''' <summary>
    ''' The first selection button restores the automatic preselection by clearing the marks and
    ''' reloading.
    ''' </summary>
    Private Sub ctrlSelection_agBouton1Click() Handles ctrlSelection.agBouton1Click
        EffacerToutesSelectionsBrouillard()
        TimerRecherche.Enabled = True
    End Sub

    ''' <summary>
    ''' The second selection button unmarks every loaded row in memory only.
    ''' </summary>
    Private Sub ctrlSelection_agBouton2Click() Handles ctrlSelection.agBouton2Click
        ChangerSelectionTous(False)
        dg.Refresh()
    End Sub

    ''' <summary>
    ''' Clears FLA in the database for all rows under the screen's filters regardless of the RSP
    ''' choice; errors are shown and otherwise ignored.
    ''' </summary>
    Private Sub EffacerToutesSelectionsBrouillard()
        Try
            Dim whereString As String = ""
            AjouterWhere(whereString, "TIE <> '' and TIE <> null and TIE <> 'GRAP' and TIE <> 'DIF'")
            AjouterWhere(whereString, "TYP = 'A'")
            AjouterWhere(whereString, "CTP = '9'")
            AjouterWhere(whereString, "MON = '2'")

            Dim CMD As New OleDbCommand("update AGFBRO set FLA='' " & whereString, Params.iUtilisateur.Base)
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Unmarks all loaded rows when any are marked, then rewrites the database marks through
    ''' Sauvegarder.
    ''' </summary>
    Private Sub EffacerSelectionsBrouillard()
        If IsNothing(m_adapter) Then Exit Sub
        If CompterLignesSelectionnees() > 0 Then
            For Each row As DataRow In m_tablerecherche.Rows
                row("FLA") = ""
            Next
        End If
        Sauvegarder()
    End Sub

    ''' <summary>
    ''' Marks att rows with the reg rows that settle them: the sums must match to 2 decimals with
    ''' reg taken negated, e.g. att 40.00 and 10.00 against reg -50.00 gives 50 = 50 and marks all
    ''' three IDs.
    ''' </summary>
    Private Sub Preselection()

        Dim RSpct As String = cbRSP.Text.Trim
        ' r holds the att rows and s the reg rows, both sorted by REF so rows sharing a REF sit
        ' next to each other.
        Dim r() As DataRow = m_tablerecherche.Select("NOT ((ACT = 'REG' AND MTE < 0) OR (MTE > 0 AND LIB like '%(RSP%'))", "REF")
        Dim s() As DataRow = m_tablerecherche.Select("    ((ACT = 'REG' AND MTE < 0) OR (MTE > 0 AND LIB like '%(RSP%'))", "REF")
        Dim lstID As New ArrayList
        Dim lstIDcumul As ArrayList
        Dim trw As DataRow
        Dim trs As DataRow
        Dim REF As String = ""
        Dim DAT As Date = Nothing
        Dim [LIB] As String = ""
        Dim MtesAtt As Double = 0
        Dim MtesReg As Double = 0
        'Sélection des écritures avec la même REF
        For i = 0 To r.Length - 1
            lstIDcumul = New ArrayList
            MtesAtt = 0
            MtesReg = 0
            ' First pass, by reference: each att row not yet matched is paired with at most the
            ' next row when REF and LIB match without regard to case and DAT matches or REF starts
            ' with FSE.
            If r(i).Item("FLA") <> Params.iCompta.CaractereSelection And lstID.IndexOf(r(i).Item("ID")) < 0 Then
                trw = r(i)
                REF = trw.Item("REF").trim
                DAT = trw("DAT")
                [LIB] = trw.Item("LIB").trim
                MtesAtt += trw("MTE")
                lstIDcumul.Add(trw.Item("ID"))
                trw = Nothing
                If i + 1 < r.Length Then
                    'recherche avec les libs identiques et dates identiques
                    If r(i + 1).Item("FLA") <> Params.iCompta.CaractereSelection And lstID.IndexOf(r(i + 1).Item("ID")) < 0 Then
                        trs = r(i + 1)
                        If trs("REF").trim = REF And (trs.Item("LIB").trim.ToString.ToUpper = [LIB].ToUpper) And (trs("DAT") = DAT Or Strings.Left(REF, 3) = "FSE") Then
                            MtesAtt += trs("MTE")
                            lstIDcumul.Add(trs.Item("ID"))
                        End If
                        trs = Nothing
                    End If
                End If
                ' The reg search in this pass only runs for references starting with FSE, which
                ' also excludes empty and "0" references.
                If Not (REF = "" Or REF = "0" Or (Strings.Left(REF, 3) <> "FSE")) Then
                    'recherche des sommes = 0 avec la ref identique
                    For j As Integer = 0 To s.Length - 1
                        If s(j).Item("FLA") <> Params.iCompta.CaractereSelection And lstID.IndexOf(s(j).Item("ID")) < 0 Then
                            trs = s(j)
                            If trs("REF").trim = REF And (trs("DAT") = DAT Or Strings.Left(REF, 3) = "FSE") Then
                                MtesReg += trs("MTE")
                                lstIDcumul.Add(trs.Item("ID"))
                            End If
                            trs = Nothing
                        End If
                        ' The sums are compared after each reg row scanned, so a match can be
                        ' recorded part-way through s with the rows gathered so far.
                        If Arrondi(-MtesReg, 2) = Arrondi(MtesAtt, 2) Then
                            lstID.AddRange(lstIDcumul)
                        End If
                    Next

                End If
            End If
        Next

        'Recherche des sommes = 0 avec les libellés identiques et dates identiques
        For i = 0 To r.Length - 1
            lstIDcumul = New ArrayList
            MtesAtt = 0
            MtesReg = 0
            If r(i).Item("FLA") <> Params.iCompta.CaractereSelection And lstID.IndexOf(r(i).Item("ID")) < 0 Then
                trw = r(i)
                DAT = trw("DAT")
                [LIB] = trw.Item("LIB").trim
                MtesAtt += trw("MTE")
                lstIDcumul.Add(trw.Item("ID"))
                trw = Nothing
                If i + 1 < r.Length Then
                    'recherche avec les libs identiques et dates identiques
                    If r(i + 1).Item("FLA") <> Params.iCompta.CaractereSelection And lstID.IndexOf(r(i + 1).Item("ID")) < 0 Then
                        trs = r(i + 1)
                        If trs.Item("LIB").trim.ToString.ToUpper = [LIB].ToUpper And trs("DAT") = DAT Then
                            MtesAtt += trs("MTE")
                            lstIDcumul.Add(trs.Item("ID"))
                        End If
                        trs = Nothing
                    End If
                End If
                'recherche des sommes = 0 avec les libs identiques et dates identiques
                For j As Integer = 0 To s.Length - 1
                    If s(j).Item("FLA") <> Params.iCompta.CaractereSelection And lstID.IndexOf(s(j).Item("ID")) < 0 Then
                        trs = s(j)
                        If (Strings.Left(trs.Item("LIB").trim.ToString.ToUpper, [LIB].ToUpper.Length) = [LIB].ToUpper Or EnleverRSPduLibelle(trs.Item("LIB").trim.ToString.ToUpper) = [LIB].ToUpper) And trs("DAT") = DAT Then
                            MtesReg += trs("MTE")
                            lstIDcumul.Add(trs.Item("ID"))
                        End If
                        trs = Nothing
                    End If
                    If Arrondi(-MtesReg, 2) = Arrondi(MtesAtt, 2) Then
                        lstID.AddRange(lstIDcumul)
                    End If
                Next

            End If
        Next

        ' Grid rows are marked by their ID in column 9; every other row is unmarked, so earlier
        ' marks in the grid are replaced.
        For i = 0 To dg.Rows.Count - 1
            If lstID.IndexOf(dg.Rows(i).Cells(9).Value) >= 0 Then
                dg.Rows(i).Cells(0).Value = Params.iCompta.CaractereSelection
            Else
                dg.Rows(i).Cells(0).Value = ""
            End If
        Next
        ActualiserSelection()
        dg.ClearSelection()
    End Sub
    ''' <summary>
    ''' Cuts the label at its first "(RSP" and trims it; e.g. "SOINS (RSP00123456)" gives "SOINS",
    ''' and a label without the tag is returned trimmed.
    ''' </summary>
    Private Function EnleverRSPduLibelle(ByVal p As String) As String
        Dim pos As Integer
        Dim [lib] As String
        pos = InStr(p, "(RSP")
        If pos > 0 Then
            [lib] = Strings.Left(p, pos - 1)
        Else
            [lib] = p
        End If
        Return [lib].Trim
    End Function


    Private Sub ctrlSelection_Load(sender As System.Object, e As System.EventArgs) Handles ctrlSelection.Load

    End Sub

    Private Sub btnContinuer_Load(sender As System.Object, e As System.EventArgs) Handles btnContinuer.Load

    End Sub

End Class
