' Displays a totals report in a ReportViewer, built from a DataTable and label strings given to
' the constructor. The constructor stores these values and binds the data while a wait window is
' shown. Load then sets the report parameters and starts rendering. Any render that begins before
' Load has finished is cancelled. When a render completes in print mode, the timer opens the print
' dialog and then closes the form. Closing stops any render in progress and saves the viewer
' settings.
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel

Public Class frmEditionTotaux

#Region "Variables"

    Private m_ModeImpression As OutilsReport.eModeImpression 'Type d'impression ( Apercu, Impression directe )
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    Private m_titre As String = ""
    Private m_soustitre As String = ""
    Private m_libvirinterne As String = ""
    Private m_libentete() As String
    Private m_libpp() As String
    Public m_donnees As DataTable
    Private m_reportreel As String = ""
    Private m_reportfiscal As String = ""

    Public NoRecord As Boolean = False

#End Region

#Region "Constructeur"

    Public Sub New(ModeImpression As OutilsReport.eModeImpression, CallingForm As Form, TitreEtat As String, SousTitreEtat As String, LibelleVirements As String, LibellesEntete() As String, LibellesPP() As String, Donnees As DataTable, Optional ReportReel As String = "", Optional ReportFiscal As String = "")
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_titre = TitreEtat
        m_soustitre = SousTitreEtat
        m_libvirinterne = LibelleVirements
        m_libentete = LibellesEntete
        m_libpp = LibellesPP
        m_donnees = Donnees
        m_reportreel = ReportReel
        m_reportfiscal = ReportFiscal

        ' The data source is bound here, before the form is shown, so the first render at Load
        ' already has its data.
        Dim FrmWait As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "") ' Chargement du report...
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(FrmWait)
    End Sub

#End Region

#Region "Ecran/Windows"

    Private Sub frmEditionTotaux_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A timeout of -1 waits without limit for rendering to stop, and only then are the viewer
        ' settings saved.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptEditionTotaux_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Button1

        InitialiserReportViewer()

        ' This flag must be set before RefreshReport, otherwise RenderingBegin would cancel this
        ' render too.
        m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' The array has 17 slots, 0 to 16. This method fills 3 to 16, and the array goes to
        ' ChargerParametresStandard first.
        Dim ReportParameters(16) As ReportParameter

        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(ReportParameters)
        ReportParameters(3) = New ReportParameter("TITRE", m_titre)
        ReportParameters(4) = New ReportParameter("SOUSTITRE", m_soustitre)
        ReportParameters(5) = New ReportParameter("LIBVIR", m_libvirinterne)
        ' LibellesEntete needs at least 3 entries, or this throws IndexOutOfRangeException. For
        ' example, cpt = 0 fills slot 6 with parameter "ENT1".
        For cpt As Integer = 0 To 2
            ReportParameters(6 + cpt) = New ReportParameter("ENT" & cpt + 1, m_libentete(cpt))
        Next
        For cpt As Integer = 0 To 5
            ' LibellesPP needs at least 6 entries. For example, cpt = 5 fills slot 14 with "PP6",
            ' so slots 9 to 14 are used.
            ReportParameters(9 + cpt) = New ReportParameter("PP" & cpt + 1, m_libpp(cpt))
        Next
        ReportParameters(15) = New ReportParameter("REPORTREEL", m_reportreel)
        ReportParameters(16) = New ReportParameter("REPORTFISCAL", m_reportfiscal)

        ReportViewer1.LocalReport.SetParameters(ReportParameters)

    End Sub

#Region "Gestion Boutons"

    Private Sub Button1_Click(sender As System.Object, e As EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

#End Region

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is enabled only after a completed render, so printing waits for a rendered
        ' report.
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                Timer1.Enabled = False
                ReportViewer1.PrintDialog()
                ' The form closes after the print dialog whatever the user chose in it.
                Me.Close()
            Catch exp As InvalidOperationException
                ' The viewer throws this while it is still rendering; the next tick tries again.
                Timer1.Enabled = True
            Catch exp As Exception
                ' Any other error is shown and ends the form, so the timer is not re-enabled.
                Outils.AfficherException(exp, "", "")
                Me.Close()
            End Try
        End If
    End Sub

    Private Sub ReportViewer1_RenderingBegin(sender As Object, e As CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' This cancels the render that the viewer can start on its own before Load has set the
        ' parameters.
        e.Cancel = Not m_IsLoaded
    End Sub
    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' NoRecord is a public flag set from outside. When it is set, the form closes after
        ' rendering, with no print.
        If NoRecord Then Me.Close() : Exit Sub

        If m_IsLoaded Then Timer1.Enabled = True
    End Sub

#End Region

#Region "Techniques"

    Private Sub ChargementDonnees()
        ' The name must match the dataset name in the report definition for the report to find its
        ' rows.
        Dim dtaSource As New ReportDataSource("dtsEditionTotaux_DONNEES", m_donnees)
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(dtaSource)
    End Sub

#End Region

End Class
