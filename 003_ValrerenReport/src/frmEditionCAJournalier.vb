Imports Valreren.Kernel

''' <summary>
''' Edition du chiffre d'affaires journalier sur une période : les actes et les autres recettes que
''' l'écran de consultation retient (ni grappes, ni apports internes, ni rubriques 70 et 71), du
''' brouillard, des écritures validées et des exercices archivés.
''' </summary>
Public Class frmEditionCAJournalier
    ''' <summary>
    ''' Impression makes Timer1 print as soon as rendering completes and then close the form; Apercu
    ''' only displays the report.
    ''' </summary>
    Private m_ModeImpression As OutilsReport.eModeImpression
    ''' <summary>
    ''' Stays False until Load has set the parameters. RenderingBegin cancels any rendering before
    ''' that point.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set when none of the sources returns a row. The caller can test it before showing the form,
    ''' and RenderingComplete closes the form when it is set.
    ''' </summary>
    Public NoRecord As Boolean = False
    Private m_dateDebut As Date
    Private m_datefin As Date
    ''' <summary>
    ''' Passed to the report as the SANSDETAIL parameter, as the text "True" or "False".
    ''' </summary>
    Private m_sansdetail As Boolean
    ''' <summary>
    ''' An optional DataView sort expression. An empty string keeps the default order DAT, CTP, ID.
    ''' </summary>
    Private m_ordredetri As String

#Region "Constructeur"
    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression,
                   ByVal CallingForm As Form,
                   ByVal DateDebut As Date,
                   ByVal DateFin As Date,
                   ByVal sansdetail As Boolean,
                   Optional ByVal OrdreDeTri As String = "")
        InitializeComponent()
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_dateDebut = DateDebut
        m_datefin = DateFin
        m_sansdetail = sansdetail
        m_ordredetri = OrdreDeTri
        ' Every read runs in the constructor behind the wait window, so NoRecord is settled before
        ' Load.
        Dim Frm As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(Frm)
    End Sub
#End Region

