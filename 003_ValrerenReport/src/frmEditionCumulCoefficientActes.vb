' Builds a local report of the coefficients of acts for one calendar year, summed per act and per
' month. In print mode it also opens the print dialog as soon as rendering completes. The
' constructor loads and pivots the data behind a wait window before the form is shown. Load then
' sets the report parameters, marks the form loaded and starts rendering. Rendering is refused
' until that flag is set; on completion the form either closes for lack of records or enables the
' timer, whose tick prints.
Imports Valreren.Kernel
Imports Microsoft.Reporting.WinForms
Imports System.ComponentModel
Public Class frmEditionCumulCoefficientActes

    Private m_ModeImpression As OutilsReport.eModeImpression
    ''' <summary>
    ''' Set only at the end of Load; RenderingBegin cancels any render while it is False, so no
    ''' render runs before the parameters are set.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set by ChargementDonnees when loading fails or returns no row. The constructor already loads
    ''' the data, so the flag holds its final value once the object exists, and RenderingComplete
    ''' closes the form when it is True.
    ''' </summary>
    Public NoRecord As Boolean = False
    ''' <summary>
    ''' Only its year is used, both for the 1 January to 31 December range and for the Exercice
    ''' parameter.
    ''' </summary>
    Private m_exercice As Date
    Private m_datefin As Date
    Private m_nbreg As Integer
    Private m_nbpatients As Integer
    Private m_editiondetaillee As Boolean

    Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form, ByVal exercice As Date)

        InitializeComponent()
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_exercice = exercice
        Dim fenAttente As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ' Ajoutez les initialisations après l'appel InitializeComponent().
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(fenAttente)
    End Sub
    ''' <summary>
    ''' Stops any render still running before the viewer settings are saved through OutilsReport.
    ''' </summary>
    Private Sub frmEditionCumulCoefficientActes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        'Annulation du rendu
        ReportViewer1.CancelRendering(-1)
        'Sauvegarde des paramètres
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)

    End Sub

    Private Sub rptCumulCoefficientsActes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        ' With Button1 as the cancel button, Escape also stops rendering and closes the form.
        Me.CancelButton = Button1

        InitialiserReportViewer()

        ' The flag is set before RefreshReport, so the render started there passes RenderingBegin
        ' and, on completion, enables the print timer.
        m_IsLoaded = True

        ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Six slots; this method fills indices 3 to 5 only, and the lower ones are left to
        ' ChargerParametresStandard.
        Dim lesParams(5) As ReportParameter
        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(lesParams)
        ' Titre
        Dim rptTitre As String = Ressources.LireChaine("rptTitre00016", False)
        lesParams(3) = New ReportParameter("TITRE", rptTitre)

        'Titre 2
        Dim rptLibelle2 As String = Ressources.LireChaine("rptLib00013", False)
        lesParams(4) = New ReportParameter("TITRE2", rptLibelle2)
        lesParams(5) = New ReportParameter("Exercice", CStr(Year(m_exercice)))
        ReportViewer1.LocalReport.SetParameters(lesParams)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Only print mode acts on the tick; otherwise the report simply stays on screen.
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' The timer is stopped before the print dialog so it cannot fire again meanwhile.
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
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If NoRecord Then Me.Close() : Exit Sub
        If m_IsLoaded Then
            ' The timer, not this handler, opens the print dialog, so Timer1_Tick can retry while
            ' the viewer is still busy.
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub ChargementDonnees()
        Dim MyTable As DataTable = New DataTable()
        Dim NewTable As DataTable = New DataTable()
        Dim nrg As DataRow
        Dim myDataColumn As DataColumn
        Dim mois As Integer
        Dim myView As DataView
        Dim ActeKey As String
        Dim dateExecution As Date
        Dim CodeActe As String
        Dim lstTotal As ArrayList
        Dim i As Integer

        Try
            ' The range spans the whole calendar year of m_exercice, whatever its month and day.
            MyTable = Statistiques.ChargerActesPourCumuls(New Date(m_exercice.Year, 1, 1), New Date(m_exercice.Year, 12, 31), "")
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            ' On failure no data source is attached, and NoRecord makes the form close once
            ' rendering completes.
            NoRecord = True
            Exit Sub
        End Try


        If MyTable.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
        Else
            m_nbreg = MyTable.Rows.Count

            ' Creation de la colonne ACTE
            myDataColumn = New DataColumn()
            With myDataColumn
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "ACT"
                .Unique = False
            End With
            NewTable.Columns.Add(myDataColumn)

            ' Creation des colonnes par mois
            For mois = 1 To 12
                myDataColumn = New DataColumn()
                With myDataColumn
                    .DataType = System.Type.GetType("System.Single")
                    ' Month columns are named 01 to 12, the same two-digit keys used when each
                    ' output row is filled.
                    .ColumnName = Format(mois, "00")
                    .Unique = False
                End With
                NewTable.Columns.Add(myDataColumn)
            Next

            myDataColumn = New DataColumn()

            With myDataColumn
                .DataType = System.Type.GetType("System.Single")
                .ColumnName = "TOTAL"
                .Unique = False
            End With
            NewTable.Columns.Add(myDataColumn)

            ' Sorting by act, then date, keeps all rows of one act together, which the single pass
            ' below relies on to emit one output row per act.
            myView = New DataView(MyTable, "", "ACT, DAT", DataViewRowState.CurrentRows)
            ActeKey = ""
            CodeActe = ""
            lstTotal = New ArrayList

            ' Index 0 holds the act total and indices 1 to 12 the monthly sums; index 13 is reset
            ' with the others but never read.
            lstTotal.Clear()
            For i = 0 To 13
                lstTotal.Add(0)
            Next
            For Each row As DataRow In myView.ToTable.Rows
                dateExecution = row("DAT")
                ' A change of act flushes the previous act's sums into a new row before the
                ' current row is counted. The empty starting key means nothing is flushed on the
                ' first row.
                If Not row("ACT") = ActeKey Then
                    If ActeKey <> "" Then
                        nrg = NewTable.NewRow()

                        nrg("ACT") = ActeKey
                        For i = 1 To 12
                            ' Index 0 is zero here because it was reset after the previous flush,
                            ' so it ends as the sum of the twelve months. For example, COE 2 and 3
                            ' in January and 1 in March give 01 = 5, 03 = 1 and TOTAL = 6.
                            lstTotal(0) += lstTotal(i)
                            nrg(Format(i, "00")) = lstTotal(i)
                        Next
                        nrg("TOTAL") = lstTotal(0)
                        NewTable.Rows.Add(nrg)
                        For i = 0 To 13
                            lstTotal(i) = 0
                        Next
                    End If
                    ActeKey = row("ACT")
                    ' Each row adds its coefficient to the month of its execution date; a March
                    ' date adds to index 3.
                    lstTotal(Month(dateExecution)) += row("COE")
                Else
                    lstTotal(Month(dateExecution)) += row("COE")
                    ActeKey = row("ACT")
                End If
            Next
            ' The last act is never followed by a change of key, so its row is written after the
            ' loop.
            If ActeKey <> "" Then
                lstTotal(0) = 0
                nrg = NewTable.NewRow()
                nrg("ACT") = ActeKey
                For i = 1 To 12
                    lstTotal(0) += lstTotal(i)
                    nrg(Format(i, "00")) = lstTotal(i)
                Next
                nrg("TOTAL") = lstTotal(0)
                NewTable.Rows.Add(nrg)
            End If

            ' creation de la source de donnees 
            Dim rds As New ReportDataSource("dtsCumulactesmois_DONNEES", NewTable)

            ' on affecte la source de donnees
            ReportViewer1.LocalReport.DataSources.Clear()
            ' The data source name has to match the dataset name used in the report definition;
            ' clearing first leaves this table as the only source.
            ReportViewer1.LocalReport.DataSources.Add(rds)
        End If
    End Sub

End Class
