' Shows a table of balance figures as a local report in a ReportViewer, either as an on-screen
' preview or sent straight to the print dialog. The constructor stores its arguments and binds the
' sorted data behind a wait window. Load then sets the report parameters, marks the form loaded
' and refreshes the viewer. RenderingBegin cancels any render started before that point. When
' rendering completes, the form closes if there was no data, or starts the timer that handles
' printing.
Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel.OutilsReport
Imports Valreren.Kernel

Public Class frmBalanceReconstitutionResultatFiscal

    ''' <summary>
    ''' Only eModeImpression.Impression makes the timer open the print dialog; in other modes the
    ''' tick does nothing.
    ''' </summary>
    Private m_ModeImpression As eModeImpression
    ''' <summary>
    ''' Set only at the end of Load, after the parameters are in place; it gates both rendering and
    ''' the timer start.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set when the table has no rows, so that RenderingComplete closes the form at once.
    ''' </summary>
    Public NoRecord As Boolean = False
    Private m_exercice As Date

    Private m_avecbrouillard As Boolean
    Private m_TableauCalculBalance As DataTable

    ''' <summary>
    ''' Data is bound during construction, before the form is shown; FraisDeduitsNonPayes needs at
    ''' least five elements because indices 0 to 4 are read when parameters are built.
    ''' </summary>
    Sub New(ByVal ModeImpression As eModeImpression,
            ByVal CallingForm As Form,
            ByVal exercice As Date,
            ByVal AvecBrouillard As Boolean, ByVal TableauCalculBalance As DataTable,
            ByVal FraisDeduitsNonPayes() As Double)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez toute initialisation après l'appel InitializeComponent().
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_avecbrouillard = AvecBrouillard
        m_exercice = exercice
        m_TableauCalculBalance = TableauCalculBalance
        m_FraisDeduitsNonPayes = FraisDeduitsNonPayes

        Dim Fen As Form
        Fen = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")

        ChargementDonnees()

        OutilsEcran.FermerFenetreAttente(Fen)

    End Sub

    Private Sub frmBalanceTresoReconstitutionResultatFiscal_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A timeout of -1 waits without limit for any rendering to stop before the viewer settings
        ' are saved.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub
    Private Sub rptanalysecomparativedescomptes_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        OutilsReport.InitialiserFenetreReport(Me, Me.ReportViewer1)
        ' Escape triggers Button1, which cancels rendering and closes the form.
        Me.CancelButton = Me.Button1
        ' Parameters must be set before m_IsLoaded becomes True and RefreshReport runs, or
        ' RenderingBegin would let a render through without them.
        InitialiserReportViewer()
        m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()

    End Sub
    Private Sub InitialiserReportViewer()
        ' Fourteen slots, indices 0 to 13; this method fills 3 to 13.
        Dim Parametres(13) As ReportParameter
        Dim i As Integer
        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(Parametres)

        Parametres(3) = New ReportParameter("TITRE", Ressources.LireChaine("rptTitre00005", False))
        ' The subtitle resource depends on whether draft entries are included.
        Parametres(4) = New ReportParameter("TITRE2", Ressources.LireChaine(CStr(IIf(m_avecbrouillard, "rptValidation4", "rptValidation5")), False))
        ' %1 becomes the four-digit year of m_exercice.
        Parametres(5) = New ReportParameter("TITRE3", Ressources.LireChaine("rptLib00012", False).Replace("%1", Format(Me.m_exercice, "yyyy")))
        Dim FdnpParam As String
        ' Value i goes to slot 6+i under the name FDNPi; for example, i = 2 fills slot 8 as FDNP2.
        ' Trim strips any surrounding spaces left by the pattern.
        For i = 0 To 4
            FdnpParam = Format(m_FraisDeduitsNonPayes(i), "# ### ##0.00").Trim
            Parametres(6 + i) = New ReportParameter("FDNP" & i, FdnpParam)
        Next

        Parametres(11) = New ReportParameter("LIBBENDEF", Balances.lib_bd)
        ' The amount is always shown without sign; for mon_bd = -1500 the amount shows 1500 and
        ' BENEF is "False".
        Parametres(12) = New ReportParameter("MTBENDEF", Format(IIf(Balances.mon_bd >= 0, Balances.mon_bd, -Balances.mon_bd), "# ### ##0.00"))
        Parametres(13) = New ReportParameter("BENEF", CStr(Balances.mon_bd >= 0))

        ReportViewer1.LocalReport.SetParameters(Parametres)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m_ModeImpression = eModeImpression.Impression Then
            Try
                ' Disabled first, so no further tick fires while the print dialog is open.
                Timer1.Enabled = False
                ReportViewer1.PrintDialog()
                Me.Close()
            Catch ex As InvalidOperationException
                ' The viewer throws this while it is still rendering; the next tick tries again.
                Timer1.Enabled = True
            Catch ex As Exception
                ' Any other error is shown and the form closes.
                Outils.AfficherException(ex, "", "")
                Me.Close()
            End Try
        End If
    End Sub

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Cancels renders requested before Load has set the parameters.
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If NoRecord Then
            Me.Close()
            Exit Sub
        End If
        ' The timer starts only after a render made with parameters in place.
        If m_IsLoaded Then
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub ChargementDonnees()
        ' With no rows, no data source is bound.
        If m_TableauCalculBalance.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
        Else
            ' Rows are ordered by REF then CODE; ToTable materialises that order for the report.
            m_TableauCalculBalance.DefaultView.Sort = "REF,CODE"
            Dim TableDonnees As DataTable = m_TableauCalculBalance.DefaultView.ToTable()

            For Each LigneData As DataRow In TableDonnees.Rows
            Next
            Dim reportDataSourceResultatFiscal As Microsoft.Reporting.WinForms.ReportDataSource
            ' The name must match the dataset name declared in the report definition.
            reportDataSourceResultatFiscal = New Microsoft.Reporting.WinForms.ReportDataSource("dtsBalanceReconstitutionResultatFiscal_DONNEES", TableDonnees)
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(reportDataSourceResultatFiscal)
        End If

    End Sub
    ''' <summary>
    ''' Five amounts, read by index in InitialiserReportViewer.
    ''' </summary>
    Private m_FraisDeduitsNonPayes() As Double
End Class
