' Collects accounting entry rows for a date range, shapes them into one DataTable and hands it to
' a local ReportViewer report, which can then be printed automatically. The constructor stores its
' arguments and loads the data behind a wait window before the form is shown; ChargementDonnees
' calls CalculTPAttendus in Dus mode, so m_mtpaacderd is ready when Load builds the report
' parameters. Load sets m_IsLoaded only after the parameters are set; RenderingBegin cancels any
' earlier render. RenderingComplete either closes the form when NoRecord is set or enables Timer1,
' whose tick opens the print dialog in Impression mode.
Imports Valreren.Kernel
Imports Microsoft.Reporting.WinForms
Imports System.Windows.Forms

Public Class frmEditionTiersPayants


    ''' <summary>
    ''' Its integer value is sent to the report as the SStotmens parameter.
    ''' </summary>
    Public Enum typesstotal
        avecsstotmois = 1
        sanssstotmois = 2
    End Enum
    ''' <summary>
    ''' Its integer value is sent to the report as the Condensee parameter.
    ''' </summary>
    Public Enum typeetat
        detaille = 1
        condense = 2
    End Enum

    ''' <summary>
    ''' Dus reads AGFBRO and computes m_mtpaacderd; Traites reads AGFECR with an optional RLV range;
    ''' the value is also sent as the ModeTP parameter.
    ''' </summary>
    Public Enum EmodeTP
        Dus = 1
        Traites = 2
    End Enum

    Private m_ModeImpression As OutilsReport.eModeImpression
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set by ChargementDonnees when no row matched; RenderingComplete then closes the form instead
    ''' of arming the print timer.
    ''' </summary>
    Public NoRecord As Boolean = False
    Private m_typeetat As frmEditionTiersPayants.typeetat
    Private m_typesstotal As frmEditionTiersPayants.typesstotal
    Private m_selectionTP As String
    Private m_dateDebut As Date
    Private m_datefin As Date
    Private m_modeTP As EmodeTP
    Private m_dateRLVdebut As Date
    Private m_dateRLVfin As Date
    ''' <summary>
    ''' Written only by CalculTPAttendus in Dus mode and shown in TITRE3 and in the no-record
    ''' message; it stays 0 when the sum comes back as DBNull.
    ''' </summary>
    Private m_mtpaacderd As Double = 0

    ''' <summary>
    ''' Sums MTE over AGFECR rows dated in the range with TYP 'A' whose RLV is set and later than
    ''' the end date, for every TIE except empty and 'GRAP', or for the selected one only.
    ''' </summary>
    Private Sub CalculTPAttendus()
        Dim requete As String = ""
        If m_selectionTP = "" Then
            requete = "SELECT SUM(MTE) from AGFECR where DAT >= " _
                      & OutilsConv.Date2DateSQL(m_dateDebut) & " and DAT <= " & OutilsConv.Date2DateSQL(m_datefin) _
                      & " and TYP='A' AND (TIE <> '' AND TIE <> 'GRAP' AND TIE IS NOT NULL) AND (RLV IS NOT NULL AND RLV > " & OutilsConv.Date2DateSQL(m_datefin) & ")"
        Else
            requete = "SELECT SUM(MTE) from AGFECR where DAT >= " _
                      & OutilsConv.Date2DateSQL(m_dateDebut) & " and DAT <= " & OutilsConv.Date2DateSQL(m_datefin) _
                      & " and TYP='A' AND TIE='" & m_selectionTP.Replace("'", "''") & "' AND (RLV IS NOT NULL AND RLV > " & OutilsConv.Date2DateSQL(m_datefin) & ")"
        End If
        Dim resul As Object = OutilsBD.LireElement(requete, Params.iUtilisateur.Base, Nothing)
        ' A SUM over no matching rows yields NULL, so the field keeps its previous value instead
        ' of failing in CDbl.
        If Not IsDBNull(resul) Then
            m_mtpaacderd = CDbl(resul)
        End If
    End Sub

    ''' <summary>
    ''' The data is loaded here, before the form is shown, so NoRecord and the computed total are
    ''' settled before Load runs.
    ''' </summary>
    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, _
                    ByVal CallingForm As Form, _
                    ByVal ModeTP As EmodeTP, _
                    ByVal DateDebut As Date, _
                    ByVal DateFin As Date, _
                    ByVal DateRlvDebut As Date, _
                    ByVal DateRlvFin As Date, _
                    ByVal selectionTP As String, ByVal sstmois As frmEditionTiersPayants.typesstotal, ByVal ptypeetat As frmEditionTiersPayants.typeetat)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_dateDebut = DateDebut
        m_datefin = DateFin
        m_typeetat = ptypeetat
        m_typesstotal = sstmois
        m_selectionTP = selectionTP
        m_modeTP = ModeTP
        m_dateRLVdebut = DateRlvDebut
        m_dateRLVfin = DateRlvFin
        ' The wait window covers only the database work in ChargementDonnees.
        Dim WaitFrm As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(WaitFrm)
    End Sub


    Private Sub frmEditionTiersPayants_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops any render in progress before the viewer settings are saved.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub frmEditionTiersPayants_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        ' Escape triggers Button1, which cancels rendering and closes the form.
        Me.CancelButton = Button1
        InitialiserReportViewer()
        ' From here on RenderingBegin lets renders through, so the refresh below is the first
        ' render to run with the full parameter set.
        m_IsLoaded = True
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Nine slots, 0 to 8; this method fills slots 3 to 8 itself, and slots 0 to 2 are touched
        ' here only by ChargerParametresStandard.
        Dim Parms(8) As ReportParameter
        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(Parms)
        ' The title resource key depends on the mode.
        Dim texte As String = Ressources.LireChaine(IIf(m_modeTP = EmodeTP.Dus, "rptTitre00038", "rptTitre00025"), False)
        Parms(3) = New ReportParameter("TITRE", texte)
        Dim texte02 As String = Ressources.LireChaine("rptLib00005", False)
        ' The %1 and %2 placeholders receive the start and end dates as two-digit day, two-digit
        ' month and four-digit year.
        texte02 = texte02.Replace("%1", Format(m_dateDebut, "dd/MM/yyyy"))
        texte02 = texte02.Replace("%2", Format(m_datefin, "dd/MM/yyyy"))

        Parms(4) = New ReportParameter("TITRE2", texte02)
        Dim libmtpaacderd As String = ""
        ' TITRE3 stays empty in Traites mode; in Dus mode it is a label followed by the computed
        ' total.
        If m_modeTP = EmodeTP.Dus Then
            libmtpaacderd = Ressources.LireChaine("rptLib00039", False) & Format(m_mtpaacderd, "# ### ##0.00")
        End If
        Parms(5) = New ReportParameter("TITRE3", libmtpaacderd)
        ' Enums are cast to Integer before text, so condense is sent as "2", not "condense".
        Parms(6) = New ReportParameter("SStotmens", CStr(CInt(m_typesstotal)))
        Parms(7) = New ReportParameter("Condensee", CStr(CInt(m_typeetat)))
        Parms(8) = New ReportParameter("ModeTP", CStr(CInt(m_modeTP)))
        ReportViewer1.LocalReport.SetParameters(Parms)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Only Impression mode acts on the tick; in any other mode the tick does nothing.
        Select Case m_ModeImpression
            Case OutilsReport.eModeImpression.Impression
                Try
                    ' Disabled before the dialog so that later ticks cannot open it a second time.
                    Timer1.Enabled = False
                    ReportViewer1.PrintDialog()
                    Me.Close()
                Catch ex As InvalidOperationException
                    ' The viewer throws this while it is still rendering; the next tick tries again.
                    Timer1.Enabled = True
                Catch ex As Exception
                    ' Any other failure is shown and the form closes, so no further print attempt
                    ' is made.
                    Outils.AfficherException(ex, "", "")
                    Me.Close()
                End Try
                Exit Sub
        End Select
    End Sub

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Cancels renders requested before Load has set the parameters.
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' With no data no source was bound, so the form closes without printing.
        If NoRecord Then
            Me.Close()
            Exit Sub
        End If
        If m_IsLoaded Then
            ' Printing is deferred to the timer tick rather than started inside this event.
            Timer1.Enabled = True
        End If
    End Sub
    Private Sub ChargementDonnees()
        ' Id 0 is used to get AGFBRO's column layout in an empty table; the matching rows are
        ' merged into it, and Merge adds any columns the source has that the table lacks.
        Dim da As New OleDb.OleDbDataAdapter("select * from agfbro where id=0", Params.iUtilisateur.Base)
        Dim dt As New Data.DataTable
        da.Fill(dt)
        Dim Lstet As String = ""
        Dim LstOD As String = ""
        ' Unlike Traites mode, this query neither excludes 'GRAP' nor filters on RLV.
        If m_modeTP = EmodeTP.Dus Then
            If m_selectionTP = "" Then
                Lstet = "SELECT * from AGFBRO where DAT >= " _
                                          & OutilsConv.Date2DateSQL(m_dateDebut) & " and DAT <= " & OutilsConv.Date2DateSQL(m_datefin) _
                                          & " and TYP='A' AND (TIE <> '' AND TIE IS NOT NULL)"
            Else
                Lstet = "SELECT * from AGFBRO where DAT >= " _
                                          & OutilsConv.Date2DateSQL(m_dateDebut) & " and DAT <= " & OutilsConv.Date2DateSQL(m_datefin) _
                                          & " and TYP='A' AND TIE='" & m_selectionTP.Replace("'", "''") & "'"
            End If
            Dim daet As New OleDb.OleDbDataAdapter(Lstet, Params.iUtilisateur.Base)
            Dim dtet As New Data.DataTable
            daet.Fill(dtet)
            If dtet.Rows.Count > 0 Then
                dt.Merge(dtet)
            End If
        Else
            'filtrage sur RLV
            Dim SstRLV As String = ""
            ' A bound left at Date's default value counts as not given: none given adds no filter,
            ' one given filters on that side only, and both give a closed range.
            If m_dateRLVdebut = CDate(Nothing) And m_dateRLVfin = CDate(Nothing) Then
            ElseIf m_dateRLVdebut = CDate(Nothing) Then
                SstRLV = " AND (RLV <= " & OutilsConv.Date2DateSQL(m_dateRLVfin) & ")"
            ElseIf m_dateRLVfin = CDate(Nothing) Then
                SstRLV = " AND (RLV >= " & OutilsConv.Date2DateSQL(m_dateRLVdebut) & ")"
            Else
                SstRLV = " AND (RLV >= " & OutilsConv.Date2DateSQL(m_dateRLVdebut) & " AND RLV <= " & OutilsConv.Date2DateSQL(m_dateRLVfin) & ")"
            End If
            If m_selectionTP = "" Then
                Lstet = "SELECT * from AGFECR where DAT >= " _
                                          & OutilsConv.Date2DateSQL(m_dateDebut) & " and DAT <= " & OutilsConv.Date2DateSQL(m_datefin) _
                                          & " and TYP='A' AND (TIE <> 'GRAP' AND TIE <> '' AND TIE IS NOT NULL)" & SstRLV
            Else
                Lstet = "SELECT * from AGFECR where DAT >= " _
                                          & OutilsConv.Date2DateSQL(m_dateDebut) & " and DAT <= " & OutilsConv.Date2DateSQL(m_datefin) _
                                          & " and TYP='A' AND TIE='" & m_selectionTP.Replace("'", "''") & "'" & SstRLV
            End If
            Dim daet As New OleDb.OleDbDataAdapter(Lstet, Params.iUtilisateur.Base)
            Dim dtet As New Data.DataTable
            daet.Fill(dtet)
            If dtet.Rows.Count > 0 Then
                dt.Merge(dtet)
            End If
        End If

        ' Runs before the empty check so that the no-record message can include the total.
        If m_modeTP = EmodeTP.Dus Then
            CalculTPAttendus()
        End If

        If dt.Rows.Count = 0 Then
            Dim txt = Ressources.LireChaine("ErrRptNoRecord", False)
            ' The total is mentioned only when it is non-zero.
            If m_modeTP = EmodeTP.Dus And m_mtpaacderd <> 0 Then
                txt &= vbNewLine
                txt &= Ressources.LireChaine("Msg000108", False) & Format(m_mtpaacderd, "# ### ##0.00")
            End If
            OutilsEcran.MessageErreur("MsgAttention", "", "", txt, Nothing, Nothing)
            ' No data source is bound on this path; RenderingComplete sees NoRecord and closes the
            ' form.
            NoRecord = True
            Exit Sub
        Else
            'conversions
            Dim isec() As Integer = {4, _
                                       10}
            OutilsBD.ConvertirEnEuros(dt, 19, isec)
            ' The columns are added after the conversion call, so they do not exist yet when
            ' ConvertirEnEuros runs.
            dt.Columns.Add(New Data.DataColumn("MTF", GetType(Double)))
            dt.Columns.Add(New Data.DataColumn("MTP", GetType(Double)))
            dt.Columns.Add(New Data.DataColumn("LIBCPT", GetType(String)))
            dt.Columns.Add(New Data.DataColumn("VAL", GetType(Boolean)))
            Dim dtTPint As Data.DataTable = Nothing
            For Each dr As Data.DataRow In dt.Rows
                ' The sign of MTE picks the column: -50 gives MTF -50 and MTP 0, while 0 or 80
                ' gives MTF 0 and MTP equal to MTE.
                If dr.Item("MTE") < 0 Then
                    dr.Item("MTF") = dr.Item("MTE")
                    dr.Item("MTP") = 0
                Else
                    dr.Item("MTF") = 0
                    dr.Item("MTP") = dr.Item("MTE")
                End If
                ' The same dtTPint variable, Nothing at the start, is passed for every row.
                dr.Item("LIBCPT") = OutilsCompta.LireLibelleTiersPayant(dr.Item("TIE"), dtTPint)
            Next
            ' The report receives the rows through the view, in TIE, DAT, ID order; the source
            ' name must match the dataset name in the report definition.
            dt.DefaultView.Sort = "TIE, DAT, ID"
            Dim source As New ReportDataSource("dtsToutesEcritures_DONNEES", dt.DefaultView)
            ' Clearing first leaves this table as the only data source.
            ReportViewer1.LocalReport.DataSources.Clear()
            ReportViewer1.LocalReport.DataSources.Add(source)
        End If
    End Sub

End Class
