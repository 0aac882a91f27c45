' Builds and shows a report of AGFECR entries for one remittance date and treasury account, and
' can send it straight to the print dialog. The constructor stores the filters and runs the query
' at once. This means the rows and the piece count exist before the Load event sets the report
' parameters. Rendering is cancelled until Load finishes. When rendering completes, an empty
' result closes the form, and in print mode a timer opens the print dialog and then closes the
' form.
#Region "Imports"
Imports System.Data.SqlClient
Imports Valreren.Kernel
Imports Microsoft.Reporting.WinForms
Imports Microsoft.Reporting
Imports System.ComponentModel
#End Region

Public Class Frmreeditionbordereau

#Region "Attributs"
    ''' <summary>
    ''' Impression makes the timer open the print dialog after rendering, while other modes leave
    ''' the report on screen.
    ''' </summary>
    Private m_ModeImpression As OutilsReport.eModeImpression
    ''' <summary>
    ''' Set only at the end of Load; RenderingBegin cancels every render until then, and
    ''' RenderingComplete starts the timer only once it is True.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Public so the caller can read it after construction; True when the query returned no rows,
    ''' and RenderingComplete then closes the form.
    ''' </summary>
    Public NoRecord As Boolean = False
    Private m_tri As tri
    Private m_sansref As Boolean
    Private m_cptetreso As Integer
    Private m_nobanque As Integer
    ''' <summary>
    ''' Row count set by ChargementDonnees and read later by InitialiserReportViewer for TITRE4, so
    ''' the constructor's load must come before Load.
    ''' </summary>
    Private m_nbpieces As Long
    Private m_dateremise As Date
    Private m_identmini As Long
    Private m_identmaxi As Long

    ''' <summary>
    ''' Selects the ORDER BY columns in ChargementDonnees, and the two bank variants also turn on
    ''' bank subtotals in the report.
    ''' </summary>
    Enum tri
        chrono = 1
        alpha = 2
        bqechrono = 3
        bqealpha = 4
    End Enum

#End Region


#Region "Methodes"
    Private Sub Frmreeditionbordereau_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops any render in progress before the viewer settings are saved.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(Me.ReportViewer1)
    End Sub

    Private Sub Frmreeditionbordereau_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OutilsReport.InitialiserFenetreReport(Me, Me.ReportViewer1)
        ' Escape then acts like Button1, which cancels rendering and closes the form.
        Me.CancelButton = Button1
        InitialiserReportViewer()
        ' Set before RefreshReport so that RenderingBegin lets this render through.
        m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()
    End Sub

    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form, ByVal partri As tri, ByVal cptetreso As Integer, ByVal nobanque As Integer, ByVal sansref As Boolean, ByVal dateremise As Date, ByVal identmini As Long, ByVal identmaxi As Long)
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_tri = partri
        m_dateremise = dateremise
        m_cptetreso = cptetreso
        m_sansref = sansref
        m_nobanque = nobanque
        m_identmini = identmini
        m_identmaxi = identmaxi
        ' The query runs inside the constructor behind a wait window, so the data is ready before
        ' the form is shown.
        Dim FA As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        '---- Fermeture fenêtre attente
        OutilsEcran.FermerFenetreAttente(FA)
    End Sub

    Private Sub InitialiserReportViewer()
        ' Nine slots: the standard loader receives the array first, and slots 3 to 8 are filled
        ' below.
        Dim Parametres(8) As ReportParameter
        Dim titre, titre2, titre3, titre4 As String

        OutilsReport.InitialiserReportViewer(Me.ReportViewer1)
        OutilsReport.ChargerParametresStandard(Parametres)

        titre = Ressources.LireChaine("rptTitre00039", False)
        ' Accounts 6 and 7 append a suffix to the title, while 8 and any other value keep the base
        ' title.
        Select Case m_cptetreso
            Case 6 : titre &= Ressources.LireChaine("rptLib00023", False)
            Case 7 : titre &= Ressources.LireChaine("rptLib00024", False)
            Case 8 :
        End Select
        Parametres(3) = New ReportParameter("TITRE", titre)

        With Params.iUtilisateur
            titre2 = .Nom & " - " & OutilsCompta.LireLibelleCompteTresorerie(m_nobanque)
        End With
        Parametres(4) = New ReportParameter("TITRE2", titre2)

        titre3 = Ressources.LireChaine("rptLib00025", False)
        ' %1 becomes the remittance date written as day/month/year.
        titre3 = titre3.Replace("%1", Format(m_dateremise, "dd/MM/yyyy"))
        Parametres(5) = New ReportParameter("TITRE3", titre3)

        titre4 = Ressources.LireChaine("rptLib00026", False)
        ' Relies on ChargementDonnees having run first, so 42 rows give "42" and an empty count
        ' gives "0".
        titre4 = titre4.Replace("%1", Format(m_nbpieces, "####0"))
        Parametres(6) = New ReportParameter("TITRE4", titre4)

        Parametres(7) = New ReportParameter("SANSREF", m_sansref)

        'si tri par banque, les sous-totaux sont affichés à la banque
        Parametres(8) = New ReportParameter("SOUSTOTALBANQUE", CBool(m_tri = tri.bqealpha Or m_tri = tri.bqechrono))

        Me.ReportViewer1.LocalReport.SetParameters(Parametres)
    End Sub

    Private Sub ChargementDonnees()
        Dim request As String
        Dim dta As OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim rds As ReportDataSource
        Dim index() As Integer
        Dim dtc As DataColumn

        'Chargement des enregistrements
        request = "SELECT * from AGFECR"
        ' The id range is half-open: identmini 100 and identmaxi 200 select ids 100 to 199.
        request &= " where id>=" & Format$(m_identmini, "#########0") & " and id<" & Format$(m_identmaxi, "#########0")
        ' CTP is compared as quoted text built from the integer account number.
        request &= " and rlv=" & OutilsConv.Date2DateSQL(m_dateremise) & " and CTP='" & m_cptetreso & "' order by "
        ' The bank sorts put BQE first, so rows arrive grouped by bank for the subtotals.
        Select Case m_tri
            Case tri.alpha : request &= "LIB"
            Case tri.chrono : request &= "DAT, ID"
            Case tri.bqealpha : request &= "BQE, LIB"
            Case tri.bqechrono : request &= "BQE, ID"
        End Select
        dta = New OleDb.OleDbDataAdapter(request, Params.iUtilisateur.Base)
        dt = New DataTable
        dta.Fill(dt)

        'Vérif enregistrement
        If dt.Rows.Count = 0 Then
            ' No data source is attached in this case, and NoRecord makes RenderingComplete close
            ' the form.
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            Me.NoRecord = True
            Exit Sub
        End If
        'Conversion en euros
        ReDim index(0)
        ' Only the amount column is converted, using each row's currency column.
        index(0) = OutilsBD.IndexColTableDecim.mnt
        OutilsBD.ConvertirEnEuros(dt, OutilsBD.IndexColTableRef.mon, index)
        'Création des colonnes supplémentaires 
        dt.Columns.Add(New DataColumn("LIBCPT", Type.GetType("System.String")))
        ' VAL, MTF and MTP get no values here, so they stay DBNull on every row.
        dt.Columns.Add(New DataColumn("VAL", Type.GetType("System.Boolean")))
        dt.Columns.Add(New DataColumn("MTF", Type.GetType("System.Double")))
        dt.Columns.Add(New DataColumn("MTP", Type.GetType("System.Double")))

        m_nbpieces = 0
        ' The same dtlib variable is passed to every bank-label lookup in the loop.
        Dim dtlib As DataTable = Nothing
        For Each dr As DataRow In dt.Rows
            m_nbpieces += 1
            ' A null BQE is turned into an empty value before the lookup.
            dr("LIBCPT") = OutilsCompta.LireLibelleBanque(OutilsConv.DBnullDonneVide(dr("BQE")), dtlib)
        Next dr

        'rendre disponible la datatable au report
        rds = New ReportDataSource("dtsToutesEcritures_DONNEES", dt)
        ' The source name must match the dataset in the report definition, and clearing first
        ' prevents a second source from being added.
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(rds)
    End Sub

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' Empty results close the form before any printing is attempted.
        If Me.NoRecord Then Me.Close() : Return
        ' Printing is deferred to the timer instead of running inside the rendering event.
        If m_IsLoaded Then Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' In the other modes the timer keeps ticking and does nothing.
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' Disabled before the modal dialog so that later ticks cannot reopen it.
                Timer1.Enabled = False
                ReportViewer1.PrintDialog()
                Me.Close()
            Catch ex As InvalidOperationException
                ' The viewer throws this while it is still rendering; the next tick tries again.
                Timer1.Enabled = True
            Catch ex As Exception
                ' Any other failure is shown and the form closes.
                Outils.AfficherException(ex, "", "")
                Me.Close()
            End Try
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Cancels any render in progress before closing, as FormClosing also does.
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub ReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportViewer1.Load

    End Sub

#End Region
End Class
