' Shows the entries of one treasury account, taken from agfecr, agfbro and agfrap up to an end
' date, and lets the user mark each one as pointed (PNT and RLV) or clear that mark, while keeping
' four balances in step. Input handlers and the radio buttons do not search directly; they enable
' TimerRecherche, whose Tick rebuilds m_tablerecherche, filters it into m_tableaffichage, computes
' the carried amount and totals, and binds the grid. PreparerTableau must run first because it
' creates the columns that Tick fills. PointerEcriture writes each mark straight to the database
' and adjusts the totals in place. MAJ_ResteAPointer runs before each reload and on closing, and
' turns pointed agfrap rows into marks on matching agfecr rows in the yearly database.
Imports OleDb
Imports Valreren.Kernel

Public Class frmPointage
    ''' <summary>
    ''' GridOK makes the saved column layout load only once. PreparerTableau sets IsReady to True.
    ''' </summary>
    Dim IsReady As Boolean = False
    Dim GridOK As Boolean = False

    ''' <summary>
    ''' m_tablerecherche holds every fetched row for the account. m_tableaffichage has the same
    ''' columns but only the rows shown, and it is what dg is bound to.
    ''' </summary>
    Private m_tablerecherche As DataTable = New DataTable
    Private m_tableaffichage As DataTable = New DataTable
    ''' <summary>
    ''' ID of the last selected grid row. It is used to reselect the row after a sort and to open
    ''' the edit form.
    ''' </summary>
    Private m_idEC As Integer

    ''' <summary>
    ''' Chooses which radio button is checked at load. Any value other than Pointees or NonPointees
    ''' leaves the radios as designed and only changes the title.
    ''' </summary>
    Private m_mode As OutilsCompta.ePointage
    ''' <summary>
    ''' Start date as last set by InitialiserDateDebut. Tick moves the start date to the earliest
    ''' agfrap entry only while cDAT1 still equals this value.
    ''' </summary>
    Private m_datedebutinitiale As Date
    ''' <summary>
    ''' Makes the agfrap warning appear once per account. It is reset when the account changes.
    ''' </summary>
    Private m_messageRAP As Boolean = False

    ''' <summary>
    ''' Balances are signed with TYP "D" negative and other types positive. m_sold_ant is the
    ''' account opening balance. m_sold_ini is the amount carried to the start date, shown in
    ''' lblReport. P, N and T are the pointed, unpointed and overall totals.
    ''' </summary>
    Private m_sold_ant As Double = 0
    Private m_sold_ini As Double = 0
    Private m_soldeP As Double = 0
    Private m_soldeN As Double = 0
    Private m_soldeT As Double = 0
    ''' <summary>
    ''' Only when this is True does Tick read agfrap.
    ''' </summary>
    Private m_ResteAPointer As Boolean = False

    Sub New(Optional ByVal Mode As OutilsCompta.ePointage = OutilsCompta.ePointage.NonPointees)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_mode = Mode
        ' Evaluated once, when the form is built, so a later change in the count is not seen until
        ' a new instance is created.
        m_ResteAPointer = (OutilsCompta.CompterResteAPointer <> 0)
    End Sub

    Private Sub frmPointage_Click(sender As Object, e As EventArgs) Handles MyBase.Click

    End Sub

    Private Sub frmPointage_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs while the grid is still bound, because MAJ_ResteAPointer reads its rows from dg.
        MAJ_ResteAPointer()
        ' sytème et utilisateur
        OutilsGrille.SauverParametrageColonnes(dg, False, "")

        OutilsEcran.DefinirZoneMessage("", "")
    End Sub

    Private Sub frmPointage_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)

        ' sytème et utilisateur
        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTaille(Me, True, False)
        OutilsEcran.ChangerTitre(Me, "Titre00078", "")
        OutilsEcran.DefinirZoneMessage("Status00002", "")

        InitialiserDateDebut()
        InitialiserDateFin()
        ' Today's date without a time part is the default pointing date that is written to RLV.
        cPNT.agDateValue = New Date(Now.Year, Now.Month, Now.Day)
        OutilsGrille.InitialiserDataview(dg, ToolTip1, False)
        ' Columns come only from the saved layout. The code reads cells by position: 0 is V, 4 and
        ' 7 are the debit and credit amounts, 6 is PNT, 10 takes the pointing date, 11 is ID and
        ' 13 is TBL. The layout must keep that order.
        dg.AutoGenerateColumns = False

        ' sélection des écritures affichées
        Select Case m_mode
            ' Checking a radio button raises its CheckedChanged handler, which checks the dates
            ' and enables the timer. The first search therefore starts here, and it runs after
            ' Load has finished.
            Case OutilsCompta.ePointage.Pointees
                rbPNT.Checked = True
            Case OutilsCompta.ePointage.NonPointees
                rbNPNT.Checked = True
            Case Else
                OutilsEcran.ChangerTitre(Me, "Titre00068", "")
        End Select

        PreparerTableau()
        EffacerErreurs()

        ' Copies each composite control's tooltip onto its inner Saisie box, so hovering over the
        ' edit field shows the same hint.
        ToolTip1.SetToolTip(cDAT1.Saisie, ToolTip1.GetToolTip(cDAT1))
        ToolTip1.SetToolTip(cDAT2.Saisie, ToolTip1.GetToolTip(cDAT2))
        ToolTip1.SetToolTip(cCTP.Saisie, ToolTip1.GetToolTip(cCTP))
        ToolTip1.SetToolTip(cPNT.Saisie, ToolTip1.GetToolTip(cPNT))
    End Sub

    Private Sub frmPointage_TooltipActivationChange(Etat As Boolean) Handles Me.agTooltipActivationChange
        cDAT1.ToolTip1.Active = Etat
        cDAT2.ToolTip1.Active = Etat
        cCTP.ToolTip1.Active = Etat
        cPNT.ToolTip1.Active = Etat
        CtrlExit1.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub frmPointage_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Example: Height 600 and pnlSolde.Height 60 give GridHeight 500. The grid then ends 15
        ' pixels above the panel, which starts at 500, and the exit button is centred on the panel
        ' at 500 - h/2 + 30.
        Dim GridHeight As Integer = Me.Height - pnlSolde.Height - 40
        If GridHeight <= 0 Then Exit Sub

        dg.Height = GridHeight - dg.Top - 15
        CtrlExit1.Top = CType(GridHeight - CtrlExit1.Height / 2 + pnlSolde.Height / 2, Integer)
        CtrlExit1.Left = CType(dg.Left + dg.Width - CtrlExit1.Width, Integer)
        pnlSolde.Top = GridHeight
        lblReport.Top = pnlSolde.Top + pnlSolde.Height / 2 - lblReport.Height / 2
        lblRR.Top = lblReport.Top
    End Sub

    Private Sub PreparerTableau()
        ' The condition ID < 0 is used here to give m_tablerecherche its columns, typed from
        ' agfbro, plus V, TBL and PNT_ORI as text. Tick clears the rows before each search.
        Dim ad As New OleDb.OleDbDataAdapter("SELECT '' as V, DAT, LIB, REF, MTE, MON, PNT, RLV, ID, TYP, '' as TBL, '' as PNT_ORI FROM agfbro where ID < 0", Params.iUtilisateur.Base)
        ad.Fill(m_tablerecherche)
        ' Tick copies MTE and MON into MTED and MOND for TYP "D" and into MTER and MONR otherwise,
        ' so debits and credits show in separate columns. SOLDE takes the running balance.
        m_tablerecherche.Columns.Add("MTED", GetType(Double))
        m_tablerecherche.Columns.Add("MOND", GetType(String))
        m_tablerecherche.Columns.Add("MTER", GetType(Double))
        m_tablerecherche.Columns.Add("MONR", GetType(String))
        m_tablerecherche.Columns.Add("SOLDE", GetType(Double))

        ' Clone copies the columns without the rows, so the ItemArray copies in Tick line up
        ' column for column.
        m_tableaffichage = m_tablerecherche.Clone

        ' The running balance is computed in grid order, so it follows this date-then-ID order.
        m_tablerecherche.DefaultView.Sort = "DAT, ID"
        m_tableaffichage.DefaultView.Sort = "DAT, ID"

        If Not GridOK Then
            GridOK = True
            ' Default widths, used by ChargerParametrageColonnes together with any saved layout.
            Dim largeurcolonnes() As Integer = {23, 66, 197, 64, 90, 17, 18, 90, 16, 90, 90, 100, 100}
            OutilsGrille.ChargerParametrageColonnes(dg, largeurcolonnes, "")
        End If

        IsReady = True
    End Sub

    Private Sub EffacerErreurs()
        With ErrorProvider1
            .SetError(cDAT1, "")
            .SetError(cDAT2, "")
            .SetError(cCTP, "")
            .SetError(cPNT, "")
        End With

    End Sub

