' Computes the draft 2035 data for one fiscal year, binds it to a local report and then shows it
' or sends it to the printer. The constructor loads the data behind a wait window. Load then sets
' the report parameters and raises m_IsLoaded before refreshing. RenderingBegin uses that flag to
' cancel any render that starts earlier. When rendering completes, the form either closes
' (NoRecord) or starts Timer1, whose tick opens the print dialog only in print mode.
Imports Microsoft.Reporting.WinForms

Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsReport
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.OutilsCompta

''' <summary>
''' Rapport pour l'état brouillon n°2035
''' </summary>
Public Class frmEdition2035

    ''' <summary>
    ''' Only the value eModeImpression.Impression makes the timer tick print; any other mode leaves
    ''' the report on screen.
    ''' </summary>
    Private m_ModeImpression As eModeImpression  'local copy
    ''' <summary>
    ''' Stays False until Load has set the parameters, so RenderingBegin cancels renders and
    ''' RenderingComplete does not start the timer before then.
    ''' </summary>
    Private m_IsLoaded As Boolean = False

    Private m_CallingForm As Form

    ''' <summary>
    ''' Set from outside; when True the form closes after the first completed render instead of
    ''' starting the print timer.
    ''' </summary>
    Public NoRecord As Boolean = False

    Private m_exercice As Date
    Private m_datefin As Date
    Private m_nbreg As Integer
    Private m_nbpatients As Integer
    Private m_aveccentimes As Boolean
    Private m_avecbrouillard As Boolean

    Public Sub New(ByVal ModeImpression As eModeImpression, ByVal CallingForm As Form, ByVal exercice As Date, ByVal aveccentimes As Boolean, ByVal avecbrouillard As Boolean)
        InitializeComponent()

        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_exercice = exercice
        m_aveccentimes = aveccentimes
        m_avecbrouillard = avecbrouillard

        ' The data source is bound here, before Load runs, so it is already in place when
        ' RefreshReport starts the first render.
        Dim wait As Form = OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        FermerFenetreAttente(wait)
    End Sub

    Private Sub frmEdition2035_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Rendering is stopped before the viewer settings are saved and the form goes away.
        ReportViewer1.CancelRendering(-1)
        EnregistrerParametresReportviewer(Me.ReportViewer1)
    End Sub

    ''' <summary>
    ''' Chargement des données.
    ''' </summary>
    Private Sub rptedition2035_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Button1
        InitialiserReportViewer()
        ' Raised only after SetParameters, so the render triggered by the next line is the first
        ' one RenderingBegin lets through.
        m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Seven slots, indexes 0 to 6; this method assigns 3 to 6, and slots 0 to 2 carry whatever
        ' ChargerParametresStandard put there.
        Dim param(6) As Microsoft.Reporting.WinForms.ReportParameter

        OutilsReport.InitialiserReportViewer(Me.ReportViewer1)
        ChargerParametresStandard(param)

        Dim TITRE As String = Ressources.LireChaine("rptTitre00007", False)
        param(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE", TITRE)

        Dim TITRE2 As String = ""
        If (m_avecbrouillard) Then
            TITRE2 = Ressources.LireChaine("rptLib00040", False)
        Else
            TITRE2 = Ressources.LireChaine("rptLib00037", False)
        End If
        param(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", TITRE2)

        ' Only the year is passed, so any date in 2023 gives "2023".
        param(5) = New Microsoft.Reporting.WinForms.ReportParameter("Exercice", CStr(Year(m_exercice)))
        ' CStr turns the Boolean into "True" or "False" for the report parameter.
        param(6) = New Microsoft.Reporting.WinForms.ReportParameter("aveccentimes", CStr(m_aveccentimes))

        Me.ReportViewer1.LocalReport.SetParameters(param)
    End Sub

    ''' <summary>
    ''' Fermeture de la fenêtre.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lancement de l'impression.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m_ModeImpression = eModeImpression.Impression Then

            Try
                ' The timer is stopped first so no other tick starts a second print dialog while
                ' this one is open.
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

    ''' <summary>
    ''' Lancement du rendu du rapport.
    ''' </summary>
    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Any render requested before Load finishes is cancelled.
        e.Cancel = Not m_IsLoaded
    End Sub

    ''' <summary>
    ''' Lancement du timer(pour l'impression) après le rendu du rapport.
    ''' </summary>
    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If NoRecord Then
            Me.Close()
            Exit Sub
        End If

        If m_IsLoaded Then
            ' The timer is not started here until Load has finished, so the print attempt waits
            ' for a fully parameterised render.
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub ChargementDonnees()
        Dim dt As DataTable

        dt = New DataTable
        dt = CalculBrouillon2035(m_exercice, m_avecbrouillard, m_aveccentimes)

        ' The name must match the dataset name in the report definition, or the report finds no
        ' data; clearing first leaves this table as the only source.
        Dim ReportDataSource1 As New Microsoft.Reporting.WinForms.ReportDataSource("dtsed2035_DONNEES", dt)
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
    End Sub

End Class
