' Prints or previews a bank remittance report from table AGFBRO, filtered by treasury account and
' sorted by one of four orders. The constructor runs the query before the form is shown, and that
' fills both the report data source and the row count. The Load handler then builds the titles and
' flags as report parameters and starts rendering. Rendering stays blocked until Load has run.
' When rendering finishes, the form closes if there was no data; otherwise the timer starts, and
' it prints the report when the mode is Impression.
Imports OleDb
Imports Valreren.Kernel
Imports Microsoft.Reporting.WinForms

Public Class frmRemiseEnBanque
    Private m_ModeImpression As OutilsReport.eModeImpression
    ''' <summary>
    ''' Set only at the end of Load; RenderingBegin checks it to cancel any render requested before
    ''' the parameters are in place.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set by ChargementDonnees when the query returns no rows, so that RenderingComplete closes
    ''' the form instead of printing.
    ''' </summary>
    Public NoRecord As Boolean = False
    Enum tri
        chrono = 1
        alpha = 2
        bqechrono = 3
        bqealpha = 4
    End Enum
    Private m_tri As tri
    Private m_sansref As Boolean
    Private m_cptetreso As Integer
    Private m_nobanque As Integer
    ''' <summary>
    ''' Counted in ChargementDonnees during construction and read later in InitialiserReportViewer,
    ''' so the load must come before Load.
    ''' </summary>
    Private m_nbpieces As Long
    Private m_dateremise As Date
    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form, ByVal partri As frmRemiseEnBanque.tri, ByVal cptetreso As Integer, ByVal nobanque As Integer, ByVal sansref As Boolean, ByVal dateremise As Date)

        ' Appel requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_tri = partri
        m_dateremise = dateremise
        m_cptetreso = cptetreso
        m_sansref = sansref
        m_nobanque = nobanque
        ' The wait window covers the synchronous query and is closed once loading returns.
        Dim w As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(w)
    End Sub
    Private Sub frmRemiseEnBanque_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops a render in progress before the viewer settings are saved.
        Me.ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(Me.ReportViewer1)
    End Sub

    Private Sub rptListeecrituresparcompte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        OutilsReport.InitialiserFenetreReport(Me, Me.ReportViewer1)
        ' Makes Esc trigger Button1, which cancels rendering and closes the form.
        Me.CancelButton = Me.Button1
        InitialiserReportViewer()
        Me.m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Nine slots, 0 to 8; the array first goes to the standard parameter loader, and this
        ' method then fills slots 3 to 8.
        Dim paramList(8) As Microsoft.Reporting.WinForms.ReportParameter
        OutilsReport.InitialiserReportViewer(Me.ReportViewer1)
        OutilsReport.ChargerParametresStandard(paramList)

        Dim strTitre As String = Ressources.LireChaine("rptTitre00035", False)
        ' Accounts 6 and 7 add a subtitle; account 8 and any other value keep the base title.
        Select Case m_cptetreso
            Case 6
                strTitre &= Ressources.LireChaine("rptLib00023", False)
            Case 7
                strTitre &= Ressources.LireChaine("rptLib00024", False)
            Case 8
                'Pas de sous titre pour cette edition
        End Select
        paramList(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE", strTitre)
        Dim strTitre2 As String
        Dim dtcpt As DataTable = Nothing
        strTitre2 = Params.iUtilisateur.Nom & " - " & OutilsCompta.LireLibelleCompteTresorerie(CStr(m_nobanque), dtcpt)
        paramList(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", strTitre2)
        Dim strTitre3 As String
        strTitre3 = Ressources.LireChaine("rptLib00025", False)
        strTitre3 = strTitre3.Replace("%1", Format(m_dateremise, "dd/MM/yyyy"))
        paramList(5) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE3", strTitre3)
        Dim strTitre4 As String
        strTitre4 = Ressources.LireChaine("rptLib00026", False)
        ' The count is written with no thousands separator, for example 1234 becomes "1234" and 0
        ' becomes "0".
        strTitre4 = strTitre4.Replace("%1", Format(m_nbpieces, "####0"))
        paramList(6) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE4", strTitre4)

        paramList(7) = New Microsoft.Reporting.WinForms.ReportParameter("SANSREF", CStr(m_sansref))
        ' Sent as "True" only for the two bank-first sort orders, which also put BQE first in the
        ' ORDER BY.
        paramList(8) = New Microsoft.Reporting.WinForms.ReportParameter("SOUSTOTALBANQUE", CStr(m_tri = tri.bqealpha Or m_tri = tri.bqechrono))

        Me.ReportViewer1.LocalReport.SetParameters(paramList)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' Stopping the timer first keeps ticks from re-entering while the print dialog is
                ' open.
                Me.Timer1.Enabled = False
                Me.ReportViewer1.PrintDialog()
                Me.Close()
            Catch ex As InvalidOperationException
                ' The viewer throws this while it is still rendering; the next tick tries again.
                Me.Timer1.Enabled = True
            Catch ex As Exception
                Outils.AfficherException(ex, "", "")
                Me.Close()
            End Try
        End If
    End Sub

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Cancelling here stops a render until the form has finished loading.
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As System.Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If NoRecord Then
            Me.Close()
            Exit Sub
        End If
        If Me.m_IsLoaded Then
            ' Starts the timer only after a completed render of a loaded form; Timer1_Tick then
            ' prints, in Impression mode only.
            Me.Timer1.Enabled = True
        End If
    End Sub

    Private Sub ChargementDonnees()
        Dim strSql As String
        ' Keeps rows whose FLA is non-null and non-empty and whose CTP equals the treasury
        ' account; the ORDER BY is added below.
        strSql = "SELECT * from AGFBRO where FLA IS NOT NULL AND FLA<>'' and CTP='" & m_cptetreso & "' order by "
        Select Case m_tri
            Case tri.alpha
                strSql &= "LIB"
            Case tri.chrono
                strSql &= "DAT, ID"
            Case tri.bqealpha
                strSql &= "BQE, LIB"
            Case tri.bqechrono
                strSql &= "BQE, ID"
        End Select
        Dim da As New OleDbDataAdapter(strSql, Params.iUtilisateur.Base)
        Dim dtref As New DataTable
        da.Fill(dtref)
        ' When there are no rows, the method returns before any data source is attached and before
        ' the count is set.
        If dtref.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
            Return
        End If
        Dim tabitk() As Integer = {4, 10}
        ' The column indexes 4 and 10 are passed to the euro conversion along with 19.
        OutilsBD.ConvertirEnEuros(dtref, 19, tabitk)
        dtref.Columns.Add(New DataColumn("LIBCPT", GetType(String)))
        dtref.Columns.Add(New DataColumn("VAL", GetType(Boolean)))
        ' VAL, MTF and MTP are added empty here; only LIBCPT is filled in the loop.
        dtref.Columns.Add(New DataColumn("MTF", GetType(Double)))
        dtref.Columns.Add(New DataColumn("MTP", GetType(Double)))
        m_nbpieces = 0
        Dim dtlib As DataTable = Nothing
        For Each dr As DataRow In dtref.Rows
            m_nbpieces += 1
            ' The same dtlib reference is passed for every row, so the bank label lookup gets one
            ' shared table across the loop.
            dr("LIBCPT") = OutilsCompta.LireLibelleBanque(CStr(dr("BQE")), dtlib)
        Next
        ' The name must match the dataset declared in the report definition, or the report finds
        ' no data.
        Dim ds As New ReportDataSource("dtsToutesEcritures_DONNEES", dtref)
        With Me.ReportViewer1.LocalReport
            .DataSources.Clear()
            .DataSources.Add(ds)
        End With
    End Sub

    Private Sub ReportViewer1_Load(sender As Object, e As EventArgs) Handles ReportViewer1.Load

    End Sub
End Class
