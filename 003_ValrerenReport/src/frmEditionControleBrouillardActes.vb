Imports Valreren.Kernel

Public Class frmEditionControleBrouillardActes

    '
    ' Attributs internes.
    '

    ' Mode d'impression.
    Private m_ModeImpression As OutilsReport.eModeImpression
    ' True si le rapport est chargé.
    Private m_IsLoaded As Boolean = False
    ' Fenêtre appelante.
    Private m_CallingForm As Form

    '
    ' Attribut public
    '
    ' True si aucun enregistrement
    Public NoRecord As Boolean = False

    Private m_dateDebut As Date
    Private m_datefin As Date
    Private m_aveccumul As Boolean
    ' Constructeur.
    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression,
                   ByVal CallingForm As Form,
                    ByVal DateDebut As Date,
                   ByVal DateFin As Date,
                    ByVal AvecCumulJournalier As Boolean)

        InitializeComponent()

        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_dateDebut = DateDebut
        m_datefin = DateFin
        m_aveccumul = AvecCumulJournalier
        ' Attente
        Dim fAttente As Form
        fAttente = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ' Chargement des données
        ChargementDonnees()
        ' Attente
        OutilsEcran.FermerFenetreAttente(fAttente)

    End Sub

    Private Sub frmEditionControleBrouillardActes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' A timeout of -1 waits for any background render to stop before the viewer settings are
        ' saved.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)

    End Sub

    Private Sub rptEditionControleBrouillardActes_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        '
        ' Initialise le formulaire
        '
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)

        '
        ' Initialise le ReportViewer
        '
        CancelButton = Button1
        InitialiserReportViewer()
        ' The flag must be set before RefreshReport. Otherwise RenderingBegin cancels this render
        ' and RenderingComplete never starts the print timer.
        m_IsLoaded = True
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' The array holds six parameters. Slots 3 to 5 are set below, and the whole array goes to
        ' SetParameters.
        Dim p(5) As Microsoft.Reporting.WinForms.ReportParameter

        OutilsReport.InitialiserReportViewer(ReportViewer1)

        '
        ' Paramètres standars du rapport
        '
        OutilsReport.ChargerParametresStandard(p)

        '
        ' Paramètres spécifiques du report
        '
        'état émis
        Dim titre As String = Ressources.LireChaine("rptLib00006", False)
        p(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE", titre)
        'Du .. au ..
        titre = Ressources.LireChaine("rptLib00005", False)
        titre = titre.Replace("%1", Format(m_dateDebut, "dd/MM/yyyy"))
        titre = titre.Replace("%2", Format(m_datefin, "dd/MM/yyyy"))
        p(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", titre)
        'avec cumul journalier ou pas
        p(5) = New Microsoft.Reporting.WinForms.ReportParameter("AVECCUMULJOUR", m_aveccumul)
        ReportViewer1.LocalReport.SetParameters(p)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Annule le rendu et ferme.

        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Ouvre la fenêtre de choix d'imprimante.

        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' The timer is stopped before the modal dialog, so further ticks cannot open a
                ' second dialog.
                Me.Timer1.Enabled = False
                Me.ReportViewer1.PrintDialog()
                Me.Close()
            Catch ex As InvalidOperationException
                ' Rendu encore en cours : le timer est réactivé pour réessayer au tick suivant
                Me.Timer1.Enabled = True
            Catch ex As Exception
                Outils.AfficherException(ex, "", "")
                Me.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Renders requested before parameters and data are in place, such as during form setup, are
    ''' cancelled.
    ''' </summary>
    Private Sub ReportViewer1_RenderingBegin(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) _
        Handles ReportViewer1.RenderingBegin
        ' On n'affiche rien tant que le ReportViewer n'est pas chargé.
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' On est dans le cas du report vide
        If NoRecord Then
            Close()
            Return
        End If

        ' The first complete render after loading starts the print timer.
        If m_IsLoaded Then
            '
            ' Affichage initiale.
            '
            ' Lance le timer qui affichera la fenêtre de dialogue.
            Me.Timer1.Enabled = True
        End If
    End Sub

    'Chargement des données pour le rapport
    Private Sub ChargementDonnees()
        Dim SQL As String
        '
        SQL = "SELECT * from AGFBRO where TYP = 'A' and CPT <> ? and CPT <> ?"
        ' Both date bounds are inclusive.
        SQL += " and DAT >= " & OutilsConv.Date2DateSQL(m_dateDebut)
        SQL += " and DAT <= " & OutilsConv.Date2DateSQL(m_datefin)
        SQL += " order by DAT,ID"
        Dim da As New OleDb.OleDbDataAdapter(SQL, Params.iUtilisateur.Base)
        ' OleDb binds parameters by position, so these must stay in the order of the two ? marks.
        ' The & "" turns Nothing into an empty string.
        da.SelectCommand.Parameters.AddWithValue("@CptApport", Params.iCompta.DefVirInterneApport & "")
        da.SelectCommand.Parameters.AddWithValue("@CptRetrait", Params.iCompta.DefVirInterneRetrait & "")
        Dim dt As New DataTable
        da.Fill(dt)
        ' The empty table is still bound. NoRecord makes RenderingComplete close the form once the
        ' empty report renders.
        If dt.Rows.Count() = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
        End If
        'conversion en euros pour affichage
        Dim tabChampEuro(1) As Integer
        tabChampEuro(0) = 4
        tabChampEuro(1) = 10
        OutilsBD.ConvertirEnEuros(dt, 19, tabChampEuro)
        Dim ReportDataSource As New Microsoft.Reporting.WinForms.ReportDataSource("dtsControleBrouillardActes_DONNEES", dt)

        ' Clearing drops the source added by the designer, so only the filled table is bound to
        ' the report.
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(ReportDataSource)

    End Sub
End Class
