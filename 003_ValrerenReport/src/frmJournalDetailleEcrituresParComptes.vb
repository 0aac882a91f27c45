' Builds a local report of the entries on a set of treasury accounts over a date range, and can
' print it directly. The constructor stores the filters and calls ChargementDonnees behind a wait
' window. ChargementDonnees queries the draft table, the validated table, or both, through OleDb,
' adds computed amount columns and binds a sorted view as the report data source. On Load, the
' report parameters (titles and total label) are set and rendering starts; any render requested
' before that is cancelled. When rendering completes, the form closes if no rows were found;
' otherwise Timer1 starts, and in print mode its tick opens the print dialog and closes the form.
Imports Microsoft.Reporting.WinForms
Imports OleDb
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsCompta
Imports Valreren.Kernel.OutilsConv
Imports Valreren.Kernel.OutilsReport
Imports Valreren.Kernel.OutilsEcran

Public Class frmJournalDetailleEcrituresParComptes

#Region "Propriétés privées"
    ''' <summary>
    ''' Read only by Timer1_Tick, which prints and closes only when this equals Impression.
    ''' </summary>
    Private m_ModeImpression As eModeImpression
    Private m_Pointage As ePointage
    Private m_Ecritures As eEcritures
    ''' <summary>
    ''' Becomes True at the end of Load. RenderingBegin cancels every render while it is False, and
    ''' RenderingComplete starts Timer1 only once it is True.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form

    Private m_DateDebut As Date
    Private m_DateFin As Date
    Private m_DatePointage As Date
    ''' <summary>
    ''' Each code adds one "CTP = ?" placeholder to both queries and one term to the LIBTOTAL label.
    ''' </summary>
    Private m_ComptesTresorerie() As String
#End Region

#Region "Propriétés publiques"
    ''' <summary>
    ''' Set by ChargementDonnees when neither query returns a row; RenderingComplete then closes the
    ''' form instead of showing or printing it.
    ''' </summary>
    Public NoRecord As Boolean = False
#End Region
#Region "Constructeur"
    ''' <summary>
    ''' Data is loaded here, before Load, so NoRecord is already known by the first render.
    ''' DatePointage is used only for NonPointees, in the title and in the RLV filter.
    ''' </summary>
    Public Sub New(ByVal CallingForm As Form, ByVal ModeImpression As eModeImpression, ByVal Ecritures As eEcritures, ByVal Datedebut As Date, ByVal DateFin As Date, ByVal ComptesTresorerie() As String, ByVal Pointage As ePointage, Optional ByVal DatePointage As Date = #12:00:00 AM#)

        Dim AppliFrm As Form

        InitializeComponent()

        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_Ecritures = Ecritures

        m_DateDebut = Datedebut
        m_DateFin = DateFin
        m_Pointage = Pointage
        m_DatePointage = DatePointage
        m_ComptesTresorerie = ComptesTresorerie

        AppliFrm = OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        FermerFenetreAttente(AppliFrm)

    End Sub
#End Region
#Region "Fenêtre"
    Private Sub frmJournalDetailleEcrituresParComptes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A timeout of -1 waits for the background render to stop before the viewer settings are
        ' saved.
        ReportViewer1.CancelRendering(-1)
        EnregistrerParametresReportviewer(ReportViewer1)
    End Sub
    Private Sub rptTableNomsPatients_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Button1
        ' The parameters must be set before RefreshReport. m_IsLoaded is set just before
        ' RefreshReport so that this render is not cancelled.
        InitialiserReportViewer()
        m_IsLoaded = True
        ReportViewer1.RefreshReport()
    End Sub
    Private Sub InitialiserReportViewer()
        ' The array has seven slots (0 to 6). This method fills 3 to 6, and the lower slots are
        ' left to ChargerParametresStandard.
        Dim lstParaReport(6) As ReportParameter

        OutilsReport.InitialiserReportViewer(ReportViewer1)
        ChargerParametresStandard(lstParaReport)

        Dim TexteTitreEtat As String = ""
        Select Case m_Ecritures
            Case eEcritures.EcrituresValidees
                TexteTitreEtat = Ressources.LireChaine("rptValidation1", False)
            Case eEcritures.Brouillard
                TexteTitreEtat = Ressources.LireChaine("rptValidation3", False)
            Case eEcritures.Toutes
                TexteTitreEtat = Ressources.LireChaine("rptValidation2", False)
        End Select
        TexteTitreEtat += " - "
        Select Case m_Pointage
            Case ePointage.Pointees
                TexteTitreEtat += Ressources.LireChaine("rptPointage1", False)
            Case ePointage.NonPointees
                TexteTitreEtat += Ressources.LireChaine("rptPointage2", False) & m_DatePointage.ToShortDateString
            Case ePointage.Toutes
                TexteTitreEtat += Ressources.LireChaine("rptPointage3", False)
        End Select

        Dim TexteLibelleTotal As String = ""
        ' Example: the accounts {"512","514"} give "TOTAUX 512 + 514".
        For Each Cpt As String In m_ComptesTresorerie
            If TexteLibelleTotal = "" Then
                TexteLibelleTotal = "TOTAUX " & Cpt
            Else
                TexteLibelleTotal &= " + " & Cpt
            End If
        Next

        lstParaReport(3) = New ReportParameter("TITRE1", "Période du " & m_DateDebut.ToShortDateString & " au " & m_DateFin.ToShortDateString & " - Comptabilité tenue en Euros")

        lstParaReport(4) = New ReportParameter("TITRE2", TexteTitreEtat)
        lstParaReport(5) = New ReportParameter("LIBTOTAL", TexteLibelleTotal)

        ' Validated entries get one heading. Brouillard and Toutes both get the other one.
        If m_Ecritures = eEcritures.EcrituresValidees Then
            lstParaReport(6) = New ReportParameter("TITRE0", Ressources.LireChaine("rptTitre00002", False))
        Else
            lstParaReport(6) = New ReportParameter("TITRE0", Ressources.LireChaine("rptTitre00001", False))
        End If
        ReportViewer1.LocalReport.SetParameters(lstParaReport)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer prints only in SansApercu mode.
        If m_ModeImpression <> eModeImpression.Impression Then
            Exit Sub
        End If
        Try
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
    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Cancels any render that starts before Load has set the parameters.
        e.Cancel = Not m_IsLoaded
    End Sub
    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If NoRecord Then
            Me.Close()
            Exit Sub
        End If

        If m_IsLoaded Then
            Timer1.Enabled = True
        End If

    End Sub
#End Region
    Private Sub ChargementDonnees()
        Dim dt As New DataTable()
        Dim da As OleDbDataAdapter
        Dim TexteComptesTresorerie As String = ""
        Dim TexteEcritures As String = ""
        Dim rds As ReportDataSource

        'Sélection des comptes de trésorerie visés par le traitement
        For Each NumCompte As String In m_ComptesTresorerie
            If TexteComptesTresorerie = "" Then
                TexteComptesTresorerie &= " and (CTP = ?"
            Else
                TexteComptesTresorerie &= " or CTP = ?"
            End If
        Next
        TexteComptesTresorerie &= ")"

        ' NonPointees keeps entries that are not marked '#', plus entries marked '#' whose RLV
        ' date is after DatePointage. This gives the entries still open on that date.
        If m_Pointage = ePointage.Pointees Then
            TexteEcritures &= " and PNT = '#'"
        ElseIf m_Pointage = ePointage.NonPointees Then
            TexteEcritures &= " and (PNT <> '#' or (PNT = '#' and RLV > " & OutilsConv.Date2DateSQL(m_DatePointage) & "))"
        Else
        End If

        ' Both queries fill the same DataTable. With Toutes, the draft rows are loaded first and
        ' the validated rows are appended to them.
        If m_Ecritures = eEcritures.Brouillard Or m_Ecritures = eEcritures.Toutes Then
            da = New OleDbDataAdapter("SELECT agfbro.CTP, agfbro.DAT, agfbro.ID, agfbro.TYP, agfbro.LIB, agfbro.REF, agfbro.PNT, agfbro.MTE, agfbro.MON, agfbro.CPT, agfsys.LIBELLE AS LIBCTP" & _
                                      " FROM agfbro LEFT JOIN agfsys ON agfbro.CTP = agfsys.CODE" & _
                                      " WHERE agfsys.CLE='MOD' and agfbro.DAT >= " & Date2DateSQL(m_DateDebut) & _
                                      " and agfbro.DAT <= " & Date2DateSQL(m_DateFin) & _
                                      TexteComptesTresorerie & _
                                      TexteEcritures & _
                                      ";", Params.iUtilisateur.Base)
            For Each NumCompte As String In m_ComptesTresorerie
                da.SelectCommand.Parameters.AddWithValue("CTP", NumCompte)
            Next
            da.Fill(dt)
        End If

        ' The column is added between the two fills, so only draft rows are set to True. Validated
        ' rows appended later keep a null value.
        dt.Columns.Add("BROUILLARD", GetType(Boolean))

        For Each dr As DataRow In dt.Rows
            dr("BROUILLARD") = True
        Next

        If m_Ecritures = eEcritures.EcrituresValidees Or m_Ecritures = eEcritures.Toutes Then
            ' Same columns and filters as the draft query, plus a condition that keeps only rows
            ' whose TIE is empty or null.
            da = New OleDbDataAdapter("SELECT agfecr.CTP, agfecr.DAT, agfecr.ID, agfecr.TYP, agfecr.LIB, agfecr.REF, agfecr.PNT, agfecr.MTE, agfecr.MON, agfecr.CPT, agfsys.LIBELLE AS LIBCTP" & _
                                      " FROM agfecr LEFT JOIN agfsys ON agfecr.CTP = agfsys.CODE" & _
                                      " WHERE agfsys.CLE='MOD' and agfecr.DAT >= " & Date2DateSQL(m_DateDebut) & _
                                      " and agfecr.DAT <= " & Date2DateSQL(m_DateFin) & _
                                      TexteComptesTresorerie & _
                                      TexteEcritures & _
                                      " AND (agfecr.TIE = '' or agfecr.TIE is null);",
                                      Params.iUtilisateur.Base)
            For Each NumCompte As String In m_ComptesTresorerie
                da.SelectCommand.Parameters.AddWithValue("CTP", NumCompte)
            Next
            da.Fill(dt)
        End If

        ' Loading still finishes with no rows, so the empty data source is bound. NoRecord then
        ' makes RenderingComplete close the form.
        If dt.Rows.Count = 0 Then
            MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            Me.NoRecord = True
        End If

        dt.Columns.Add("MTSOR", GetType(Double))
        dt.Columns.Add("MTENT", GetType(Double))
        dt.Columns.Add("MTTOT", GetType(Double))

        ' Each row gets three derived amounts. MON is reused afterwards as a display marker: "*"
        ' for a converted row, blank otherwise.
        For Each dr As DataRow In dt.Rows
            'Conversion dans la monnaie de la compatbilité pour tous les montants provenant d'autres monnaies
            If dr("MON") = 1 Then
                dr("mte") = Francs2Euros(dr("mte"))
                dr("MON") = "*"
            Else
                dr("MON") = ""
            End If

            'Séparation entre crédit et débit
            If dr("typ") <> "D" Then
                dr("mtsor") = 0
                dr("mtent") = dr("mte")
                dr("mttot") = dr("mte")
            Else
                dr("mtsor") = dr("mte")
                dr("mtent") = 0
                dr("mttot") = -dr("mte")
            End If
        Next

        dt.TableName = "ecritures"
        ' The view is bound rather than the table, so the report receives rows ordered by account,
        ' then date, then ID.
        dt.DefaultView.Sort = "CTP,DAT,ID"

        ' This name must match the dataset name used in the report definition, or the report finds
        ' no data.
        rds = New ReportDataSource("dtsJournalDetailleEcrituresParComptes_ecritures", dt.DefaultView)

        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(rds)

    End Sub

End Class
