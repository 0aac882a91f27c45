' Shows a closing journal report for one fiscal year from a DataTable supplied by the caller,
' either on screen or sent straight to print. The constructor binds the rows to the viewer under a
' wait window, and Load then sets the title parameters and starts the render. Rendering is refused
' until Load has finished. When a render completes, the form either closes because there were no
' rows or starts the timer, which in print mode opens the print dialog and then closes.
Imports System.Windows.Forms
Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel

Public Class frmEditionJournalDeCloture
    Private m_ModeImpression As OutilsReport.eModeImpression
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    Public dt As DataTable
    Public m_exercice As Date
    Public NoRecord As Boolean = False
    ''' <summary>
    ''' The data is bound here, before Load runs; m_dt must not be Nothing because ChargementDonnees
    ''' reads its row count.
    ''' </summary>
    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form, m_dt As DataTable, exercice As Date)
        Call InitializeComponent()
        Me.m_ModeImpression = ModeImpression
        Me.m_CallingForm = CallingForm
        dt = m_dt
        m_exercice = exercice
        Dim hWndAttendre As System.Windows.Forms.Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(hWndAttendre)
    End Sub

    Private Sub frmEditionJournalDeCloture_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ReportViewer1.CancelRendering(-1)
        ' Rendering is cancelled before the viewer's settings are saved on close.
        Valreren.Kernel.OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptjournaldecloture_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Call Valreren.Kernel.OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        CancelButton = Button1
        Call InitialiserReportViewer()
        ' The flag is set only after the parameters exist, so any render requested earlier is
        ' cancelled in RenderingBegin and this refresh is the first to go through.
        m_IsLoaded = True
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' The array has five slots; slots 3 and 4 receive the two titles here, and the rest is
        ' left to ChargerParametresStandard.
        Dim ReportParameters(4) As ReportParameter

        Call OutilsReport.InitialiserReportViewer(ReportViewer1)
        Call OutilsReport.ChargerParametresStandard(ReportParameters)


        Dim strTitre As String = UCase(Ressources.LireChaine("rptTitre00021", False))

        ReportParameters(3) = New ReportParameter("TITRE", strTitre)
        Dim Str As String = Ressources.LireChaine("rptLib00015", False)
        ' Every "%1" in the subtitle becomes the four-digit year of m_exercice.
        Str = Str.Replace("%1", Format(m_exercice, "yyyy"))

        ReportParameters(4) = New ReportParameter("TITRE2", Str)

        ReportViewer1.LocalReport.SetParameters(ReportParameters)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'Si l'impression est immédiate, on imprime puis on ferme
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' The timer is stopped first so no tick fires while the print dialog is open.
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

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Cancels every render that starts before the form has finished loading.
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As System.Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' With an empty table the warning was already shown during construction, so the form
        ' closes as soon as the render ends.
        If NoRecord = True Then
            Me.Close()
            Exit Sub
        End If
        If m_IsLoaded Then
            ' Only a completed render starts the timer, so printing never begins before the report
            ' exists.
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub ChargementDonnees()
        If dt.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
        Else
            ' Current rows are sorted by the CPT column, and the data source name must match the
            ' one the report expects.
            Dim dv As New DataView(dt, "", "CPT", DataViewRowState.CurrentRows)
            Dim ds As New ReportDataSource("dtsToutesEcritures_DONNEES", dv)
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(ds)
        End If
    End Sub
End Class
