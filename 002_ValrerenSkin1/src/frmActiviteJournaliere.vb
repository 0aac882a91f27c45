' Shows one day's entries from the AGFBRO and AGFECR tables in a grid, in one of two modes fixed
' at construction: a medical activity journal or a daily turnover list. The displayed day is held
' in m_date. The year and month controls, the 31 day tabs and the previous/next buttons all change
' m_date and then call AfficherTableau, which reads the current base and any archive bases it
' needs, fills the grid and applies the column layout once. IsReady blocks re-entry: while it is
' False, the date event handlers return at once, so values that code sets on controls do not
' trigger another reload. Adding or modifying an entry opens frmSaisieActes and hides this form;
' DetailOK brings it back when the entry form signals completion. Deleting runs commands on the
' current base and then reloads.
Imports Valreren.Kernel

Public Class frmActiviteJournaliere
    Inherits modTooltipAide

    ''' <summary>
    ''' The mode sets the label, the visibility of the patient count, the title and help keyword,
    ''' the query filters and sort in AfficherTableau, and which report Impression opens.
    ''' </summary>
    Public Enum eMode
        JournalActiviteMedicale = 1
        ChiffreAffairesJournalier = 2
    End Enum

    ''' <summary>
    ''' IsReady is False until Load finishes and while AfficherTableau or a programmatic date change
    ''' runs. The month, year and tab handlers exit while it is False, so setting control values
    ''' from code does not reload the grid recursively.
    ''' </summary>
    Private IsReady As Boolean = False
    ''' <summary>
    ''' GridOK makes the column width and visibility setup run only on the first fill of the grid.
    ''' </summary>
    Private GridOK As Boolean = False
    Private m_date As Date
    ''' <summary>
    ''' The first and last day numbers of the displayed month are computed in AfficherTableau;
    ''' m_jourf bounds tab selection. For February 2023 they are 1 and 28. m_jourf is 0 before the
    ''' first load.
    ''' </summary>
    Private m_jourd, m_jourf As Integer

    Private m_mode As eMode

    ''' <summary>
    ''' m_idEC is the ID of the current row, 0 when there is none. m_ligneEC is its grid index, -1
    ''' when there is none. Both are used to select the row again after a reload or sort.
    ''' </summary>
    Private m_idEC As Integer = 0
    Private m_ligneEC As Integer = -1
    ''' <summary>
    ''' Holds one connection slot per archived exercise, in the order of ExercicesArchives, plus a
    ''' last slot at index Count for the user's current base. A slot stays Nothing when its archive
    ''' file is missing.
    ''' </summary>
    Private m_bases() As OleDb.OleDbConnection

    ''' <summary>
    ''' The mode chooses the label text and whether the patient count is shown, before Load runs.
    ''' </summary>
    Sub New(ByVal mode As eMode)
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        m_mode = mode
        If m_mode = eMode.JournalActiviteMedicale Then
            Me.lbECR.Text = Ressources.LireChaine("Lib00111", False)
            Me.lbPAT.Visible = True
            Me.nbrePAT.Visible = True
        Else
            Me.lbECR.Text = Ressources.LireChaine("Lib00112", False)
            Me.lbPAT.Visible = False
            Me.nbrePAT.Visible = False
        End If
    End Sub

#Region "Form"

    Private Sub frmActiviteJournaliere_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click

    End Sub
    ''' <summary>
    ''' Saves the column layout on close; the first fill of AfficherTableau loads it back through
    ''' ChargerParametrageColonnes.
    ''' </summary>
    Private Sub frmActiviteJournaliere_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        OutilsGrille.SauverParametrageColonnes(Me.dg, False, "")
    End Sub

    Private Sub frmActiviteJournaliere_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitialiserModele(Me.ToolTip1, Me.HelpProvider1, False, Me.TabControl1, Nothing)

        Call OutilsEcran.ChangerLook(Me, True, True, True)
        Call OutilsEcran.ChangerTaille(Me, True, False)
        Me.CancelButton = Me.CtrlExit1.btnExit

        If m_mode = eMode.JournalActiviteMedicale Then
            Call OutilsEcran.ChangerTitre(Me, "Titre00117", "")
            Me.HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine("Aide00028", False))
        Else
            Call OutilsEcran.ChangerTitre(Me, "Titre00118", "")
            Me.HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine("Aide00029", False))
        End If

        ' When the user number is 0, the start date is parsed from fixed day/month text combined
        ' with the current exercise year; otherwise it is today. Date.Parse and IsDate read this
        ' text with the current culture, as they do every day/month/year string the form builds.
        If Params.iUtilisateur.Numero = 0 Then
            m_date = Date.Parse("04/12/" & Params.iUtilisateur.ExerciceEC.ToString)
        Else
            m_date = Now()
        End If

        Me.CtrlAnnee1.agValue = m_date.Year
        Me.CtrlMois1.agValue = m_date.Month

        ' The tabs must exist before SelectedIndex is set below. IsReady is still False, so the
        ' SelectedIndexChanged raised there exits early. The first load happens only once IsReady
        ' becomes True.
        Call PreparerOnglets()
        Call OutilsGrille.InitialiserDataview(Me.dg, Me.ToolTip1, False)
        Me.dg.AutoGenerateColumns = False

        ' Must run before the first AfficherTableau, which indexes m_bases.
        PreparerBasesArchives()

        TabControl1.SelectedIndex = m_date.Day - 1

        Me.IsReady = True
        Call AfficherTableau()
    End Sub

#End Region

#Region "Bases"

    ''' <summary>
    ''' ReDim 0 To Count gives Count + 1 slots. For example, with 2 archives, indices 0 and 1 are
    ''' the archives and index 2 is the current base. Connections are created here but not opened.
    ''' Each connection string is the system prefix with the archive's valreren.mdb path appended.
    ''' </summary>
    Private Sub PreparerBasesArchives()
        Dim I As Integer
        Dim Fichier As String

        ReDim m_bases(0 To Params.iUtilisateur.ExercicesArchives.Count)
        For I = 0 To Params.iUtilisateur.ExercicesArchives.Count - 1
            Fichier = Params.iUtilisateur.DossierUtilisateur & "\" & Params.iUtilisateur.ExercicesArchives(I).ToString & "\valreren.mdb"
            If IO.File.Exists(Fichier) Then
                m_bases(I) = New OleDb.OleDbConnection(Params.iSysteme.Connexion & Fichier)
            End If
        Next

        m_bases(Params.iUtilisateur.ExercicesArchives.Count) = Params.iUtilisateur.Base
    End Sub

    ''' <summary>
    ''' Returns True for an empty slot or an already open connection. Otherwise it tries to open the
    ''' connection, reports the archive name in an error message on failure and returns False.
    ''' </summary>
    Private Function BaseArchiveOK(ByVal NoBase As Integer) As Boolean
        If IsNothing(m_bases(NoBase)) Then Return True

        If m_bases(NoBase).State = ConnectionState.Open Then Return True

        Try
            Call m_bases(NoBase).Open()
        Catch ex As Exception
            Call OutilsEcran.MessageErreur("MsgErreur", "", "", Ressources.LireChaine("Err00054", False).Replace("%1", Params.iUtilisateur.ExercicesArchives(NoBase)), Nothing, Nothing)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Closing raises FormClosing, which saves the column layout.
    ''' </summary>
    Private Sub CtrlExit1_Click() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

#End Region

#Region "Tooltip"
    ''' <summary>
    ''' Each child control has its own ToolTip, so the form's activation state is copied to every
    ''' one of them.
    ''' </summary>
    Private Sub frmActiviteJournaliere_TooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        Me.CtrlExit1.ToolTip1.Active = Etat
        Me.CtrlPreviewPrint1.ToolTip1.Active = Etat
        Me.CtrlAnnee1.ToolTip1.Active = Etat
        Me.CtrlMois1.ToolTip1.Active = Etat
        Me.CtrlPreviousNext1.ToolTip1.Active = Etat
        Me.CtrlTotaux1.ToolTip1.Active = Etat
        Me.CtrlAMS1.ToolTip1.Active = Etat
        Me.ToolTip1.Active = Etat
    End Sub

#End Region

#Region "Changement Taille"

    Private Sub frmActiviteJournaliere_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Positions are offsets from a design height of 484, and every control shifts by the same
        ' growth H. For example, a height of 584 gives H = 100, the buttons at top 500, the tab
        ' control at height 452 and the grid at height 420.
        Dim H As Integer = Me.Height - 484
        Me.CtrlExit1.Top = 400 + H
        Me.CtrlAMS1.Top = Me.CtrlExit1.Top
        Me.CtrlTotaux1.Top = Me.CtrlExit1.Top
        Me.CtrlPreviewPrint1.Top = Me.CtrlExit1.Top
        Me.TabControl1.Height = 352 + H
        Me.dg.Height = 320 + H
        Me.CtrlPreviousNext1.Top = Me.CtrlExit1.Top
    End Sub

#End Region

#Region "DATE"

    ''' <summary>
    ''' Keeps the day and year and replaces the month. If the day does not exist in the new month,
    ''' m_date steps back one day at a time until it does. For example, on 31 March, choosing month
    ''' 4 makes "31/4/…" invalid; the day becomes 30 and the date is 30 April.
    ''' </summary>
    Private Sub CtrlMois1_Change() Handles CtrlMois1.agChange
        Dim D1 As String
        If IsReady = False Then Exit Sub

        D1 = m_date.Day & "/" & Me.CtrlMois1.agValue & "/" & m_date.Year

        Do While IsDate(D1) = False
            m_date = m_date.AddDays(-1)
            D1 = m_date.Day & "/" & Me.CtrlMois1.agValue & "/" & m_date.Year
        Loop

        m_date = Date.Parse(D1)
        Call AfficherTableau()

    End Sub

    ''' <summary>
    ''' Always builds 31 tabs labelled "01" to "31"; DrawItem reads that text back as the day
    ''' number. Owner drawing lets DrawItem grey out days the month lacks and colour weekends.
    ''' </summary>
    Private Sub PreparerOnglets()

        With Me.TabControl1
            .DrawMode = TabDrawMode.OwnerDrawFixed
            .TabPages.Clear()
            Dim H As String
            Dim t As TabPage
            For I As Integer = 1 To 31
                H = Format(I, "00")
                t = New TabPage(H)
                t.ToolTipText = Ressources.LireChaine("TooltipTap1", False) & I
                .TabPages.Add(t)
                .ShowToolTips = Params.iEcran.ToolTips
            Next

        End With

    End Sub

    ''' <summary>
    ''' Returns the lowest m_bases index to read for date d. Any date on or after 1 January of the
    ''' current exercise needs only the current base (index Count). For an earlier date, the
    ''' downward loop leaves N at the smallest index whose archive year, read by Val, is at least
    ''' d.Year. For example, with archives 2019, 2020 and 2021 and d in 2020, N becomes 2 and then
    ''' 1, so bases 3, 2 and 1 are read. If no archive qualifies, N stays 0.
    ''' </summary>
    Private Function BaseArchiveMin(ByVal d As Date) As Integer
        Dim I As Integer
        Dim Annee As Integer
        Dim N As Integer

        N = 0

        If d >= New Date(Params.iUtilisateur.ExerciceEC, 1, 1) Then
            N = Params.iUtilisateur.ExercicesArchives.Count
        Else
            Annee = d.Year
            For I = Params.iUtilisateur.ExercicesArchives.Count - 1 To 0 Step -1
                If Val(Params.iUtilisateur.ExercicesArchives(I)) >= Annee Then N = I
            Next
        End If

        Return N
    End Function

    ''' <summary>
    ''' Reloads the whole grid for m_date. It syncs the year, month and tab, computes the month
    ''' bounds, appends rows from every needed base into one DataTable, converts it, binds it,
    ''' counts entries and patients, and applies the column layout on the first call.
    ''' </summary>
    Private Sub AfficherTableau()
        Dim Att As frmAttendre
        Dim Ado1 As OleDb.OleDbDataAdapter
        Dim Ado2 As OleDb.OleDbDataAdapter
        Dim dt As DataTable = New DataTable
        Dim rbMedicaux() As Integer
        Dim NbrePat As Integer
        Dim LIBprec As String
        Dim r As DataRow

        If IsReady = False Then Exit Sub

        Att = OutilsEcran.OuvrirFenetreAttente("", "Lib00078")
        ' Cleared before the year, month and tab are set below, so their change events return
        ' instead of calling this method again.
        IsReady = False

        Me.Text = OutilsEcran.AjouterDateAuTitre(Me.Text, m_date, Ressources.LireChaine("Delim_00117_00118", False))

        Me.CtrlAnnee1.agValue = m_date.Year
        Me.CtrlMois1.agValue = m_date.Month

        Me.TabControl1.SelectedIndex = m_date.Day - 1
        Me.TabControl1.Refresh()

        ' Format with "dd" yields text that is converted to Integer. m_jourd is always 1. m_jourf
        ' is the first day of the next month minus one day; for month 4 it is 30.
        m_jourd = Format(Date.Parse("01/" & Me.CtrlMois1.agValue & "/" & Me.CtrlAnnee1.agValue), "dd")
        m_jourf = Format(Date.Parse("01/" & Me.CtrlMois1.agValue & "/" & Me.CtrlAnnee1.agValue).AddMonths(1).AddDays(-1), "dd")

        Try
            Dim Bmax As Integer = Params.iUtilisateur.ExercicesArchives.Count
            Dim BaseMin As Integer = BaseArchiveMin(m_date)
            ' Reads from the current base down to BaseMin, so current rows precede archived rows
            ' in dt. Each Fill appends to the same table, which is why every query selects the
            ' same column list with GRP and V aliases. Fill opens a closed connection and closes
            ' it again afterwards.
            For NoBase As Integer = Bmax To BaseMin Step -1

                Dim Base As OleDb.OleDbConnection = m_bases(NoBase)
                If Not (IsNothing(Base)) Then
                    ' The V column marks a row's origin: empty for AGFBRO, the validation
                    ' character for AGFECR in the current base, and the archive character for
                    ' AGFECR in an archive. Grid handlers compare a cell with these characters. In
                    ' journal mode only type 'A' rows other than ACT 'REG' are read, and archives
                    ' contribute AGFECR rows only.
                    If m_mode = eMode.JournalActiviteMedicale Then
                        If NoBase = Params.iUtilisateur.ExercicesArchives.Count Then

                            Ado1 = New OleDb.OleDbDataAdapter( _
                            "select LIB,REF,TIE,ACT,COE,MTE,MON,AUT,CPT,RUB,CTP,RLV,PNT,ID,GRP,'' as V from AGFBRO where TYP = 'A' and ACT <> 'REG' and DAT = " _
                            & OutilsConv.Date2DateSQL(m_date) & " order by ID", Base)
                            Ado1.Fill(dt)

                            Ado2 = New OleDb.OleDbDataAdapter( _
                            "select LIB,REF,TIE,ACT,COE,MTE,MON,AUT,CPT,RUB,CTP,RLV,PNT,ID,FALSE as GRP,'" & _
                            Params.iCompta.CaractereValidation & _
                            "' as V from AGFECR where TYP = 'A' and ACT <> 'REG' and DAT = " _
                            & OutilsConv.Date2DateSQL(m_date) & " order by ID", Base)
                            Ado2.Fill(dt)
                        Else
                            Ado2 = New OleDb.OleDbDataAdapter( _
                            "select LIB,REF,TIE,ACT,COE,MTE,MON,AUT,CPT,RUB,CTP,RLV,PNT,ID,False as GRP,'" & Params.iCompta.CaractereArchivage & "' as V from AGFECR where TYP = 'A' and ACT <> 'REG' and DAT = " _
                            & OutilsConv.Date2DateSQL(m_date) & " order by ID", Base)
                            Ado2.Fill(dt)
                        End If
                    Else
                        ' Turnover mode drops TIE 'GRAP' and reads type 'R' as well as type 'A'.
                        ' The 'R' rows exclude the DefVirInterneApport account and RUB 70 and 71.
                        ' In the current base, AGFECR 'A' rows also exclude that account; archive
                        ' 'A' rows do not.
                        If NoBase = Params.iUtilisateur.ExercicesArchives.Count Then

                            Ado1 = New OleDb.OleDbDataAdapter( _
                            "select LIB,REF,TIE,ACT,COE,MTE,MON,AUT,CPT,RUB,CTP,RLV,PNT,ID,GRP,'' as V from AGFBRO where TYP = 'A' and TIE <> 'GRAP' and DAT = " _
                            & OutilsConv.Date2DateSQL(m_date) & " order by ID", Base)
                            Ado1.Fill(dt)

                            Ado1 = New OleDb.OleDbDataAdapter( _
                            "select LIB,REF,TIE,ACT,COE,MTE,MON,AUT,CPT,RUB,CTP,RLV,PNT,ID,GRP,'' as V from AGFBRO where TYP = 'R' and TIE <> 'GRAP' and DAT = " _
                            & OutilsConv.Date2DateSQL(m_date) & " and CPT <> '" & Params.iCompta.DefVirInterneApport & "' and RUB <> '70' and RUB <> '71' order by ID", Base)
                            Ado1.Fill(dt)

                            Ado2 = New OleDb.OleDbDataAdapter( _
                            "select LIB,REF,TIE,ACT,COE,MTE,MON,AUT,CPT,RUB,CTP,RLV,PNT,ID,FALSE as GRP,'" & _
                            Params.iCompta.CaractereValidation & _
                            "' as V from AGFECR where TYP = 'A' and TIE <> 'GRAP' and DAT = " _
                            & OutilsConv.Date2DateSQL(m_date) & " and CPT <> '" & Params.iCompta.DefVirInterneApport & "' order by ID", Base)
                            Ado2.Fill(dt)

                            Ado2 = New OleDb.OleDbDataAdapter( _
                            "select LIB,REF,TIE,ACT,COE,MTE,MON,AUT,CPT,RUB,CTP,RLV,PNT,ID,FALSE as GRP,'" & _
                            Params.iCompta.CaractereValidation & _
                            "' as V from AGFECR where TYP = 'R' and TIE <> 'GRAP' and DAT = " _
                            & OutilsConv.Date2DateSQL(m_date) & " and CPT <> '" & Params.iCompta.DefVirInterneApport & "' and RUB <> '70' and RUB <> '71' order by ID", Base)
                            Ado2.Fill(dt)

                        Else
                            Ado2 = New OleDb.OleDbDataAdapter( _
                            "select LIB,REF,TIE,ACT,COE,MTE,MON,AUT,CPT,RUB,CTP,RLV,PNT,ID,False as GRP,'" & Params.iCompta.CaractereArchivage & "' as V from AGFECR where TYP = 'A' and TIE <> 'GRAP' and DAT = " _
                            & OutilsConv.Date2DateSQL(m_date) & " order by ID", Base)
                            Ado2.Fill(dt)

                            Ado2 = New OleDb.OleDbDataAdapter( _
                            "select LIB,REF,TIE,ACT,COE,MTE,MON,AUT,CPT,RUB,CTP,RLV,PNT,ID,False as GRP,'" & Params.iCompta.CaractereArchivage & "' as V from AGFECR where TYP = 'R' and TIE <> 'GRAP' and DAT = " _
                            & OutilsConv.Date2DateSQL(m_date) & " and CPT <> '" & Params.iCompta.DefVirInterneApport & "' and RUB <> '70' and RUB <> '71' order by ID", Base)
                            Ado2.Fill(dt)
                        End If

                    End If
                End If
            Next

        Catch ex As Exception
            ' A failing query is reported, but the rows already read are still shown.
            Call Outils.AfficherException(ex, "", "")
        End Try


        Call OutilsBD.NumeroterLignes(dt)
        rbMedicaux = New Integer() {5, 7}
        Call OutilsBD.ConvertirEnEuros(dt, 6, rbMedicaux)

        ' Journal mode keeps the read order (bases from newest, AGFBRO before AGFECR, then ID).
        ' Turnover mode sorts the view by CTP and then ID.
        If m_mode = eMode.JournalActiviteMedicale Then
        Else
            dt.DefaultView.Sort = "CTP,ID"
        End If

        dg.DataSource = dt
        Call ActualiserBoutons()

        ' Counts changes of LIB between consecutive rows in table order, not view order. For
        ' example, LIB values A, A, B, A give 3.
        NbrePat = 0
        LIBprec = ""
        If m_mode = eMode.JournalActiviteMedicale Then
            For Each r In dt.Rows
                If (r.Item("LIB") <> LIBprec) Then NbrePat = NbrePat + 1
                LIBprec = r.Item("LIB")
            Next
        End If

        Me.nbreECR.Text = dg.RowCount.ToString
        Application.DoEvents()

        Me.nbrePAT.Text = NbrePat.ToString

        Me.ActiveControl = Me.dg
        ' On the first fill only, the width of each hidden optional column is added to column 1 so
        ' the total width is kept. For example, hiding columns 2 and 5 adds 55 + 35 = 90, which
        ' makes column 1 264 wide.
        If Me.GridOK = False Then
            GridOK = True
            Dim Largeurs() As Integer = New Integer() {22, 174, 55, 45, 53, 35, 79, 14, 52, 44, 23, 17, 15, 23, 92, 100, 100}
            Dim NbreColonnes As Integer = Largeurs.Length
            Dim LargeurMasquee As Integer = 0
            If Not Params.iCompta.SaisieRef Then
                Me.dg.Columns(2).Visible = False
                LargeurMasquee = LargeurMasquee + Largeurs(2)
                NbreColonnes = NbreColonnes - 1
            End If
            If Not Params.iCompta.SaisieCoeff Then
                Me.dg.Columns(5).Visible = False
                LargeurMasquee = LargeurMasquee + Largeurs(5)
                NbreColonnes = NbreColonnes - 1
            End If
            If Not Params.iCompta.SaisieDontAutre Then
                Me.dg.Columns(8).Visible = False
                LargeurMasquee = LargeurMasquee + Largeurs(8)
                NbreColonnes = NbreColonnes - 1
            End If
            Largeurs(1) += LargeurMasquee
            Call OutilsGrille.ChargerParametrageColonnes(Me.dg, Largeurs, "")
        End If

        Call OutilsEcran.FermerFenetreAttente(Att)
        Call OutilsGrille.AfficherColonneTriee(Me.dg, -1, False)

        ' Set again only at the end, so the handlers run again after the grid is fully built.
        Me.IsReady = True

    End Sub

    ''' <summary>
    ''' Same rule as the month change, applied to the year. For example, on 29 February 2024,
    ''' choosing 2023 makes "29/2/2023" invalid; m_date steps to the 28th and the date becomes 28
    ''' February 2023.
    ''' </summary>
    Private Sub CtrlAnnee1_Change() Handles CtrlAnnee1.agChange
        Dim D1 As String
        If IsReady = False Then Exit Sub

        D1 = m_date.Day & "/" & m_date.Month & "/" & CtrlAnnee1.agValue

        Do While IsDate(D1) = False
            m_date = m_date.AddDays(-1)
            D1 = m_date.Day & "/" & m_date.Month & "/" & CtrlAnnee1.agValue
        Loop

        m_date = Date.Parse(D1)
        Call AfficherTableau()

    End Sub

    ''' <summary>
    ''' Text colour comes from the day number of the tab in the displayed month: grey when the day
    ''' does not exist, red on Saturday or Sunday, black otherwise. The selected tab is drawn bold.
    ''' For example, tab "30" is grey in February.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem

        Dim T As TabControl = CType(sender, TabControl)
        Dim s As String = T.TabPages(e.Index).Text
        Dim rect As New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)

        Dim stringF As New StringFormat
        stringF.Alignment = StringAlignment.Center
        stringF.LineAlignment = StringAlignment.Center

        Dim fc As Font
        Dim b As Brush

        Dim D As String = s & "/" & Me.CtrlMois1.agValue & "/" & Me.CtrlAnnee1.agValue
        If IsDate(D) = False Then
            b = Brushes.Gray
        Else
            ' Reached only when the text parsed as a date, so this constructor gets a day that
            ' exists.
            Dim D2 As Date = New Date(CInt(Me.CtrlAnnee1.agValue), Me.CtrlMois1.agValue, CInt(s))

            If D2.DayOfWeek = DayOfWeek.Saturday Or D2.DayOfWeek = DayOfWeek.Sunday Then
                b = Brushes.Red
            Else
                b = Brushes.Black
            End If
        End If

        If (e.State = DrawItemState.Selected) Then
            fc = New Font(e.Font, FontStyle.Bold)
        Else
            fc = New Font(e.Font, FontStyle.Regular)
        End If
        e.Graphics.DrawString(s, fc, b, rect, stringF)
        fc.Dispose()
        stringF.Dispose()

    End Sub

    ''' <summary>
    ''' Tab 31 always exists. Picking a day past the month end puts the tab back to the current
    ''' day. IsReady is False during that so the nested event exits. Example: in
    ''' April, index 30 is above 29, so the tab reverts.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        If IsReady = False Then Exit Sub
        If m_jourf <= 0 Then Exit Sub

        Me.IsReady = False
        If Me.TabControl1.SelectedIndex > m_jourf - 1 Then
            Me.TabControl1.SelectedIndex = m_date.Day - 1
        End If
        Me.IsReady = True

        ' After the revert above, the index normally names a real day; if it does not, m_date
        ' falls back to the month's last day.
        If IsDate(TabControl1.SelectedIndex + 1 & "/" & Me.CtrlMois1.agValue & "/" & Me.CtrlAnnee1.agValue) Then
            m_date = Date.Parse(TabControl1.SelectedIndex + 1 & "/" & Me.CtrlMois1.agValue & "/" & Me.CtrlAnnee1.agValue)
        Else
            m_date = Date.Parse(m_jourf & "/" & Me.CtrlMois1.agValue & "/" & Me.CtrlAnnee1.agValue)
        End If

        Call AfficherTableau()

    End Sub

    ''' <summary>
    ''' Steps back one day but never below the year control's minimum. AfficherTableau then moves
    ''' the year, month and tab to follow m_date when the step crosses a month or year.
    ''' </summary>
    Private Sub CtrlPreviousNext1_ClickPrevious() Handles CtrlPreviousNext1.agClickPrevious
        Me.IsReady = False
        m_date = m_date.AddDays(-1)
        If m_date < Me.CtrlAnnee1.agDateMinimum Then m_date = Me.CtrlAnnee1.agDateMinimum
        Me.IsReady = True
        Call AfficherTableau()
    End Sub

    ''' <summary>
    ''' Steps forward one day, clamped to the year control's maximum date.
    ''' </summary>
    Private Sub CtrlPreviousNext1_ClickNext() Handles CtrlPreviousNext1.agClickNext
        Me.IsReady = False
        m_date = m_date.AddDays(1)
        If m_date > Me.CtrlAnnee1.agDateMaximum Then m_date = Me.CtrlAnnee1.agDateMaximum
        Me.IsReady = True
        Call AfficherTableau()
    End Sub

