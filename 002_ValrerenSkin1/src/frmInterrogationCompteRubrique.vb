' Lets the user look up the entries for one account (cCPT) or one rubric (cRUB) over a date range,
' taken from agfbro, agfecr or both, and shows them with running balances. Any change to a filter
' control only enables TimerRecherche. Its Tick handler then checks the inputs and runs the
' queries. It adds rows dated before the start date into two carry-forward amounts, copies the
' remaining rows into the grid table and writes cumulative columns in display order. Rows whose
' column 0 is blank can be edited: ModifierEcriture opens an entry form, and DetailOK reruns the
' search when that form finishes.
Imports Valreren.Kernel
Imports Valreren.Kernel.Ressources
Imports Valreren.Kernel.OutilsConv
Imports Valreren.Kernel.OutilsCompta
Imports Valreren.Kernel.OutilsBD
Imports Valreren.Kernel.OutilsGrille
Imports Valreren.Kernel.OutilsEcran
Public Class frmInterrogationCompteRubrique
    Inherits modTooltipAide

    'Controles normaux
    Private IsReady As Boolean = False
    Private GridOK As Boolean = False
    ''' <summary>
    ''' Holds every row fetched for the current search, including those dated before the start date,
    ''' which only feed the carry-forward amounts.
    ''' </summary>
    Private m_tablerecherche As New DataTable
    ''' <summary>
    ''' Holds only the rows dated from cDAT1 onward and is the table bound to the grid. It has the
    ''' same columns as m_tablerecherche, including CUMULR and CUMULF.
    ''' </summary>
    Private m_tableaffichage As New DataTable
    ''' <summary>
    ''' ID of the last row selected by mouse or keyboard, used to reselect that row after a sort or
    ''' a refresh.
    ''' </summary>
    Private m_idEC As Integer
    ''' <summary>
    ''' Chosen at construction. The Load handler uses it to decide which source radio button is
    ''' checked, whether pnlEcritures is shown, and the form title.
    ''' </summary>
    Private m_mode As eEcritures

    ''' <summary>
    ''' Carry-forward amounts shown above the grid. The real one starts from the initial balance of
    ''' the account or rubric, the fiscal one from zero.
    ''' </summary>
    Private m_reportreel As Double = 0
    Private m_reportfiscal As Double = 0

    ''' <summary>
    ''' Mode defaults to all sources. Any other value is applied later, in the Load handler, not
    ''' here.
    ''' </summary>
    Public Sub New(Optional ByVal Mode As eEcritures = eEcritures.Toutes)
        InitializeComponent()
        m_mode = Mode
    End Sub

    Private Sub frmInterrogationCompteRubrique_Click(sender As Object, e As EventArgs) Handles Me.Click
        'clic sur la forme alors qu'un tooltip n'est pas désactivé
    End Sub

    Private Sub frmInterrogationCompteRubrique_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'digue des colonnes dans l'ordre d'affichage, trié de la première à la dernière colonne
        SauverParametrageColonnes(dg, False, "")

    End Sub

    Private Sub frmInterrogationCompteRubrique_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)

        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, True, False)

        CancelButton = CtrlExit1.btnExit

        ' Picks the default period: the whole archive year in archive mode, otherwise 1 January of
        ' the current year up to today when Numero is non-zero, or the whole current year when it
        ' is zero.
        If iUtilisateur.ModeArchive Then
            cDAT1.agDateValue = Date.Parse("01/01/" & iUtilisateur.ExerciceArchiveEC.ToString)
            cDAT2.agDateValue = Date.Parse("31/12/" & iUtilisateur.ExerciceArchiveEC.ToString)
        Else
            If iUtilisateur.Numero <> 0 Then
                cDAT1.agDateValue = Date.Parse("01/01/" & iUtilisateur.ExerciceEC.ToString)
                cDAT2.agDateValue = New Date(Now.Year, Now.Month, Now.Day)
            Else
                cDAT1.agDateValue = Date.Parse("01/01/" & iUtilisateur.ExerciceEC.ToString)
                cDAT2.agDateValue = Date.Parse("31/12/" & iUtilisateur.ExerciceEC.ToString)
            End If
        End If

        InitialiserDataview(dg, ToolTip1, False)
        dg.AutoGenerateColumns = False
        ' Checking a radio button fires its CheckedChanged handler when the state changes, and
        ' that handler enables TimerRecherche, so a first search is queued once the form is up.
        Select Case m_mode
            Case eEcritures.Brouillard
                rbBRO.Checked = True
                Me.pnlEcritures.Visible = False 'Fix Bug 1005
                ChangerTitre(Me, "Titre00069", "")
            Case eEcritures.EcrituresValidees
                rbECR.Checked = True
                Me.pnlEcritures.Visible = False 'Fix Bug 1005
                ChangerTitre(Me, "Titre00068", "")
            Case Else
                rbALL.Checked = True
                ChangerTitre(Me, "Titre00068", "")
        End Select

        PreparerTableau()

        EffacerErreurs()

        ' The composite input controls show their tooltip on the inner Saisie or T control, so
        ' each tooltip text is copied onto that inner control.
        ToolTip1.SetToolTip(cDAT1.Saisie, ToolTip1.GetToolTip(cDAT1))
        ToolTip1.SetToolTip(cDAT2.Saisie, ToolTip1.GetToolTip(cDAT2))
        ToolTip1.SetToolTip(cRUB.Saisie, ToolTip1.GetToolTip(cRUB))
        ToolTip1.SetToolTip(cCPT.Saisie, ToolTip1.GetToolTip(cCPT))
        ToolTip1.SetToolTip(CtrlTotaux1.T, ToolTip1.GetToolTip(CtrlTotaux1))
    End Sub

    Private Sub frmInterrogationCompteRubrique_TooltipActivationChange(Etat As Boolean) Handles Me.agTooltipActivationChange
        cDAT1.ToolTip1.Active = Etat
        cDAT2.ToolTip1.Active = Etat
        cRUB.ToolTip1.Active = Etat
        cCPT.ToolTip1.Active = Etat
        CtrlTotaux1.ToolTip1.Active = Etat
        CtrlExit1.ToolTip1.Active = Etat
        ' activation des tooltips form
        ToolTip1.Active = Etat
    End Sub

    Private Sub frmInterrogationCompteRubrique_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Layout constants for the bottom-anchored controls, applied only when the form is taller
        ' than 295. Example: at height 395, Ecart is 100, the grid becomes 209 high and the
        ' buttons move to top 310.
        Dim Ecart As Integer = Me.Height - 295
        If Ecart > 0 Then
            dg.Height = 109 + Ecart
            btnModifier.Top = 210 + Ecart
            CtrlExit1.Top = 210 + Ecart
            CtrlTotaux1.Top = 210 + Ecart
            lblReportR.Top = 219 + Ecart
            lblRR.Top = 219 + Ecart
            lblReportF.Top = 238 + Ecart
            lblRF.Top = 238 + Ecart
        End If
    End Sub

    Private Sub frmInterrogationCompteRubrique_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Keys pressed while the grid has focus are not forwarded, so the grid keeps its own
        ' handling, such as Ctrl+Enter in dg_KeyDown.
        If Me.ActiveControl.Name.ToLower <> "dg" Then TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmInterrogationCompteRubrique_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    Private Sub PreparerTableau()
        Dim mySQL As OleDb.OleDbDataAdapter
        ' The filter ID < 0 is used to get the agfbro column layout plus the V column. Later fills
        ' in TimerRecherche_Tick add rows to this same table, and the adapter matches their
        ' columns by name.
        mySQL = New OleDb.OleDbDataAdapter("SELECT '' as V, DAT, LIB, REF, ACT, MTE, MON, CPT, CTP, PCT, ID, TYP, AUT FROM " & _
                                                       "        agfbro where ID < 0", iUtilisateur.Base)
        mySQL.Fill(m_tablerecherche)

        ' The running-total columns are added before Clone, so the display table gets them too.
        ' Clone copies the columns without any rows.
        m_tablerecherche.Columns.Add("CUMULR", GetType(Double))
        m_tablerecherche.Columns.Add("CUMULF", GetType(Double))

        m_tableaffichage = m_tablerecherche.Clone

        m_tablerecherche.DefaultView.Sort = "DAT, REF, ID"
        m_tableaffichage.DefaultView.Sort = "DAT, REF, ID"

        ' GridOK makes the saved column widths load only once per form instance. The Largeur array
        ' gives the default widths passed in.
        If GridOK = False Then
            GridOK = True
            Dim Largeur() As Integer = {22, 66, 186, 64, 88, 16, 28, 89, 89, 40, 21}
            ChargerParametrageColonnes(dg, Largeur, "")
        End If

        IsReady = True

    End Sub

    Private Sub EffacerErreurs()
        With ErrorProvider1
            .SetError(cDAT1, "")
            .SetError(cDAT2, "")
            .SetError(cRUB, "")
            .SetError(cCPT, "")
        End With
    End Sub

    Private Sub cdat1_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cDAT1.agSaisieTerminee
        ' Static locals keep their value between calls, so each handler remembers its own previous
        ' error to pass to OutilsEcran.Erreur.
        Static AncErreur As String = ""
        OutilsEcran.Erreur(Erreur, AncErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then TimerRecherche.Enabled = True
        AncErreur = Erreur
    End Sub

    Private Sub cdat2_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cDAT2.agSaisieTerminee
        Static AncErreur As String = ""
        OutilsEcran.Erreur(Erreur, AncErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then TimerRecherche.Enabled = True
        AncErreur = Erreur
    End Sub

    Private Sub cRUB_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cRUB.agSaisieTerminee
        Static AncErreur As String = ""
        OutilsEcran.Erreur(Erreur, AncErreur, ErrorProvider1, Ctrl)
        ' Clearing the rubric removes the restriction on the account list. A new rubric ticks
        ' cbRUB, empties the account, and limits the account choices through agSelection to
        ' accounts whose RUB matches.
        If ValeurModifiee Then
            If cRUB.agValue = "" Then
                cCPT.agSelection = ""
            Else
                cbRUB.Checked = True
                cCPT.agValue = ""
                cCPT.agSelection = "RUB = '" & cRUB.agValue & "'"
            End If
            TimerRecherche.Enabled = True
        End If
        AncErreur = Erreur
    End Sub

    Private Sub ccpt_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCPT.agSaisieTerminee
        Static AncErreur As String = ""
        OutilsEcran.Erreur(Erreur, AncErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            ' Choosing an account also copies that account's rubric into cRUB, so the two filters
            ' stay consistent.
            If cCPT.agValue <> "" Then cbCPT.Checked = True
            cRUB.agValue = cCPT.agRubriqueCompte
            TimerRecherche.Enabled = True
        End If
        AncErreur = Erreur
    End Sub

    Private Sub dg_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dg.CellFormatting
        If e.ColumnIndex = 0 Then
            e.CellStyle.ForeColor = Color.Green
        End If
        ' Columns 4, 7 and 8 are shown in red when their value is negative, including when the row
        ' is selected.
        If e.ColumnIndex = 4 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If DBnullDonneDoubleZero(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) < 0 Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If
        End If
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

    Private Sub TimerRecherche_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerRecherche.Tick
        Dim Clause As String
        Dim TmpReportR As Double
        Dim TmpReportF As Double
        Dim myRow As DataRow
        Dim TmpRowR As DataRow
        Dim Parametres As New List(Of String)

        ' The timer is disabled first so each batch of filter changes produces only one search.
        ' DetailOK relies on this when it calls this handler directly.
        TimerRecherche.Enabled = False
        CtrlTotaux1.agTactif = False

        ' And binds tighter than Or, so the grid is emptied when both checkboxes are unticked, or
        ' when both the rubric and the account are empty.
        If cbRUB.Checked = False And cbCPT.Checked = False Or (cRUB.agValue = "" And cCPT.agValue = "") Then
            m_tableaffichage.Rows.Clear()
            Exit Sub
        End If

        cDAT1.agVerifierSaisie(True, True)
        cDAT2.agVerifierSaisie(True, True)
        cRUB.agVerifierSaisie(True, True)
        cCPT.agVerifierSaisie(True, True)
        VerifierDates()

        ' Lets the error indicators set by the checks above update before EnErreur reads them.
        Application.DoEvents()

        If EnErreur(Me, ErrorProvider1) Then
            m_tableaffichage.Rows.Clear()
            Exit Sub
        End If

        dg.DataSource = Nothing
        Clause = ""
        ' Only an upper date bound goes into SQL. Rows before cDAT1 are needed too, because they
        ' make up the carry-forward.
        AjouterWhere(Clause, "(DAT <= " & cDAT2.agSqlValue & ")")
        ' OleDb uses positional ? placeholders, so values must be added to Parametres in the same
        ' order as their conditions: RUB before CPT.
        If cbRUB.Checked And cRUB.agValue <> "" Then
            Parametres.Add(EnleverCaracteresPourRecherche(cRUB.agValue))
            AjouterWhere(Clause, "RUB = ?")
        End If
        If cbCPT.Checked And cCPT.agValue <> "" Then
            Parametres.Add(EnleverCaracteresPourRecherche(cCPT.agValue))
            AjouterWhere(Clause, "CPT = ?")
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim mySQL As OleDb.OleDbDataAdapter

        m_tablerecherche.Rows.Clear()

        btnModifier.Visible = False

        ' The agfbro query fills V with an empty string; the agfecr query fills it with
        ' CaractereValidation and has no ACT column. Editing later checks column 0 to tell the two
        ' sources apart. Each new adapter needs its own copy of the parameters.
        If rbBRO.Checked Or rbALL.Checked Then
            mySQL = New OleDb.OleDbDataAdapter("SELECT '' as V, DAT, TYP, LIB, REF, ACT, MTE, AUT, MON, CPT, CTP, PCT, ID FROM " & _
                                                           "        agfbro" & Clause, iUtilisateur.Base)
            For Each Valeur As String In Parametres
                mySQL.SelectCommand.Parameters.AddWithValue("?", Valeur)
            Next
            mySQL.Fill(m_tablerecherche)
        End If
        If rbECR.Checked Or rbALL.Checked Then
            mySQL = New OleDb.OleDbDataAdapter("SELECT '" & iCompta.CaractereValidation & "' as V, DAT, TYP, LIB, REF, MTE, AUT, MON, CPT, CTP, PCT, ID FROM " & _
                                                           "        agfecr" & Clause, iUtilisateur.Base)
            For Each Valeur As String In Parametres
                mySQL.SelectCommand.Parameters.AddWithValue("?", Valeur)
            Next
            mySQL.Fill(m_tablerecherche)
        End If

        Dim ColonnesMontant() As Integer = {5}
        ConvertirEnEuros(m_tablerecherche, 6, ColonnesMontant)

        ' The opening real balance comes from the account when one is entered, otherwise from the
        ' rubric.
        If cCPT.agValue <> "" Then
            m_reportreel = SoldeInitialCompteNomenclature(cCPT.agValue)
        Else
            m_reportreel = SoldeInitialRubriqueNomenclature(cRUB.agValue)
        End If
        m_reportfiscal = 0

        m_tableaffichage.Rows.Clear()

        ' Example: with a starting balance of 100, a row dated before cDAT1 with MTE 50 and PCT 80
        ' brings the real carry-forward to 150 and the fiscal one to 40. A row dated on or after
        ' cDAT1 is copied into the display table instead.
        For Each myRow In m_tablerecherche.Rows
            If myRow("DAT") < cDAT1.agDateValue Then
                m_reportreel += myRow("MTE")
                m_reportfiscal += Arrondi(myRow("MTE") * (myRow("PCT") / 100), 2)
            Else
                TmpRowR = m_tableaffichage.NewRow
                TmpRowR.ItemArray = myRow.ItemArray
                m_tableaffichage.Rows.Add(TmpRowR)
            End If
        Next

        lblReportR.Text = Format(m_reportreel, "### ### ### ##0.00 €")
        lblReportF.Text = Format(m_reportfiscal, "### ### ### ##0.00 €")

        ' The running totals below follow grid row order, so this sort is what decides how they
        ' build up.
        m_tableaffichage.DefaultView.Sort = "DAT, ID"

        dg.DataSource = m_tableaffichage

        Dim row As DataGridViewRow
        TmpReportR = m_reportreel
        TmpReportF = m_reportfiscal
        ' Each grid row is mapped back to its DataRow to store the cumulative values. Example:
        ' from carry-forwards 150 and 40, rows (MTE 20, PCT 50) and (MTE -30, PCT 100) give CUMULR
        ' 170 then 140, and CUMULF 50 then 20.
        For Each row In dg.Rows
            'pour avoir le contenu de la ligne correspondant à la ligne DG
            myRow = DirectCast(row.DataBoundItem, DataRowView).Row
            TmpReportR += myRow("MTE")
            TmpReportF += Arrondi(myRow("MTE") * (myRow("PCT") / 100), 2)
            myRow("CUMULR") = TmpReportR
            myRow("CUMULF") = TmpReportF
        Next

        Me.ActiveControl = dg
        dg.ClearSelection()
        ' The totals control is enabled only when at least one row falls inside the period.
        CtrlTotaux1.agTactif = m_tableaffichage.Rows.Count > 0
        AfficherColonneTriee(dg, 1, False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub rbBRO_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbBRO.CheckedChanged
        TimerRecherche.Enabled = True
    End Sub

    Private Sub rbecr_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbECR.CheckedChanged
        TimerRecherche.Enabled = True
    End Sub

    Private Sub rball_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbALL.CheckedChanged
        TimerRecherche.Enabled = True
    End Sub

    Private Sub dg_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dg.CellMouseClick
        Dim TypeOperation As String
        ' A row index of -1 means a header click, which leaves m_idEC unchanged. A right-click
        ' still reaches ModifierEcriture, which ignores negative rows.
        If e.RowIndex <> -1 Then m_idEC = CInt(IDselectionne(dg, "ID"))

        If e.Button = MouseButtons.Right Then
            ModifierEcriture(e.RowIndex, e.ColumnIndex)
        Else
            If e.RowIndex <> -1 Then
                TypeOperation = dg.Rows(e.RowIndex).Cells.Item(0).Value
                ' The edit button is offered only for rows whose column 0 is blank, which is the
                ' value the agfbro query puts there.
                btnModifier.Visible = (TypeOperation.Trim = "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handler for the agSaisieTerminee event of the entry forms opened by ModifierEcriture. It
    ''' shows this form again and, when a non-zero ID is reported, reruns the search at once before
    ''' reselecting the remembered row.
    ''' </summary>
    Private Sub DetailOK(ByVal DernierIdModifie As Integer)
        Me.Visible = True
        If DernierIdModifie <> 0 Then
            TimerRecherche.Enabled = True
            TimerRecherche_Tick(Me, New EventArgs)
        End If
        SelectionnerID(dg, m_idEC, "ID")
        Me.ActiveControl = dg

    End Sub

    Private Sub btnModifier_agClick() Handles btnModifier.agClick
        If dg.SelectedRows.Count = 0 Then Exit Sub
        ' Passing column 0 makes ModifierEcriture use its default mode: 0 for type A, 1 for D or
        ' R.
        ModifierEcriture(dg.SelectedRows(0).Index, 0)
    End Sub

    ''' <summary>
    ''' Opens the entry form for the row's TYP, with a mode based on the clicked column. Nothing is
    ''' opened in archive mode, for rows with a non-blank column 0, or for TYP values other than A,
    ''' D and R. Example: a right-click in column 6 of a type A row opens frmSaisieActes with mode
    ''' 5.
    ''' </summary>
    Private Sub ModifierEcriture(ByVal ligneDG As Integer, ByVal colonneDG As Integer)
        Dim Mode As Integer
        If ligneDG >= 0 Then
            'passer en parametre a la form
            ' "D" : Depenses "R" : Recettes "A" : Actes
            Mode = 0
            dg.ClearSelection()
            dg.Rows(ligneDG).Selected = True
            m_idEC = CInt(IDselectionne(dg, "ID"))

            If iUtilisateur.ModeArchive Then
                MessageInformation("Titre00022", "Msg000015", "", "")
            Else
                If dg.Rows.Item(ligneDG).Cells.Item(0).Value.trim <> "" Then
                    MessageInformation("Titre00022", "Msg000016", "", "")
                Else
                    Dim TypeEcriture As String = CStr(LireElement("select TYP from AGFBRO where ID = " & m_idEC, iUtilisateur.Base, Nothing))
                    Select Case TypeEcriture
                        Case "A" ' Frm actes
                            Mode = 0
                            Select Case colonneDG
                                Case 1 ' transformation du numero d'écriture afin de récuperer l'ID
                                    Mode = 13
                                Case 2
                                    Mode = 0
                                Case 3
                                    Mode = 1
                                Case 4
                                    Mode = 5
                                Case 5 To 8
                                    Mode = 5
                                Case 9
                                    Mode = 10
                            End Select

                            ' The child form shares this form's MDI parent, and this form stays
                            ' hidden until DetailOK runs.
                            Dim ModifActe As New frmSaisieActes(New Date(Now.Year, Now.Month, Now.Day), m_idEC, Mode)
                            ModifActe.MdiParent = Me.MdiParent
                            Me.Visible = False

                            AddHandler ModifActe.agSaisieTerminee, AddressOf DetailOK

                            ModifActe.Show()

                        Case "D", "R" ' frm depense / recette
                            Mode = 1
                            Select Case colonneDG
                                Case 1 ' transformation du numero d'écriture afin de récuperer l'ID
                                    Mode = 0
                                Case 2
                                    Mode = 1
                                Case 3
                                    Mode = 2
                                Case 4 To 8
                                    Mode = 3
                                Case 9
                                    Mode = 7
                            End Select

                            ' The D or R type decides whether the form opens in Depenses or
                            ' Recettes mode. Column 9 gives mode 7, and columns 4 to 8 give mode
                            ' 3.
                            Dim ModifDepRec As New frmSaisieDepensesRecettes(CType(IIf((TypeEcriture = "D"), _
                                                                            frmSaisieDepensesRecettes.eMODE.Depenses, frmSaisieDepensesRecettes.eMODE.Recettes), frmSaisieDepensesRecettes.eMODE), _
                                                                            New Date(Now.Year, Now.Month, Now.Day), m_idEC, Mode)
                            ModifDepRec.MdiParent = Me.MdiParent
                            Me.Visible = False
                            AddHandler ModifDepRec.agSaisieTerminee, AddressOf DetailOK
                            ModifDepRec.Show()

                    End Select
                End If
            End If
        End If
    End Sub

    Private Sub dg_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellContentClick

    End Sub
    Private Sub dg_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dg.SelectionChanged
        If dg.SelectedRows.Count > 0 Then
            ' Keeps the edit button in step with keyboard selection, using the same blank column 0
            ' rule as a mouse click.
            btnModifier.Visible = (dg.SelectedRows.Item(0).Cells.Item(0).Value.Trim = "")
        Else
            btnModifier.Visible = False
        End If
    End Sub

    Private Sub dg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
        ' Ctrl+Enter edits the selected row, the same as the edit button.
        If e.Control And e.KeyCode = Keys.Enter Then
            If dg.SelectedRows.Count > 0 Then
                ModifierEcriture(dg.SelectedRows(0).Index, 0)
            End If
        End If
    End Sub

    Private Sub cbRUB_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbRUB.CheckedChanged
        If cbRUB.Checked Then
            ' Ticking the box only moves focus to the input. The search starts once a value is
            ' entered there.
            If Me.ActiveControl IsNot cRUB.Saisie Then Me.ActiveControl = cRUB.Saisie
        Else
            ' Unticking keeps the rubric while an account is still set, because the account's
            ' rubric was copied into cRUB.
            If cCPT.agValue = "" Then cRUB.agValue = ""
            cCPT.agSelection = ""
            TimerRecherche.Enabled = True
        End If
    End Sub
    Private Sub cbCPT_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCPT.CheckedChanged
        If cbCPT.Checked Then
            'Cas le click kla souris este le fait apres le tabulation
            If Me.ActiveControl IsNot cCPT.Saisie Then Me.ActiveControl = cCPT.Saisie
        Else
            cCPT.agValue = ""
            TimerRecherche.Enabled = True
        End If
    End Sub

    Private Sub CtrlTotaux1_agTclick() Handles CtrlTotaux1.agTclick
        Dim Titre As String = ""
        ' The title names the account, or the rubric if no account is set, then the source chosen
        ' by the radio buttons. %1 and %2 in the extra text are replaced by the two dates.
        Dim InfosCompl As String = Valreren.Kernel.Ressources.LireChaine("Lib00063", False)
        If cCPT.agValue <> "" Then
            Titre &= Valreren.Kernel.Ressources.LireChaine("Lib00058", False) & " " & cCPT.agValue & " - "
        Else
            Titre &= LireChaine("Lib00059", False) & " " & cRUB.agValue & " - "
        End If

        If rbBRO.Checked Then
            Titre &= Valreren.Kernel.Ressources.LireChaine("Lib00060", False)
        ElseIf rbECR.Checked Then
            Titre &= Valreren.Kernel.Ressources.LireChaine("Lib00061", False)
        Else
            Titre &= Valreren.Kernel.Ressources.LireChaine("Lib00062", False)
        End If

        If iEcran.TitresMajuscules = True Then Titre = Titre.ToUpper

        'ici : periode du 01/01/2013 au 31/12/2013
        InfosCompl = InfosCompl.Replace("%1", CStr(cDAT1.agDateValue))
        InfosCompl = InfosCompl.Replace("%2", CStr(cDAT2.agDateValue))

        ' Passes the table bound to the grid, that is, only the rows in the period, with the two
        ' carry-forward amounts.
        Dim frm As New frmTotauxReport(Titre, InfosCompl, CType(dg.DataSource, DataTable), m_reportreel, m_reportfiscal)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub VerifierDates()
        Dim clibelleerreur1 As String = Valreren.Kernel.Ressources.LireChaine("Err00039", False)
        Static AncErreur As String = ""
        ' An error is set on cDAT1 when the start date is after the end date. EnErreur in
        ' TimerRecherche_Tick then stops the search.
        If cDAT1.agDateValue > cDAT2.agDateValue Then
            OutilsEcran.Erreur(clibelleerreur1, AncErreur, ErrorProvider1, cDAT1)
            AncErreur = clibelleerreur1
            Exit Sub
        Else

        End If
    End Sub

    Private Sub dg_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.Sorted
        AfficherColonneTriee(dg, -1, False)
        ' Sorting rebuilds the grid order, so the sort indicator is refreshed and the remembered
        ' row is selected again.
        If m_idEC > 0 Then SelectionnerID(dg, m_idEC, "ID")
    End Sub

    Private Sub dg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dg.KeyPress
        ' After keyboard moves, m_idEC tracks the row now selected, so later sorts and refreshes
        ' return to it.
        m_idEC = CInt(IDselectionne(dg, "ID"))
    End Sub

    Private Sub dg_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyUp
        m_idEC = CInt(IDselectionne(dg, "ID"))
    End Sub

End Class
