' Builds a report that counts, for each act code, the acts in each month of one calendar year,
' with a yearly total. The constructor loads the year's acts and folds them into one row per act
' code, with twelve month columns and a TOTAL column, then binds that table to the viewer. Load
' sets the title and year parameters and starts rendering, which stays cancelled until then. Each
' finished render either closes the form when NoRecord is set or, in print mode, arms the timer
' that prints and closes.
Imports Valreren.Kernel

''' <summary>
''' classe de rapport
''' </summary>
Public Class frmEditionCumulNombreActes

    ''' <summary>
    ''' Checked in Timer1_Tick: only Impression sends the finished report to the print dialog.
    ''' </summary>
    Private m_ModeImpression As OutilsReport.eModeImpression

    ''' <summary>
    ''' Stays False until Load has set the parameters, so RenderingBegin cancels any earlier render
    ''' and RenderingComplete does not start the timer.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set when loading fails or finds no rows; the first completed render then closes the form.
    ''' </summary>
    Public NoRecord As Boolean = False

    ''' <summary>
    ''' Only its year is used, both for the January 1 to December 31 query and for the Exercice
    ''' parameter.
    ''' </summary>
    Private m_exercice As DateTime
    Private m_datefin As DateTime
    Private m_nbreg As Integer
    Private m_nbpatients As Integer
    Private m_editiondetaillee As Boolean

    Public Sub New(ModeImpression As OutilsReport.eModeImpression, CallingForm As Form, exercice As DateTime)
        InitializeComponent()

        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_exercice = exercice
        Dim F As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(F)
    End Sub

    Private Sub frmEditionCumulNombreActes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stops any render still running before the viewer settings are saved, however the form is
        ' closed.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptCumulNombreActes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Button1

        InitialiserReportViewer()

        ' Set only once the parameters are in place, so the RefreshReport below is the first
        ' render that RenderingBegin lets through.
        m_IsLoaded = True

        ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Six slots: the standard loader receives the array first, indices 3 to 5 are filled here,
        ' and SetParameters sends all six together.
        Dim p(5) As Microsoft.Reporting.WinForms.ReportParameter
        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(p)
        ' --- Titre du rapport
        Dim m_titre As String = Ressources.LireChaine("rptTitre00018", False)
        p(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE", m_titre)
        Dim m_sousTitre As String = Ressources.LireChaine("rptLib00013", False)
        p(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", m_sousTitre)
        p(5) = New Microsoft.Reporting.WinForms.ReportParameter("Exercice", CStr(Year(m_exercice)))

        Me.ReportViewer1.LocalReport.SetParameters(p)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' Disabled first so that no further tick reaches PrintDialog while the dialog is
                ' open.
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
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If NoRecord = True Then Close() : Exit Sub
        If m_IsLoaded Then
            Timer1.Enabled = True
        End If

    End Sub

    Private Sub ChargementDonnees()
        Dim ActesAValider As New DataTable
        Dim actesResultat As New DataTable

        Dim newActe As DataRow
        ''ACT, DAT
        Try
            ' The period spans the whole calendar year of m_exercice, whatever its day and month.
            ActesAValider = Statistiques.ChargerActesPourCumuls(New Date(m_exercice.Year, 1, 1), New Date(m_exercice.Year, 12, 31), "")
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            NoRecord = True
            Exit Sub
        End Try
        If ActesAValider.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
            Exit Sub
        End If
        ' Counts raw act rows, not distinct act codes.
        m_nbreg = ActesAValider.Rows.Count
        Dim newCol As DataColumn
        With actesResultat
            newCol = New DataColumn
            With newCol
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "ACT"
                .Unique = False
            End With
            .Columns.Add(newCol)

            For i = 1 To 12
                newCol = New DataColumn
                With newCol
                    .DataType = System.Type.GetType("System.Single")
                    ' Names 01 to 12, matching the names used when result rows are filled below.
                    .ColumnName = Format(i, "00")
                    .Unique = False
                End With
                .Columns.Add(newCol)
            Next
            newCol = New DataColumn
            With newCol
                .DataType = System.Type.GetType("System.Single")
                .ColumnName = "TOTAL"
                .Unique = False
            End With
            .Columns.Add(newCol)

        End With


        ' triés par type d'acte par date
        Dim actesTries As New DataView(ActesAValider, "", "ACT, DAT", DataViewRowState.CurrentRows)

        ' initialisation des variables
        Dim idActe = ""
        Dim idActeLu = ""
        Dim datacte As Date
        ' Index 0 holds the total and indexes 1 to 12 the monthly counts, addressed directly by
        ' Month(date).
        Dim compteurs As New ArrayList
        compteurs.Clear()
        For index = 0 To 13
            compteurs.Add(0)
        Next


        ' Rows are sorted by ACT then DAT, so identical act codes arrive consecutively and each
        ' run becomes one result row.
        For Each row As DataRow In actesTries.ToTable.Rows
            datacte = row("DAT")
            If row("ACT") = idActe Then
                compteurs(Month(datacte)) += 1
                idActe = row("ACT")
            Else
                ' An empty idActe means no act has been read yet. Example: a run of code A with
                ' two January acts and one March act writes 01=2, 03=1, other months 0, TOTAL=3,
                ' then every counter returns to zero.
                If Not idActe = "" Then
                    newActe = actesResultat.NewRow
                    newActe("ACT") = idActe
                    For index = 1 To 12
                        compteurs(0) += compteurs(index)
                        newActe(Format(index, "00")) = compteurs(index)
                    Next
                    newActe("TOTAL") = compteurs(0)
                    actesResultat.Rows.Add(newActe)
                    For index = 0 To 13
                        compteurs(index) = 0
                    Next
                End If
                idActe = row("ACT")
                compteurs(Month(datacte)) += 1
            End If
        Next

        If Not idActe = "" Then
            ' The last run is never written inside the loop, so it is written here, with the total
            ' cleared and rebuilt from the twelve months.
            compteurs(0) = 0
            newActe = actesResultat.NewRow
            newActe("ACT") = idActe
            For index = 1 To 12
                compteurs(0) += compteurs(index)
                newActe(Format(index, "00")) = compteurs(index)
            Next
            newActe("TOTAL") = compteurs(0)
            actesResultat.Rows.Add(newActe)
        End If

        ' Mise à jour du rapport
        Dim ReportDataSource1 As New Microsoft.Reporting.WinForms.ReportDataSource("dtsCumulactesmois_DONNEES", actesResultat)

        ' Clearing first leaves the computed table as the viewer's only data source.
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
    End Sub

End Class
