' Shows fixed-asset records for one fiscal year in a ReportViewer, with each record's amortization
' figures for that year added to the data. The constructor queries and prepares the data behind a
' wait window before the form is shown. Load sets the report parameters, sets m_IsLoaded and
' refreshes the viewer. RenderingBegin cancels any render that starts before that point.
' RenderingComplete closes the form when there were no records; otherwise it starts the timer,
' which opens the print dialog in print mode.
Imports Microsoft.Reporting.WinForms
Imports System.ComponentModel
Imports Valreren.Kernel

Public Class frmFicheImmo
    Private m_ModeImpression As OutilsReport.eModeImpression
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set by ChargementDonnees when the query returns no rows, so it is already set when New
    ''' returns.
    ''' </summary>
    Public NoRecord As Boolean = False
    Private m_exercice As DateTime
    Private m_nofiche As Long
    ' Titre de l'état (la liste des fiches, frmListeFichesImmo, a le sien)
    Protected m_titre As String = "rptTitre00023"

    Private m_nbreg, m_nbpatients, m_compterubrique As Integer

    Public Sub New(ModeImpression As OutilsReport.eModeImpression, CallingForm As Form, exercice As DateTime, Optional nofiche As Long = 0)
        InitializeComponent()
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_exercice = exercice
        m_nofiche = nofiche

        Dim f As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(f)
    End Sub

    Private Sub ChargementDonnees()
        ' Fiches non supprimées acquises au plus tard en fin d'exercice ; une seule si m_nofiche est donné.
        Dim da As New OleDb.OleDbDataAdapter("select * from AGFAMO where supprime = false and DAT <= ?" & IIf(m_nofiche <> 0, " and NUM = ?", "") & " order by NUM", Params.iUtilisateur.Base)
        ' OleDb placeholders are positional, so the date must be added before NUM. For example, an
        ' exercice of 15 June 2023 gives a cutoff of 31 December 2023.
        da.SelectCommand.Parameters.AddWithValue("?", New Date(m_exercice.Year, 12, 31))
        If m_nofiche <> 0 Then da.SelectCommand.Parameters.AddWithValue("?", m_nofiche)
        Dim dt As New DataTable
        da.Fill(dt)

        If dt.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
            Exit Sub
        End If

        ' Conversion en euros des montants (PRI/MON1, AMO/MON2, VTE/MON3)
        OutilsBD.ConvertirEnEuros(dt, 6, {5})
        OutilsBD.ConvertirEnEuros(dt, 8, {7})
        OutilsBD.ConvertirEnEuros(dt, 15, {14})
        ' Runs after the conversions, so the plan is computed from the converted amounts.
        AjouterAmortissements(dt, m_exercice.Year)

        ' Clearing first leaves exactly one source bound under this name.
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("dtslisteimmos_DONNEES", dt))
    End Sub

    ''' <summary>
    ''' Montants de l'exercice de chaque fiche, comme le tableau annuel des amortissements : cumul
    ''' antérieur, annuité, valeur résiduelle, part à réintégrer et nombre d'années du plan.
    ''' </summary>
    Private Shared Sub AjouterAmortissements(dt As DataTable, Exercice As Integer)
        ' The new columns are added before the loop so that every row can receive its values.
        For Each c In {"ANNUITE", "CUMUL", "VALRES", "DAR"}
            dt.Columns.Add(c, GetType(Double))
        Next
        dt.Columns.Add("NBREANN", GetType(Short))
        For Each r As DataRow In dt.Rows
            ' When CES does not hold a date, datecession is given an empty string.
            Dim f As New Amortissements.FicheImmobilisation With {.nofiche = CLng(r("NUM")), .mode = CStr(r("MOD6")), .duree = CLng(r("DUR")),
                .prix = CDbl(r("PRI")), .pourcentage = CDbl(r("POU")), .dateachat = CDate(r("DAT")), .amortissable = CDbl(r("AMO")),
                .coefficient = CDbl(r("COE")), .montantcession = CDbl(r("VTE")), .datecession = IIf(IsDate(r("CES")), r("CES"), ""), .libelle = CStr(r("MAT"))}
            Amortissements.CalculTableauAmortissement(f, Exercice)
            r("NBREANN") = f.nombreannees
            ' Reads entry 1 of the table that CalculTableauAmortissement built for Exercice.
            With f.amortissementannee(1)
                r("CUMUL") = OutilsCompta.Arrondi(.cumulanterieur, 2)
                r("ANNUITE") = OutilsCompta.Arrondi(.amortissement, 2)
                r("VALRES") = OutilsCompta.Arrondi(.residuelle, 2)
                r("DAR") = OutilsCompta.Arrondi(.divers, 2)
            End With
            ' Hors plan : amortie en totalité (L, D) ou non amortissable
            If f.nombreannees = 0 Then
                ' Overrides the plan's values. With PRI 1000, mode L or D gives CUMUL 1000 and
                ' VALRES 0; any other mode gives CUMUL 0 and VALRES 1000.
                r("CUMUL") = IIf(f.mode = "L" Or f.mode = "D", r("PRI"), 0)
                r("VALRES") = IIf(f.mode = "L" Or f.mode = "D", 0, r("PRI"))
            End If
        Next
    End Sub

    Private Sub frmFicheImmo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A timeout of -1 waits until rendering has stopped before the viewer settings are saved.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub


    Private Sub rptficheimmo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        ' Pressing Escape triggers Button1, which cancels rendering and closes the form.
        CancelButton = Button1
        InitialiserReportViewer()
        ' Set before RefreshReport so that RenderingBegin lets this render through.
        m_IsLoaded = True
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' The array has indexes 0 to 4. This method fills only 3 and 4; the rest come from
        ' ChargerParametresStandard.
        Dim tabParametre(4) As ReportParameter
        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(tabParametre)

        Dim str As String = Ressources.LireChaine(m_titre, False)
        tabParametre(3) = New ReportParameter("TITRE", str)

        tabParametre(4) = New ReportParameter("TITRE2", Ressources.LireChaine("rptLib00017", False))

        ReportViewer1.LocalReport.SetParameters(tabParametre)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' In any other mode a tick does nothing.
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try

                ' Stopped before the modal print dialog so further ticks cannot open a second one.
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

    Private Sub ReportViewer1_RenderingBegin(sender As Object, e As CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Any render that starts before Load has set the parameters is cancelled.
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' With no records, no data source was added, and the form closes once the viewer reports
        ' that it has finished.
        If NoRecord Then
            Me.Close()
            Exit Sub
        End If
        If m_IsLoaded Then
            ' The timer is started only after a render that followed Load.
            Timer1.Enabled = True
        End If
    End Sub

End Class