#End Region

#Region "Totaux"

    ''' <summary>
    ''' The title is the mode's resource text plus the long date ("D" format), in upper case when
    ''' that display option is on. The grid's DataTable is passed as the data.
    ''' </summary>
    Private Sub CtrlTotaux1_Tclick() Handles CtrlTotaux1.agTclick
        Dim Titre As String = ""
        Dim D As String
        Dim frm As frmTotaux

        If m_mode = eMode.JournalActiviteMedicale Then
            Titre = Ressources.LireChaine("Titre00119", False)
        Else
            Titre = Ressources.LireChaine("Titre00120", False)
        End If
        D = Format(Me.m_date, "D")
        If Params.iEcran.TitresMajuscules Then D = D.ToUpper
        Titre &= " " & D
        frm = New frmTotaux(Titre, 3, 2, dg.DataSource, "")
        frm.ShowDialog()
        frm.Dispose()
    End Sub

#End Region

#Region "Grille"

    ''' <summary>
    ''' The ID-column cell (index 13) is shown green. Cells 5, 6 and 8 turn red, including when
    ''' selected, when their value is negative.
    ''' </summary>
    Private Sub dg_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dg.CellFormatting
        If e.ColumnIndex = 13 Then
            e.CellStyle.ForeColor = Color.Green
        End If
        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 8 Then
            If dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value < 0 Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If
        End If
    End Sub

    ''' <summary>
    ''' The selected row is recorded first so DetailOK can restore it. Ctrl+PageUp and Ctrl+PageDown
    ''' change the day. Ctrl+Enter modifies the selected row. Plain Enter adds an entry when modify
    ''' is enabled and suppresses the key, so the grid does not move down a row.
    ''' </summary>
    Private Sub dg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown

        If Me.dg.SelectedRows.Count > 0 Then
            Me.m_ligneEC = Me.dg.SelectedRows(0).Index
        Else
            Me.m_ligneEC = -1
        End If

        If e.Control Then
            If e.KeyCode = Keys.PageUp Then
                CtrlPreviousNext1_ClickPrevious()
            ElseIf e.KeyCode = Keys.PageDown Then
                CtrlPreviousNext1_ClickNext()
            ElseIf e.KeyCode = Keys.Enter And Me.dg.SelectedRows.Count > 0 And Me.CtrlAMS1.agMactif Then
                Call CtrlAMS1_Mclick()
            End If
        Else
            If e.KeyCode = Keys.Enter And Me.CtrlAMS1.agMactif Then
                CtrlAMS1_Aclick()
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

#End Region

#Region "Ajouter"
    ''' <summary>
    ''' ID 0 opens the entry form empty for the current day. This form is hidden until
    ''' agSaisieTerminee calls DetailOK.
    ''' </summary>
    Private Sub CtrlAMS1_Aclick() Handles CtrlAMS1.agAclick
        Dim frm As frmSaisieActes = New frmSaisieActes(Me.m_date, 0, -1)
        frm.MdiParent = Me.MdiParent
        Me.Visible = False
        AddHandler frm.agSaisieTerminee, AddressOf DetailOK
        frm.Show()
    End Sub
#End Region

#Region "Modifier"
    ''' <summary>
    ''' Stores the row index and ID before opening the entry form on that ID, so DetailOK can find
    ''' the row again.
    ''' </summary>
    Private Sub CtrlAMS1_Mclick() Handles CtrlAMS1.agMclick

        If Me.dg.SelectedRows.Count = 0 Then Exit Sub

        Me.m_ligneEC = Me.dg.SelectedRows(0).Index
        Me.m_idEC = OutilsGrille.IDselectionne(Me.dg, "ID")

        Dim frm As frmSaisieActes = New frmSaisieActes(Me.m_date, Me.m_idEC, -1)
        frm.MdiParent = Me.MdiParent
        Me.Visible = False
        AddHandler frm.agSaisieTerminee, AddressOf DetailOK
        frm.Show()

    End Sub

    ''' <summary>
    ''' With a non-zero ID, it reads that entry's date from AGFBRO, reloads that day and reapplies
    ''' the previous sort column and direction. m_idEC is 0 during the sort, so dg_Sorted selects
    ''' nothing; the returned ID is then selected. With 0, it only selects the old row index again
    ''' if it still exists.
    ''' </summary>
    Private Sub DetailOK(ByVal DernierIdModifie As Integer)
        Dim NumCol As Integer
        Dim OrdreTri As System.Windows.Forms.SortOrder
        Me.Visible = True

        Me.dg.ClearSelection()
        If DernierIdModifie <> 0 Then
            Me.m_date = OutilsBD.LireElement("select dat from AGFBRO where id = " & DernierIdModifie, Params.iUtilisateur.Base, Nothing)
            If dg.SortedColumn Is Nothing Then
                NumCol = -1
            Else
                NumCol = dg.SortedColumn.Index
            End If
            OrdreTri = dg.SortOrder
            Call AfficherTableau()
            If NumCol <> -1 Then
                m_idEC = 0
                If OrdreTri = Windows.Forms.SortOrder.Ascending Then
                    dg.Sort(dg.Columns(NumCol), System.ComponentModel.ListSortDirection.Ascending)
                Else
                    dg.Sort(dg.Columns(NumCol), System.ComponentModel.ListSortDirection.Descending)
                End If
            End If
            m_idEC = DernierIdModifie
            OutilsGrille.SelectionnerID(Me.dg, m_idEC, "ID")
            Me.ActiveControl = Me.dg
        Else
            If m_ligneEC >= 0 Then
                If Me.dg.Rows.Count > m_ligneEC Then Me.dg.Rows(m_ligneEC).Selected = True
            End If
            Me.ActiveControl = Me.dg
        End If
    End Sub
#End Region

#Region "Supprimer"
    ''' <summary>
    ''' Deletes the one selected row after confirmation. A row counts as a group when column 3 reads
    ''' GRAP or column 16 is true. For a group, if AGFECR holds 'REG' rows with the same REF,
    ''' SoldeVireZero stays False; otherwise the user is asked. A non-empty column 12 takes priority
    ''' in choosing the confirmation text.
    ''' </summary>
    Private Sub CtrlAMS1_agSclick() Handles CtrlAMS1.agSclick

        Dim Grouper As Boolean = False
        Dim RefGroupe As String = ""
        Dim NbrePart As Integer = 0
        Dim SoldeVireZero As Boolean = False
        Dim R1 As String = ""

        Call OutilsGrille.GarderUneSeuleLigneSelectionnee(Me.dg)

        If Me.dg.SelectedRows.Count = 0 Then Exit Sub

        Me.m_ligneEC = Me.dg.SelectedRows(0).Index
        Me.m_idEC = OutilsGrille.IDselectionne(Me.dg, "ID")

        Dim GrpTie As String = dg.Rows(Me.m_ligneEC).Cells(1).Value
        Grouper = Me.dg.Rows(Me.m_ligneEC).Cells(3).Value.ToString.Trim = "GRAP" Or Me.dg.Rows(Me.m_ligneEC).Cells(16).Value

        'c'est un groupe, aprés élimination de l'ambigüité, controler si c'est un groupe de régelements

        If Grouper Then

            RefGroupe = Trim(Me.dg.Rows(Me.m_ligneEC).Cells(2).Value)
            ' Single quotes in REF are doubled so the value stays a single SQL literal.
            NbrePart = OutilsBD.CompterElements("SELECT ID FROM(agfecr) WHERE (ACT = 'REG') AND (REF = '" & RefGroupe.Replace("'", "''") & "')", Params.iUtilisateur.Base)

            If NbrePart > 0 Then
                SoldeVireZero = False
            Else
                R1 = Ressources.LireChaine("Msg000048", False)
                R1 = R1.Replace("%1", RefGroupe)
                SoldeVireZero = OutilsEcran.Confirmer("", "Titre00065", R1, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes
            End If
        End If


        Dim R As String = ""
        If Me.dg.Rows(Me.m_ligneEC).Cells(12).Value <> "" Then
            R = Ressources.LireChaine("Msg000018", False)
        ElseIf Grouper And SoldeVireZero Then
            R = Ressources.LireChaine("Msg000049", False)
            R = R.Replace("%1", RefGroupe)
        ElseIf Grouper And Not SoldeVireZero Then
            R = Ressources.LireChaine("Msg000050", False)
            R = R.Replace("%1", RefGroupe)
        Else
            R = Ressources.LireChaine("Msg000006", False)
            R = R.Replace("%1", GrpTie)
        End If

        If OutilsEcran.Confirmer("", "Titre00008", R, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
            Try
                ' A group with confirmed removal deletes the GRAP rows of AGFECR and the grouped
                ' AGFBRO rows sharing the REF. Every other row deletes only the row with that ID,
                ' from AGFECR when it is validated, from AGFBRO otherwise.
                If Grouper And SoldeVireZero Then
                    Dim Cmd As New OleDb.OleDbCommand("delete from agfecr where TIE = 'GRAP' and REF = ?", Params.iUtilisateur.Base)
                    Cmd.Parameters.AddWithValue("@REF", RefGroupe)
                    Call Cmd.ExecuteNonQuery()
                    Dim Cmd1 As New OleDb.OleDbCommand("delete from agfbro where GRP = True and REF = ?", Params.iUtilisateur.Base)
                    Cmd1.Parameters.AddWithValue("@REF", RefGroupe)
                    Call Cmd1.ExecuteNonQuery()
                ElseIf Trim(Me.dg.Rows(Me.m_ligneEC).Cells(13).Value) = "" Then
                    Dim Cmd As New OleDb.OleDbCommand("delete from AGFBRO where ID = " & Me.m_idEC, Params.iUtilisateur.Base)
                    Call Cmd.ExecuteNonQuery()
                Else
                    Dim Cmd As New OleDb.OleDbCommand("delete from AGFECR where ID = ?", Params.iUtilisateur.Base)
                    Cmd.Parameters.AddWithValue("@ID", Me.m_idEC)
                    Call Cmd.ExecuteNonQuery()
                End If
            Catch ex As Exception
                Call Outils.AfficherException(ex, "", "")
            End Try

            ' After the reload, the same index is selected, or the last row if the list got
            ' shorter. For example, deleting index 4 of 5 rows leaves 4 rows, so index 3 is
            ' selected.
            Call AfficherTableau()
            Me.m_idEC = 0

            If Me.dg.Rows.Count > 0 Then
                If Me.m_ligneEC <= (Me.dg.Rows.Count - 1) Then
                    Me.dg.ClearSelection()
                    Me.dg.Rows(Me.m_ligneEC).Selected = True
                Else
                    Me.m_ligneEC = Me.dg.Rows.Count - 1
                    Me.dg.ClearSelection()
                    Me.dg.Rows(Me.m_ligneEC).Selected = True
                End If
            Else
                Me.m_ligneEC = -1
            End If

            Me.ActiveControl = Me.dg

        End If
    End Sub
#End Region


#Region "Trier"

    ''' <summary>
    ''' Redraws the sort indicator and selects the current ID again, so the selection follows the
    ''' row after sorting.
    ''' </summary>
    Private Sub dg_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.Sorted
        OutilsGrille.AfficherColonneTriee(dg, -1, False)
        If m_idEC > 0 Then OutilsGrille.SelectionnerID(dg, m_idEC, "ID")
    End Sub

#End Region

#Region "SourisClick"

    ''' <summary>
    ''' On a header click the row index is -1 and Sys and Tie stay "X", so modify and delete are
    ''' both disabled. A left click enables modify only for rows with an empty marker; delete is
    ''' also enabled for validation-marked GRAP rows. A right click on an archived or validated row
    ''' shows a message; any other row opens the entry form with a field index O taken from the
    ''' clicked column.
    ''' </summary>
    Private Sub dg_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dg.CellMouseClick
        Dim Sys As String = "X"
        Dim Tie As String = "X"

        If e.RowIndex <> -1 Then
            m_idEC = OutilsGrille.IDselectionne(Me.dg, "ID")
            Sys = dg.Rows(e.RowIndex).Cells(13).Value
            Tie = dg.Rows(e.RowIndex).Cells(3).Value
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.CtrlAMS1.agMactif = (Sys.Trim = "")
            Me.CtrlAMS1.agSactif = (Sys.Trim = "") Or ((Sys.Trim = Params.iCompta.CaractereValidation) And (Tie.Trim = "GRAP"))
        End If

        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex > -1 Then
            If Sys = Params.iCompta.CaractereArchivage Then
                Call OutilsEcran.MessageInformation("Titre00022", "Msg000015", "", "")
                Exit Sub
            End If

            If Sys = Params.iCompta.CaractereValidation Then
                Call OutilsEcran.MessageInformation("Titre00022", "Msg000047", "", "")
                Exit Sub
            End If

            Me.dg.ClearSelection()
            Me.dg.Rows(e.RowIndex).Selected = True
            Me.m_ligneEC = e.RowIndex
            m_idEC = OutilsGrille.IDselectionne(Me.dg, "ID")
            Dim O As Integer = 0

            ' Columns map to entry-form fields; columns 6 and 7 both give 5, and columns 9 and 10
            ' both give 8. Columns not listed leave O at 0.
            Select Case e.ColumnIndex
                Case 1 : O = 0
                Case 2 : O = 1
                Case 3 : O = 2
                Case 4 : O = 3
                Case 5 : O = 4
                Case 6 : O = 5
                Case 7 : O = 5
                Case 8 : O = 7
                Case 9 : O = 8
                Case 10 : O = 8
                Case 11 : O = 10
            End Select

            Dim frm As frmSaisieActes = New frmSaisieActes(Me.m_date, Me.m_idEC, O)
            frm.MdiParent = Me.MdiParent
            Me.Visible = False
            AddHandler frm.agSaisieTerminee, AddressOf DetailOK
            frm.Show()

        End If

    End Sub

