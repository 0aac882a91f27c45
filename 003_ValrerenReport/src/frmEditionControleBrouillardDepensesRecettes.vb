' Builds a day-book control report of either expense or receipt entries between two dates, and in
' print mode sends it straight to the print dialog. The constructor runs the query behind a wait
' window and binds the table to the viewer. Load then sets the report parameters, marks the form
' loaded and starts rendering, which is cancelled until that flag is set. When rendering
' completes, the form either closes because no rows were found or starts the timer that handles
' printing.
Imports Valreren.Kernel

Public Class frmEditionControleBrouillardDepensesRecettes
    ''' <summary>
    ''' The chosen value picks both the TYP code queried ('D' or 'R') and which title resource heads
    ''' the report.
    ''' </summary>
    Public Enum Brouillard
        Depenses = 1
        Recettes = 2
    End Enum

    Private m_ModeImpression As OutilsReport.eModeImpression
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set during construction when the query returns no rows; RenderingComplete then closes the
    ''' form instead of starting the print timer.
    ''' </summary>
    Public NoRecord As Boolean = False
    Private m_typebrouillard As Brouillard = Brouillard.Depenses
    Private m_dateDebut As Date
    Private m_datefin As Date

    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form, ByVal TypeBrouillard As Brouillard, ByVal DateDebut As Date, ByVal DateFin As Date)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_typebrouillard = TypeBrouillard

        m_dateDebut = DateDebut
        m_datefin = DateFin

        ' Data is loaded inside the constructor, before the form is shown, so the empty-result
        ' message appears before the viewer window opens.
        Dim f As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019"), "")
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(f)

    End Sub

    Private Sub frmEditionControleBrouillardDepensesRecettes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A timeout of -1 waits without limit for any rendering in progress to stop before the
        ' viewer settings are saved.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptEditionControleBrouillardDepensesRecettes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)

        Me.CancelButton = Button1
        InitialiserReportViewer()
        ' Must be set before RefreshReport, otherwise RenderingBegin cancels the render.
        m_IsLoaded = True
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Five slots: indices 3 and 4 get the two titles here, and the lower ones are left to
        ' ChargerParametresStandard.
        Dim strParams(4) As Microsoft.Reporting.WinForms.ReportParameter

        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(strParams)

        Dim strTitre As String
        ' IIf reads both resources and returns an Object, which is converted to String on
        ' assignment.
        strTitre = IIf(m_typebrouillard = Brouillard.Depenses, Ressources.LireChaine("rptLib00003"), Ressources.LireChaine("rptLib00004"))
        strParams(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE", strTitre)

        Dim strTitre2 As String
        strTitre2 = Ressources.LireChaine("rptLib00005")
        ' The %1 and %2 markers are replaced by the start and end dates as two-digit day,
        ' two-digit month and four-digit year separated by slashes.
        strTitre2 = strTitre2.Replace("%1", Format(m_dateDebut, "dd/MM/yyyy"))
        strTitre2 = strTitre2.Replace("%2", Format(m_datefin, "dd/MM/yyyy"))
        strParams(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", strTitre2)

        ReportViewer1.LocalReport.SetParameters(strParams)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If (m_ModeImpression = OutilsReport.eModeImpression.Impression) Then
            Try
                ' Disabled first so the next tick cannot re-enter while the dialog is open.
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

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Stops any render requested before Load has set the report parameters.
        e.Cancel = Not (m_IsLoaded)
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If (NoRecord) Then
            Me.Close()
            Exit Sub
        End If
        ' Printing is only armed after Load, so a render completing earlier cannot open the print
        ' dialog.
        If m_IsLoaded Then
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub ChargementDonnees()
        ' Keeps rows of the chosen type whose CPT matches neither internal transfer account, dated
        ' within the inclusive range, sorted by date and then ID.
        Dim strSQL As String = "SELECT * from AGFBRO where TYP = '" & IIf(m_typebrouillard = Brouillard.Depenses, "D", "R") & "' and CPT <> ? and CPT <> ? and DAT >= " & OutilsConv.Date2DateSQL(m_dateDebut) & " and DAT <= " & OutilsConv.Date2DateSQL(m_datefin) & " order by DAT,ID"
        Dim ada As New OleDb.OleDbDataAdapter(strSQL, Params.iUtilisateur.Base)
        ' OleDb binds the ? markers by position, so these two calls must stay in the same order as
        ' the markers; concatenating with "" passes each setting as a string.
        ada.SelectCommand.Parameters.AddWithValue("@apport", "" & Params.iCompta.DefVirInterneApport)
        ada.SelectCommand.Parameters.AddWithValue("@retrait", "" & Params.iCompta.DefVirInterneRetrait)
        Dim dta As New DataTable

        ada.Fill(dta)
        ' The empty table is still bound below; the flag makes the form close once rendering ends.
        If dta.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord")
            NoRecord = True
        End If
        Dim tabC() As Integer = {4}
        OutilsBD.ConvertirEnEuros(dta, 19, tabC)

        dta.Columns.Add(New DataColumn("MTF", GetType(Double)))
        dta.Columns.Add(New DataColumn("MTP", GetType(Double)))

        ' mise à jour du montant affecté au financeur et au cofinancement
        For Each dr As DataRow In dta.Rows
            ' Each amount is split by the percentage and rounded to two decimals: MTE 150 with PCT
            ' 40 gives MTF 60 and MTP 90.
            dr("MTF") = OutilsCompta.Arrondi((dr("MTE") * dr("PCT")) / 100, 2)
            dr("MTP") = OutilsCompta.Arrondi((dr("MTE") * (100 - dr("PCT"))) / 100, 2)
        Next

        ' The data source name has to match the dataset name used in the report definition, or the
        ' report finds no data.
        Dim dts As New Microsoft.Reporting.WinForms.ReportDataSource("dtsControleBrouillardDepensesRecettes_DONNEES", dta)
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(dts)
    End Sub
End Class