#Region "Gestion des saisies"
    ''' <summary>
    ''' The ErrDateMin error is dropped in unpointed mode and replaced by Err00041 in the other
    ''' modes. The static variable keeps the previous error for OutilsEcran.Erreur. A change only
    ''' enables the timer, so several quick edits lead to one search.
    ''' </summary>
    Private Sub cdat1_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cDAT1.agSaisieTerminee
        Static ErreurPrecedente As String = ""
        If Erreur = Ressources.LireChaine("ErrDateMin", False) Then
            If rbNPNT.Checked Then
                Erreur = ""
            Else
                Erreur = Ressources.LireChaine("Err00041", False)
            End If
        End If
        OutilsEcran.Erreur(Erreur, ErreurPrecedente, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            TimerRecherche.Enabled = True
        End If
        ErreurPrecedente = Erreur
    End Sub
    ''' <summary>
    ''' Same date rule as cDAT1. In addition, a changed end date also becomes the pointing date.
    ''' </summary>
    Private Sub cdat2_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cDAT2.agSaisieTerminee
        Static ErreurPrecedente As String = ""
        If Erreur = Ressources.LireChaine("ErrDateMin", False) Then
            If rbNPNT.Checked Then
                Erreur = ""
            Else
                Erreur = Ressources.LireChaine("Err00041", False)
            End If
        End If
        OutilsEcran.Erreur(Erreur, ErreurPrecedente, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            cPNT.agDateValue = cDAT2.agDateValue
            TimerRecherche.Enabled = True
        End If
        ErreurPrecedente = Erreur
    End Sub
    Private Sub cctp_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCTP.agSaisieTerminee
        Static ErreurPrecedente As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrecedente, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            ' A new account resets the one-time warning and puts the start date back to its
            ' initial value, so the agfrap date adjustment in Tick can apply again.
            m_messageRAP = False
            InitialiserDateDebut()
            TimerRecherche.Enabled = True
        End If
        ErreurPrecedente = Erreur
    End Sub
    Private Sub cPNT_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cPNT.agSaisieTerminee
        Static ErreurPrecedente As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrecedente, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            ' An emptied pointing date falls back to today.
            If (cPNT.agTextValue.Trim = "") Then cPNT.agDateValue = New Date(Now.Year, Now.Month, Now.Day)
        End If
        ErreurPrecedente = Erreur
    End Sub

#End Region

    ''' <summary>
    ''' Row tint depends on cell 6 (PNT) being non-empty. Cells 4, 7 and 9 turn red when negative,
    ''' with DBNull treated as zero.
    ''' </summary>
    Private Sub dg_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dg.CellFormatting
        'Color de check
        If e.ColumnIndex = 0 Then e.CellStyle.ForeColor = Color.Green
        'Color background des écritures pointées
        If OutilsConv.DBnullDonneVide(dg.Rows(e.RowIndex).Cells(6).Value) <> "" Then e.CellStyle.BackColor = Color.FromArgb(255, 224, 192)
        'Color negatif des colonnes
        If e.ColumnIndex = 4 Or e.ColumnIndex = 7 Or e.ColumnIndex = 9 Then
            If OutilsConv.DBnullDonneDoubleZero(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) < 0 Then
                e.CellStyle.ForeColor = System.Drawing.Color.Red
                e.CellStyle.SelectionForeColor = System.Drawing.Color.Red
            End If
        End If
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

#Region "Affichage du contenu de la table"
    ''' <summary>
    ''' Disabling the timer first makes each batch of triggers run the search once.
    ''' </summary>
    Private Sub TimerRecherche_Tick(sender As Object, e As EventArgs) Handles TimerRecherche.Tick
        TimerRecherche.Enabled = False

        ' With no account selected, the list and the shown totals are cleared without querying.
        If cCTP.agValue = "" Then

            m_tableaffichage.Rows.Clear()
            m_sold_ini = 0
            m_soldeP = 0
            m_soldeN = 0
            m_soldeT = 0
            AfficherReportEtSoldes()
            Exit Sub
        End If

        ' Re-checks every input, and VerifierDates(False) flags a start date after the end date.
        ' Pending UI messages are processed before the error state is read, and any error empties
        ' the list.
        cDAT1.agVerifierSaisie(True, True)
        cDAT2.agVerifierSaisie(True, True)
        cCTP.agVerifierSaisie(True, True)
        cPNT.agVerifierSaisie(True, True)
        VerifierDates(False)

        Application.DoEvents()

        If OutilsEcran.EnErreur(Me, ErrorProvider1) Then
            m_tableaffichage.Rows.Clear()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim MonctrlActif As Control = Me.ActiveControl
        Dim MonFormAttente As frmAttendre = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Lib00077", False), "")
        ' Must come before DataSource is set to Nothing, while the grid still shows the previous
        ' results that MAJ_ResteAPointer reads.
        MAJ_ResteAPointer()
        dg.DataSource = Nothing
        m_sold_ant = cCTP.agSoldeDebutEx
        ' The carry starts at 0 in unpointed mode and at the opening balance in the other modes.
        ' Entries dated before the start date are then added in the loop below.
        m_sold_ini = IIf(rbNPNT.Checked, 0, m_sold_ant)

        m_tablerecherche.Rows.Clear()

        ' All three filters share the account parameter and the end-date bound. No lower date
        ' bound is applied, because earlier rows feed the carried amount. agfecr and agfrap are
        ' also limited to rows with an empty TIE.
        Dim whereSqlBRO As String = ""
        OutilsBD.AjouterWhere(whereSqlBRO, "CTP = ?")
        OutilsBD.AjouterWhere(whereSqlBRO, "DAT <= " & cDAT2.agSqlValue)

        Dim whereSqlECR As String = ""
        OutilsBD.AjouterWhere(whereSqlECR, "CTP = ?")
        OutilsBD.AjouterWhere(whereSqlECR, "DAT <= " & cDAT2.agSqlValue)
        OutilsBD.AjouterWhere(whereSqlECR, "(TIE = '' or TIE is null)") ' on ne veut que les écritures sans tiers

        Dim whereSqlRRAP As String = ""
        OutilsBD.AjouterWhere(whereSqlRRAP, "CTP = ?")
        OutilsBD.AjouterWhere(whereSqlRRAP, "DAT <= " & cDAT2.agSqlValue)
        OutilsBD.AjouterWhere(whereSqlRRAP, "(TIE = '' or TIE is null)") ' on ne veut que les écritures sans tiers

        If m_ResteAPointer Then
            ' agfrap is filled first into the cleared table and ordered by DAT, so Rows(0) below
            ' is its earliest entry.
            Dim adapterRRAP As New OleDb.OleDbDataAdapter("SELECT '" & Params.iCompta.CaractereArchivage & "' as V, DAT, LIB, REF, MTE, MON, PNT, RLV, ID, TYP, 'AGFRAP' as TBL, PNT as PNT_ORI FROM agfrap " & whereSqlRRAP & " order by DAT", Params.iUtilisateur.Base)
            adapterRRAP.SelectCommand.Parameters.AddWithValue("@CTP", cCTP.agValue)
            adapterRRAP.Fill(m_tablerecherche)
            ' With exercise year E: an earliest agfrap entry in November or December of E-1
            ' becomes the start date. One in October of E-1 or earlier, or in an earlier year,
            ' shows warning Msg000059 once. Entries in E or later change nothing.
            If m_datedebutinitiale = cDAT1.agDateValue Then
                If rbNPNT.Checked Then
                    If m_tablerecherche.Rows.Count > 0 Then
                        Dim datepremiererreste As Date = CDate(m_tablerecherche.Rows(0).Item("DAT"))
                        If (datepremiererreste.Year = Val(Params.iUtilisateur.ExerciceEC) - 1 And datepremiererreste.Month > 10) Then
                            cDAT1.agDateValue = datepremiererreste
                        ElseIf datepremiererreste.Year < Val(Params.iUtilisateur.ExerciceEC) - 1 Or (datepremiererreste.Year = Val(Params.iUtilisateur.ExerciceEC) - 1 And datepremiererreste.Month <= 10) Then
                            If Not m_messageRAP Then
                                OutilsEcran.MessageErreur("MsgAttention", "Msg000059", "", "", Nothing, Nothing)
                                m_messageRAP = True
                            End If
                        End If
                    End If
                End If
            End If

        End If

        ' V marks the source table: agfecr rows get the validation character, agfrap rows the
        ' archive character and agfbro rows nothing. ModifierEcriture relies on this. TBL names
        ' the table for updates, and PNT_ORI keeps PNT as loaded.
        Dim adapterECR As New OleDb.OleDbDataAdapter("SELECT '" & Params.iCompta.CaractereValidation & "' as V, DAT, LIB, REF, MTE, MON, PNT, RLV, ID, TYP, 'AGFECR' as TBL, PNT as PNT_ORI FROM agfecr" & whereSqlECR, Params.iUtilisateur.Base)
        adapterECR.SelectCommand.Parameters.AddWithValue("@CTP", cCTP.agValue)
        adapterECR.Fill(m_tablerecherche)
        Dim adapterBRO As New OleDb.OleDbDataAdapter("SELECT '' as V, DAT, LIB, REF, MTE, MON, PNT, RLV, ID, TYP, 'AGFBRO' as TBL, PNT as PNT_ORI FROM agfbro" & whereSqlBRO, Params.iUtilisateur.Base)
        adapterBRO.SelectCommand.Parameters.AddWithValue("@CTP", cCTP.agValue)
        adapterBRO.Fill(m_tablerecherche)

        ' Amounts are converted to euros (column 5 is MON) before the debit/credit split.
        OutilsBD.ConvertirEnEuros(m_tablerecherche, 5, {OutilsBD.eMontant.MTE})
        For Each rw As DataRow In m_tablerecherche.Rows
            If rw("TYP") = "D" Then
                rw("MTED") = rw("MTE")
                rw("MOND") = rw("MON")
            Else
                rw("MTER") = rw("MTE")
                rw("MONR") = rw("MON")
            End If
        Next
        ' Each total starts from the opening balance, except the unpointed total, which starts at
        ' zero.
        m_soldeP = m_sold_ant
        m_soldeN = 0
        m_soldeT = m_sold_ant

        m_tableaffichage.Rows.Clear()
        ' Carry example, all mode: an opening balance of 1000 and a "D" row of 200 before the
        ' start date give 800. In pointed or unpointed mode, only matching earlier rows count.
        ' agfrap rows count with their sign reversed in pointed mode.
        For Each DR As DataRow In m_tablerecherche.Rows
            If rbALL.Checked Then
                If DR("TBL") <> "AGFRAP" Then
                    If DR("DAT") < cDAT1.agDateValue Then
                        m_sold_ini += DR("MTE") * IIf(DR("TYP") = "D", -1, 1)
                    Else
                        ' RAS
                    End If
                End If
            Else
                If DR("TBL") = "AGFRAP" Then
                    If DR("DAT") < cDAT1.agDateValue Then
                        m_sold_ini += (DR("MTE") * IIf(DR("TYP") = "D", -1, 1)) * IIf(rbPNT.Checked, -1, 1)
                    End If
                Else
                    If (DR("DAT") < cDAT1.agDateValue) _
                    And (rbPNT.Checked And OutilsConv.DBnullDonneVide(DR("PNT")) = Params.iCompta.CaracterePointage Or rbNPNT.Checked And OutilsConv.DBnullDonneVide(DR("PNT")).Trim = "") Then
                        m_sold_ini += DR("MTE") * IIf(DR("TYP") = "D", -1, 1)
                    Else
                        ' RAS
                    End If
                End If
            End If

            ' on n'affiche pas les écritures reste à pointer mais on les additionne dans le reste à pointer
            If Not (DR("TBL") = "AGFRAP" And rbALL.Checked) Then
                If rbALL.Checked Or ((rbPNT.Checked And OutilsConv.DBnullDonneVide(DR("PNT")) = Params.iCompta.CaracterePointage _
                Or rbNPNT.Checked And OutilsConv.DBnullDonneVide(DR("PNT")).Trim = "")) Then
                    If Not (DR("DAT") < cDAT1.agDateValue) Then
                        If Not (DR("TBL") = "AGFRAP" And rbPNT.Checked) Then
                            Dim nrow As DataRow = m_tableaffichage.NewRow()
                            nrow.ItemArray = DR.ItemArray
                            m_tableaffichage.Rows.Add(nrow)
                        End If
                    End If

                End If
            End If

            ' Example: opening balance 1000, a pointed D of 200, an unpointed R of 50 and an
            ' agfrap R of 30 give P = 770, N = 80 and T = 850. A PNT that is neither empty nor the
            ' pointing character counts only in T.
            If DR("TBL") = "AGFRAP" Then
                m_soldeP -= (DR("MTE") * IIf(DR("TYP") = "D", -1, 1))
                m_soldeN += (DR("MTE") * IIf(DR("TYP") = "D", -1, 1))
            Else
                m_soldeP += IIf(OutilsConv.DBnullDonneVide(DR("PNT")) = Params.iCompta.CaracterePointage, (DR("MTE") * IIf(DR("TYP") = "D", -1, 1)), 0)
                m_soldeN += IIf(OutilsConv.DBnullDonneVide(DR("PNT")).Trim = "", (DR("MTE") * IIf(DR("TYP") = "D", -1, 1)), 0)
                m_soldeT += (DR("MTE") * IIf(DR("TYP") = "D", -1, 1))
            End If
        Next

        AfficherReportEtSoldes()

        m_tableaffichage.DefaultView.Sort = "DAT, ID"

        dg.DataSource = m_tableaffichage

        ' Walks the rows in the grid's sorted order from the carried amount and writes each result
        ' into the bound row. Example: a carry of 800, then D 100 and R 40, gives 700 and then
        ' 740.
        Dim somme As Double = m_sold_ini

        For Each rdGridrow As DataGridViewRow In dg.Rows
            Dim rw As DataRow = rdGridrow.DataBoundItem.Row
            If rw("TYP") = "D" Then
                somme -= rw("MTE")
            Else
                somme += rw("MTE")
            End If
            rw("SOLDE") = somme
        Next

        dg.ClearSelection()

        Me.ActiveControl = MonctrlActif
        OutilsEcran.FermerFenetreAttente(MonFormAttente)
        dg.Cursor = Cursors.Default
        Me.Cursor = Cursors.Default
        ' Marks column 1 (DAT) as the sorted column.
        OutilsGrille.AfficherColonneTriee(dg, 1, False)
        'Activer le grid
        Try
            Me.ActiveControl = dg
            If dg.Rows.Count > 0 Then
                dg.CurrentCell = dg.Rows(0).Cells(0)
                dg.Rows(0).Selected = True
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Each radio change re-checks the dates against the exercise year. Both the unchecked and the
    ''' checked button raise the event, and the shared timer turns that into one search.
    ''' </summary>
    Private Sub rbPNT_CheckedChanged(sender As Object, e As EventArgs) Handles rbPNT.CheckedChanged
        VerifierDates(True)
        TimerRecherche.Enabled = True
    End Sub

    Private Sub rbNPNT_CheckedChanged(sender As Object, e As EventArgs) Handles rbNPNT.CheckedChanged
        VerifierDates(True)
        TimerRecherche.Enabled = True
    End Sub

    Private Sub rbALL_CheckedChanged(sender As Object, e As EventArgs) Handles rbALL.CheckedChanged
        VerifierDates(True)
        TimerRecherche.Enabled = True
    End Sub

#Region "gestion des sélections dans la DataGridView"

    ''' <summary>
    ''' A right click opens the entry for editing. A left click on a data row switches its pointed
    ''' state.
    ''' </summary>
    Private Sub dg_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dg.CellMouseClick
        If e.RowIndex <> -1 Then
            m_idEC = OutilsGrille.IDselectionne(dg, "ID")
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ModifierEcriture(e.RowIndex, e.ColumnIndex)
            If e.RowIndex <> -1 AndAlso e.ColumnIndex <> -1 Then dg.CurrentCell = dg.Rows(e.RowIndex).Cells(e.ColumnIndex)
        Else
            If e.Button = MouseButtons.Left Then
                If e.RowIndex = -1 Then Exit Sub
                PointerEcriture(dg.Rows(e.RowIndex), False, False)
            End If
        End If
    End Sub

    Private Sub dg_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.SelectionChanged
        If dg.SelectedRows.Count > 0 Then
        Else
        End If
    End Sub

#End Region

    ''' <summary>
    ''' On a radio change in the pointed or all modes, an end year before the exercise resets both
    ''' dates, and a start year before it resets only the start date. Otherwise, a start date after
    ''' the end date puts Err00039 on cDAT1.
    ''' </summary>
    Private Sub VerifierDates(Optional ByVal ChangementRB As Boolean = False)

        If (ChangementRB = True) Then

            If rbNPNT.Checked = False Then 'les écritures pointées ou toutes les écritures
                'l'année de la fin doit être supérieure ou égale à l'exercice E.C.
                If CDbl(Format(cDAT2.agDateValue, "yyyy")) < Params.iUtilisateur.ExerciceEC Then
                    OutilsEcran.MessageErreur("MsgAttention", "Err00042", "", "", Nothing, Nothing)
                    InitialiserDateDebut()
                    InitialiserDateFin()
                Else
                    If CDbl(Format(cDAT1.agDateValue, "yyyy")) < Params.iUtilisateur.ExerciceEC Then
                        OutilsEcran.MessageErreur("MsgAttention", "Err00043", "", "", Nothing, Nothing)
                        InitialiserDateDebut()
                    End If
                End If

            End If

        Else 'cas ou on est dans verification date rentré dans le datagrid

            Dim ErreurAFficher As String = Ressources.LireChaine("Err00039", False)
            Static ErreurPrecedente As String = ""
            If cDAT1.agDateValue > cDAT2.agDateValue Then
                OutilsEcran.Erreur(ErreurAFficher, ErreurPrecedente, ErrorProvider1, cDAT1)
                ErreurPrecedente = ErreurAFficher
            Else
                'OK pas erreur je n'fais rien 
                'Mais ATTENTION mettre toujours la date 1 avant de controler la date 2
            End If
        End If

    End Sub

    ''' <summary>
    ''' Refreshes the four balance labels from the fields, each with two decimals and a euro sign.
    ''' </summary>
    Private Sub AfficherReportEtSoldes()

        lblReport.Text = Format(m_sold_ini, "### ### ### ##0.00 €")

        lblSoldeP.Text = Format(m_soldeP, "### ### ### ##0.00 €")
        lblSoldeN.Text = Format(m_soldeN, "### ### ### ##0.00 €")
        lblSoldeT.Text = Format(m_soldeT, "### ### ### ##0.00 €")

    End Sub

    'Contrôle si l'écriture est pointée sinon pointe 
    'Contrôle si l'écriture est pointée alors le dépointe
    Private Sub PointerEcriture(ByVal r As DataGridViewRow, Optional ByVal ForcerPointer As Boolean = False, Optional ByVal ForcerDepointer As Boolean = False)

        cPNT.agVerifierSaisie(True, True)
        Application.DoEvents()
        If OutilsEcran.EnErreur(Me, ErrorProvider1) Then
            OutilsEcran.MessageErreur("MsgAttention", "Err00044", "", "", Nothing, Nothing)
            Exit Sub
        End If

        If Not ForcerPointer And Not ForcerDepointer Then
            If OutilsConv.DBnullDonneVide(r.Cells(6).Value).Trim = "" Then
                ForcerPointer = True
            Else
                ForcerDepointer = True
            End If
        End If

        If ForcerDepointer Then
            Dim rw As DataRow = r.DataBoundItem.Row
            If OutilsConv.DBnullDonneVide(rw("PNT_ORI")) = Params.iCompta.CaracterePointage Then
                Dim ret = OutilsEcran.Confirmer("", "MsgAttention", "", "Msg000060", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
                If ret = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If

        Dim ID As Integer = r.Cells(11).Value
        Dim table As String = r.Cells(13).Value

        Dim strMAJ As String = ""
        Dim montantEC As Double = -OutilsConv.DBnullDonneDoubleZero(r.Cells(4).Value)
        Dim montantER As Double = OutilsConv.DBnullDonneDoubleZero(r.Cells(7).Value)

        ' When the row is already pointed, no update is issued and the totals stay the same, but
        ' the date cell still takes the current pointing date.
        If ForcerPointer Then 'On pointe
            'Si l'écriture n'est pas déjà pointé : on pointe
            If OutilsConv.DBnullDonneVide(r.Cells(6).Value) <> Params.iCompta.CaracterePointage Then
                m_soldeP += montantEC
                m_soldeP += montantER
                m_soldeN += -montantEC
                m_soldeN += -montantER
                strMAJ = "update " & table & " set PNT = '" & Params.iCompta.CaracterePointage & "', RLV = " & cPNT.agSqlValue & " where ID = " & ID

            End If
            r.Cells(6).Value = Params.iCompta.CaracterePointage
            r.Cells(10).Value = cPNT.agDateValue
        ElseIf ForcerDepointer Then 'On dépointe
            'Si l'écriture est pointée : on dépointe
            If OutilsConv.DBnullDonneVide(r.Cells(6).Value) <> "" Then
                m_soldeP -= montantEC
                m_soldeP -= montantER
                m_soldeN += montantEC
                m_soldeN += montantER
                strMAJ = "update " & table & " set PNT = '', RLV = null where ID = " & ID
            End If
            r.Cells(6).Value = ""
            r.Cells(10).Value = DBNull.Value
        End If

        ' Totals and cells have already changed when the update runs. If it throws, the exception
        ' is displayed and the labels are not refreshed.
        If strMAJ <> "" Then
            Try
                Dim cmd As New OleDb.OleDbCommand(strMAJ, Params.iUtilisateur.Base)
                cmd.ExecuteNonQuery()
                AfficherReportEtSoldes()
            Catch Ex As System.Exception
                Outils.AfficherException(Ex, "", "")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Both branches set the start date to 1 January of the exercise year. That value is stored in
    ''' m_datedebutinitiale for the agfrap adjustment in Tick.
    ''' </summary>
    Private Sub InitialiserDateDebut()
        If Params.iUtilisateur.Numero = 0 Then
            'Si l'utilisateur est SuperViseur c'est sur 1 ans 
            cDAT1.agDateValue = Date.Parse("01/01/" & Params.iUtilisateur.ExerciceEC.ToString)

        Else
            cDAT1.agDateValue = Date.Parse("01/01/" & Params.iUtilisateur.ExerciceEC.ToString)
        End If
        m_datedebutinitiale = cDAT1.agDateValue
        ErrorProvider1.SetError(cDAT1, "")
    End Sub

    ''' <summary>
    ''' User number 0 gets 31 December of the exercise year, and other users get today.
    ''' </summary>
    Private Sub InitialiserDateFin()
        If Params.iUtilisateur.Numero = 0 Then
            'Si l'utilisateur est SuperViseur c'est sur 1 ans 
            cDAT2.agDateValue = Date.Parse("31/12/" & Params.iUtilisateur.ExerciceEC.ToString)
        Else
            cDAT2.agDateValue = New Date(Now.Year, Now.Month, Now.Day)
        End If
        ErrorProvider1.SetError(cDAT2, "")

    End Sub

    ''' <summary>
    ''' Refuses archive mode, and refuses rows whose V holds the validation character, the archive
    ''' character or any other non-empty value. Only agfbro rows get through. TYP decides which
    ''' entry form opens, and the clicked column chooses its field mode; for example, column 3 on a
    ''' "D" row passes 2. This form hides until DetailOK runs.
    ''' </summary>
    Private Sub ModifierEcriture(ByVal ligneDG As Integer, ByVal colonneDG As Integer)
        '------------- verifier si la ligne en cours peut-être modifié 

        '-------------------- pour la saisie 
        Dim ModeAsaisir As Integer = 0
        If ligneDG < 0 Then Exit Sub
        dg.ClearSelection()
        dg.Rows(ligneDG).Selected = True
        m_idEC = OutilsGrille.IDselectionne(dg, "ID")

        If (Params.iUtilisateur.ModeArchive) Then
            OutilsEcran.MessageInformation("Titre00022", "Msg000015", "", "")
            Exit Sub
        End If
        If dg.Rows(ligneDG).Cells(0).Value.trim = Params.iCompta.CaractereValidation Then
            OutilsEcran.MessageInformation("Titre00022", "Msg000016", "", "")
            Exit Sub
        End If

        If dg.Rows(ligneDG).Cells(0).Value.trim = Params.iCompta.CaractereArchivage Then
            OutilsEcran.MessageInformation("Titre00022", "Msg000058", "", "")
            Exit Sub
        End If

        ' trim() ( donc méthode classique )
        If dg.Rows(ligneDG).Cells(0).Value.trim <> "" Then Exit Sub

        Dim TYP As String
        ' TYP is read again from AGFBRO by ID rather than taken from the grid. A type other than
        ' A, D or R opens nothing.
        TYP = OutilsBD.LireElement("select TYP from AGFBRO where ID = " & m_idEC, Params.iUtilisateur.Base, Nothing)
        Select Case TYP
            Case "A"
                ModeAsaisir = 0
                Select Case colonneDG
                    Case 1 'DAT
                        ModeAsaisir = 13
                    Case 2 'LIB
                        ModeAsaisir = 0
                    Case 3 'REF
                        ModeAsaisir = 1
                    Case 4 To 9 ' par rapport au nb de colonnes
                        ModeAsaisir = 5
                    Case 10 'pointage
                        ModeAsaisir = 0
                End Select

                Dim UpAC0 As New frmSaisieActes(New Date(Now.Year, Now.Month, Now.Day), m_idEC, ModeAsaisir)
                UpAC0.MdiParent = Me.MdiParent
                Me.Visible = False
                ' The handler is attached to each new form instance, so the handler that brings
                ' this form back belongs to the form just shown.
                AddHandler UpAC0.agSaisieTerminee, AddressOf DetailOK
                UpAC0.Show()

            Case "D", "R"
                ModeAsaisir = 1
                Select Case colonneDG
                    Case 1 'DAT
                        ModeAsaisir = 0
                    Case 2 'LIB
                        ModeAsaisir = 1
                    Case 3 'REF
                        ModeAsaisir = 2
                    Case 4 To 9 ' par rapport au nb de colonnes
                        ModeAsaisir = 3
                    Case 10 'pointage
                        ModeAsaisir = 1
                End Select

                Dim UpAC1 As New frmSaisieDepensesRecettes(IIf(TYP = "D", frmSaisieDepensesRecettes.eMODE.Depenses, frmSaisieDepensesRecettes.eMODE.Recettes), New Date(Now.Year, Now.Month, Now.Day), m_idEC, ModeAsaisir)
                UpAC1.MdiParent = Me.MdiParent
                Me.Visible = False
                AddHandler UpAC1.agSaisieTerminee, AddressOf DetailOK
                UpAC1.Show()
        End Select

    End Sub

    ''' <summary>
    ''' Shows the form again. A non-zero ID means something changed, so a new search is triggered.
    ''' </summary>
    Private Sub DetailOK(ByVal DernierIdModifie As Integer)
        Me.Visible = True
        If DernierIdModifie <> 0 Then TimerRecherche.Enabled = True
        Me.ActiveControl = dg
    End Sub

    ''' <summary>
    ''' For each displayed agfrap row that is now pointed: delete it from agfrap, then, if the row's
    ''' year has its own valreren.mdb in the user folder, mark one unpointed AGFECR entry there with
    ''' the same account, date, type, label and amount. ExecuteScalar returns only the first match.
    ''' Rows come from the grid, so only modes that display agfrap rows are affected.
    ''' </summary>
    Private Sub MAJ_ResteAPointer()
        For Each r As DataGridViewRow In dg.Rows
            Dim rw As DataRow = r.DataBoundItem.Row
            Dim exercice As String = CDate(rw("DAT")).Year
            Dim toSuppr As String
            If rw("TBL") = "AGFRAP" And OutilsConv.DBnullDonneVide(rw("PNT")) = Params.iCompta.CaracterePointage Then
                toSuppr = "DELETE from AGFRAP where ID = " & rw("ID")
                Try
                    Dim cmd As New OleDb.OleDbCommand(toSuppr, Params.iUtilisateur.Base)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Outils.AfficherException(ex, "", "")
                End Try
                ' The delete has already run even when this year file does not exist.
                Dim dbPath As String = Params.iUtilisateur.DossierUtilisateur & "\" & exercice & "\valreren.mdb"
                If IO.File.Exists(dbPath) Then
                    Try
                        Using connec As New OleDbConnection(Params.iSysteme.Connexion & dbPath)
                            connec.Open()
                            toSuppr = "select ID from AGFECR where CTP = ? and (PNT = '' or PNT is null) and DAT = " & OutilsConv.Date2DateSQL(rw("DAT")) & " and TYP = ? and LIB = ? and MTE = " & OutilsConv.Montant2MontantSQL(rw("MTE"))
                            Dim cmd As New OleDbCommand(toSuppr, connec)
                            cmd.Parameters.AddWithValue("@CTP", cCTP.agValue)
                            cmd.Parameters.AddWithValue("@TYP", rw("TYP"))
                            cmd.Parameters.AddWithValue("@LIB", rw("LIB"))
                            Dim newid = cmd.ExecuteScalar()
                            If Not IsNothing(newid) Then
                                toSuppr = "update AGFECR set PNT = '" & Params.iCompta.CaracterePointage & "', RLV = " & cPNT.agSqlValue & " where ID = " & newid
                                cmd = New OleDbCommand(toSuppr, connec)
                                cmd.ExecuteNonQuery()

                            End If
                        End Using
                    Catch ex As Exception
                        Outils.AfficherException(ex, "", "")
                        If Params.iDeveloppement.ModeDeveloppement Then Stop
                    End Try

                End If

            End If


        Next
    End Sub

    ''' <summary>
    ''' A sort rebuilds the row order, so the last known ID is selected again.
    ''' </summary>
    Private Sub dg_Sorted(sender As Object, e As EventArgs) Handles dg.Sorted
        OutilsGrille.AfficherColonneTriee(dg, -1, False)
        If m_idEC > 0 Then
            OutilsGrille.SelectionnerID(dg, m_idEC, "ID")
        End If
    End Sub

    Private Sub dg_KeyUp(sender As Object, e As KeyEventArgs) Handles dg.KeyUp
        m_idEC = OutilsGrille.IDselectionne(dg, "ID")
    End Sub

    ''' <summary>
    ''' Ctrl+Enter edits the row. Enter or S points it, and S also moves down. Space or Delete
    ''' unpoints it and moves down. The forced flags make these keys set the state rather than
    ''' switch it.
    ''' </summary>
    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown
        If e.Control And e.KeyCode = Keys.Return Then 'Modification
            If dg.SelectedRows.Count > 0 Then ModifierEcriture(dg.SelectedRows(0).Index, 0)
        ElseIf e.KeyCode = Keys.Return Or e.KeyCode = Keys.S Then 'Pointage
            If dg.SelectedRows.Count > 0 Then
                PointerEcriture(dg.SelectedRows(0), True, False)
                If e.KeyCode <> Keys.Return Then SendKeys.Send("{DOWN}")
                dg.ClearSelection()
            End If
        ElseIf e.KeyCode = Keys.Space Or e.KeyCode = Keys.Delete Then  'Dépointage
            If dg.SelectedRows.Count > 0 Then
                PointerEcriture(dg.SelectedRows(0), False, True)
                SendKeys.Send("{DOWN}")
                dg.ClearSelection()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Outside the grid, keys go to the shared handler, and Escape closes the form. Inside the
    ''' grid, Escape closes only when no account is chosen; otherwise it asks to clear the account,
    ''' which empties the list through the timer.
    ''' </summary>
    Private Sub frmPointage_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If Me.ActiveControl.Name.ToLower() <> "dg" Then
            OutilsEcran.TraiterKeyDown(sender, e)
            If e.KeyCode = Keys.Escape Then Me.Close()
        Else
            If e.KeyCode = Keys.Escape Then
                If cCTP.agValue = "" Then
                    Me.Close()
                Else
                    e.SuppressKeyPress = True
                    Dim Ret = OutilsEcran.Confirmer("", "MsgAttention", "", "Msg000131", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
                    If Ret = MsgBoxResult.Yes Then
                        cCTP.agValue = ""
                        TimerRecherche.Enabled = True
                    Else
                        dg.ClearSelection()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub frmPointage_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' Clears the mark on every agfecr and agfbro entry of the account that is pointed with an RLV
    ''' on or after the pointing date. agfrap is not touched. A query that throws counts as zero
    ''' rows. The user confirms twice, the second time seeing both counts, and each row is updated
    ''' by ID before the list reloads.
    ''' </summary>
    Private Sub cDepointer_Click(sender As Object, e As EventArgs) Handles cDepointer.Click
        Dim strSQL As String = ""
        Dim message1 As String = ""
        Dim cntr1, cntr2 As Int32
        Dim captionLabel As String
        Dim tableEC As New DataTable
        Dim tableER As New DataTable

        If cCTP.agValue = "" Then
            message1 = "Sélectionnez un compte de trésorerie"
            MsgBox(message1, , "Valreren")
            Exit Sub
        End If

        If Not IsDate(cPNT.agTextValue) Then
            message1 = "Entrez une date de pointage/dépointage valide"
            MsgBox(message1, , "Valreren")
            Exit Sub
        End If

        message1 = "Confirmez-vous le dépointage de toutes les écritures (validées+brouillard)" & vbCrLf & _
            "Pour le compte de trésorerie " & cCTP.agValue & " " & cCTP.agLibelle & vbCrLf & _
            "dont la date de pointage est postérieure au : " & cPNT.agTextValue

        Dim Ret = OutilsEcran.Confirmer("", "MsgAttention", "", message1, MsgBoxStyle.Question Or MsgBoxStyle.YesNo)

        If Ret <> MsgBoxResult.Yes Then Exit Sub

        Try
            strSQL = "select ID,PNT,RLV from AGFECR where ctp=? and PNT ='" & Params.iCompta.CaracterePointage & "' and RLV IS NOT NULL and RLV >=" & cPNT.agSqlValue
            Dim Adapter As New OleDb.OleDbDataAdapter(strSQL, Params.iUtilisateur.Base)
            Adapter.SelectCommand.Parameters.AddWithValue("@CTP", cCTP.agValue)
            Adapter.Fill(tableEC)
            If Not IsNothing(tableEC) Then cntr1 = tableEC.Rows.Count
        Catch ex As Exception
            cntr1 = 0
        End Try

        Try
            strSQL = "select ID,PNT,RLV from AGFBRO where ctp=? and PNT ='" & Params.iCompta.CaracterePointage & "' and RLV IS NOT NULL and RLV >=" & cPNT.agSqlValue
            Dim Adapter As New OleDb.OleDbDataAdapter(strSQL, Params.iUtilisateur.Base)
            Adapter.SelectCommand.Parameters.AddWithValue("@CTP", cCTP.agValue)
            Adapter.Fill(tableER)
            If Not IsNothing(tableER) Then cntr2 = tableER.Rows.Count
        Catch ex As Exception
            cntr2 = 0
        End Try

        If cntr2 = 0 And cntr1 = 0 Then
            MsgBox("Aucune écriture à dépointer !")
            Exit Sub
        Else
            captionLabel = "ATTENTION DEPOINTAGE D'ECRITURES"
            Dim ChoixUtilisateur As MsgBoxResult
            ChoixUtilisateur = MsgBox("Dépointage des écritures : " & vbCrLf & Format(cntr1, "0") & " Ecritures validées" & vbCrLf & Format(cntr2, "0") & " Ecritures non validées", MsgBoxStyle.OkCancel, captionLabel)
            If ChoixUtilisateur = MsgBoxResult.Ok Then
                For Each dr As DataRow In tableEC.Rows
                    strSQL = "update AGFECR set PNT = '', RLV = null where ID = " & dr(0)
                    Dim cmd As New OleDb.OleDbCommand(strSQL, Params.iUtilisateur.Base)
                    cmd.ExecuteNonQuery()
                Next
                For Each dr As DataRow In tableER.Rows
                    strSQL = "update AGFBRO set PNT = '', RLV=null where ID = " & dr(0)
                    Dim cmd As New OleDb.OleDbCommand(strSQL, Params.iUtilisateur.Base)
                    cmd.ExecuteNonQuery()
                Next

            End If
            tableEC = Nothing
            tableER = Nothing
            TimerRecherche.Enabled = True
            Exit Sub
        End If

    End Sub
End Class