#End Region

#Region "KeyUp"

    ''' <summary>
    ''' Updates m_idEC after keyboard navigation so sorting and reloads keep the row.
    ''' </summary>
    Private Sub dg_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyUp
        m_idEC = OutilsGrille.IDselectionne(Me.dg, "ID")
    End Sub

    Private Sub frmActiviteJournaliere_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' When the grid has focus, its own KeyDown handles keys, so the shared handler is skipped.
        If Me.ActiveControl.Name.ToLower = "dg" Then Exit Sub
        Call OutilsEcran.TraiterKeyDown(sender, e)

    End Sub

    Private Sub frmActiviteJournaliere_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Call OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

#End Region

#Region "MAJ boutons AMS"

    Private Sub dg_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.SelectionChanged
        ActualiserBoutons()
    End Sub

    ''' <summary>
    ''' Uses the same enable rule as a left click, but reads cells only when exactly one row is
    ''' selected; otherwise the "X" defaults disable both buttons. Totals are enabled when the grid
    ''' has rows.
    ''' </summary>
    Private Sub ActualiserBoutons()
        Dim Sys As String = "X"
        Dim Tie As String = "X"

        If dg.SelectedRows.Count = 1 Then
            Sys = dg.Rows(dg.SelectedRows(0).Index).Cells(13).Value
            Tie = dg.Rows(dg.SelectedRows(0).Index).Cells(3).Value
        End If
        Me.CtrlAMS1.agMactif = (Sys.Trim = "")
        Me.CtrlAMS1.agSactif = (Sys.Trim = "") Or ((Sys.Trim = Params.iCompta.CaractereValidation) And (Tie.Trim = "GRAP"))

        Me.CtrlTotaux1.agTactif = dg.RowCount <> 0

    End Sub

