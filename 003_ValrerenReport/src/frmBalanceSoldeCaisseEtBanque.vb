' Shows a report of cash and bank balances in a ReportViewer, fed by a DataTable the caller passes
' in. The constructor binds that table while a wait window is open. Load then sets the report
' parameters, marks the form loaded and refreshes the viewer. RenderingBegin cancels any render
' that starts before that point. When rendering completes, the form closes if the table was empty;
' otherwise the timer starts, and in print mode it opens the print dialog and then closes the
' form.
Imports Valreren.Kernel

Public Class frmBalanceSoldeCaisseEtBanque
    Private m_ModeImpression As OutilsReport.eModeImpression
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set by ChargementDonnees when the table has no rows; RenderingComplete then closes the form
    ''' instead of showing an empty report.
    ''' </summary>
    Public NoRecord As Boolean = False
    Private m_exercice As Date
    Private m_avecbrouillard As Boolean
    Private m_TableauCalculBalance As DataTable

    ''' <summary>
    ''' Data is bound here, before the form is shown, so an empty table is reported to the user
    ''' before Load runs.
    ''' </summary>
    Public Sub New(ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form, exercice As Date, avecbrouillard As Boolean, TableauCalculBalance As DataTable)
        InitializeComponent()
        Me.m_ModeImpression = ModeImpression
        Me.m_CallingForm = CallingForm
        Me.m_exercice = exercice
        Me.m_TableauCalculBalance = TableauCalculBalance
        Me.m_avecbrouillard = avecbrouillard
        Dim frmAttente As Form = OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        FermerFenetreAttente(frmAttente)
    End Sub

    Private Sub frmEtatSoldeCaisseEtBanque_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The -1 timeout waits without limit for rendering to stop before the viewer settings are
        ' saved.
        ReportViewer1.CancelRendering(-1)
        EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptetatsoldecaisseetbanque_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        InitialiserFenetreReport(Me, Me.ReportViewer1)
        Me.CancelButton = Button1
        InitialiserReportViewer()
        ' Must be set before RefreshReport, since RenderingBegin cancels every render while this
        ' flag is still False.
        Me.m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Declaring the array with bound 7 gives eight slots, 0 to 7. This method fills slots 3 to
        ' 7 after ChargerParametresStandard has received the array.
        Dim ReportParameters(7) As Microsoft.Reporting.WinForms.ReportParameter

        OutilsReport.InitialiserReportViewer(Me.ReportViewer1)
        ChargerParametresStandard(ReportParameters)
        'Titre Principal
        Dim sTitre0 As String = Ressources.LireChaine("rptLib00012", False)
        Dim sTitre1 As String = Ressources.LireChaine("rptTitre00022", False)
        ReportParameters(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE", sTitre1)

        ' The resource key chosen depends on whether the report includes draft entries.
        Dim sTitre2 As String = Ressources.LireChaine(IIf(m_avecbrouillard, "rptValidation4", "rptValidation5"), False)
        ReportParameters(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE3", sTitre2)

        ' The %1 placeholder in the title becomes the fiscal year written as four digits.
        sTitre0 = sTitre0.Replace("%1", Format(m_exercice, "yyyy"))
        ReportParameters(5) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", sTitre0)

        'Exercice
        ReportParameters(6) = New Microsoft.Reporting.WinForms.ReportParameter("Exercice", m_exercice.Year.ToString)
        ReportParameters(7) = New Microsoft.Reporting.WinForms.ReportParameter("ExerciceEC", Params.iUtilisateur.ExerciceEC.ToString)
        Me.ReportViewer1.LocalReport.SetParameters(ReportParameters)
    End Sub
    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        ' In any other mode the tick does nothing, and the timer keeps running.
        If Me.m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' The timer is stopped first so that no further tick fires while the modal print
                ' dialog is open.
                Timer1.Enabled = False
                Me.ReportViewer1.PrintDialog()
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
        ' This blocks renders triggered during construction, before Load has set the report
        ' parameters.
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If Me.NoRecord Then
            Me.Close()
            Exit Sub
        End If
        If Me.m_IsLoaded Then
            Timer1.Enabled = True
        End If
    End Sub
    Private Sub ChargementDonnees()
        ' An empty table binds no data source and only sets NoRecord.
        If m_TableauCalculBalance.Rows.Count = 0 Then
            MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            Me.NoRecord = True
        Else
            ' The data source name has to match the dataset name defined in the report.
            Dim dataSource As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource("dtsBalanceSoldeCaisseEtBanque_DONNEES", m_TableauCalculBalance)
            Me.ReportViewer1.LocalReport.DataSources.Clear()
            Me.ReportViewer1.LocalReport.DataSources.Add(dataSource)
        End If
    End Sub
End Class
