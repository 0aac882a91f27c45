' Shows a local report of rejected import entries built from the DataTable handed to the
' constructor, and can print it automatically. The constructor prepares the data behind a wait
' window before the form is shown. Load then sets the report parameters, raises m_IsLoaded and
' refreshes; rendering is cancelled until that flag is set. When rendering completes, the form
' closes if there were no rows; otherwise it starts the timer that opens the print dialog in print
' mode.
Imports Valreren.Kernel
Imports Microsoft.Reporting.WinForms

Public Class frmEditionEcrituresRefuseesImportation
    Private m_ModeImpression As OutilsReport.eModeImpression
    Private m_IsLoaded As Boolean = False 'Il faut ce booleen car les parametres doivent être assignés au reportviewer avant que le rapport soit rendu
    Dim m_CallingForm As Form
    Public dt As System.Data.DataTable
    Public NoRecord As Boolean = False

    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form, ByVal m_dt As DataTable)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        dt = m_dt
        Dim frm = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ' If the table is empty, this shows a message and sets NoRecord without binding any data
        ' source, so the first completed render closes the form.
        ChargementDonnees()

        OutilsEcran.FermerFenetreAttente(frm)
    End Sub

    Private Sub frmEditionEcrituresRefuseesImportation_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Passing -1 waits with no time limit for any current render to stop before the viewer
        ' settings are saved.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptlisteecrituresrefuseesimportation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        ' The Escape key triggers Button1, which cancels rendering and closes the form.
        Me.CancelButton = Me.Button1
        InitialiserReportViewer()
        m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' The array has five slots, 0 to 4. Slots 3 and 4 are written after the standard call, so
        ' they replace anything it placed there.
        Dim param(4) As ReportParameter
        OutilsReport.InitialiserReportViewer(Me.ReportViewer1)
        OutilsReport.ChargerParametresStandard(param)

        Dim titre_ As String
        Dim titre_2 As String


        titre_ = UCase(Ressources.LireChaine("rptTitre00019", False))
        param(3) = New ReportParameter("TITRE", titre_)

        titre_2 = Ressources.LireChaine("rptLib00014", False)
        param(4) = New ReportParameter("TITRE2", titre_2)

        Me.ReportViewer1.LocalReport.SetParameters(param)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' The timer is stopped before the modal dialog opens, so further ticks cannot try
                ' to print a second time while it is showing.
                Timer1.Enabled = False
                ReportViewer1.PrintDialog()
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

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Any render the viewer starts before Load has set the parameters is cancelled.
        e.Cancel = Not m_IsLoaded
    End Sub

    'Protection ajoutee: si aucun enregistrement, le reportviewer ne se ferme pas (pas de Rendering complete car l'etat est alors vide)
    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete

        If NoRecord Then
            Me.Close()
            Exit Sub
        End If

        'Demarrer le timer pour l'impression auto lorsque createdocumet et rendering sont completes
        If m_IsLoaded Then Timer1.Enabled = True 'm_IsLoaded : eviter l'assertion failed dans reportviewer
    End Sub

    Private Sub ChargementDonnees()
        If dt.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
            Return
        End If
        ' These typed copies give the view a real date and number to sort and sum on. DATTRI stays
        ' null when DAT is not a date, and a non-numeric MTE such as "abc" gives an MTENUM of 0.
        dt.Columns.Add("DATTRI", GetType(System.DateTime))
        dt.Columns.Add("MTENUM", GetType(System.Double))
            For Each dr As DataRow In dt.Rows
                If IsDate(dr("DAT")) Then dr("DATTRI") = CDate(dr("DAT"))
                If IsNumeric(dr("MTE")) Then
                    dr("MTENUM") = CDbl(dr("MTE"))
                Else
                    dr("MTENUM") = 0
            End If
            Next


        ' Only the column at index 3 is passed to the euro conversion, together with the value 18.
        Dim idx() As Integer = New Integer() {3}
        OutilsBD.ConvertirEnEuros(dt, 18, idx)

        'Trier dt
        Dim dv As DataView = New DataView(dt, "", "DATTRI, LIB, REF", DataViewRowState.CurrentRows)

        'Depilage du DataView
        Dim rptDS As ReportDataSource = New ReportDataSource("dtsimportation_DONNEES", dv)

        ' Clearing first leaves exactly one source bound under the name the report expects.
        Me.ReportViewer1.LocalReport.DataSources.Clear()

        'assign datasource to report
        Me.ReportViewer1.LocalReport.DataSources.Add(rptDS)

    End Sub
End Class
