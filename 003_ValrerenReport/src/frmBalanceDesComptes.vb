' Builds an account balance report from a balance table that the caller has already computed. The
' constructor filters that table into a new DataTable and binds it to the local report while a
' wait window is shown. The Load handler then sets the title parameters, marks the form as loaded
' and starts rendering. Rendering is cancelled until that flag is set. In print mode, a finished
' render starts a timer that opens the print dialog and then closes the form.
Option Explicit On
Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel

Public Class frmBalanceDesComptes

    Private m_ModeImpression As OutilsReport.eModeImpression
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    Public NoRecord As Boolean = False
    Private m_datedeb As Date
    Private m_datefin As Date
    Private m_avecbrouillard As Boolean
    ''' <summary>
    ''' Source rows read by ChargementDonnees; they need columns cpt, lib, ini, deb, mvt and typ.
    ''' </summary>
    Private m_TableauCalculBalance As DataTable

    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form _
                   , ByVal datedeb As Date, ByVal datefin As Date, ByVal AvecBrouillard As Boolean _
                   , ByVal TableauCalculBalance As DataTable)
        InitializeComponent()
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_datedeb = datedeb
        m_datefin = datefin
        m_avecbrouillard = AvecBrouillard
        m_TableauCalculBalance = TableauCalculBalance
        Dim frm As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(frm)
    End Sub

    Private Sub frmEditionBalanceDesComptes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A timeout of -1 waits until rendering has stopped before the viewer settings are saved.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(Me.ReportViewer1)
    End Sub

    Private Sub rptbalancedescomptes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Button1
        InitialiserReportViewer()
        Me.m_IsLoaded = True
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' The array holds seven slots, indices 0 to 6; only 3 to 6 are filled here.
        Dim param(6) As ReportParameter
        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(param)

        Dim chaineexercice As String = Ressources.LireChaine("rptLib00005", False)
        Dim titre9 As String = Ressources.LireChaine("rptTitre00009", False)
        param(3) = New ReportParameter("TITRE", titre9)
        ' Both dates are formatted as day/month/four-digit year in place of the %1 and %2 markers.
        chaineexercice = chaineexercice.Replace("%1", Format(m_datedeb, "dd/MM/yyyy"))
        chaineexercice = chaineexercice.Replace("%2", Format(m_datefin, "dd/MM/yyyy"))
        param(4) = New ReportParameter("TITRE2", chaineexercice)
        ' The third title depends on whether draft entries were included in the balance.
        Dim TITRE3 As String = Ressources.LireChaine(CStr(IIf(m_avecbrouillard, "rptValidation4", "rptValidation5")), False)
        param(5) = New ReportParameter("TITRE3", TITRE3)
        param(6) = New ReportParameter("EXPLRETRAIT", Params.iCompta.DefExploitantRetrait)
        Me.ReportViewer1.LocalReport.SetParameters(param)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' Disabling the timer first stops further ticks while the modal print dialog is
                ' open.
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
        ' Any render requested before Load has set the parameters is cancelled, so the first real
        ' render is the refresh issued after m_IsLoaded is set.
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' When the filter left no rows, the form closes as soon as a render completes instead of
        ' printing.
        If NoRecord Then Me.Close() : Exit Sub
        If m_IsLoaded Then Timer1.Enabled = True
    End Sub

    Private Sub ChargementDonnees()
        Dim tableau As New DataTable
        tableau.Columns.Add("cpt", GetType(String))
        tableau.Columns.Add("lib", GetType(String))
        tableau.Columns.Add("deb", GetType(Double))
        tableau.Columns.Add("mvt", GetType(Double))
        tableau.Columns.Add("fin", GetType(Double))
        tableau.Columns.Add("typ", GetType(Double))
        For Each row As DataRow In m_TableauCalculBalance.Rows
            ' Type "1" rows are kept only when ini, deb or mvt is non-zero; type "2" rows are
            ' always kept.
            If ((row("typ") = "1") And _
                (row("ini") <> 0 Or row("deb") <> 0 Or row("mvt") <> 0)) _
                Or (row("typ") = "2") Then
                Dim ligne As DataRow = tableau.NewRow
                ligne("cpt") = row("cpt")
                ligne("lib") = row("lib")
                ' The opening column merges ini and deb, and the closing column adds mvt. For
                ' example, ini 100, deb 20 and mvt -30 give deb 120 and fin 90.
                ligne("deb") = row("ini") + row("deb")
                ligne("mvt") = row("mvt")
                ligne("fin") = row("ini") + row("deb") + row("mvt")
                ligne("typ") = row("typ")
                tableau.Rows.Add(ligne)
            End If
        Next
        If tableau.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            ' This flag tells RenderingComplete to close the form.
            NoRecord = True
        Else
            ' The source name must match the dataset name in the report definition. Clearing first
            ' keeps only one source bound.
            Dim dsSource As New ReportDataSource("dtsBalanceDesComptes_DONNEES", tableau)
            Me.ReportViewer1.LocalReport.DataSources.Clear()
            Me.ReportViewer1.LocalReport.DataSources.Add(dsSource)
        End If
    End Sub

End Class
