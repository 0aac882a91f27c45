' Builds and shows a local report comparing, per account or per rubric, the amounts of two date
' periods taken in two fiscal years. The constructor derives both periods from one day-month
' range, then calls ChargementDonnees behind a wait window; it reads entry rows from the current
' database and, when exercice1 is before the user's current exercise, from archive databases,
' totals them into one row per code and binds the result to ReportViewer1. Load then sets the
' report parameters, sets m_IsLoaded and refreshes, and RenderingBegin cancels any rendering
' before that flag is set. When rendering completes, the form closes if no rows were found;
' otherwise the timer starts, and in print mode the tick opens the print dialog and then closes
' the form.
Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel

Public Class frmAnalyseComparativeDesComptes

    ''' <summary>
    ''' Selects the grouping key, CPT for Comptes and RUB for Rubriques, and with it the title and
    ''' column-label resource keys and the label and type lookups.
    ''' </summary>
    Public Enum eMODE
        Comptes = 1
        Rubriques = 2
    End Enum

    ''' <summary>
    ''' Only the Impression value makes Timer1_Tick open the print dialog; in other modes the tick
    ''' does nothing.
    ''' </summary>
    Private m_ModeImpression As OutilsReport.eModeImpression
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set by ChargementDonnees when no row matches; RenderingComplete then closes the form instead
    ''' of starting the timer.
    ''' </summary>
    Public NoRecord As Boolean = False

    ''' <summary>
    ''' Data is loaded here, before Load, so ReportViewer1 already has its data source when Load
    ''' refreshes the report. Only the years of exercice1 and exercice2 are used anywhere in the
    ''' form.
    ''' </summary>
    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form, ByVal exercice1 As Date, ByVal exercice2 As Date, ByVal datedeb As Date, ByVal datefin As Date, ByVal mode As eMODE)
        Me.InitializeComponent()
        Me.m_ModeImpression = ModeImpression
        Me.m_CallingForm = CallingForm
        Me.m_compterubrique = mode
        Me.m_exercice1 = exercice1
        Me.m_exercice2 = exercice2
        ' Both periods keep the day and month of datedeb and datefin in each year, e.g. 15/03 with
        ' exercice1 in 2022 gives 15/03/2022. AddYears turns a 29 February
        ' into 28 February when the target year is not a leap year.
        Me.m_datedeb1 = datedeb.Date.AddYears(exercice1.Year - datedeb.Year)
        Me.m_datefin1 = datefin.Date.AddYears(exercice1.Year - datefin.Year)
        Me.m_datedeb2 = datedeb.Date.AddYears(exercice2.Year - datedeb.Year)
        Me.m_datefin2 = datefin.Date.AddYears(exercice2.Year - datefin.Year)
        Dim frm As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        Me.ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(frm)
    End Sub


#Region " -- Gestion des Evènements du formulaire cliqué "

    ''' <summary>
    ''' Cancels any render still running before the viewer's settings are saved, as the close button
    ''' does too.
    ''' </summary>
    Private Sub frmAnalyseComparativeDesComptes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    ''' <summary>
    ''' m_IsLoaded is set only after the parameters are in place, so RenderingBegin lets the
    ''' RefreshReport render run while any earlier render is cancelled.
    ''' </summary>
    Private Sub rptanalysecomparativedescomptes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        OutilsReport.InitialiserFenetreReport(Me, Me.ReportViewer1)
        Me.CancelButton = Me.Button1
        Me.InitialiserReportViewer()
        Me.m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Fills slots 3 to 8 of the nine-element parameter array; the lower slots are not assigned in
    ''' this method. Both modes send the same six parameter names and differ only in the resource
    ''' keys for TITRE, Libcpt and Liblib. Example: with exercice1 in 2022, lib1 gets 2022 in place
    ''' of %1.
    ''' </summary>
    Private Sub InitialiserReportViewer()
        Dim rptParams(8) As Microsoft.Reporting.WinForms.ReportParameter
        OutilsReport.InitialiserReportViewer(Me.ReportViewer1)
        OutilsReport.ChargerParametresStandard(rptParams)
        Dim p1 As String = Ressources.LireChaine("rptLib00009", False) : p1 = p1.Replace("%1", Format(m_exercice1, "yyyy"))
        Dim p2 As String = Ressources.LireChaine("rptLib00009", False) : p2 = p2.Replace("%1", Format(m_exercice2, "yyyy"))
        Dim TITRE2 As String = Ressources.LireChaine("rptLib00036", False) : TITRE2 = TITRE2.Replace("%1", Format(m_exercice1, "yyyy")) : TITRE2 = TITRE2.Replace("%2", Format(m_exercice2, "yyyy"))
        ' The day and month are the same in both years, apart from a 29 February moved to the
        ' 28th, so the exercice-2 dates stand for both periods.
        TITRE2 = TITRE2.Replace("%3", Format(m_datedeb2, "dd/MM")) : TITRE2 = TITRE2.Replace("%4", Format(m_datefin2, "dd/MM"))
        If m_compterubrique = eMODE.Comptes Then
            Dim TITRE As String = Ressources.LireChaine("rptTitre00010", False)
            rptParams(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE", TITRE)
            rptParams(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", TITRE2)
            rptParams(5) = New Microsoft.Reporting.WinForms.ReportParameter("lib1", p1)
            rptParams(6) = New Microsoft.Reporting.WinForms.ReportParameter("lib2", p2)
            rptParams(7) = New Microsoft.Reporting.WinForms.ReportParameter("Libcpt", Ressources.LireChaine("rptLib00034", False))
            rptParams(8) = New Microsoft.Reporting.WinForms.ReportParameter("Liblib", Ressources.LireChaine("rptLib00035", False))
        Else
            Dim TITRE As String = Ressources.LireChaine("rptTitre00011", False)
            rptParams(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE", TITRE)
            rptParams(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", TITRE2)
            rptParams(5) = New Microsoft.Reporting.WinForms.ReportParameter("lib1", p1)
            rptParams(6) = New Microsoft.Reporting.WinForms.ReportParameter("lib2", p2)
            rptParams(7) = New Microsoft.Reporting.WinForms.ReportParameter("Libcpt", Ressources.LireChaine("rptLib00010", False))
            rptParams(8) = New Microsoft.Reporting.WinForms.ReportParameter("Liblib", Ressources.LireChaine("rptLib00011", False))
        End If
        Me.ReportViewer1.LocalReport.SetParameters(rptParams)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' The timer is disabled before PrintDialog so the 300 ms timer cannot fire again
                ' while the dialog is open.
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

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        e.Cancel = Not (m_IsLoaded)
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' NoRecord is tested first, so an empty result closes the form even in print mode.
        If Me.NoRecord Then
            Me.Close()
            Exit Sub
        End If
        If m_IsLoaded Then
            Me.Timer1.Enabled = True
        End If
    End Sub

#End Region

#Region " --- Chargement des données "

    Private m_exercice1 As Date, m_exercice2 As Date
    ''' <summary>
    ''' Period bounds set once in the constructor: period 1 lies in exercice1's year, period 2 in
    ''' exercice2's.
    ''' </summary>
    Private m_datedeb1 As Date, m_datefin1 As Date
    Private m_datedeb2 As Date, m_datefin2 As Date
    ''' <summary>
    ''' m_nbreg holds the number of rows read before grouping.
    ''' </summary>
    Private m_nbreg As Integer, m_nbpatients As Integer
    Private m_compterubrique As eMODE

    ''' <summary>
    ''' Reads the rows, totals them per code into rtecr and binds that table to the viewer; on an
    ''' empty read it stops early and sets NoRecord.
    ''' </summary>
    Private Sub ChargementDonnees()
        Dim rdoExercice1 As Boolean = False, rdoExercice2 As Boolean = False
        Dim datedeb1 As Date, datefin1 As Date, datedeb2 As Date, datefin2 As Date
        ' If exercice1 is in the current exercise or later, one query in the current base spans
        ' from the start of period 1 to the end of period 2; if exercice2 is before it, only
        ' archives are read over that same span; otherwise the current base covers period 2 and
        ' the archives period 1. Example: ExerciceEC 2024, exercice1 2023 and exercice2 2024 take
        ' the third branch.
        If m_exercice1.Year >= Params.iUtilisateur.ExerciceEC Then
            rdoExercice1 = True : datedeb1 = m_datedeb1 : datefin1 = m_datefin2 : rdoExercice2 = False
        ElseIf m_exercice2.Year < Params.iUtilisateur.ExerciceEC Then
            rdoExercice1 = False : rdoExercice2 = True _
            : datedeb2 = m_datedeb1 : datefin2 = m_datefin2
        Else
            rdoExercice1 = True : datedeb1 = m_datedeb2 : datefin1 = m_datefin2 : rdoExercice2 = True _
            : datedeb2 = m_datedeb1 : datefin2 = m_datefin1
        End If

        Dim dtBro As New DataTable, sqlBro As String
        ' The ID = 0 query gives dtBro the AGFBRO columns as the base that later reads are merged
        ' into.
        dtBro = OutilsBD.LireTable("SELECT * from AGFBRO where ID = 0", Params.iUtilisateur.Base, Nothing)
        ' Both current-base queries keep only rows dated datedeb1 to datefin1 whose TIE is null or
        ' empty.
        sqlBro = "SELECT * from AGFBRO where DAT >= " & OutilsConv.Date2DateSQL(datedeb1) & " and DAT <= " & OutilsConv.Date2DateSQL(datefin1) & " and (TIE is null or TIE = '')"
        Dim sqlEcr As String = "SELECT * from AGFECR where DAT >= " & OutilsConv.Date2DateSQL(datedeb1) & " and DAT <= " & OutilsConv.Date2DateSQL(datefin1) & " and (TIE is null or TIE = '')"
        Dim CC() As Integer = {4, 10} ' code compte et catégorie OD
        ' The current base contributes both AGFBRO and AGFECR rows; Merge appends them and, by
        ' default, adds any column dtBro lacks.
        If rdoExercice1 Then
            Dim dt As New DataTable
            dt = OutilsBD.LireTable(sqlBro, Params.iUtilisateur.Base, Nothing)
            If dt.Rows.Count > 0 Then
                dtBro.Merge(dt)
            End If
            Dim dt2 As New DataTable
            dt2 = OutilsBD.LireTable(sqlEcr, Params.iUtilisateur.Base, Nothing)
            If dt2.Rows.Count > 0 Then
                dtBro.Merge(dt2)
            End If
        End If
        ' Archives contribute only AGFECR rows over datedeb2 to datefin2, each through its own
        ' OleDb connection closed by Using after that folder.
        If rdoExercice2 Then
            For i As Integer = 0 To (Params.iUtilisateur.ExercicesArchives.Count - 1)
                Dim e As String = Params.iUtilisateur.ExercicesArchives(i).ToString
                ' Only archive folders named after one of the two years are read. Each one holds
                ' its own valreren.mdb under the user folder.
                If e = Format(m_exercice1, "yyyy") Or e = Format(m_exercice2, "yyyy") Then
                    Using cn2 As New OleDb.OleDbConnection(Params.iSysteme.Connexion & Params.iUtilisateur.DossierUtilisateur & "\" & e & "\valreren.mdb")
                        cn2.Open()
                        Dim dt2 As DataTable
                        dt2 = OutilsBD.LireTable("SELECT * from AGFECR where DAT >= " & OutilsConv.Date2DateSQL(datedeb2) & " and DAT <= " & OutilsConv.Date2DateSQL(datefin2) & " and (TIE is null or TIE = '')", cn2, Nothing)
                        If dt2.Rows.Count > 0 Then
                            dtBro.Merge(dt2)
                        End If
                    End Using
                End If
            Next
        End If
        ' On renseigne la table dtbrorep
        Dim rtecr As New DataTable
        ' With no rows at all, no data source is added and NoRecord makes RenderingComplete close
        ' the form.
        If dtBro.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
            Exit Sub
        End If
        m_nbreg = dtBro.Rows.Count
        OutilsBD.ConvertirEnEuros(dtBro, 19, CC)
        ' définition de la table
        Dim dc As DataColumn
        ' rtecr gets one row per code: label, the two period totals, the ratio as text and a
        ' one-character type used for sorting.
        dc = New DataColumn
        With dc
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "CODE"
            .Unique = False
        End With
        rtecr.Columns.Add(dc)

        dc = New DataColumn
        With dc
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "LIBELLE"
            .Unique = False
        End With
        rtecr.Columns.Add(dc)

        dc = New DataColumn
        With dc
            .DataType = System.Type.GetType("System.Double")
            .ColumnName = "MT1"
            .Unique = False
        End With
        rtecr.Columns.Add(dc)

        dc = New DataColumn
        With dc
            .DataType = System.Type.GetType("System.Double")
            .ColumnName = "MT2"
            .Unique = False
        End With
        rtecr.Columns.Add(dc)

        dc = New DataColumn
        With dc
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "RATIO"
            .Unique = False
        End With
        rtecr.Columns.Add(dc)

        dc = New DataColumn
        With dc
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "TYPE"
            .MaxLength = 1
            .Unique = False
        End With
        rtecr.Columns.Add(dc)
        ' on affecte tous les enregs de la table des données dans rtcr
        If m_compterubrique = eMODE.Comptes Then
            ' Sorting by the key makes rows of one code contiguous, so the loop can total a code
            ' by comparing each row's key with the previous one; in Rubriques mode CPT and DAT
            ' only order rows inside a rubric.
            dtBro.DefaultView.Sort = "CPT, DAT"
        Else
            dtBro.DefaultView.Sort = "RUB, CPT, DAT"
        End If
        Dim idcpt As String = ""
        Dim ladat As Date = CDate("01/01/1900")
        Dim leref As String = ""
        Dim mt1 As Double = 0, mt2 As Double = 0
        Dim ValeurCompte As String = ""
        Dim tbl As DataTable = dtBro.DefaultView.ToTable
        Dim VueComptes As DataTable = Nothing, VueRubrique As DataTable = Nothing, VueTypesRubriques As DataTable = Nothing
        ' Each row adds Arrondi(mte * share / 100, 2), where share is 100 - pct when RUB starts
        ' with 6, 7 or 9 and pct otherwise; mte 200 and pct 30 give 140 for RUB 612 and 60 for RUB
        ' 401. An empty RUB also takes 100 - pct, since InStr returns 1 for an empty search
        ' string.
        For Each dr As DataRow In dtBro.DefaultView.ToTable.Rows
            ValeurCompte = IIf(m_compterubrique = eMODE.Comptes, dr.Item("CPT"), dr.Item("RUB"))
            ' A change of key closes the previous code's totals; the first row finds idcpt empty
            ' and writes nothing. Rows whose own key is empty never lead to a write, since idcpt
            ' stays empty for them.
            If ValeurCompte <> idcpt Then
                ' changement de code : on memorise si le compte était mappé
                If idcpt <> "" Then
                    ' Codes whose two totals are both zero are left out of the report.
                    If mt1 <> 0 Or mt2 <> 0 Then
                        Dim row As DataRow
                        row = rtecr.NewRow
                        row("CODE") = idcpt
                        If m_compterubrique = eMODE.Comptes Then
                            row("LIBELLE") = OutilsCompta.LireLibelleCompteNomenclature(idcpt, VueComptes)
                        Else
                            row("LIBELLE") = OutilsCompta.LireLibelleRubrique(idcpt, VueRubrique)
                        End If
                        row("MT1") = mt1
                        row("MT2") = mt2
                        If m_compterubrique = eMODE.Comptes Then
                            row("TYPE") = OutilsCompta.LireTypeDeCompteNomenclature(idcpt, VueTypesRubriques)
                        Else
                            row("TYPE") = OutilsCompta.LireTypeDeRubrique(idcpt, VueTypesRubriques)
                        End If
                        rtecr.Rows.Add(row)
                    End If
                End If
                idcpt = ValeurCompte
                mt1 = 0 : mt2 = 0

                ' The row that opens a new code seeds the totals the same way later rows add to
                ' them. A date inside both periods counts only for period 1 because of the ElseIf,
                ' and dates outside both, such as those between the periods in the single-span
                ' query, are skipped.
                If dr.Item("DAT") >= m_datedeb1 And dr.Item("DAT") <= m_datefin1 Then
                    ' mouvement exercice 1
                    mt1 = OutilsCompta.Arrondi(dr.Item("mte") * IIf(InStr("679", Strings.Left(dr.Item("rub"), 1)) > 0, 100 - dr.Item("pct"), dr.Item("pct")) / 100, 2)
                ElseIf dr.Item("DAT") >= m_datedeb2 And dr.Item("DAT") <= m_datefin2 Then
                    ' mouvement exercice 2
                    mt2 = OutilsCompta.Arrondi(dr.Item("mte") * IIf(InStr("679", Strings.Left(dr.Item("rub"), 1)) > 0, 100 - dr.Item("pct"), dr.Item("pct")) / 100, 2)
                End If
            Else
                ' même compte
                If dr.Item("DAT") >= m_datedeb1 And dr.Item("DAT") <= m_datefin1 Then
                    ' mouvement exercice 1
                    mt1 = mt1 + OutilsCompta.Arrondi(dr.Item("mte") * IIf(InStr("679", Strings.Left(dr.Item("rub"), 1)) > 0, 100 - dr.Item("pct"), dr.Item("pct")) / 100, 2)
                ElseIf dr.Item("DAT") >= m_datedeb2 And dr.Item("DAT") <= m_datefin2 Then
                    ' mouvement exercice 2
                    mt2 = mt2 + OutilsCompta.Arrondi(dr.Item("mte") * IIf(InStr("679", Strings.Left(dr.Item("rub"), 1)) > 0, 100 - dr.Item("pct"), dr.Item("pct")) / 100, 2)
                End If
                idcpt = ValeurCompte
            End If
        Next
        ' dernier compte
        If idcpt <> "" And (mt1 <> 0 Or mt2 <> 0) Then
            ' dernier code : on le memorise s'il est mappé
            Dim row As DataRow
            ' Inside the loop a code is written only when the next one starts, so the last code is
            ' written here under the same non-zero rule.
            row = rtecr.NewRow
            row("CODE") = idcpt
            If m_compterubrique = eMODE.Comptes Then
                row("LIBELLE") = OutilsCompta.LireLibelleCompteNomenclature(idcpt, VueComptes)
            Else
                row("LIBELLE") = OutilsCompta.LireLibelleRubrique(idcpt, VueRubrique)
            End If
            row("MT1") = mt1
            row("MT2") = mt2
            If m_compterubrique = eMODE.Comptes Then
                row("TYPE") = OutilsCompta.LireTypeDeCompteNomenclature(idcpt, VueTypesRubriques)
            Else
                row("TYPE") = OutilsCompta.LireTypeDeRubrique(idcpt, VueTypesRubriques)
            End If
            rtecr.Rows.Add(row)
        End If
        ' RATIO is the percent change from MT1 to MT2: MT1 200 and MT2 250 give 250 * 100 / 200 -
        ' 100 = 25, formatted as 25.00 with the current culture's separator. It stays empty when
        ' MT1 is zero, so no division by zero is done.
        For Each dr As DataRow In rtecr.Rows
            If dr.Item("MT1") <> 0 Then
                dr.Item("RATIO") = Format(((dr.Item("MT2") * 100) / dr.Item("MT1")) - 100, "##0.00")
            End If
        Next
        ' On affecte un contexte à la table et on la charge dans le rdlc
        Dim dv As New DataView(rtecr, "", "TYPE, CODE", DataViewRowState.CurrentRows)
        ' The view orders rows by TYPE, then CODE; the data source name must match the dataset
        ' name in the report definition for the viewer to bind it.
        Dim RDS As New Microsoft.Reporting.WinForms.ReportDataSource("dtsAnalyseComparativeDesComptes_DONNEES", dv)
        ' Clearing first leaves this table as the report's only data source.
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(RDS)
    End Sub

#End Region

End Class
