' Shows the treasury balance for one fiscal year in a ReportViewer, built from a DataTable passed
' to the constructor. The constructor sorts that table, adds a group label column and binds the
' result as the report data source, behind a wait window. Load then sets the title parameters and
' starts rendering. Rendering is cancelled until Load has finished. In print mode, a completed
' rendering enables a timer that opens the print dialog and then closes the form. An empty table
' sets NoRecord, so the form closes as soon as a rendering completes.
Imports Valreren.Kernel.OutilsReport
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.Ressources
Imports Microsoft.Reporting.WinForms

Public Class frmBalanceDeTresorerie

    Private m_ModeImpression As eModeImpression,
            m_IsLoaded As Boolean = False,
            m_CallingForm As Windows.Forms.Form
    ''' <summary>
    ''' Set during construction when the table has no rows; RenderingComplete then closes the form
    ''' instead of printing.
    ''' </summary>
    Public NoRecord As Boolean = False
    Private m_exercice As Date,
            m_avecbrouillard As Boolean,
            m_TableauCalculBalance As DataTable
    Public Sub New(ByVal ModeImpression As eModeImpression, ByVal CallingForm As Windows.Forms.Form,
                   exercice As Date, AvecBrouillard As Boolean, TableauCalculBalance As DataTable)
        '' Cet appel est requis par le concepteur.
        InitializeComponent()

        '' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_exercice = exercice
        m_TableauCalculBalance = TableauCalculBalance
        m_avecbrouillard = AvecBrouillard

        ' Data loading runs in the constructor, before Load, so the data source is already bound
        ' when the viewer is initialised and refreshed.
        Dim af As Windows.Forms.Form = OuvrirFenetreAttente(LireChaine("Msg000019", False), "")
        ChargementDonnees()
        FermerFenetreAttente(af)
    End Sub

    Private Sub frmEditionBalanceTresorerie_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The timeout of -1 waits without limit for rendering to stop before the viewer settings
        ' are saved.
        ReportViewer1.CancelRendering(-1)
        EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptbalancetresorerie_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Button1
        InitialiserReportViewer()
        ' Must be set before RefreshReport, because RenderingBegin cancels every rendering while
        ' this flag is False.
        m_IsLoaded = True
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Seven slots; this method sets slots 3 to 6, and the lower slots are left to
        ' ChargerParametresStandard.
        Dim prms(6) As ReportParameter, Exercice As String, AvecBrouillard As String, Titre2 As String
        Valreren.Kernel.OutilsReport.InitialiserReportViewer(ReportViewer1)
        ChargerParametresStandard(prms)
        Exercice = Valreren.Kernel.Ressources.LireChaine("rptTitre00012", False)
        Titre2 = Valreren.Kernel.Ressources.LireChaine("rptLib00012", False)
        prms(3) = New ReportParameter("TITRE", Exercice)
        ' "%1" becomes the four-digit year of m_exercice; for example, any date in 2023 gives
        ' "2023".
        Titre2 = Titre2.Replace("%1", Format(m_exercice, "yyyy"))
        prms(4) = New ReportParameter("TITRE2", Titre2)
        ' The subtitle resource depends on whether draft entries are included.
        AvecBrouillard = Valreren.Kernel.Ressources.LireChaine(IIf(m_avecbrouillard, "rptValidation4", "rptValidation5"), False)
        prms(5) = New ReportParameter("TITRE3", AvecBrouillard)
        ' CStr formats the date with the current culture's settings.
        prms(6) = New ReportParameter("Exercice", CStr(m_exercice))
        ReportViewer1.LocalReport.SetParameters(prms)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If m_ModeImpression = eModeImpression.Impression Then
            Try
                ' The timer is stopped before the dialog so the tick cannot run again while it is
                ' open.
                Timer1.Enabled = False
                ReportViewer1.PrintDialog()
                Me.Close()
            Catch ex As InvalidOperationException
                ' The viewer throws this while it is still rendering; the next tick tries again.
                Timer1.Enabled = True
            Catch ex As Exception
                Valreren.Kernel.Outils.AfficherException(ex, "", "")
                Me.Close()
            End Try
        End If
    End Sub

    Private Sub ReportViewer1_RenderingBegin(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If NoRecord Then Me.Close() : Exit Sub
        If m_IsLoaded Then
            ' The timer only acts in print mode; in any other mode its tick does nothing.
            Timer1.Enabled = True
        End If
    End Sub
    Private Sub ChargementDonnees()
        If m_TableauCalculBalance.Rows.Count = 0 Then
            MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
            Exit Sub
        End If
        ' ToTable copies the rows in view order, REF then CODE. The report therefore receives
        ' sorted rows, and the added column does not change the caller's table.
        m_TableauCalculBalance.DefaultView.Sort = "REF,CODE"
        Dim dt As DataTable = m_TableauCalculBalance.DefaultView.ToTable
        dt.Columns.Add("libgrp", GetType(String))
        Dim sref As String
        For Each ldr As DataRow In dt.Rows
            ' The first character of ref picks the group label. For example, ref "512" gives "5"
            ' and rptLib00042, while "401" matches no case and gets rptLib00046 followed by "4".
            sref = Microsoft.VisualBasic.Left(ldr("ref"), 1)
            Select Case sref
                Case "1"
                    ldr("libgrp") = LireChaine("rptLib00041", False)
                Case "5"
                    ldr("libgrp") = LireChaine("rptLib00042", False)
                Case "6"
                    ldr("libgrp") = LireChaine("rptLib00043", False)
                Case "7"
                    ldr("libgrp") = LireChaine("rptLib00044", False)
                Case "8"
                    ldr("libgrp") = LireChaine("rptLib00045", False)
                Case Else
                    ldr("libgrp") = LireChaine("rptLib00046", False) & Microsoft.VisualBasic.Left(ldr("ref"), 1)
            End Select
        Next

        ' This name must match the dataset name in the report definition, or the report finds no
        ' data.
        Dim ds As ReportDataSource = New ReportDataSource("dtsBalanceDeTresorerie_DONNEES", dt)
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(ds)
    End Sub

End Class
