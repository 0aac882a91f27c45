' Lists the agfbro rows that match the value typed in cTIE (TYP 'A', CTP '9', MON '2') and lets
' the user mark them by writing the selection character into FLA, showing the MTE total of all
' rows and the count and sum of marked rows. Marks are written back to agfbro through the adapter
' of the last search (Sauvegarder) before the form closes, before a row is edited and before a new
' search. Continuing opens frmTraitementTPSuite and then, if asked, frmSaisieDepensesRecettes for
' a settlement entry and possibly a remaining-balance entry. Most paths then end in ValidationTP,
' which moves the marked rows from agfbro to agfecr inside a transaction. The form hides itself
' while a child form is open, and the child's completion handlers make it visible again.
Imports OleDb
Imports Valreren.Kernel
Imports Valreren.Report

Public Class frmTraitementTP
    Inherits modTooltipAide

    ''' <summary>
    ''' Set to True once PreparerTableau has bound the table to the grid.
    ''' </summary>
    Private IsReady As Boolean = False
    ''' <summary>
    ''' Makes PreparerTableau load the stored column layout only the first time it runs.
    ''' </summary>
    Private GridOK As Boolean = False
    ''' <summary>
    ''' The one table bound to dg; totals, counts, marks and the saves all read or write it, and its
    ''' FLA column holds the selection mark.
    ''' </summary>
    Private m_tablerecherche As New DataTable
    ''' <summary>
    ''' Adapter of the last search, with a command builder attached; Sauvegarder writes FLA edits
    ''' back through it, and ConfirmerGarderSelection treats Nothing as "no search yet".
    ''' </summary>
    Private m_adapter As OleDbDataAdapter

    '--------------------------------
    'Propriétés de l'écriture saisie
    '--------------------------------   
    Private m_idEC As Integer
    ''' <summary>
    ''' Sum of MTE over every loaded row, recomputed on each search.
    ''' </summary>
    Private m_total As Double = 0
    ''' <summary>
    ''' Sum of MTE over marked rows, recomputed by CompterLignesSelectionnees and passed on to the
    ''' next forms.
    ''' </summary>
    Private m_cumul As Double = 0
    Private m_nbsel As Integer = 0
    ''' <summary>
    ''' Grid index of the last left-clicked row; each search resets it to -1.
    ''' </summary>
    Private m_indexEC As Integer = -1

    ''' <summary>
    ''' Built in btnContinuer_agClick and cut to 100 characters when passed to the entry forms.
    ''' </summary>
    Private m_libelleReglement As String = ""
    ''' <summary>
    ''' Set when the next form validates its selection; ValidationTP writes it into RLV.
    ''' </summary>
    Private m_datedereleve As Date = Nothing
    ''' <summary>
    ''' Name of the column last sorted descending; an empty value means the next click on any column
    ''' sorts it descending.
    ''' </summary>
    Private m_selectionprecedente As String = ""

#Region "Chargement du formulaire"
    Private Sub frmTraitementTP_Click(sender As Object, e As System.EventArgs) Handles Me.Click

    End Sub
    ''' <summary>
    ''' Stores the grid column layout and clears the message zone whenever the form closes, whatever
    ''' the way of closing.
    ''' </summary>
    Private Sub frmTraitementTP_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        dg.SauverParametrageColonnes(False, "")
        DefinirZoneMessage("", "")
    End Sub
    ''' <summary>
    ''' The grid is set up before PreparerTableau, because PreparerTableau loads the column
    ''' parameters into it.
    ''' </summary>
    Private Sub frmTraitementTP_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Me.InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)

        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, True, False)
        Me.CancelButton = CtrlExit1.btnExit 'Lie la touche ECHAP au bouton QUITTER

        ChangerTitre(Me, "Titre00134", "")

        dg.InitialiserDataview(ToolTip1, False)
        dg.AutoGenerateColumns = False
        ' Binds the table to the grid before any search, so the columns exist from the start.
        PreparerTableau()

        EffacerErreurs()

        ' Copies each outer control's tooltip onto its inner control, so hovering the inner part
        ' shows the same text.
        ToolTip1.SetToolTip(Me.btnContinuer.Button1, Me.ToolTip1.GetToolTip(Me.btnContinuer))
        ToolTip1.SetToolTip(Me.dg, Ressources.LireChaine("Tooltip00014", False))

        Me.ToolTip1.SetToolTip(Me.cTIE.Saisie, Me.ToolTip1.GetToolTip(Me.cTIE))
        cTIE.agLibelle = ""

    End Sub
    ''' <summary>
    ''' Child controls carry their own ToolTip objects, so turning tips on or off must reach each
    ''' one as well as the form's own.
    ''' </summary>
    Private Sub frmTraitementTP_TooltipActivationChange(Etat As Boolean) Handles MyBase.agTooltipActivationChange
        Me.cTIE.ToolTip1.Active = Etat
        Me.CtrlExit1.ToolTip1.Active = Etat
        Me.ctrlSelection.ToolTip1.Active = Etat
        Me.btnContinuer.ToolTip1.Active = Etat
        Me.ToolTip1.Active = Etat
    End Sub
