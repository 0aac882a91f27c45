' Shows a report of act amounts summed per month and per code for one year, and can send it
' straight to the printer. The constructor loads the year's acts behind a wait window and builds a
' month-by-code table bound to the viewer; the Load handler then sets the report parameters and
' starts the render. Rendering is refused until Load has finished, and a finished render either
' closes the form when there was no data or starts the timer that prints in print mode.
Option Explicit On
Imports System.ComponentModel
Imports Valreren.Kernel
Imports Microsoft.Reporting.WinForms

Public Class frmEditionCumulMontantActes

#Region "Constantes, propriétés et attributs privés"
    ''' <summary>
    ''' Read on each timer tick; only the Impression value makes the form print itself and close.
    ''' </summary>
    Private m_ModeImpression As OutilsReport.eModeImpression
    ''' <summary>
    ''' Stays False until Load has set the parameters, so the RenderingBegin handler cancels any
    ''' render started before that.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form

    ''' <summary>
    ''' Set while loading data when the query fails or returns no rows; a finished render then
    ''' closes the form at once.
    ''' </summary>
    Public NoRecord As Boolean = False

    Private m_exercice As Date
    Private m_datefin As Date
    Private m_nbreg As Integer
    Private m_nbpatients As Integer
    Private m_editiondetaillee As Boolean

#End Region