#End Region

#Region "Impression"

    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        Call Impression(True)
    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        Call Impression(False)
    End Sub

    Private Sub Impression(ByVal ApercuSeulement As Boolean)
        ' The same method serves preview and print; the flag picks the report mode.
        Dim Imprimante As OutilsReport.eModeImpression = IIf(ApercuSeulement, OutilsReport.eModeImpression.Apercu, OutilsReport.eModeImpression.Impression)

        Try
            ' The view's sort is passed to the report but dropped when it mentions SYSNUM. The
            ' report covers m_date to m_date, one day, and opens only when NoRecord is False; it
            ' is disposed in both cases.
            Dim Tri As String = CType(dg.DataSource, DataTable).DefaultView.Sort
            If InStr(Tri, "SYSNUM") <> 0 Then Tri = ""
            If m_mode = eMode.JournalActiviteMedicale Then
                Dim frm As New Valreren.Report.frmEditionJournalActiviteMedicale(Imprimante, Me, Me.m_date, Me.m_date, False, Tri)
                If frm.NoRecord = False Then frm.ShowDialog()
                frm.Dispose()
            Else
                Dim frm As New Valreren.Report.frmEditionCAJournalier(Imprimante, Me, Me.m_date, Me.m_date, False, Tri)
                If frm.NoRecord = False Then frm.ShowDialog()
                frm.Dispose()
            End If
        Catch ex As Exception
            Call Outils.AfficherException(ex, "", "")
        End Try

    End Sub


    Private Sub PrevisualiserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrevisualiserToolStripMenuItem.Click
        Impression(True)
    End Sub

    Private Sub Previsualiser2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Previsualiser2ToolStripMenuItem.Click
        Impression(True)
    End Sub

    Private Sub ImprimerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimerToolStripMenuItem.Click
        Impression(False)
    End Sub

    Private Sub Imprimer2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Imprimer2ToolStripMenuItem.Click
        Impression(False)
    End Sub


    ''' <summary>
    ''' Cancelling every Opening keeps this context menu from appearing.
    ''' </summary>
    Private Sub RaccourcisImpression_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles RaccourcisImpression.Opening
        e.Cancel = True
    End Sub

#End Region

End Class
