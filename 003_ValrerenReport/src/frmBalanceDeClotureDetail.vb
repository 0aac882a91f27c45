Imports Valreren.Kernel
Imports Valreren.Kernel.Params

''' <summary>
''' Détail de la balance de clôture : les écritures des comptes de trésorerie (classes 5 et 9) et
''' des comptes de l'exploitant que l'appelant a retenues.
''' </summary>
Public Class frmBalanceDeClotureDetail

    ''' <summary>
    ''' Apercu leaves the report on screen. Impression makes Timer1 open the print dialog once
    ''' rendering is done, then close the form.
    ''' </summary>
    Private m_ModeImpression As OutilsReport.eModeImpression
    ''' <summary>
    ''' Stays False until Load has set the report parameters. RenderingBegin cancels any rendering
    ''' before then, so the report never renders without them.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set by ChargementDonnees when the table is empty. It is public so the caller can skip
    ''' ShowDialog, and RenderingComplete closes the form if it is still shown.
    ''' </summary>
    Public NoRecord As Boolean = False

    ''' <summary>
    ''' Only its year is used, to build the title.
    ''' </summary>
    Private m_exercice As Date
    Private m_avecbrouillard As Boolean
    ''' <summary>
    ''' Rows supplied by the caller. They must have the COMPTE and COMPTEECRITURE columns, which
    ''' ChargementDonnees sorts on.
    ''' </summary>
    Private m_TableauDetail As DataTable

    ''' <summary>
    ''' Data is loaded here, before Load, so NoRecord is already known when the constructor returns.
    ''' </summary>
    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form, ByVal exercice As Date, ByVal AvecBrouillard As Boolean, ByVal TableauDetail As DataTable)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_exercice = exercice
        m_TableauDetail = TableauDetail
        m_avecbrouillard = AvecBrouillard

        ' The wait window covers only the data loading and is closed right after it.
        Dim frmAtt As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(frmAtt)

    End Sub

#Region "Formulaire"
    ''' <summary>
    ''' Rendering is cancelled before the viewer settings are saved, so closing does not wait on a
    ''' report still being built.
    ''' </summary>
    Private Sub frmBalanceDeClotureDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Arrêt des traitements du ReportViewer
        Me.ReportViewer1.CancelRendering(-1)
        ' Sauvegarde des paramètres (position)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub frmBalanceDeClotureDetail_Load(sender As Object, e As EventArgs) Handles Me.Load
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Me.Button1
        ' The parameters must be set before m_IsLoaded becomes True and RefreshReport starts the
        ' one permitted rendering.
        Call InitialiserReportViewer()
        m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Six slots. ChargerParametresStandard fills the standard ones, and slots 3 to 5 are
        ' filled below.
        Dim repParam(5) As Microsoft.Reporting.WinForms.ReportParameter
        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(repParam)

        ' Même titre que la balance : l'exercice et les écritures retenues
        Dim strTitre As String = Ressources.LireChaine("rptLib00012", False).Replace("%1", Format(m_exercice, "yyyy"))
        ' With the draft entries the title uses rptValidation4, without them rptValidation5. The
        ' exercise year, formatted as yyyy, has already replaced %1 in the title.
        Dim strValidation As String = Ressources.LireChaine(IIf(m_avecbrouillard, "rptValidation4", "rptValidation5"), False)
        repParam(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE1", strTitre & " - " & strValidation)
        ' The configured exploitant withdrawal and contribution accounts are passed to the report
        ' as parameters.
        repParam(4) = New Microsoft.Reporting.WinForms.ReportParameter("EXPLRETRAIT", iCompta.DefExploitantRetrait)
        repParam(5) = New Microsoft.Reporting.WinForms.ReportParameter("EXPLAPPORT", iCompta.DefExploitantApport)

        ReportViewer1.LocalReport.SetParameters(repParam)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Rendering is stopped before closing, as in FormClosing.
        Me.ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub
#End Region

#Region "Timer1_"
    ''' <summary>
    ''' In preview mode the ticks do nothing.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' Déclencher l'impression
                Timer1.Enabled = False
                Me.ReportViewer1.PrintDialog()
                Me.Close()
            Catch ex As InvalidOperationException
                ' Rendu encore en cours : le timer est réactivé pour réessayer au tick suivant
                Timer1.Enabled = True
            Catch ex As Exception
                Outils.AfficherException(ex, "", "")
                Me.Close()
            End Try
        End If
    End Sub
#End Region

#Region "ReportViewer1"
    Private Sub ReportViewer1_RenderingBegin(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Any rendering asked for before Load has finished is refused.
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' Closing here ends an empty report immediately. Otherwise, once loaded, the timer is
        ' started and handles the print mode.
        If NoRecord Then
            Me.Close()
            Exit Sub
        End If
        If m_IsLoaded Then
            Timer1.Enabled = True
        End If
    End Sub
#End Region

#Region "Chargement des données"
    ''' <summary>
    ''' An empty table shows the no-record message and sets NoRecord. No data source is attached in
    ''' that case, so the report has nothing to render.
    ''' </summary>
    Private Sub ChargementDonnees()
        ' Tester si enregistrement
        If m_TableauDetail.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
        Else
            ' Les écritures groupées par compte
            Dim rptSource As New Microsoft.Reporting.WinForms.ReportDataSource("dtsBalanceDeClotureDetail_DONNEES", New DataView(m_TableauDetail, "", "COMPTE, COMPTEECRITURE", DataViewRowState.CurrentRows))
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(rptSource)
        End If
    End Sub
#End Region

End Class