#Region "Méthodes privées"
    ''' <summary>
    ''' Loads the data here rather than in Load, so NoRecord is already known before the form is
    ''' shown.
    ''' </summary>
    Public Sub New(ModeImpression As OutilsReport.eModeImpression, CallingForm As Form, ByVal exercice As Date)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_exercice = exercice

        Dim AttenteForm As Form
        AttenteForm = Kernel.OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")

        'déclenchement du rapport proprement dit
        ChargementDonnees()

        OutilsEcran.FermerFenetreAttente(CType(AttenteForm, frmAttendre))
    End Sub


    ''' <summary>
    ''' Stops any render still running before the viewer's settings are saved.
    ''' </summary>
    Private Sub frmEditionCumulCoefficientActes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    ''' <summary>
    ''' Parameters are set before m_IsLoaded turns True, so the RefreshReport call below is the
    ''' first render allowed through.
    ''' </summary>
    Private Sub rptCumulCoefficientsActes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)

        Me.CancelButton = Button1

        InitialiserReportViewer()

        m_IsLoaded = True
        ReportViewer1.RefreshReport()

    End Sub

    Private Sub InitialiserReportViewer()
        ' Six slots, indexes 0 to 5; this method fills 3 to 5 itself, after the standard
        ' parameters are loaded into the array.
        Dim aParam(5) As ReportParameter

        OutilsReport.InitialiserReportViewer(ReportViewer1)

        OutilsReport.ChargerParametresStandard(aParam)

        'titre de l'état determiner par une ressource
        'le parametre "TITRE" est utilisé pour afficher le sous titre (nom de la db ou serveur)
        Dim Titre As String
        Titre = Ressources.LireChaine("rptTitre00017", False)
        aParam(3) = New ReportParameter("TITRE", Titre)

        'le parametre "TITRE2" sert à afficher le sous-titre
        Dim SousTitre As String
        SousTitre = Ressources.LireChaine("rptLib00013", False)

        SousTitre = "(y compris tiers payants et actes saisis en grappe)"
        aParam(4) = New ReportParameter("TITRE2", SousTitre)

        ' Only the year of the exercise date is passed, e.g. any date in 2023 gives "2023".
        aParam(5) = New ReportParameter("Exercice", CStr(Year(m_exercice)))

        'on transmet au ReportViewer tous les parametres avec la methode SetParameters
        Me.ReportViewer1.LocalReport.SetParameters(aParam)

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Started after a finished render; turning the timer off before PrintDialog keeps a second
    ''' tick from opening another dialog.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                Me.Timer1.Enabled = False
                ReportViewer1.PrintDialog()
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
        ' Cancelling here blocks renders that happen before Load has finished its setup.
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As System.Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' The Exit Sub keeps a form with no data from arming the print timer as it closes.
        If NoRecord Then Me.Close() : Exit Sub
        If m_IsLoaded Then
            Timer1.Enabled = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Fills a table with one row per month that has acts: MD0 to MD9 hold the summed MTE for CTP
    ''' codes 0 to 9, TOT their total, AUT the summed AUT column.
    ''' </summary>
    Private Sub ChargementDonnees()

        ' Initialisation des datatables

        Dim tActes As New DataTable
        Dim dt As New DataTable

        Dim r As DataRow

        Dim vColumn As DataColumn
        Dim vRows As DataRowCollection
        Dim vNewRow As DataRow
        Dim vView As DataView

        Dim DelegueActe As String
        Dim H21 As Integer = 0
        Dim Mois As String = ""
        Dim j As Integer
        Dim tmp As String

        '  chargement des données 
        Try
            ' Asks for the whole calendar year of the exercise date, 1 January to 31 December.
            tActes = Kernel.Statistiques.ChargerActesPourCumuls(New Date(m_exercice.Year, 1, 1), New Date(m_exercice.Year, 12, 31), "")
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            NoRecord = True
            Exit Sub
        End Try

        If tActes.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
            Exit Sub
        Else
            m_nbreg = tActes.Rows.Count
        End If

        '-------------------------------------------------------------------
        '                  Créations de la table utilisée pour les états
        '                  elle reporte les éléments issue de la table des id cotations

        Dim c0 As New DataColumn
        With c0
            .DataType = System.Type.GetType("System.DateTime")
            .ColumnName = "MOI"
            .Unique = False
        End With
        dt.Columns.Add(c0)

        ' Makes the ten columns MD0 to MD9, one for each CTP value used as an index below.
        For i = 0 To 9
            Dim c1 As New DataColumn
            With c1
                .DataType = System.Type.GetType("System.Single")
                .ColumnName = "MD" & Format(i, "0")
                .Unique = False
            End With
            dt.Columns.Add(c1)
        Next

        Dim c31 As New DataColumn
        With c31
            .DataType = System.Type.GetType("System.Single")
            .ColumnName = "TOT"
            .Unique = False
        End With
        dt.Columns.Add(c31)

        Dim c32 As New DataColumn
        With c32
            .DataType = System.Type.GetType("System.Single")
            .ColumnName = "AUT"
            .Unique = False
        End With
        dt.Columns.Add(c32)

        ' fin création de la table de détail########

        '-------------------------------------------------------------------
        '                  Corps du rapport pour actes normaux
        '

        ' Construction du jeux de données pour afficher le journal
        vView = New DataView(tActes, "", "DAT", DataViewRowState.CurrentRows)

        DelegueActe = ""
        Dim codage As Integer
        Dim LibelleCotation As String
        Mois = ""
        ' Accumulator with 12 slots: 0 to 9 sum MTE by CTP, 10 takes the month total when a row is
        ' written, 11 sums AUT.
        Dim tab As New ArrayList

        tab.Clear()

        For j = 0 To 11
            tab.Add(0)
        Next

        ' Rows come in DAT order from the view, so each month's acts are together and one pass can
        ' close a month when the next begins.
        For Each ActeDelegue As DataRow In vView.ToTable.Rows
            ' H21 holds the month of the previous act; 0 means no act read yet, so nothing is
            ' written before the first month.
            If Month(CDate(ActeDelegue("DAT"))) <> H21 Then
                If H21 <> 0 Then

                    'ecriture d'une ligne de regroupement pour chaque mois
                    r = dt.NewRow()
                    ' Builds a day-first date string for the first of the finished month in the
                    ' exercise year.
                    tmp = "01/" & Format(H21, "00") & "/" & Format(m_exercice, "yyyy")
                    r("MOI") = CDate(tmp)

                    For j = 0 To 9
                        ' Slot 10 is back at 0 here because every slot is cleared after each month
                        ' row is written.
                        tab(10) += tab(j)
                        r("MD" & Format(j, "0")) = tab(j)
                    Next
                    r("TOT") = tab(10)
                    r("AUT") = tab(11)

                    dt.Rows.Add(r)

                    For j = 0 To 11
                        tab(j) = 0
                    Next
                End If

                H21 = Month(CDate(ActeDelegue("DAT")))
                ' CTP is the index into the accumulator, so an act with CTP 3 and MTE 12.5 adds
                ' 12.5 to slot 3 and later to MD3.
                tab(CInt(ActeDelegue("CTP"))) += ActeDelegue("MTE")
                tab(11) += ActeDelegue("AUT")

            Else
                tab(CInt(ActeDelegue("CTP"))) += ActeDelegue("MTE")
                tab(11) += ActeDelegue("AUT")
                H21 = Month(CDate(ActeDelegue("DAT")))
            End If
        Next

        ' Writes the last month, which the loop never closes because no later act follows it. E.g.
        ' acts on 5 Jan (CTP 2, MTE 10, AUT 1), 20 Jan (CTP 2, MTE 5) and 3 Feb (CTP 4, MTE 7, AUT
        ' 2): the loop writes January with MD2 = 15, TOT = 15 and AUT = 1, and this block writes
        ' February with MD4 = 7, TOT = 7 and AUT = 2.
        If H21 <> 0 Then

            tab(10) = 0
            r = dt.NewRow()
            tmp = "01/" & Format(H21, "00") & "/" & Format(m_exercice, "yyyy")
            r("MOI") = CDate(tmp)

            For j = 0 To 9
                tab(10) = tab(10) + tab(j)
                r("MD" & Format(j, "0")) = tab(j)
            Next
            r("TOT") = tab(10)
            r("AUT") = tab(11)
            dt.Rows.Add(r)
        End If

        'Affectation du jeux de données au datasource
        Dim datasource As New ReportDataSource("dtscumulmoismode_DONNEES", dt)
        ' Clearing first leaves the report with one data source, named to match the report's
        ' dataset.
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(datasource)

    End Sub


End Class
