' Shows a caller-supplied OG24 calculation table in a ReportViewer, either as an on-screen preview
' or sent straight to the printer. The constructor stores the table, year, draft flag and DAR
' total, then binds the table as the report data source while a waiting window is shown. Load sets
' the report parameters, marks the form loaded and refreshes the viewer. Rendering is cancelled
' until then. Once rendering completes, the timer starts; in print mode it opens the print dialog
' and closes the form.
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsReport
Imports Microsoft.Reporting.WinForms

Public Class frmTableauOG24
  Private m_ModeImpression As eModeImpression
  ''' <summary>
  ''' Stays false until Load has set the parameters. RenderingBegin cancels rendering while it is
  ''' false, and RenderingComplete starts the timer only once it is true.
  ''' </summary>
  Private m_IsLoaded As Boolean = False
  Private m_CallingForm As Form
  ''' <summary>
  ''' Set by ChargementDonnees when the table has no rows. RenderingComplete reads it to close the
  ''' form.
  ''' </summary>
  Public NoRecord As Boolean = False
  Private m_exercice As Date
  Private m_avecbrouillard As Boolean
  Private m_TableauCalculOG24 As DataTable
  Private m_TotalDAR As Double

  Public Sub New(ByVal ModeImpression As eModeImpression, _
                 ByVal CallingForm As Form, _
                ByVal exercice As Date, _
                ByVal AvecBrouillard As Boolean, _
                ByVal TableauCalculOG24 As DataTable, ByVal TotalDAR As Double)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()
    m_ModeImpression = ModeImpression
    m_CallingForm = CallingForm
    m_exercice = exercice
    m_TableauCalculOG24 = TableauCalculOG24
    m_TotalDAR = TotalDAR

    m_avecbrouillard = AvecBrouillard
    ' Add any initialization after the InitializeComponent() call. 
    Dim WaitingForm As Form
    WaitingForm = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
    ' Data is bound in the constructor, so an empty-table message appears before the form is
    ' shown.
    ChargementDonnees()
    OutilsEcran.FermerFenetreAttente(WaitingForm)
  End Sub
  Private Sub frmTableauOG24_FormClosing(ByVal sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' A timeout of -1 waits until rendering has stopped before the viewer settings are saved.
    ReportViewer1.CancelRendering(-1)
    OutilsReport.EnregistrerParametresReportviewer(Me.ReportViewer1)

  End Sub
  Private Sub rptbalancetresorerie_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    OutilsReport.InitialiserFenetreReport(CType(Me, Form), ReportViewer1)
    Me.CancelButton = Me.Button1
    InitialiserReportViewer()
    'gestion de l'apercu avant impression
    m_IsLoaded = True
    'actualise le ReportViewer
    Me.ReportViewer1.RefreshReport()

  End Sub
  Private Sub InitialiserReportViewer()
    ' Six slots, indices 0 to 5. This method fills 3 to 5 after ChargerParametresStandard has run.
    Dim Parameters(5) As ReportParameter
    OutilsReport.InitialiserReportViewer(ReportViewer1)
    OutilsReport.ChargerParametresStandard(Parameters)
    ' Titre principal
    Dim LibelleTitre As String
    LibelleTitre = Ressources.LireChaine("rptLib00012", False)
    ' Only the four-digit year of m_exercice replaces the %1 placeholder.
    LibelleTitre = LibelleTitre.Replace("%1", Format(m_exercice, "yyyy"))

    ' The draft flag chooses between two resource keys for the subtitle.
    Dim title3 As String = Ressources.LireChaine(IIf(m_avecbrouillard, "rptValidation4", "rptValidation5"), False)
    Parameters(3) = New ReportParameter("TITRE3", LibelleTitre & " - " & title3)
    ' CStr formats the date and the total with the current culture.
    Parameters(4) = New ReportParameter("Exercice", CStr(m_exercice))
    Parameters(5) = New ReportParameter("TotalDAR", CStr(m_TotalDAR))
    Me.ReportViewer1.LocalReport.SetParameters(Parameters)


  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ReportViewer1.CancelRendering(-1)
    Me.Close()
  End Sub

  Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    ' Other modes leave the report open for preview.
    If m_ModeImpression = eModeImpression.Impression Then
      Try
        ' The timer stops before the modal dialog so the tick cannot fire again while the dialog
        ' is open.
        Timer1.Enabled = False
        Me.ReportViewer1.PrintDialog()
        'TACHE 589 : disparition de la fenetre
        Me.Close()
      Catch ex As InvalidOperationException
        ' The viewer throws this while it is still rendering; the next tick tries again.
        Timer1.Enabled = True
      Catch ex As Exception
        ' Any other failure is reported and the form is closed rather than retried.
        Outils.AfficherException(ex, "", "")
        Me.Close()
      End Try
    End If
  End Sub

  Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
    e.Cancel = Not m_IsLoaded
  End Sub

  Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
    ' With no data, the form closes as soon as the viewer finishes rendering.
    If NoRecord Then Me.Close() : Exit Sub
    If m_IsLoaded Then Me.Timer1.Enabled = True
  End Sub

  Private Sub ChargementDonnees()

    ' With zero rows, no data source is attached.
    If m_TableauCalculOG24.Rows.Count = 0 Then
      OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
      NoRecord = True
    Else
      ' recuperation des infos de balance des comptes
      Dim dataSource As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource("dtsTableauOG24_DONNEES", m_TableauCalculOG24)

      ' Clearing first leaves exactly one source bound to the dtsTableauOG24_DONNEES dataset.
      Me.ReportViewer1.LocalReport.DataSources.Clear()
      Me.ReportViewer1.LocalReport.DataSources.Add(dataSource)
    End If

  End Sub

  Private Sub ReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportViewer1.Load

  End Sub
End Class
