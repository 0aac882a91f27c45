' Builds a de-duplicated list of single-letter refusal codes from the MOTIF column of the supplied
' table, binds it to a local report and either previews or prints it. The constructor loads the
' data under a wait window before the form is shown. The Load handler then sets the report
' parameters, marks the form loaded and starts the first render. RenderingBegin cancels any render
' before that point. RenderingComplete either closes the form when there were no rows or enables
' the timer, whose tick opens the print dialog only in print mode.
Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsReport
Imports Valreren.Kernel.OutilsEcran

Public Class frmEditionMotifsImportation
    ''' <summary>
    ''' Only the Impression value changes behaviour, in Timer1_Tick; any other mode leaves the
    ''' report on screen.
    ''' </summary>
    Private m_ModeImpression As eModeImpression
    ''' <summary>
    ''' Stays False until the Load handler has set the parameters, so RenderingBegin refuses earlier
    ''' renders and RenderingComplete does not start the print timer too soon.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form

    Public dt As DataTable 'datatable pour garder les dernieres valeurs du tableau dans la dtl de chaque motif
    ''' <summary>
    ''' Set by ChargementDonnees when the source table has no rows; RenderingComplete then closes
    ''' the form instead of printing.
    ''' </summary>
    Public NoRecord As Boolean = False

    ''' <summary>
    ''' The source table must not be Nothing and must have a MOTIF column. Data is loaded here, so
    ''' the no-record message appears before the form itself is shown.
    ''' </summary>
    Public Sub New(ByVal ModeImpression As eModeImpression, ByVal CallingForm As Form, ByVal m_dt As DataTable)
        'appel au designer 
        InitializeComponent()

        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        dt = m_dt

        ' Ajouter une initialisation quelconque après l'appel InitializeComponent().
        Dim fAttente As Form = OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")

        Me.ChargementDonnees()

        FermerFenetreAttente(fAttente)

    End Sub

    Private Sub frmEditionMotifsImportation_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Rendering is stopped before the viewer settings are saved on close.
        ReportViewer1.CancelRendering(-1)
        EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptlistemotifsimportation_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call InitialiserFenetreReport(Me, ReportViewer1)
        ' Escape is routed to Button1, whose handler also cancels rendering before closing.
        Me.CancelButton = Button1
        Me.InitialiserReportViewer()
        ' Set only after the parameters exist, so the refresh on the next line is the first render
        ' that RenderingBegin lets through.
        m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Five slots, indexes 0 to 4. This method fills 3 and 4 after the standard parameters are
        ' loaded.
        Dim RPTparam(4) As ReportParameter
        OutilsReport.InitialiserReportViewer(ReportViewer1)

        'Chargement des paramètres
        ChargerParametresStandard(RPTparam)

        'titre

        Dim stitre As String = UCase(Ressources.LireChaine("rptTitre00019", False))
        RPTparam(3) = New ReportParameter("TITRE", stitre)
        Dim stitre2 As String = Ressources.LireChaine("rptLib00016", False)
        RPTparam(4) = New ReportParameter("TITRE2", stitre2)

        ' All five parameters are passed to the report in a single call.
        ReportViewer1.LocalReport.SetParameters(RPTparam)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        'Le clic est intercepté par le rptviewer : il faut le signaler
        ReportViewer1.CancelRendering(-1)

        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        If m_ModeImpression = eModeImpression.Impression Then
            Try
                ' The timer is stopped before the dialog so the tick cannot fire again.
                Me.Timer1.Enabled = False
                Me.ReportViewer1.PrintDialog()
                Close()
            Catch ex As InvalidOperationException
                ' The viewer throws this while it is still rendering; the next tick tries again.
                Me.Timer1.Enabled = True
            Catch ex As Exception
                Outils.AfficherException(ex, "", "")
                Close()
            End Try
        End If
    End Sub

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Any render requested while the form is still loading is cancelled.
        e.Cancel = Not m_IsLoaded
    End Sub
    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        If NoRecord Then
            Me.Close()
            Exit Sub
        End If
        If m_IsLoaded Then
            ' In print mode the tick handler opens the print dialog and retries while the viewer
            ' is busy.
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub ChargementDonnees()
        ' ACT holds one code letter per row and LIB holds its resource label.
        Dim dtl As New DataTable
        Dim col1 As New DataColumn
        Dim col2 As New DataColumn

        'creation de la dtl

        With col1
            .DataType = Type.GetType("System.String")
            .ColumnName = "ACT"
            .Unique = False

        End With

        dtl.Columns.Add(col1)

        With col2
            .DataType = Type.GetType("System.String")
            .ColumnName = "LIB"
            .Unique = False
        End With

        dtl.Columns.Add(col2)

        ' Exits before any data source is bound. NoRecord later makes RenderingComplete close the
        ' form.
        If dt.Rows.Count = 0 Then
            MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
            Exit Sub
        End If

        For Each dr As DataRow In dt.Rows
            ' Each character of a non-empty MOTIF counts as a separate code. For example, "ACA"
            ' calls ajout_motif with A, C and A, and the second A is dropped as a duplicate.
            If dr("MOTIF") <> "" Then

                For i As Integer = 1 To Len(dr("MOTIF"))
                    ajout_motif(Mid(dr("MOTIF"), i, 1), dtl)
                Next
            End If
        Next

        ' Sorting by ACT then LIB makes the report list the codes alphabetically, whatever order
        ' they were found in.
        Dim dv = New DataView(dtl, "", "ACT, LIB", DataViewRowState.CurrentRows)
        ' This data source name must match the dataset name in the report definition, or the
        ' report gets no data.
        Dim dataSrc As New ReportDataSource("dtsimportation_DONNEES", dv)
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(dataSrc)

    End Sub

    ''' <summary>
    ''' Scans the existing rows so that each code letter is added at most once. A letter with no
    ''' matching case below, such as "I" or a digit, still gets a row, but its LIB is left unset.
    ''' </summary>
    Public Sub ajout_motif(ByVal motif As String, ByRef dtl As DataTable)
        Dim dr As DataRow
        For Each dr_interr As DataRow In dtl.Rows
            If dr_interr("ACT") = motif Then
                Exit Sub
            End If
        Next

        dr = dtl.NewRow()
        dr("ACT") = motif

        Select Case motif
            Case "A"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusA", False)
            Case "B"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusB", False)
            Case "C"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusC", False)
            Case "D"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusD", False)
            Case "E"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusE", False)
            Case "F"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusF", False)
            Case "G"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusG", False)
            Case "H"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusH", False)
            Case "J"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusJ", False)
            Case "K"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusK", False)
            Case "L"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusL", False)
            Case "M"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusM", False)
            Case "N"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusN", False)
            Case "P"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusP", False)
            Case "Q"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusQ", False)
            Case "R"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusR", False)
            Case "S"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusS", False)
            Case "T"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusT", False)
            Case "U"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusU", False)
            Case "V"
                dr("LIB") = Ressources.LireChaine("rptMotifRefusV", False)
        End Select
        ' The row is added only after its label has been chosen, so the duplicate scan on the next
        ' call sees it.
        dtl.Rows.Add(dr)

    End Sub

End Class
