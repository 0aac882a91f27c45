' Shows a local report for one fiscal year, fed from a DataTable the caller passes in, and
' optionally prints it. The constructor binds the table behind a wait window, or flags NoRecord
' when the table is empty. Load sets the report parameters and only then sets m_IsLoaded, because
' RenderingBegin cancels every render until that flag is True. When rendering completes, the form
' closes if NoRecord is set, otherwise it starts the timer, whose tick in Impression mode opens
' the print dialog and then closes.
Imports Microsoft.Reporting.WinForms

Imports Valreren.Kernel.OutilsReport

Public Class frmTableauOG31
    Dim m_ModeImpression As eModeImpression
    ''' <summary>
    ''' Until this is True, RenderingBegin cancels rendering, so the report is never drawn without
    ''' its parameters.
    ''' </summary>
    Dim m_IsLoaded As Boolean = False
    Dim m_CallingForm As Windows.Forms.Form
    ''' <summary>
    ''' Set when the table is empty so that RenderingComplete closes the form.
    ''' </summary>
    Public NoRecord As Boolean = False
    Private m_exercice As Date
    Private m_avecbrouillard As Boolean
    Private m_TableauCalculOG31 As DataTable

    Public Sub New(ByVal ModeImpression As eModeImpression,
                  ByVal CallingForm As System.Windows.Forms.Form,
                  ByVal exercice As Date,
                  ByVal AvecBrouillard As Boolean,
                  ByVal TableauCalculOG31 As DataTable)

        Me.InitializeComponent()

        Me.m_ModeImpression = ModeImpression
        Me.m_CallingForm = CallingForm
        Me.m_exercice = exercice
        Me.m_TableauCalculOG31 = TableauCalculOG31
        Me.m_avecbrouillard = AvecBrouillard

        Dim frmAfc As Windows.Forms.Form = Valreren.Kernel.OutilsEcran.OuvrirFenetreAttente(Valreren.Kernel.Ressources.LireChaine("Msg000019", False), "")

        ChargementDonnees()

        Kernel.OutilsEcran.FermerFenetreAttente(frmAfc)

    End Sub

    Private Sub frmTableauOG31_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Stops any render still running before the viewer settings are saved.
        Me.ReportViewer1.CancelRendering(-1)

        EnregistrerParametresReportviewer(Me.ReportViewer1)

    End Sub

    Private Sub rptbalancetresorerie_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        InitialiserFenetreReport(Me, ReportViewer1)

        Me.CancelButton = Button1

        InitialiserReportViewer()

        ' Set only after SetParameters, so the RefreshReport below is not cancelled.
        Me.m_IsLoaded = True

        ReportViewer1.RefreshReport()

    End Sub

    Private Sub InitialiserReportViewer()

        ' Slots 3 and 4 are filled here; the lower slots are left to ChargerParametresStandard.
        Dim ReportParameters(0 To 4) As ReportParameter

        Kernel.OutilsReport.InitialiserReportViewer(ReportViewer1)

        ChargerParametresStandard(ReportParameters)

        ' The %1 placeholder gets the four-digit year, e.g. any date in 2023 gives "2023"; the
        ' draft flag then picks which validation label follows " - ".
        Dim ReportTitle3 As String = Kernel.Ressources.LireChaine("rptLib00012", False).Replace("%1", Format(m_exercice, "yyyy"))
        Dim ReportTitle2 As String = Kernel.Ressources.LireChaine(IIf(m_avecbrouillard, "rptValidation4", "rptValidation5"), False)

        ReportParameters(3) = New ReportParameter("TITRE3", ReportTitle3 & " - " & ReportTitle2)
        ' CStr formats the date with the current culture.
        ReportParameters(4) = New ReportParameter("Exercice", CStr(m_exercice))

        Me.ReportViewer1.LocalReport.SetParameters(ReportParameters)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.ReportViewer1.CancelRendering(-1)

        Me.Close()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Me.m_ModeImpression = eModeImpression.Impression Then
            Try
                ' Disabled first so no further tick fires while the print dialog is open.
                Me.Timer1.Enabled = False
                Me.ReportViewer1.PrintDialog()
                Me.Close()
            Catch ex As InvalidOperationException
                ' The viewer throws this while it is still rendering; the next tick tries again.
                Me.Timer1.Enabled = True
            Catch ex As Exception
                Kernel.Outils.AfficherException(ex, "", "")
                Me.Close()
            End Try
        End If
    End Sub

    Private Sub ReportViewer1_RenderingBegin(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If Me.NoRecord Then
            Me.Close()
            Exit Sub
        End If
        If Me.m_IsLoaded Then
            ' In modes other than Impression, the tick does nothing and the viewer stays open.
            Me.Timer1.Enabled = True
        End If
    End Sub

    Private Sub ChargementDonnees()

        ' With no rows, no data source is bound and only the message is shown.
        If m_TableauCalculOG31.Rows.Count = 0 Then
            ' Pas de lignes à imprimer
            Kernel.OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            Me.NoRecord = True
        Else
            ' set the report's DataSource
            Dim ReportDataSource1 As ReportDataSource = New ReportDataSource("dtsTableauOG31_DONNEES", m_TableauCalculOG31)
            ' Cleared first so that only this table is bound under the dataset name.
            Me.ReportViewer1.LocalReport.DataSources.Clear()
            Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)

        End If


    End Sub

End Class
