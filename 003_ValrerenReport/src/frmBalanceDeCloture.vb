' Shows a closing trial balance for one fiscal year in a ReportViewer, either left on screen or
' sent to the printer. The constructor binds the supplied table to the report behind a wait
' window, before the form is shown. Load sets the report parameters, raises the loaded flag and
' refreshes the report, since rendering is refused until then. When rendering completes, the form
' closes if the table was empty; otherwise a timer starts that, in print mode, opens the print
' dialog and then closes the form.
Imports Valreren.Kernel
Imports Valreren.Kernel.Params
Public Class frmBalanceDeCloture

    Private m_ModeImpression As OutilsReport.eModeImpression
    ''' <summary>
    ''' Stays False until Load has set the report parameters; RenderingBegin cancels any render
    ''' before that, and RenderingComplete starts the timer only once it is True.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set by ChargementDonnees when the table has no rows, so that the first completed render
    ''' closes the form instead of starting the timer.
    ''' </summary>
    Public NoRecord As Boolean = False

    Private m_exercice As Date
    Private m_avecbrouillard As Boolean
    Private m_TableauBalance As DataTable

    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form, ByVal exercice As Date, ByVal AvecBrouillard As Boolean, ByVal TableauBalance As DataTable)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm

        m_exercice = exercice
        m_TableauBalance = TableauBalance
        m_avecbrouillard = AvecBrouillard

        Dim frmAtt As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")

        ' Runs from the constructor, so the empty-table message appears and NoRecord is set before
        ' Load ever runs.
        ChargementDonnees()

        OutilsEcran.FermerFenetreAttente(frmAtt)

    End Sub

#Region "Formulaire"
    Private Sub frmBalanceDeCloture_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Arrêt des traitements du ReportViewer
        Me.ReportViewer1.CancelRendering(-1)

        ' Sauvegarde des paramètres (position)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub frmBalanceDeCloture_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Position et paramètres
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)

        ' Échap simule un click sur button1
        Me.CancelButton = Me.Button1

        ' Initialisation du ReportViewer
        Call InitialiserReportViewer()

        ' Intégration des données dans le RDLC
        m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Initialisation du ReportViewer
        Dim repParam(5) As Microsoft.Reporting.WinForms.ReportParameter
        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(repParam)

        Dim strTitre As String = Ressources.LireChaine("rptLib00012", False)

        ' Only the four-digit year of the fiscal date replaces each %1 in the title text.
        strTitre = strTitre.Replace("%1", Format(m_exercice, "yyyy"))
        ' The resource key depends on whether draft entries are included, and TITRE1 becomes the
        ' title, then " - ", then that text.
        Dim strValidation As String = Ressources.LireChaine(IIf(m_avecbrouillard, "rptValidation4", "rptValidation5"), False)

        repParam(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE1", strTitre & " - " & strValidation)

        repParam(4) = New Microsoft.Reporting.WinForms.ReportParameter("EXPLRETRAIT", iCompta.DefExploitantRetrait)
        repParam(5) = New Microsoft.Reporting.WinForms.ReportParameter("EXPLAPPORT", iCompta.DefExploitantApport)

        ReportViewer1.LocalReport.SetParameters(repParam)

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

#End Region

#Region "Timer1_"
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' In any other mode the ticks do nothing, and the report simply stays on screen.
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' Déclencher l'impression
                Timer1.Enabled = False
                ' The timer is stopped first because the modal dialog keeps processing messages,
                ' and a further tick would try to open the dialog again.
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
        ' This blocks renders triggered before Load has finished, such as the one that setting
        ' parameters could start.
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' The table was empty, so the form closes right after its first render.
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
    Private Sub ChargementDonnees()
        ' Tester si enregistrement
        If m_TableauBalance.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
        Else
            ' Créer un data source (directement sous forme de données)
            Dim rptSource As New Microsoft.Reporting.WinForms.ReportDataSource("dtsBalanceDeCloture_DONNEES", m_TableauBalance)
            ' Clearing first ensures the report holds exactly one data source under this name.
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(rptSource)
        End If
    End Sub

#End Region

End Class
