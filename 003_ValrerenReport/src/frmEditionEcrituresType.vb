' Shows a report of every row of AGFLIB sorted by LIB, and in print mode sends it straight to the
' print dialog. The constructor loads the table behind a wait window and binds it to the viewer.
' Load sets the standard parameters, marks the form loaded and starts rendering, which
' RenderingBegin cancels until then. Once rendering ends, the timer starts, and in print mode its
' tick opens the print dialog and closes the form.
Imports Valreren.Kernel

Public Class frmEditionEcrituresType

    Private m_ModeImpression As OutilsReport.eModeImpression
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    Public NoRecord As Boolean = False

    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm

        Dim f As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019"), "")
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(f)

    End Sub

    Private Sub frmEditionEcrituresType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A timeout of -1 waits without limit for rendering to stop before the viewer settings are
        ' saved.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptEditionEcrituresType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)

        Me.CancelButton = Button1
        InitialiserReportViewer()
        ' Must be set before RefreshReport, otherwise RenderingBegin cancels the render.
        m_IsLoaded = True
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Three slots, all filled by ChargerParametresStandard; this report adds no titles of its
        ' own.
        Dim strParams(2) As Microsoft.Reporting.WinForms.ReportParameter

        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(strParams)

        ReportViewer1.LocalReport.SetParameters(strParams)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' In any other mode the tick does nothing and the report stays on screen.
        If (m_ModeImpression = OutilsReport.eModeImpression.Impression) Then
            Try
                ' Disabled first to prevent re-entry during the dialog.
                Timer1.Enabled = False
                ReportViewer1.PrintDialog()
                ' The form closes after the dialog whether or not the user printed, since the
                ' dialog result is not checked.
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
        ' Stops any render requested before Load has set the report parameters.
        e.Cancel = Not (m_IsLoaded)
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If (NoRecord) Then
            Me.Close()
            Exit Sub
        End If
        ' Printing is only armed after Load, so an earlier render cannot open the print dialog.
        If m_IsLoaded Then
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub ChargementDonnees()
        ' No row-count check follows, so an empty table renders an empty report rather than
        ' closing the form.
        Dim strSQL As String = "SELECT * from AGFLIB order by LIB"
        Dim ada As New OleDb.OleDbDataAdapter(strSQL, Params.iUtilisateur.Base)
        Dim dta As New DataTable

        ada.Fill(dta)

        ' The data source name has to match the dataset name in the report definition.
        Dim dts As New Microsoft.Reporting.WinForms.ReportDataSource("dtsEditionEcrituresType_DONNEES", dta)
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(dts)
    End Sub
End Class
