Imports Valreren.Kernel
Imports Microsoft.Reporting.WinForms

Public Class frmEditionPatient

    'Mode d'impression (prévualisation, directe)
    Private m_ModeImpression As OutilsReport.eModeImpression
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    Public m_donnees As DataTable
    Public NoRecord As Boolean = False


    'Constructeur de la fenêtre d'édition
    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression _
                                , ByVal CallingForm As Form, ByVal Donnees As DataTable)

        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        'Mémorisation des parametres d'impression
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_donnees = Donnees

        'Affichage de la fenêtre d'attente
        Dim frmAttendrechargement As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")

        'Chargemùent des données du rapport
        ChargementDonnees()

        'Suppression de la fenêtre d'attente
        OutilsEcran.FermerFenetreAttente(frmAttendrechargement)

    End Sub

    Private Sub frmEditionPatient_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' -1 waits with no timeout until rendering stops, before the viewer settings are saved.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub


    Private Sub rptEditionPatient_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Titre de la fenêtre
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Button1

        '---------------------------------------------------------------------
        '-- ON INITIALISE LE CONTROLE ReportViewer --
        '---------------------------------------------------------------------
        InitialiserReportViewer()

        'Indicateur servant a vérifier que le rapport est totalement chargé
        m_IsLoaded = True

        Me.ReportViewer1.RefreshReport()

    End Sub

    ''' <summary>
    ''' Initialisation et paramétrage du controle ReportViewer
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitialiserReportViewer()

        '---------------------------------------
        'ON DECLARE LE PARAMETRES STANDARDS
        '---------------------------------------
        Dim lstParametres(3) As ReportParameter
        OutilsReport.InitialiserReportViewer(Me.ReportViewer1)
        OutilsReport.ChargerParametresStandard(lstParametres)
        ' There must be at least one row. A DBNull in NOM makes CStr throw. The array holds four
        ' entries (0 to 3), and TITRE takes the last one.
        lstParametres(3) = New ReportParameter("TITRE", CStr(m_donnees.Rows(0)("NOM")))

        '---------------------------------------
        'ON PASSE LES PARAMETRES AU CONTROLE
        '---------------------------------------
        ReportViewer1.LocalReport.SetParameters(lstParametres)

    End Sub

#Region "Fermeture de la fenêtre"
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Permet de cacher la fenêtre en lançant une impression directe après 300 ms, le temps que le report
    ''' se charge
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        'Si mode d'impression direct
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' Stop the timer before the modal print dialog. Otherwise a tick during the dialog
                ' could open a second one.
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

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Any rendering started before Load has finished is cancelled. Load sets m_IsLoaded just
        ' before RefreshReport, so that refresh is the first render allowed through.
        e.Cancel = Not (m_IsLoaded)
    End Sub

    
    ''' <summary>
    ''' Evènement levé lorsque le rapport est totalement généré
    ''' </summary>
    ''' <param name="sender">Objet appelant l'évènement</param>
    ''' <param name="e">Paramètres de l'évènement</param>
    ''' <remarks></remarks>
    Private Sub ReportViewer1_RenderingComplete(ByVal sender As System.Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        'Si le report ne contient pas de valeure dans la db
        If Me.NoRecord = True Then
            Me.Close()
            Exit Sub
        End If

        'Si l'impression est pur un review, on lance le timer pr afficher l'ecran
        'sinon on fait une impression directe sans afficher l'écran
        If m_IsLoaded = True Then
            ' The timer only starts after a render that was allowed. Its ticks act only in direct
            ' print mode, so in preview mode the window stays open.
            Me.Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Chargement des données
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ChargementDonnees()

        ' This name must match the dataset name declared in rptPatient.rdlc. Clearing first leaves
        ' this as the only source.
        Dim rd As ReportDataSource = New ReportDataSource("dtsEditionPatient_agfadm", m_donnees)

        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(rd)

    End Sub

End Class
