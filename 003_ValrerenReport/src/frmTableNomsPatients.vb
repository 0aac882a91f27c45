' Loads the non-deleted rows of table agfnom, ordered by nom, while a wait window is shown, and
' binds them to the local report before the form is displayed. On Load, standard parameters are
' set and the report is refreshed. Rendering is cancelled until that setup is done. Once rendering
' completes, the form closes if no rows were found; otherwise the timer starts, and in print mode
' it opens the print dialog. Closing the form cancels rendering and saves the viewer settings.
Imports Valreren.Kernel
Imports Microsoft.Reporting.WinForms

Public Class frmTableNomsPatients

    Private m_ModeImpression As OutilsReport.eModeImpression
    ''' <summary>
    ''' Stays False until Load has set the report parameters, so RenderingBegin cancels any earlier
    ''' render.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set when the query returns no rows; RenderingComplete then closes the form instead of
    ''' starting the timer.
    ''' </summary>
    Public NoRecord As Boolean = False

    Sub New(ByVal ModeImpression As Valreren.Kernel.OutilsReport.eModeImpression, ByVal CallingForm As Form)
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        Dim f As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(f)
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
    End Sub

    Private Sub frmTableNomsPatients_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptTableNomsPatients_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Button1
        InitialiserReportViewer()
        m_IsLoaded = True
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Three slots (indices 0 to 2), handed to ChargerParametresStandard and then to
        ' SetParameters.
        Dim rParam(2) As ReportParameter
        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(rParam)
        Me.ReportViewer1.LocalReport.SetParameters(rParam)
    End Sub

    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' Disabled first so further ticks do not reopen the dialog while it is showing.
                Me.Timer1.Enabled = False
                Me.ReportViewer1.PrintDialog()
                Me.Close()
            Catch ex As InvalidOperationException
                ' The viewer throws this while it is still rendering; the next tick tries again.
                Me.Timer1.Enabled = True
            Catch ex As Exception
                Outils.AfficherException(ex, "", "")
                Me.Close()
            End Try
        End If
    End Sub

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete

        ' The user has already seen the no-record message from ChargementDonnees, so the empty
        ' report is closed straight away.
        If NoRecord Then Me.Close() : Exit Sub
        If m_IsLoaded Then Me.Timer1.Enabled = True

    End Sub

    Private Sub ChargementDonnees()
        Dim DA As New OleDb.OleDbDataAdapter("select * from agfnom where supprime = false order by nom", Params.iUtilisateur.Base)
        Dim DT As New DataTable
        DA.Fill(DT)
        If DT.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
        End If

        ' The name must match the dataset name in the report definition, or the report finds no
        ' data.
        Dim DtsPatients As ReportDataSource = New ReportDataSource("dtsTableNomsPatients_agfnom", DT)
        ' Clearing first leaves this table as the only bound source.
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(DtsPatients)

    End Sub

End Class
