' Builds a report of acts per type over a date range and either shows it or sends it to the
' printer. The constructor loads and binds the data while a waiting window is shown, then Load
' sets the report parameters and starts rendering. m_IsLoaded blocks any render before the
' parameters exist. NoRecord closes the form once rendering completes. In print mode, Timer1 opens
' the print dialog after rendering and retries while the viewer is still busy.
Imports Valreren.Kernel
Imports Microsoft.Reporting.WinForms
Imports System.ComponentModel
Public Class frmListeActesParType

#Region "Déclaration des variables."

    ''' <summary>
    ''' Only the Impression value makes Timer1 open the print dialog; any other mode leaves the
    ''' report on screen.
    ''' </summary>
    Private m_ModeImpression As OutilsReport.eModeImpression
    ''' <summary>
    ''' Set in Load only after the parameters are applied, so RenderingBegin can refuse any earlier
    ''' render.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set by ChargementDonnees when loading fails or returns no rows; RenderingComplete then
    ''' closes the form.
    ''' </summary>
    Public NoRecord As Boolean = False

    Private m_dateDebut As Date
    Private m_datefin As Date

#End Region

#Region "Initialisation"

    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression,
                   ByVal CallingForm As Form, ByVal DateDebut As Date, ByVal DateFin As Date)

        InitializeComponent()
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_dateDebut = DateDebut
        m_datefin = DateFin

        ' Loading runs in the constructor, before Load, so the data source is already bound when
        ' Load calls RefreshReport.
        Dim Fm As Form = OuvrirFenetreAttente(LireChaine("Msg000019"))
        ChargementDonnees()
        FermerFenetreAttente(Fm)


    End Sub

    Private Sub frmListeActesParType_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops any render in progress before the viewer settings are saved.
        ReportViewer1.CancelRendering(-1)
        EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptListeecrituresparcompte_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Button1
        InitialiserReportViewer()
        m_IsLoaded = True
        ReportViewer1.RefreshReport()
    End Sub


    Private Sub InitialiserReportViewer()
        ' Ps(6) gives seven slots, indices 0 to 6. The array goes to ChargerParametresStandard
        ' first, then this method fills indices 3 to 6.
        Dim Ps(6) As Microsoft.Reporting.WinForms.ReportParameter
        Dim Txt As String

        ' Initialisation des parametres du report
        OutilsReport.InitialiserReportViewer(ReportViewer1)

        ' chargement des parametres standard
        ChargerParametresStandard(Ps)

        Txt = LireChaine("rptTitre00026")
        Ps(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE", Txt)

        Ps(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", LireChaine("rptLib00013"))

        Txt = LireChaine("rptLib00005")
        ' Both dates are inserted as day/month/year in place of the %1 and %2 markers of the
        ' period text.
        Txt = Txt.Replace("%1", Format(m_dateDebut, "dd/MM/yyyy"))
        Txt = Txt.Replace("%2", Format(m_datefin, "dd/MM/yyyy"))
        Ps(5) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE3", Txt)

        Ps(6) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE4", LireChaine("rptLib00033"))

        ReportViewer1.LocalReport.SetParameters(Ps)
    End Sub

#End Region

#Region "Gestion des boutons"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m_ModeImpression <> OutilsReport.eModeImpression.Impression Then Exit Sub
        Try
            ' The timer is switched off before the modal dialog opens, so no further tick can run
            ' while it is showing.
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
    End Sub

#End Region

#Region "Gestion de l'affichage à l'écran"

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        e.Cancel = Not m_IsLoaded
    End Sub


    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If NoRecord Then Me.Close() : Exit Sub
        ' A render that completes before Load has finished does not start the print timer.
        If m_IsLoaded Then Timer1.Enabled = True
    End Sub

#End Region


    Private Sub ChargementDonnees()

        ' Chargement des donnees brouillard act
        Dim DtBrf As New DataTable
        Try
            ' If this throws, the error is shown and NoRecord is set, so the form closes once
            ' rendering completes.
            DtBrf = Statistiques.ChargerActesPourCumuls(m_dateDebut, m_datefin, " order by ACT, DAT")
        Catch ex As Exception
            AfficherException(ex)
            NoRecord = True
            Exit Sub
        End Try
        ' An empty result shows a warning and binds no data source.
        If DtBrf.Rows.Count = 0 Then
            MessageErreur("MsgAttention", "ErrRptNoRecord")
            NoRecord = True
            Exit Sub
        End If

        ' Creation des champs supplémentaires pour agrégats
        DtBrf.Columns.Add(New DataColumn("MTF", GetType(Double)))
        DtBrf.Columns.Add(New DataColumn("MTP", GetType(Double)))
        DtBrf.Columns.Add(New DataColumn("LIBCPT", GetType(String)))

        ' Alimenation des nouveaux champs
        Dim DtActes As DataTable = Nothing
        For Each row As DataRow In DtBrf.Rows
            ' The amount MTE goes into exactly one column. For example, a row with TYP "D" and MTE
            ' 150 gets MTF 150 and MTP 0. Any other TYP gives MTF 0 and MTP 150.
            If row.Item("TYP") = "D" Then
                row.Item("MTF") = row.Item("MTE")
                row.Item("MTP") = 0
            Else
                row.Item("MTF") = 0
                row.Item("MTP") = row.Item("MTE")
            End If
            row.Item("LIBCPT") = LireLibelleActe(CStr(row.Item("ACT")), DtActes)
        Next

        ' Trier les enregistrements par acte et par date
        Dim Dv As New DataView(DtBrf, "", "ACT, DAT", DataViewRowState.CurrentRows)
        ' The source name must match the dataset name used in the report definition, or the report
        ' finds no data.
        Dim Dtsrc As New Microsoft.Reporting.WinForms.ReportDataSource("dtsToutesEcritures_DONNEES", Dv)


        ' Chargement du report
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(Dtsrc)

    End Sub

End Class
