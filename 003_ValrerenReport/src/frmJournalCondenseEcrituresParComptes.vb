' Builds a condensed journal of treasury-account entries and shows it in a local ReportViewer, or
' prints it when opened in print mode. The constructor stores the options and fills the data table
' behind a wait window, before the form loads. Load then sets the report parameters and refreshes
' the viewer. Rendering is blocked until Load has finished. When rendering completes, the form
' either closes because no rows were found or starts the timer that opens the print dialog.
Imports Valreren.Kernel

Public Class frmJournalCondenseEcrituresParComptes
    Private m_ModeImpression As OutilsReport.eModeImpression
    Private m_Pointage As OutilsCompta.ePointage
    Private m_Ecritures As OutilsCompta.eEcritures
    ''' <summary>
    ''' Set to True only at the end of Load setup. RenderingBegin cancels any render requested
    ''' before then, so the report never renders without its parameters.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    Private m_DateDebut As Date
    Private m_DateFin As Date
    Private m_DatePointage As Date
    ''' <summary>
    ''' Each account code produces one "?" placeholder in the SQL and one matching parameter, added
    ''' in the same order.
    ''' </summary>
    Private m_ComptesTresorerie() As String
    Private m_AvecCumulsJournaliers As Boolean = False
    ''' <summary>
    ''' Set by ChargementDonnees when both queries return nothing. RenderingComplete then closes the
    ''' form instead of printing.
    ''' </summary>
    Public NoRecord As Boolean = False

    ''' <summary>
    ''' Data is loaded here, before Load runs, so the data source is already attached when the
    ''' parameters are set. DatePointage is only used for the NonPointees filter and its title.
    ''' </summary>
    Public Sub New(ByVal CallingForm As Form, ByVal ModeImpression As OutilsReport.eModeImpression, ByVal Ecritures As OutilsCompta.eEcritures, ByVal Datedebut As Date, ByVal DateFin As Date, ByVal ComptesTresorerie() As String, ByVal Pointage As Valreren.Kernel.OutilsCompta.ePointage, ByVal AvecCumulsJournaliers As Boolean, Optional ByVal DatePointage As Date = Nothing)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_Ecritures = Ecritures
        m_DateDebut = Datedebut
        m_DateFin = DateFin
        m_Pointage = Pointage
        m_DatePointage = DatePointage
        m_ComptesTresorerie = ComptesTresorerie
        m_AvecCumulsJournaliers = AvecCumulsJournaliers


        Dim FormAttente As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(FormAttente)

    End Sub

    Private Sub frmJournalCondenseEcrituresParComptes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Rendering is stopped first so the viewer settings are saved from an idle viewer.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)

    End Sub

    Private Sub rptTableNomsPatients_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Button1

        InitialiserReportViewer()
        ' The flag must be set before RefreshReport, otherwise RenderingBegin would cancel this
        ' render.
        m_IsLoaded = True

        ReportViewer1.RefreshReport()

    End Sub


    Private Sub InitialiserReportViewer()

        ' The array holds eight parameters; this method sets slots 3 to 7.
        Dim Parametres(7) As Microsoft.Reporting.WinForms.ReportParameter

        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(Parametres)

        Dim Titre As String = ""
        ' The title is the entry-kind text, then " - ", then the pointing-filter text. Any value
        ' not listed leaves its part empty.
        Select Case m_Ecritures
            Case OutilsCompta.eEcritures.EcrituresValidees
                Titre = Ressources.LireChaine("rptValidation1", False)
            Case OutilsCompta.eEcritures.Toutes
                Titre = Ressources.LireChaine("rptValidation2", False)
            Case OutilsCompta.eEcritures.Brouillard
                Titre = Ressources.LireChaine("rptValidation3", False)
            Case Else

        End Select

        Titre += " - "

        Select Case m_Pointage
            Case OutilsCompta.ePointage.Pointees
                Titre &= Ressources.LireChaine("rptPointage1", False)
            Case OutilsCompta.ePointage.NonPointees
                Titre &= Ressources.LireChaine("rptPointage2", False) & m_DatePointage.ToShortDateString
            Case OutilsCompta.ePointage.Toutes
                Titre &= Ressources.LireChaine("rptPointage3", False)
            Case Else

        End Select

        Dim Libtotal As String = ""
        ' With codes "512" and "530" the label becomes "TOTAUX 512 + 530". An empty array leaves
        ' it as "".
        For Each Element In m_ComptesTresorerie
            If Libtotal = "" Then
                Libtotal = "TOTAUX " & Element
            Else
                Libtotal += " + " & Element
            End If
        Next
        Parametres(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE1", "Période du " & m_DateDebut.ToShortDateString & " au " & m_DateFin.ToShortDateString & " - Comptabilité tenue en Euros")
        Parametres(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", Titre)
        Parametres(5) = New Microsoft.Reporting.WinForms.ReportParameter("LIBTOTAL", Libtotal)
        If m_Ecritures = OutilsCompta.eEcritures.EcrituresValidees Then
            Parametres(6) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE0", Ressources.LireChaine("rptTitre00004", False))
        Else
            Parametres(6) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE0", Ressources.LireChaine("rptTitre00003", False))
        End If

        ' CStr turns the Boolean into "True" or "False" for the report.
        Parametres(7) = New Microsoft.Reporting.WinForms.ReportParameter("AVECDETAILJOUR", CStr(m_AvecCumulsJournaliers))

        ReportViewer1.LocalReport.SetParameters(Parametres)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ReportViewer1.CancelRendering(-1)
        Me.Close()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Only print mode acts on the timer. The timer is disabled before the dialog so it cannot
        ' fire again while the dialog is open, and the form closes once printing is handled.
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                Timer1.Enabled = False
                ReportViewer1.PrintDialog()
                Me.Close()
            Catch ex As InvalidOperationException
                ' The viewer throws this while it is still rendering; the next tick tries again.
                Timer1.Enabled = True
            Catch ex As Exception
                Outils.AfficherException(ex, "", "")
                Me.Close()
            End Try

        End If
    End Sub

    Private Sub ReportViewer1_RenderingBegin(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Cancels any rendering requested before Load has finished its setup.
        e.Cancel = Not (m_IsLoaded)
    End Sub

    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' When there are no rows, the form closes here, so the timer is never started and nothing
        ' is printed.
        If NoRecord Then
            Me.Close()
            Exit Sub
        End If
        If m_IsLoaded = True Then
            Timer1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Merges draft and validated entries for the chosen accounts and period. It converts franc
    ''' amounts, splits each amount into outflow, inflow and signed total, and computes running
    ''' balances per account in sorted order. The result becomes the report's data source.
    ''' </summary>
    Private Sub ChargementDonnees()

        Dim Table As New DataTable
        Dim da As OleDb.OleDbDataAdapter
        'Grille Brouillard
        Dim Criteres As String = ""
        ' Two codes give " and (CTP = ? or CTP = ?)". OleDb binds parameters by position, so the
        ' "@CTP" names are not used for matching and only their order counts.
        For Each Element In m_ComptesTresorerie
            If Criteres = "" Then
                Criteres &= " and (CTP = ?"
            Else
                Criteres &= " or CTP = ?"
            End If
        Next
        Criteres &= ")"

        Dim CriteresPointage As String = ""
        If m_Pointage = Valreren.Kernel.OutilsCompta.ePointage.Pointees Then
            CriteresPointage = " and PNT = '#'"
        ElseIf m_Pointage = Valreren.Kernel.OutilsCompta.ePointage.NonPointees Then
            ' Counts as unpointed any row without the "#" mark, or a marked row whose RLV date is
            ' after the pointing date. Such a row was still open on that date.
            CriteresPointage = " and (PNT <> '#' or (PNT = '#' and RLV > " & Valreren.Kernel.OutilsConv.Date2DateSQL(m_DatePointage) & "))"
        Else

        End If
        ' Draft rows are loaded first. The BROUILLARD column is added after this fill, so only
        ' these rows are marked True and validated rows added later keep no value there.
        If m_Ecritures = OutilsCompta.eEcritures.Brouillard Or m_Ecritures = Kernel.OutilsCompta.eEcritures.Toutes Then
            da = New OleDb.OleDbDataAdapter("SELECT agfbro.CTP, agfbro.DAT, agfbro.ID, agfbro.TYP, agfbro.MTE, agfbro.MON, agfsys.LIBELLE AS LIBCTP FROM agfbro LEFT JOIN agfsys ON agfbro.CTP = agfsys.CODE WHERE agfsys.CLE='MOD' and agfbro.DAT >= " & OutilsConv.Date2DateSQL(m_DateDebut) & " and agfbro.DAT <= " & OutilsConv.Date2DateSQL(m_DateFin) & Criteres & CriteresPointage & ";", Params.iUtilisateur.Base)
            For Each Element In m_ComptesTresorerie
                da.SelectCommand.Parameters.AddWithValue("@CTP", Element)
            Next
            da.Fill(Table)
        End If
        'Ajout champ pour le brouillard
        Table.Columns.Add("BROUILLARD", GetType(Boolean))
        For Each row As DataRow In Table.Rows
            row!BROUILLARD = True
        Next

        'Grille écriture
        If m_Ecritures = OutilsCompta.eEcritures.EcrituresValidees Or m_Ecritures = OutilsCompta.eEcritures.Toutes Then

            ' Validated entries that carry a TIE value are left out.
            da = New OleDb.OleDbDataAdapter("SELECT agfecr.CTP, agfecr.DAT, agfecr.ID, agfecr.TYP, agfecr.MTE, agfecr.MON, agfsys.LIBELLE AS LIBCTP FROM agfecr LEFT JOIN agfsys ON agfecr.CTP = agfsys.CODE WHERE agfsys.CLE='MOD' and agfecr.DAT >= " & OutilsConv.Date2DateSQL(m_DateDebut) & " and agfecr.DAT <= " & OutilsConv.Date2DateSQL(m_DateFin) & Criteres & CriteresPointage & " AND (agfecr.TIE = '' or agfecr.TIE is null);", Params.iUtilisateur.Base)
            For Each Element In m_ComptesTresorerie
                da.SelectCommand.Parameters.AddWithValue("@CTP", Element)
            Next
            da.Fill(Table)
        End If
        'Test si enregistrement trouvés
        If Table.Rows.Count = 0 Then
            ' The warning is shown, but processing continues on the empty table so the data source
            ' is still attached.
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
        End If

        Table.Columns.Add("MTSOR", GetType(Double))
        Table.Columns.Add("MTENT", GetType(Double))
        Table.Columns.Add("MTTOT", GetType(Double))
        For Each row As DataRow In Table.Rows
            ' MON = 1 marks an amount in francs. It is converted to euros and flagged with "*",
            ' and every other row gets an empty marker.
            If row!MON = 1 Then
                row!mte = OutilsCompta.Francs2Euros(row!mte)
                row!MON = "*"
            Else
                row!MON = ""
            End If
            ' TYP "D" is an outflow. An amount of 100 gives MTSOR 100, MTENT 0 and MTTOT -100. Any
            ' other type gives MTSOR 0, MTENT 100 and MTTOT 100.
            If row!typ <> "D" Then
                row!mtsor = 0
                row!mtent = row!mte
                row!mttot = row!mte
            Else
                row!mtsor = row!mte
                row!mtent = 0
                row!mttot = -row!mte
            End If
        Next

        ' Sorting by account, date and ID makes the balance loop below run in chronological order
        ' within each account.
        Table.DefaultView.Sort = "CTP,DAT,ID"

        'Ajout calcul Solde reporté début et Solde reporté en fin
        Table.Columns.Add("SOLDEDEB", GetType(Double))
        Table.Columns.Add("SOLDEFIN", GetType(Double))

        Dim Soldereporte As Double = 0
        Dim CompteTreso As String = ""
        For indice As Integer = 0 To Table.DefaultView.Count - 1
            Dim row = Table.DefaultView.Item(indice).Row
            ' When the account changes, the carried balance restarts: at 0 for validated-only
            ' reports, otherwise at SoldeDebut for that account. From a start of 500, rows of +100
            ' then -30 give 500→600 and then 600→570.
            If row!CTP <> CompteTreso Then
                If m_Ecritures = OutilsCompta.eEcritures.EcrituresValidees Then
                    Soldereporte = 0
                Else
                    Soldereporte = OutilsCompta.SoldeDebut(row!CTP, m_Ecritures, m_DateDebut)
                End If
                CompteTreso = row!CTP
            End If
            row!SOLDEDEB = Soldereporte
            row!SOLDEFIN = Soldereporte + row!mttot
            Soldereporte = row!SOLDEFIN
        Next

        'Renseigner le nom de l'objet pour le recordset
        Table.TableName = "ecritures"
        ' Binding to DefaultView keeps the sorted order. The source name must match the dataset
        ' name used in the report definition.
        Dim ReportDataSource As New Microsoft.Reporting.WinForms.ReportDataSource("dtsJournalCondenseEcrituresParComptes_ecritures", Table.DefaultView)
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource)


    End Sub

End Class
