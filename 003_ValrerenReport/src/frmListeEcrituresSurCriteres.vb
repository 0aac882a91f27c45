' Shows a local report listing accounting entries filtered by label, reference, amount range and
' draft or validated state, either for viewing or for direct printing. The constructor stores the
' criteria and binds the supplied table to the report while a wait window is shown. Load then
' turns the criteria into report title parameters, marks the form loaded and starts rendering.
' RenderingBegin cancels any render before that point. A completed render either closes the form
' when NoRecord is set or starts the timer, which in print mode opens the print dialog and closes
' the form.
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel
Public Class frmListeEcrituresSurCriteres

#Region "Declarations"
    ''' <summary>
    ''' Selects the subtitle text put into TITRE5; a value outside these three leaves TITRE5 empty.
    ''' </summary>
    Public Enum Brouillard
        brouillardseul = 1
        valideesseules = 2
        broetval = 3
    End Enum

    Private m_ModeImpression As OutilsReport.eModeImpression

    ''' <summary>
    ''' Stays false until Load has set the report parameters, so renders requested earlier are
    ''' cancelled and the timer is not started.
    ''' </summary>
    Private m_IsLoaded As Boolean = False

    Private m_CallingForm As Form

    ''' <summary>
    ''' When true, the form closes as soon as a render completes instead of showing or printing it.
    ''' </summary>
    Public NoRecord As Boolean = False

    Private m_criterelibelle As String
    Private m_criterereference As String
    ''' <summary>
    ''' Double.MinValue for the lower bound or Double.MaxValue for the upper bound means no amount
    ''' filter.
    ''' </summary>
    Private m_criteremontant1 As Double
    Private m_criteremontant2 As Double
    Private m_typebrouillard As Brouillard
    Private m_dt As DataTable

#End Region

    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form, ByVal TypeBrouillard As Brouillard, _
                   ByVal criterelibelle As String, ByVal criterereference As String, ByVal criteremontant1 As Double, ByVal criteremontant2 As Double, _
                   ByVal Donnees As DataTable)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_typebrouillard = TypeBrouillard
        m_criterelibelle = criterelibelle
        m_criterereference = criterereference
        m_criteremontant1 = criteremontant1
        m_criteremontant2 = criteremontant2
        m_dt = Donnees

        ' The wait window covers only the data binding; the report itself renders later, from
        ' Load.
        Dim frmAttente As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees() ' rafraichissement des datasets

        OutilsEcran.FermerFenetreAttente(frmAttente)

    End Sub

    Private Sub frmListeEcrituresSurCriteres_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ReportViewer1.CancelRendering(-1) ' kill le thread de rendu
        ' Runs on every close path, including Button1 and the close after printing, so viewer
        ' settings are saved each time.
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptListeecrituressurcriteres_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)

        'permet de fermer la fenetre par la touche echap
        Me.CancelButton = Button1

        ' Parameters must be set before m_IsLoaded becomes true and RefreshReport runs, so the
        ' first allowed render already uses them.
        InitialiserReportViewer()
        m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()

    End Sub

    Private Sub InitialiserReportViewer()
        ' Eight slots, 0 to 7; this method fills 3 to 7 and leaves the lower slots to
        ' ChargerParametresStandard.
        Dim rparameters(7) As ReportParameter
        Call OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(rparameters)

        Dim mtitle As String = UCase(Ressources.LireChaine("rptTitre00029", False))
        rparameters(3) = New ReportParameter("TITRE", mtitle)
        Dim mtitle2 As String
        ' An empty criterion gives the generic text; otherwise %1 in the template is replaced, so
        ' "LOYER" appears inside the rptLib00020 text.
        If m_criterelibelle = "" Then
            mtitle2 = Ressources.LireChaine("rptLib00027", False)
        Else
            mtitle2 = Ressources.LireChaine("rptLib00020", False)
            mtitle2 = mtitle2.Replace("%1", m_criterelibelle)
        End If
        rparameters(4) = New ReportParameter("TITRE2", mtitle2)
        Dim mtitle3 As String
        If m_criterereference = "" Then
            mtitle3 = Ressources.LireChaine("rptLib00028", False)
        Else
            mtitle3 = Ressources.LireChaine("rptLib00021", False)
            mtitle3 = mtitle3.Replace("%1", m_criterereference)
        End If
        rparameters(5) = New ReportParameter("TITRE3", mtitle3)

        Dim mtitle4 As String
        ' Either sentinel alone selects the no-amount text, so a lower bound of 100 with an upper
        ' bound of Double.MaxValue prints no range.
        If (m_criteremontant1 = Double.MinValue) Or (m_criteremontant2 = Double.MaxValue) Then
            mtitle4 = Ressources.LireChaine("rptLib00029", False)
        Else
            mtitle4 = Ressources.LireChaine("rptLib00022", False)
            mtitle4 = mtitle4.Replace("%1", Format(m_criteremontant1, "### ##0.00 €"))
            mtitle4 = mtitle4.Replace("%2", Format(m_criteremontant2, "### ##0.00 €"))
        End If
        rparameters(6) = New ReportParameter("TITRE4", mtitle4)

        Dim mtitle5 As String = ""
        Select Case m_typebrouillard
            Case Brouillard.brouillardseul
                mtitle5 = Ressources.LireChaine("rptValidation3", False)
            Case Brouillard.broetval
                mtitle5 = Ressources.LireChaine("rptValidation2", False)
            Case Brouillard.valideesseules
                mtitle5 = Ressources.LireChaine("rptValidation1", False)
        End Select
        rparameters(7) = New ReportParameter("TITRE5", mtitle5)

        Me.ReportViewer1.LocalReport.SetParameters(rparameters)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1) ' kill le thread de rendu
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Outside Impression mode each tick does nothing.
        If (m_ModeImpression = OutilsReport.eModeImpression.Impression) Then
            Try
                ' Disabled before the modal dialog so the next 300 ms tick cannot open a second
                ' one.
                Timer1.Enabled = False
                Me.ReportViewer1.PrintDialog()
                Me.Close()
            Catch ex As InvalidOperationException
                ' The viewer throws this while it is still rendering; the next tick tries again.
                Timer1.Enabled = True
            Catch ex As Exception
                ' Any other failure is reported and the form closes without printing.
                Outils.AfficherException(ex, "", "")
                Me.Close()
            End Try
        End If
    End Sub

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If NoRecord = True Then
            Me.Close()
            Exit Sub
        End If
        If m_IsLoaded = True Then
            ' The timer starts only after a completed render, so the print dialog opens on a
            ' finished report.
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub ChargementDonnees()
        ' No row filter is applied; the view keeps the table's current rows and default sort, and
        ' the data source name must match the dataset the report expects.
        Dim dv As New DataView(m_dt, "", m_dt.DefaultView.Sort, DataViewRowState.CurrentRows)
        Dim rds As New ReportDataSource("dtsListeEcrituresSurCriteres_DONNEES", dv)
        ' Cleared first so the report is bound to this single source only.
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(rds)

    End Sub

End Class
