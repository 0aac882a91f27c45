' Shows a prepared data table as a local report and, in print mode, sends it straight to the print
' dialog. The constructor binds the table, or flags an empty table with a message. Load then sets
' the report parameters and marks the form loaded. Rendering is cancelled until that flag is set.
' Once rendering completes, an empty result closes the form; otherwise the timer starts, and in
' print mode it opens the print dialog and closes the form.
Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel.OutilsReport
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel


Public Class frmTableauOG27
#Region "Variables Privees"
    Private m_ModeImpression As eModeImpression
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set when the table has no rows; the form then closes itself as soon as rendering completes.
    ''' </summary>
    Public NoRecord As Boolean = False
    Private m_exercice As Date
    Private m_avecbrouillard As Boolean
    Private m_TableauCalculOG27 As DataTable


#End Region
#Region "Constructeur"
    Public Sub New(ByVal ModeImpression As eModeImpression, ByVal CallingForm As Form, ByVal exercice As Date, ByVal AvecBrouillard As Boolean, ByVal TableauCalculOG27 As DataTable)
        MyBase.New()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_exercice = exercice
        m_TableauCalculOG27 = TableauCalculOG27
        m_avecbrouillard = AvecBrouillard

        ' The wait window covers only the data binding; parameters are set later, in Load.
        Dim frm As Form = OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        FermerFenetreAttente(frm)


    End Sub
#End Region
    Private Sub frmTableauOG27_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Passing -1 makes the call wait until rendering has actually stopped, before the viewer
        ' settings are saved.
        ReportViewer1.CancelRendering(-1)
        EnregistrerParametresReportviewer(ReportViewer1)
    End Sub
    Private Sub rptbalancetresorerie_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Button1
        InitialiserReportViewer()
        ' The flag must be set before the refresh, or RenderingBegin would cancel this render too.
        m_IsLoaded = True
        ReportViewer1.RefreshReport()
    End Sub
    Private Sub InitialiserReportViewer()
        ' Only slots 3 and 4 are filled here; the earlier slots are left to
        ' ChargerParametresStandard.
        Dim pa(4) As ReportParameter
        Dim exercice As String, validation As String
        OutilsReport.InitialiserReportViewer(ReportViewer1)
        ChargerParametresStandard(pa)
        'L'Exercice
        exercice = Kernel.Ressources.LireChaine("rptLib00012", False)
        ' Only the four-digit year of the exercise date replaces the %1 marker.
        exercice = exercice.Replace("%1", Format(m_exercice, "yyyy"))
        'Brouillard ou Validation4
        validation = Kernel.Ressources.LireChaine(IIf(m_avecbrouillard, "rptValidation4", "rptValidation5"), False)
        pa(3) = New ReportParameter("TITRE3", exercice & " - " & validation)
        'Exercice
        pa(4) = New ReportParameter("Exercice", CStr(m_exercice))
        ReportViewer1.LocalReport.SetParameters(pa)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m_ModeImpression = eModeImpression.Impression Then
            Try
                ' The timer is stopped before the print dialog so ticks cannot reopen it.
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
        ' Stops any render started before Load has set the parameters.
        e.Cancel = Not m_IsLoaded
    End Sub
    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If NoRecord Then Me.Close() : Exit Sub
        ' In print mode the timer does the printing, so the print dialog opens only after a
        ' finished render.
        If m_IsLoaded Then Timer1.Enabled = True
    End Sub

    Private Sub ChargementDonnees()
        If m_TableauCalculOG27.Rows.Count = 0 Then
            MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
        Else
            ' The name must match the dataset name used in the report definition.
            Dim dso As New ReportDataSource("dtsTableauOG27_DONNEES", m_TableauCalculOG27)
            ' Clearing first leaves this table as the report's only data source.
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(dso)
        End If
    End Sub
    Private Sub ReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportViewer1.Load

    End Sub
End Class