#End Region

#Region "Gestion de l'affichage"
    ''' <summary>
    ''' 295 is the height the base layout is drawn for; for a height of 395, DecalHauteur is 100, dg
    ''' grows to 264 and the bottom controls move to 310, 324 and 338. At 295 or below nothing
    ''' moves, so the layout never shrinks below its base.
    ''' </summary>
    Private Sub frmTraitementTP_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Dim DecalHauteur As Integer = Me.Height - 295
        If DecalHauteur > 0 Then
            dg.Height = 164 + DecalHauteur
            CtrlExit1.Top = 210 + DecalHauteur
            ctrlSelection.Top = CtrlExit1.Top
            btnContinuer.Top = CtrlExit1.Top
            lblTOT.Top = 210 + DecalHauteur
            lblCUMUL.Top = 224 + DecalHauteur
            lblNBRE.Top = 238 + DecalHauteur
            txtTOT.Top = 210 + DecalHauteur
            txtCUMUL.Top = 224 + DecalHauteur
            txtNBRE.Top = 238 + DecalHauteur
            lblSelection.Top = 204 + DecalHauteur
        End If

    End Sub
    Private Sub frmTraitementTP_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        'Action des touches fléchées en mode Saisie sur le contrôle actif
        If Me.ActiveControl.Name.ToLower <> "dg" Then 'Cas particulier du DataGridView déjà traités
            TraiterKeyDown(sender, e)
        End If
    End Sub
    Private Sub frmTraitementTP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        TraiterKeyPress(sender, e)
    End Sub
#End Region

#Region "Remplissage de la table des écritures"
    ''' <summary>
    ''' Fills the table from agfbro with the filter ID &lt; 0, which gives the grid the nine
    ''' selected columns before the first search; the default view sorts by DAT, then ID.
    ''' </summary>
    Private Sub PreparerTableau()
        '-------------------------------------------------
        'Préparation de la table de recherche d'écriture
        '-------------------------------------------------
        Dim adapter As New OleDbDataAdapter("SELECT DAT,LIB,REF,ACT,COE,CPT,MTE,FLA,ID FROM agfbro where ID < 0", Params.iUtilisateur.Base)
        ' Any rows this fill might return are removed by the first search, which clears the table
        ' before filling it.
        adapter.Fill(m_tablerecherche)
        m_tablerecherche.DefaultView.Sort = "DAT, ID"
        dg.DataSource = m_tablerecherche

        If GridOK = False Then
            GridOK = True
            Dim lsta() As Integer = {18, 66, 264, 76, 58, 47, 60, 77, 92, 100}
            dg.ChargerParametrageColonnes(lsta, "")
        End If
        IsReady = True

    End Sub
    Private Sub EffacerErreurs()
        With Me.ErrorProvider1
            .SetError(Me.cTIE, "")
        End With
    End Sub
    ''' <summary>
    ''' Runs for every painted cell, so the test on cell 0 colours every cell of a marked row, not
    ''' only the mark cell.
    ''' </summary>
    Private Sub dg_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dg.CellFormatting
        If e.ColumnIndex = 0 Then e.CellStyle.ForeColor = Color.Green 'Colonne qui accueille le signe de la sélection
        If DBnullDonneVide(dg.Rows(e.RowIndex).Cells(0).Value).Trim <> "" Then e.CellStyle.BackColor = Color.LightCyan

        ' Column 7 values below zero show in red, including when the row is selected.
        If e.ColumnIndex = 7 Then
            If DBnullDonneDoubleZero(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) < 0 Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If
        End If
    End Sub
#End Region

#Region "Fermeture"
    ''' <summary>
    ''' Asks about the marks and saves them before closing, so marks set since the last save are not
    ''' lost.
    ''' </summary>
    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        ConfirmerGarderSelection()
        Me.Close()
    End Sub
#End Region

#Region "Actions lancées par timers"
    ''' <summary>
    ''' Runs the search. The timer serves as a one-shot trigger: it is disabled at once, so each
    ''' enabling gives one run, and DetailOK also calls the method directly.
    ''' </summary>
    Private Sub TimerRecherche_Tick(sender As Object, e As EventArgs) Handles TimerRecherche.Tick
        Dim requete As String

        TimerRecherche.Enabled = False
        m_indexEC = -1
        m_idEC = 0
        Application.DoEvents()

        ' When the form shows an error, the grid is emptied rather than searched.
        If EnErreur(Me, ErrorProvider1) = True Then
            m_tablerecherche.Rows.Clear()
            Exit Sub
        End If

        '--------------------------------
        'Sélection des lignes à afficher
        '--------------------------------
        requete = ""
        ' The four conditions are gathered in requete, which is appended right after the table
        ' name; the ? is filled by position from cTIE.agValue, since OleDb parameters are
        ' positional.
        requete.AjouterWhere("TIE <> '' and TIE <> null AND TIE = ?")
        requete.AjouterWhere("TYP = 'A'")
        requete.AjouterWhere("CTP = '9'")
        requete.AjouterWhere("MON = '2'")


        Cursor = Cursors.WaitCursor
        m_tablerecherche.Rows.Clear()
        m_adapter = New OleDbDataAdapter("SELECT DAT,LIB,REF,ACT,COE,CPT,MTE,FLA,ID FROM agfbro" & requete, Params.iUtilisateur.Base)
        m_adapter.SelectCommand.Parameters.AddWithValue("@TIE", cTIE.agValue)
        ' The command builder derives update commands from this select; this is what lets
        ' Sauvegarder later write the FLA changes back.
        Dim commandbuilder As New OleDbCommandBuilder(m_adapter)
        m_adapter.Fill(m_tablerecherche)

        m_total = 0
        For Each element As DataRow In m_tablerecherche.Rows
            m_total += element("MTE")
        Next

        ' Rows already marked in the database count as selected straight after loading.
        ActualiserSelection()

        dg.ClearSelection()
        dg.AfficherColonneTriee(-1, False)

        Cursor = Cursors.Default

        ' Focus and the first-row selection are attempted together, and any exception is ignored.
        Try
            ActiveControl = dg
            If Me.dg.Rows.Count > 0 Then
                dg.CurrentCell = dg.Rows(0).Cells(0)
                dg.Rows(0).Selected = True
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Demande de modification d'une écriture"
    ''' <summary>
    ''' A right click opens the row for editing; a left click on a data row toggles its mark. Header
    ''' clicks (row -1) change nothing, and ModifierEcriture also rejects them.
    ''' </summary>
    Private Sub dg_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dg.CellMouseClick

        If e.RowIndex <> -1 Then m_idEC = dg.IDselectionne("ID")

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ModifierEcriture(e.RowIndex, e.ColumnIndex)
        Else
            If e.RowIndex <> -1 Then
                Dim val As String = dg.Rows(e.RowIndex).Cells(0).Value
                ' VB string comparison treats Nothing as "", so an unmarked cell becomes the
                ' selection character and any other value becomes empty.
                dg.Rows(e.RowIndex).Cells(0).Value = IIf(val = "", Params.iCompta.CaractereSelection, "")
                m_indexEC = e.RowIndex
                ActualiserSelection()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Completion handler of frmSaisieActes: a non-zero id reloads the grid from the database and
    ''' reselects that row; zero only restores focus.
    ''' </summary>
    Private Sub DetailOK(DernierIdModifie As Integer)
        Me.Visible = True
        If DernierIdModifie <> 0 Then
            ' Enabling the timer and then calling its handler gives one run, because the handler
            ' disables the timer first.
            TimerRecherche.Enabled = True
            TimerRecherche_Tick(Me, New EventArgs())

            Try
                dg.SelectionnerID(DernierIdModifie, "ID")
                ActiveControl = dg
            Catch ex As Exception

            End Try
        Else
            dg.ClearSelection()
            ActiveControl = dg
        End If


    End Sub

    ''' <summary>
    ''' Opens frmSaisieActes for the row, positioned on the field that matches the clicked grid
    ''' column.
    ''' </summary>
    Private Sub ModifierEcriture(ligneDG As Integer, colonneDG As Integer)
        If ligneDG < 0 Then Exit Sub

        '      Sauvegarde de la ligne en cours avant ...
        Sauvegarder()

        Dim cellule As Integer = 0

        ' Grid column 9 holds the row ID.
        m_idEC = dg.Rows(ligneDG).Cells(9).Value
        cellule = 0
        ' For example, column 6 opens on field 8, and columns 0 and 1 both open on field 13; any
        ' column above 8 keeps field 0.
        Select Case colonneDG
            Case 0
                cellule = 13
            Case 1
                cellule = 13
            Case 2
                cellule = 0
            Case 3
                cellule = 1
            Case 4
                cellule = 3
            Case 5
                cellule = 4
            Case 6
                cellule = 8
            Case 7
                cellule = 5
            Case 8
                cellule = 5
        End Select

        ' Today's date, without a time part.
        Dim frmSaisie As New frmSaisieActes(New Date(Now.Year, Now.Month, Now.Day), m_idEC, cellule)
        frmSaisie.MdiParent = Me.MdiParent
        Me.Visible = False
        ' The form stays hidden until agSaisieTerminee calls DetailOK.
        AddHandler frmSaisie.agSaisieTerminee, AddressOf DetailOK
        frmSaisie.Show()

    End Sub
#End Region

#Region "Action sur la table dans la datagrid"
    'Spécifique à la DataGridView
    Private Sub dg_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
        Dim val As String

        ' Ctrl+Enter edits the first selected row as if column 0 had been clicked, so the editor
        ' opens on field 13.
        If e.Control = True And e.KeyCode = Keys.Enter Then
            '------------------------
            If dg.SelectedRows.Count > 0 Then ModifierEcriture(dg.SelectedRows(0).Index, 0)
            '-------------------------
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.S Then

            If dg.SelectedRows.Count > 0 Then
                val = dg.SelectedRows(0).Cells(0).Value
                dg.SelectedRows(0).Cells(0).Value = Params.iCompta.CaractereSelection
                ActualiserSelection()
                ' SendKeys queues the keystroke, so the move happens after this handler returns.
                If e.KeyCode <> Keys.Enter Then SendKeys.Send("{DOWN}")
                ActualiserSelection()
                dg.ClearSelection()
            End If
        End If

        ' A separate test from the one above: Space and Delete clear the mark and move down.
        If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Delete Then
            If dg.SelectedRows.Count > 0 Then
                val = dg.SelectedRows(0).Cells(0).Value
                dg.SelectedRows(0).Cells(0).Value = ""
                SendKeys.Send("{DOWN}")
                ActualiserSelection()
                dg.ClearSelection()
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a changed value, the marks of the previous search are confirmed and saved, then a new
    ''' search is triggered.
    ''' </summary>
    Private Sub cTIE_SaisieTerminee(Ctrl As System.Windows.Forms.Control, Erreur As String, ValeurModifiee As Boolean) Handles cTIE.agSaisieTerminee
        Static LibelleAvantSaisie As String = ""

        OutilsEcran.Erreur(Erreur, LibelleAvantSaisie, Me.ErrorProvider1, Ctrl)

        If ValeurModifiee Then
            If cTIE.agValue.Trim = "" Then
                cTIE.agLibelle = ""
            End If
            ' This must happen before the timer fires, because the search clears the table and
            ' replaces m_adapter.
            ConfirmerGarderSelection()
            TimerRecherche.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' With no adapter there has been no search, so there is nothing to save. If rows are marked
    ''' and the user answers No, every FLA is cleared; the save then runs in both cases.
    ''' </summary>
    Private Sub ConfirmerGarderSelection()
        If IsNothing(m_adapter) Then Exit Sub

        If CompterLignesSelectionnees() > 0 Then
            If Confirmer("", "Titre00074", "", "Msg000053", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                For Each rowClear As DataRow In m_tablerecherche.Rows
                    rowClear("FLA") = ""
                Next
            End If
        End If
        Sauvegarder()

    End Sub

    ''' <summary>
    ''' Pushes the changed rows of the table to agfbro. A failure is shown to the user and not
    ''' raised again, so callers carry on.
    ''' </summary>
    Private Sub Sauvegarder()
        Try
            m_adapter.Update(m_tablerecherche)
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try

    End Sub
    ''' <summary>
    ''' Any non-blank FLA counts as marked. For example, rows with MTE 10, 20.5 and -5, with the
    ''' first and third marked, give m_nbsel 2 and m_cumul 5. PremierLibelleSelectionne and
    ''' ValidationTP instead require an exact match with the selection character.
    ''' </summary>
    Private Function CompterLignesSelectionnees() As Integer
        m_nbsel = 0
        m_cumul = 0
        For Each row As DataRow In m_tablerecherche.Rows
            If row("FLA").ToString.Trim <> "" Then
                m_cumul += row("MTE")
                m_nbsel += 1
            End If
        Next
        CompterLignesSelectionnees = m_nbsel
    End Function
    ''' <summary>
    ''' Recounts the marks, enables Continue only when at least one row is marked, and picks the
    ''' title and total label from the cTIE value.
    ''' </summary>
    Private Sub ActualiserSelection()
        btnContinuer.Enabled = (CompterLignesSelectionnees() > 0)

        If cTIE.agValue = "DIF" Then
            ChangerTitre(Me, "Titre00135", "")
            lblTOT.Text = Ressources.LireChaine("Lib00130", False).Replace("%TIE", Ressources.LireChaine("Lib00131", False))
        Else
            ChangerTitre(Me, "Titre00136", "")
            lblTOT.Text = Ressources.LireChaine("Lib00130", False).Replace("%TIE", cTIE.agValue)
        End If

        txtTOT.Text = Format(m_total, "### ### ### ##0.00 €")
        txtCUMUL.Text = Format(m_cumul, "### ### ### ##0.00 €")
        ' The "n / rows" form is shown only when something is marked; otherwise only 0 appears.
        If m_nbsel = 0 Then
            txtNBRE.Text = CStr(m_nbsel) & "   "
        Else
            txtNBRE.Text = CStr(m_nbsel) & " / " & CStr(dg.Rows.Count) & "   "
        End If

    End Sub

    ''' <summary>
    ''' Marks every row; Refresh repaints the cyan backgrounds set in CellFormatting.
    ''' </summary>
    Private Sub ctrlSelection_agBouton1Click() Handles ctrlSelection.agBouton1Click
        ChangerSelectionTous(True)
        dg.Refresh()
    End Sub
    Private Sub ctrlSelection_agBouton2Click() Handles ctrlSelection.agBouton2Click
        ChangerSelectionTous(False)
        dg.Refresh()
    End Sub
    ''' <summary>
    ''' Works on the DataTable rows directly, so rows hidden by the view are changed too.
    ''' </summary>
    Private Sub ChangerSelectionTous(ByVal b As Boolean)
        For Each row As DataRow In m_tablerecherche.Rows
            row("FLA") = IIf(b, Params.iCompta.CaractereSelection, "")
        Next
        ActualiserSelection()
    End Sub
    ''' <summary>
    ''' Stops if the protection limit check returns True, saves the marks, builds the settlement
    ''' label, then hands the table and its current sort to frmTraitementTPSuite.
    ''' </summary>
    Private Sub btnContinuer_agClick() Handles btnContinuer.agClick

        '---------------------------------------------------
        'Contrôle du nombre d'écritures produit par le test
        '---------------------------------------------------
        If Protection.VerifierLimite(Protection.eTypeLimite.AffichageEcran, "Err00082") = True Then Exit Sub

        Sauvegarder()

        '--------------------------------------------------------------
        'Sélection ou pas d'un sous-tiers de la liste des tiers-payant
        '--------------------------------------------------------------
        If Strings.Left(cTIE.agValue, 3) = "DIF" Then
            m_libelleReglement = PremierLibelleSelectionne()
        Else
            m_libelleReglement = cTIE.agValue
        End If
        Dim aextraire As String = Ressources.LireChaine("Lib00139", False)
        ' Strips the Lib00139 text, which EcritureReglementTPTerminee appends for a
        ' remaining-balance entry, so it is not doubled.
        m_libelleReglement = m_libelleReglement.Replace(aextraire, "")

        Dim frmQuelquesDates As New frmTraitementTPSuite(frmTraitementTPSuite.eMode.TraitementTP, cTIE.agValue,
                                                m_nbsel, m_cumul, m_datedereleve, m_tablerecherche, m_tablerecherche.DefaultView.Sort)
        frmQuelquesDates.MdiParent = Me.MdiParent
        Me.Visible = False
        AddHandler frmQuelquesDates.agSelectionTerminee, AddressOf agSelectionTerminee
        frmQuelquesDates.Show()
    End Sub

    ''' <summary>
    ''' Looks in table order, not in the grid's sorted order, and returns "" when no FLA equals the
    ''' selection character.
    ''' </summary>
    Private Function PremierLibelleSelectionne() As String

        For Each row As DataRow In m_tablerecherche.Rows
            If row("FLA") = Params.iCompta.CaractereSelection Then Return row("LIB").ToString.Trim
        Next
        Return ""

    End Function

    ''' <summary>
    ''' Cancel shows the form again; validation keeps the date and either opens the settlement entry
    ''' or moves the rows at once.
    ''' </summary>
    Private Sub agSelectionTerminee(SelectionValidee As Boolean, GenererEcriture As Boolean, DateDeReleve As Date)
        If SelectionValidee Then
            m_datedereleve = DateDeReleve
            If GenererEcriture Then
                Dim frmSaisie As New frmSaisieDepensesRecettes(cTIE.agValue, DateDeReleve,
                                                        Strings.Left(m_libelleReglement, 100), m_cumul,
                                                        frmSaisieDepensesRecettes.eMODE.EcritureReglementTP,
                                                        "", True, 0, "")
                frmSaisie.MdiParent = Me.MdiParent
                Me.Visible = False
                AddHandler frmSaisie.agEcritureReglementTPTerminee, AddressOf EcritureReglementTPTerminee
                frmSaisie.Show()
            Else
                ValidationTP()
            End If
        Else
            Me.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' If the entry is not cancelled, the marked sum and the entered amount are each passed through
    ''' Arrondi with 2 and then subtracted. For example, 150 marked and 100 entered gives ResteDu 50
    ''' and a prompt; an entered amount above the sum gives a negative value, which also prompts.
    ''' </summary>
    Private Sub EcritureReglementTPTerminee(Annulation As Boolean, MontantSaisi As Double, DateSaisie As Date, ReferenceSaisie As String)
        Dim ResteDu As Double
        Dim msg As String

        If Annulation = False Then
            '--------------------------------------------------------
            'Si le réglement ne couvre pas tout le montant => Resté Dû
            '--------------------------------------------------------
            ResteDu = OutilsCompta.Arrondi(m_cumul, 2) - OutilsCompta.Arrondi(MontantSaisi, 2)

            If ResteDu <> 0 Then

                msg = Ressources.LireChaine("Msg000094", False)
                msg = msg.Replace("%MTE", Format(ResteDu, "0.00"))
                'Confirmation de la création du resté dû
                If Confirmer("", "Titre00141", msg, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    Dim frmSaisie As New frmSaisieDepensesRecettes(cTIE.agValue, DateSaisie,
                                                            Strings.Left(m_libelleReglement & Ressources.LireChaine("Lib00139", False), 100),
                                                            ResteDu, frmSaisieDepensesRecettes.eMODE.EcritureResteDu,
                                                            ReferenceSaisie, False, 0, "")

                    frmSaisie.MdiParent = Me.MdiParent
                    Me.Visible = False
                    AddHandler frmSaisie.agEcritureResteDuTerminee, AddressOf EcritureResteDuTerminee
                    frmSaisie.Show()
                Else
                    ValidationTP()
                End If
            Else
                ValidationTP()
            End If

        Else
            Me.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' The rows are moved whether or not the remaining-balance entry was cancelled.
    ''' </summary>
    Private Sub EcritureResteDuTerminee(Annulation As Boolean)
        ValidationTP()

    End Sub