#Region "Evènements"
    Private Sub frmEditionCAJournalier_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Rendering is cancelled before the viewer settings are saved.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptcajournalier_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Button1
        InitialiserReportViewer()
        m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Six slots. The standard helper fills the leading ones, and slots 3 to 5 are filled
        ' below.
        Dim arParams(5) As Microsoft.Reporting.WinForms.ReportParameter
        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(arParams)
        arParams(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE", Ressources.LireChaine("Titre00118", False))
        'Sous titre : la période, ou la journée quand elle n'a qu'un jour
        Dim soustitre As String
        ' For a one-day period, rptLib00031 gets that day in the long dd MMMM yyyy form. Otherwise
        ' rptLib00005 gets both dates as dd/MM/yyyy.
        If m_dateDebut <> m_datefin Then
            soustitre = Ressources.LireChaine("rptLib00005", False).Replace("%1", Format(m_dateDebut, "dd/MM/yyyy")).Replace("%2", Format(m_datefin, "dd/MM/yyyy"))
        Else
            soustitre = Ressources.LireChaine("rptLib00031", False).Replace("%1", Format(m_dateDebut, "dd MMMM yyyy"))
        End If
        arParams(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", soustitre)
        arParams(5) = New Microsoft.Reporting.WinForms.ReportParameter("SANSDETAIL", CStr(m_sansdetail))
        Me.ReportViewer1.LocalReport.SetParameters(arParams)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' In preview mode the ticks do nothing.
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' The timer is disabled first, so no further tick fires while the modal print
                ' dialog is open.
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

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Prevents a rendering before InitialiserReportViewer has supplied the parameters.
        e.Cancel = (Not m_IsLoaded)
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' An empty edition closes as soon as rendering ends. Otherwise, once loaded, the timer
        ' takes over printing in print mode.
        If (Me.NoRecord) Then
            Me.Close()
            Exit Sub
        End If
        If m_IsLoaded = True Then
            Timer1.Enabled = True
        End If
    End Sub
#End Region

#Region "Méthodes"
    ''' <summary>
    ''' Ajoute à dts les écritures de la période d'une table, marquées par Val (vide pour le
    ''' brouillard).
    ''' </summary>
    Private Sub LireEcritures(ByVal dts As DataTable, ByVal Table As String, ByVal Base As OleDb.OleDbConnection, ByVal Val As String)
        ' Rows with a null TIE are kept explicitly, because TIE <> 'GRAP' is not true for null in
        ' SQL. The internal contribution account is excluded, and both ends of the period are
        ' included. All TYP 'A' rows are kept, plus TYP 'R' rows except rubriques 70 and 71.
        Dim da As New OleDb.OleDbDataAdapter("SELECT * from " & Table _
            & " where (TIE is null or TIE <> 'GRAP') and CPT <> ? and DAT >= ? and DAT <= ?" _
            & " and (TYP = 'A' or (TYP = 'R' and RUB <> '70' and RUB <> '71')) order by DAT,ID", Base)
        ' OleDb binds the ? markers by position, so the parameters must be added in the order
        ' account, start date, end date. Appending "" turns an unset account into an empty string.
        da.SelectCommand.Parameters.AddWithValue("@Apport", Params.iCompta.DefVirInterneApport & "")
        da.SelectCommand.Parameters.AddWithValue("@Debut", m_dateDebut)
        da.SelectCommand.Parameters.AddWithValue("@Fin", m_datefin)
        Dim dt As New DataTable
        da.Fill(dt)
        ' Each row is tagged with its source: an empty string for the draft, the validation
        ' character for validated entries, and the archiving character for archives.
        dt.Columns.Add("VAL", GetType(String))
        For Each row As DataRow In dt.Rows : row("VAL") = Val : Next
        ' Merge also adds columns missing from dts, so the first call gives the empty table its
        ' schema, VAL included.
        dts.Merge(dt)
    End Sub

    ''' <summary>
    ''' Reads the draft, then the validated entries of the current base, then each archived exercise
    ''' that overlaps the period, all into one table.
    ''' </summary>
    Private Sub ChargementDonnees()
        Dim dts As New DataTable
        LireEcritures(dts, "AGFBRO", Params.iUtilisateur.Base, "")
        LireEcritures(dts, "AGFECR", Params.iUtilisateur.Base, Params.iCompta.CaractereValidation)
        'Charger les archives qui recouvrent la période
        For Each Exercice As String In Params.iUtilisateur.ExercicesArchives
            ' An archive is skipped when its year ends before the period starts or begins after it
            ' ends. For example, a period from 15/03 to 10/04 of one year reads only that year's
            ' archive.
            If CDate("31/12/" & Exercice) < m_dateDebut Or CDate("01/01/" & Exercice) > m_datefin Then Continue For
            ' Each archive has its own database in a folder named after the exercise, under the
            ' user folder. The Using block closes the connection after its single read.
            Using ConnexionAR As New OleDb.OleDbConnection(Params.iSysteme.Connexion & Params.iUtilisateur.DossierUtilisateur & "\" & Exercice & "\valreren.mdb")
                ConnexionAR.Open()
                LireEcritures(dts, "AGFECR", ConnexionAR, Params.iCompta.CaractereArchivage)
            End Using
        Next
        ' The message and NoRecord are produced only when all the sources together return no row;
        ' no data source is attached then.
        If dts.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
            Exit Sub
        End If
        ' conversion en euros (MON en 19, MTE en 4 et AUT en 10)
        OutilsBD.ConvertirEnEuros(dts, 19, {4, 10})
        ' Par jour et par compte de trésorerie, comme l'écran de consultation, sauf tri demandé
        Dim dv As New DataView(dts, "", IIf(m_ordredetri <> "", m_ordredetri, "DAT, CTP, ID"), DataViewRowState.CurrentRows)
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        ' The data source name must match the data set used in the report definition.
        Me.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dtsCAJournalier_DONNEES", dv))
    End Sub
#End Region
End Class