#End Region

    ''' <summary>
    ''' Keeps m_idEC on the current row, so dg_Sorted can reselect it after a re-sort.
    ''' </summary>
    Private Sub dg_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyUp
        m_idEC = dg.IDselectionne("ID")
    End Sub

    Private Sub dg_SortCompare(sender As Object, e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles dg.SortCompare

    End Sub

    ''' <summary>
    ''' Replaces the grid's own sort with a DefaultView sort that breaks ties by DAT, then ID. The
    ''' first click on a column sorts it descending and remembers it; a second click on the same
    ''' column sorts ascending and forgets it. For example, Column7 gives "MTE DESC, DAT, ID", then
    ''' "MTE, DAT, ID".
    ''' </summary>
    Private Sub dg_Sorted(sender As Object, e As EventArgs) Handles dg.Sorted
        Select Case dg.SortedColumn.Name
            Case "Column1" 'tri par DAT
                If m_selectionprecedente = dg.SortedColumn.Name Then
                    m_tablerecherche.DefaultView.Sort = "DAT, ID"
                    m_selectionprecedente = ""
                Else
                    m_tablerecherche.DefaultView.Sort = "DAT DESC, ID"
                    m_selectionprecedente = dg.SortedColumn.Name
                End If
                ' Binding the table again makes the grid follow the new view order.
                dg.DataSource = m_tablerecherche

            Case "Column2" 'tri par LIB
                If m_selectionprecedente = dg.SortedColumn.Name Then
                    m_tablerecherche.DefaultView.Sort = "LIB, DAT, ID"
                    m_selectionprecedente = ""
                Else
                    m_tablerecherche.DefaultView.Sort = "LIB DESC, DAT, ID"
                    m_selectionprecedente = dg.SortedColumn.Name
                End If
                dg.DataSource = m_tablerecherche

            Case "Column3" 'tri par REF
                If m_selectionprecedente = dg.SortedColumn.Name Then
                    m_tablerecherche.DefaultView.Sort = "REF, DAT, ID"
                    m_selectionprecedente = ""
                Else
                    m_tablerecherche.DefaultView.Sort = "REF DESC, DAT, ID"
                    m_selectionprecedente = dg.SortedColumn.Name
                End If
                dg.DataSource = m_tablerecherche

            Case "Column10" 'tri par COE
                If m_selectionprecedente = dg.SortedColumn.Name Then
                    m_tablerecherche.DefaultView.Sort = "COE, DAT, ID"
                    m_selectionprecedente = ""
                Else
                    m_tablerecherche.DefaultView.Sort = "COE DESC, DAT, ID"
                    m_selectionprecedente = dg.SortedColumn.Name
                End If
                dg.DataSource = m_tablerecherche

            Case "Column6" 'tri par ACT
                If m_selectionprecedente = dg.SortedColumn.Name Then
                    m_tablerecherche.DefaultView.Sort = "ACT, DAT, ID"
                    m_selectionprecedente = ""
                Else
                    m_tablerecherche.DefaultView.Sort = "ACT DESC, DAT, ID"
                    m_selectionprecedente = dg.SortedColumn.Name
                End If
                dg.DataSource = m_tablerecherche

            Case "Column11" 'tri par CPT
                If m_selectionprecedente = dg.SortedColumn.Name Then
                    m_tablerecherche.DefaultView.Sort = "CPT, DAT, ID"
                    m_selectionprecedente = ""
                Else
                    m_tablerecherche.DefaultView.Sort = "CPT DESC, DAT, ID"
                    m_selectionprecedente = dg.SortedColumn.Name
                End If
                dg.DataSource = m_tablerecherche

            Case "Column7" 'tri par MTE
                If m_selectionprecedente = dg.SortedColumn.Name Then
                    m_tablerecherche.DefaultView.Sort = "MTE, DAT, ID"
                    m_selectionprecedente = ""
                Else
                    m_tablerecherche.DefaultView.Sort = "MTE DESC, DAT, ID"
                    m_selectionprecedente = dg.SortedColumn.Name
                End If
                dg.DataSource = m_tablerecherche


            ' Any other column falls back to the load order, DAT then ID.
            Case Else
                m_tablerecherche.DefaultView.Sort = "DAT, ID"
                dg.DataSource = m_tablerecherche
                m_selectionprecedente = ""

        End Select
        dg.AfficherColonneTriee(-1, False)
        ' Reselects the remembered row, since the new sort moves it.
        If m_idEC > 0 Then dg.SelectionnerID(m_idEC, "ID")
    End Sub

    ''' <summary>
    ''' Moves the rows for this cTIE value whose FLA equals the selection character from agfbro to
    ''' agfecr inside transaction t. Each copy gets an empty FLA and the RLV date, and references of
    ''' the form G followed by digits are gathered. After the commit, those references get the same
    ''' RLV in agfecr, and the search runs again.
    ''' </summary>
    Private Sub ValidationTP()
        Dim frmAttente As Form

        Cursor = Cursors.WaitCursor
        frmAttente = OuvrirFenetreAttente(Ressources.LireChaine("Lib00069", False), "")
        ' The same clause serves the select and the delete, with the same two parameters in the
        ' same order, so the rows copied are the rows deleted.
        Dim RequeteSELECT As String = " from AGFBRO where TIE = ? and FLA = ?"
        Dim t As OleDbTransaction = Params.iUtilisateur.Base.BeginTransaction()
        Dim da As New OleDbDataAdapter("select *" & RequeteSELECT, Params.iUtilisateur.Base)
        ' An OleDb command on a connection with a pending transaction must be given that
        ' transaction.
        da.SelectCommand.Transaction = t
        da.SelectCommand.Parameters.AddWithValue("@TIE", cTIE.agValue)
        da.SelectCommand.Parameters.AddWithValue("@FLA", Params.iCompta.CaractereSelection)
        Dim cb As New OleDbCommandBuilder(da)
        Dim dt_DFT As New DataTable
        da.Fill(dt_DFT)


        ' The filter gives dt_DC the columns of agfecr; the copies are added as new rows, so
        ' DC.Update inserts them.
        Dim DC As New OleDbDataAdapter("select * from AGFECR where ID = 0", Params.iUtilisateur.Base)
        DC.SelectCommand.Transaction = t
        Dim cbDC As New OleDbCommandBuilder(DC)
        Dim dt_DC As New DataTable
        DC.Fill(dt_DC)

        Dim reference As String
        Dim ListeREF As New ArrayList
        Dim laRLV As String = ""
        Dim idEC As Integer

        '-------------------------------------------------------------------------------------
        'Extraction de la liste des références des écritures de réglement de tiers-payant
        '-------------------------------------------------------------------------------------
        Dim NewRowFROM As DataRow
        Dim NewRowTOWARDS As DataRow

        For Each NewRowFROM In dt_DFT.Rows
            NewRowTOWARDS = dt_DC.NewRow
            TransfererEcriture(NewRowFROM, NewRowTOWARDS)

            NewRowTOWARDS("FLA") = "" 'Annulation du signe de sélection (marque des écritures de TP)
            NewRowTOWARDS("RLV") = m_datedereleve  'Positionne le relevé
            dt_DC.Rows.Add(NewRowTOWARDS)

            laRLV = Trim(NewRowTOWARDS("REF"))
            If laRLV <> "" Then
                ' For example, "G123" is kept once, while "G" (an empty remainder) and "GX1" are
                ' skipped; duplicates are dropped through IndexOf.
                If Strings.Left(laRLV, 1) = "G" And IsNumeric(Strings.Right(laRLV, Len(laRLV) - 1)) Then
                    idEC = CInt(Val(Strings.Right(laRLV, Len(laRLV) - 1)))
                    If ListeREF.IndexOf(laRLV) < 0 Then ListeREF.Add(laRLV)
                End If
            End If
        Next

        'MODIFICATION DE LA TABLE DES ECRITURES DE DepensesFraisTiers
        '------------------------------------------------------------
        Dim Requete As String
        Try
            ' The delete and the inserts share t, so a failure in either rolls both back and
            ' restores the form.
            Dim Commande As New OleDbCommand("delete" & RequeteSELECT, Params.iUtilisateur.Base, t)
            Commande.Parameters.AddWithValue("@TIE", cTIE.agValue)
            Commande.Parameters.AddWithValue("@FLA", Params.iCompta.CaractereSelection)
            Commande.ExecuteNonQuery()
            DC.Update(dt_DC)

        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            t.Rollback()
            DefinirZoneMessage("", "")
            Cursor = Cursors.Default
            FermerFenetreAttente(frmAttente)
            Me.Visible = True
            Exit Sub
        End Try
        t.Commit()

        'MODIFICATION DE LA DATE de relevé des écritures dans la table des ECRITURES COMPTABLES
        'par simple mise à jour du relevé
        '---------------------------------------------------------------------------------------
        Try

            ' Runs after the commit and outside the transaction: a failure shows an error, skips
            ' any remaining references and leaves the move committed.
            For Each reference In ListeREF
                ' Only agfecr rows whose RLV is still null receive the date; rows that already
                ' have one keep it.
                Requete = "update agfecr set RLV = " & Date2DateSQL(m_datedereleve) & " where (TIE='GRAP' and REF=? and (RLV is Null))"
                Dim Commande2 As New OleDbCommand(Requete, Params.iUtilisateur.Base)
                Commande2.Parameters.AddWithValue("@REF", reference)
                Dim result As Integer = Commande2.ExecuteNonQuery
            Next

        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try

        Cursor = Cursors.Default
        FermerFenetreAttente(frmAttente)
        Me.Visible = True
        ' Searches again, so the moved rows, now deleted from agfbro, leave the grid.
        TimerRecherche.Enabled = True
    End Sub


    Private Sub cTIE_Load(sender As System.Object, e As EventArgs) Handles cTIE.Load

    End Sub
End Class
