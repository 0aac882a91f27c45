' Shows a report of the receipt or expense entries in a date range, and prints it when the print
' mode is chosen. The constructor picks the report definition and runs ChargementDonnees, which
' reads draft entries from AGFBRO and validated ones from AGFECR, merges them, adds computed
' columns and binds the sorted view to the viewer. The Load event then sets the report parameters
' and raises m_IsLoaded, and only after that does RenderingBegin let a render through.
' RenderingComplete either closes the form when no rows were found or starts Timer1, which opens
' the print dialog in print mode.
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsReport
Imports Valreren.Kernel.OutilsCompta
Imports OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class frmListeEcrituresParDate

    ''' <summary>
    ''' Timer1_Tick reads this to decide whether the rendered report goes to the print dialog; other
    ''' modes leave the report on screen.
    ''' </summary>
    Private m_ModeImpression As eModeImpression
    ''' <summary>
    ''' Stays False until Load has set the parameters; RenderingBegin cancels every render before
    ''' then, and RenderingComplete starts the timer only once it is True.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set by ChargementDonnees when the merged table has no rows; RenderingComplete then closes
    ''' the form instead of printing.
    ''' </summary>
    Public NoRecord As Boolean = False

    Private m_typeetat As eTypeEtat
    Private m_typebrouillard As eEcritures
    Private m_depensesrecettes As OutilsCompta.eDepensesRecettes
    Private m_regroupement As eRegroupement
    Private m_comptedebut As String
    Private m_comptefin As String
    Private m_dateDebut As Date
    Private m_datefin As Date

    ''' <summary>
    ''' Data is loaded here rather than in Load, so the data source is already attached when Load
    ''' sets the parameters and refreshes.
    ''' </summary>
    Public Sub New(ByVal ModeImpression As eModeImpression, _
        ByVal CallingForm As Form, _
        ByVal TypeBrouillard As eEcritures, _
        ByVal DateDebut As Date, ByVal DateFin As Date, _
        ByVal typeetat As eTypeEtat, ByVal depensesrecettes As OutilsCompta.eDepensesRecettes, ByVal regroupement As eRegroupement)


        Call InitializeComponent()


        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm

        m_typebrouillard = TypeBrouillard
        m_depensesrecettes = depensesrecettes

        m_dateDebut = DateDebut
        m_datefin = DateFin

        m_typeetat = typeetat
        m_regroupement = regroupement

        ' Grouping swaps the embedded rdlc only for Recettes or Depenses; with Aucun the
        ' definition set in the designer is kept.
        If m_depensesrecettes = eDepensesRecettes.Recettes Or m_depensesrecettes = eDepensesRecettes.Depenses Then
            Select Case m_regroupement

                Case eRegroupement.Aucun
                    'Rien a faire, c'est le rdlc par defaut
                Case eRegroupement.ParCTP
                    Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Valreren.Report.rptListeEcrituresParDateRegroupComptesTresorerie.rdlc"
                Case eRegroupement.ParCPT
                    Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Valreren.Report.rptListeEcrituresParDateRegroupComptesNomenclature.rdlc"
            End Select

        End If

        ' The waiting window covers only the database queries and the building of the data source.
        Dim fa As Form = OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")

        Call ChargementDonnees()
        Call FermerFenetreAttente(fa)


    End Sub


    Private Sub frmListeEcrituresParDate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Rendering is cancelled before the viewer settings are saved and the form goes away.
        Me.ReportViewer1.CancelRendering(-1)
        EnregistrerParametresReportviewer(Me.ReportViewer1)
    End Sub

    Private Sub rptListeecriturespardate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Call InitialiserFenetreReport(Me, Me.ReportViewer1)

        ' With Button1 as CancelButton, Escape goes through Button1_Click, which also cancels
        ' rendering.
        Me.CancelButton = Me.Button1

        Call InitialiserReportViewer()

        ' Raised only after SetParameters, so the RefreshReport below is the first render that
        ' RenderingBegin lets through.
        m_IsLoaded = True

        Me.ReportViewer1.RefreshReport()

    End Sub

    Private Sub InitialiserReportViewer()
        ' This method fills indices 3 to 7; the lower entries are left to
        ' ChargerParametresStandard before the whole array goes to SetParameters.
        Dim Parms(7) As Microsoft.Reporting.WinForms.ReportParameter

        OutilsReport.InitialiserReportViewer(Me.ReportViewer1)

        Call ChargerParametresStandard(Parms)

        Dim Titre As String = ""
        Dim Titre2 As String
        Dim Titre3 As String

        ' The title key depends on draft versus other entry types and on Depenses versus Recettes;
        ' any other combination leaves Titre empty.
        Select Case m_typebrouillard
            Case eEcritures.Brouillard
                Select Case m_depensesrecettes
                    Case eDepensesRecettes.Depenses ' DEPENSES
                        Titre = Ressources.LireChaine("rptTitre00030", False)
                    Case eDepensesRecettes.Recettes ' RECETTES
                        Titre = Ressources.LireChaine("rptTitre00031", False)
                End Select

            Case Else
                Select Case m_depensesrecettes
                    Case eDepensesRecettes.Depenses ' DEPENSES
                        Titre = Ressources.LireChaine("rptTitre00032", False)
                    Case eDepensesRecettes.Recettes ' RECETTES
                        Titre = Ressources.LireChaine("rptTitre00033", False)
                End Select

        End Select

        ' %1 takes the rptTitre00037 text for the two condensed report types and is removed for
        ' the detailed ones.
        Titre = Titre.Replace("%1", CStr(IIf(m_typeetat = eTypeEtat.condenseavtotjour Or m_typeetat = eTypeEtat.condensesstotjour, _
            Ressources.LireChaine("rptTitre00037", False), "")))

        Titre3 = ""
        ' TITRE3 is built only for receipts when Protection.Version is above 70: a validation
        ' text, then a grouping suffix for ParCTP or ParCPT. Otherwise it stays empty.
        If m_depensesrecettes = eDepensesRecettes.Recettes And Protection.Version > 70 Then
            Select Case m_typebrouillard
                Case eEcritures.EcrituresValidees
                    Titre3 = Ressources.LireChaine("rptValidation1", False)
                Case eEcritures.Toutes
                    Titre3 = Ressources.LireChaine("rptValidation2", False)
                Case eEcritures.Brouillard
                    Titre3 = Ressources.LireChaine("rptValidation3", False)
            End Select

            Select Case m_regroupement
                Case eRegroupement.ParCTP
                    Titre3 = Titre3 & Ressources.LireChaine("rptLib00048", False)
                Case eRegroupement.ParCPT
                    Titre3 = Titre3 & Ressources.LireChaine("rptLib00049", False)
            End Select

        End If

        Parms(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE", Titre)


        Titre2 = Ressources.LireChaine("rptLib00005", False)
        ' The %1 and %2 placeholders take the start and end dates, both formatted as dd/MM/yyyy.
        Titre2 = Titre2.Replace("%1", Format(m_dateDebut, "dd/MM/yyyy"))
        Titre2 = Titre2.Replace("%2", Format(m_datefin, "dd/MM/yyyy"))
        Parms(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", Titre2)
        Parms(5) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE3", Titre3)

        ' Both enums go to the report as their integer values in text form, e.g. condenseavtotjour
        ' becomes "4".
        Parms(6) = New Microsoft.Reporting.WinForms.ReportParameter("Condense", CStr(CInt(m_typeetat)))
        Parms(7) = New Microsoft.Reporting.WinForms.ReportParameter("Brouillard", CStr(CInt(m_typebrouillard)))
        Me.ReportViewer1.LocalReport.SetParameters(Parms)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m_ModeImpression = eModeImpression.Impression Then
            Try
                ' The timer is disabled first, so no later tick opens a second dialog while this
                ' one is open.
                Me.Timer1.Enabled = False
                Me.ReportViewer1.PrintDialog()
                Me.Close()
            Catch ex As InvalidOperationException
                ' The viewer throws this while it is still rendering; the next tick tries again.
                Me.Timer1.Enabled = True
            Catch ex As Exception
                ' Any other failure is shown, and the form closes without a retry.
                Outils.AfficherException(ex, "", "")
                Me.Close()
            End Try
        End If
    End Sub

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' An empty result closes the form before the timer is started, so nothing is printed.
        If Me.NoRecord Then
            Me.Close()
            Exit Sub
        End If
        If m_IsLoaded Then
            Me.Timer1.Enabled = True
        End If
    End Sub

    Private Sub ChargementDonnees()
        Dim req As String
        Dim dta As OleDbDataAdapter
        Dim dtb As New DataTable
        Dim cptExclu As String = Nothing

        ' Validated-only mode filters the draft table on ID = 0 instead of the dates, so the draft
        ' rows of the period are not read but the columns still come back. This query has no ?
        ' placeholder, and cptExclu stays Nothing, so no parameter is added.
        If m_typebrouillard = eEcritures.EcrituresValidees Then
            req = "SELECT * from agfbro where agfbro.ID = 0" 'On ne lit pas le brouillard
        ElseIf m_depensesrecettes = eDepensesRecettes.Depenses Then
            req = "SELECT * from AGFBRO" & _
               " where TYP='D'" & _
               " and DAT >= " & Date2DateSQL(m_dateDebut) & _
               " and DAT <= " & Date2DateSQL(m_datefin) & _
               " and CTP <> '9'" & _
               " and CPT <> ?"
            ' Concatenating with "" turns Nothing into an empty string, so the parameter always
            ' has a value. Expenses exclude DefVirInterneRetrait, and receipts exclude
            ' DefVirInterneApport.
            cptExclu = "" & iCompta.DefVirInterneRetrait
        Else
            req = "SELECT * from AGFBRO" & _
               " where TYP<>'D'" & _
               " and DAT >= " & Date2DateSQL(m_dateDebut) & _
               " and DAT <= " & Date2DateSQL(m_datefin) & _
               " and CTP <> '9'" & _
               " and CPT <> ?"
            cptExclu = "" & iCompta.DefVirInterneApport
        End If

        dta = New OleDbDataAdapter(req, iUtilisateur.Base)
        If cptExclu IsNot Nothing Then dta.SelectCommand.Parameters.AddWithValue("CPT", cptExclu)
        dta.Fill(dtb)
        ' VAL is left empty on draft rows; only rows from AGFECR receive CaractereValidation, and
        ' this is how the two kinds are told apart.
        dtb.Columns.Add(New DataColumn("VAL", GetType(String)))

        ' The validated entries in AGFECR are read with the same type, date, CTP and
        ' excluded-account filters as the draft query.
        If m_typebrouillard = eEcritures.EcrituresValidees Or m_typebrouillard = eEcritures.Toutes Then

            Dim req2 As String
            Dim dta2 As OleDbDataAdapter
            Dim dtb2 As DataTable
            Dim cptExclu2 As String

            If m_depensesrecettes = eDepensesRecettes.Depenses Then
                req2 = "SELECT * from AGFECR" & _
                   " where TYP='D'" & _
                   " and DAT >= " & Date2DateSQL(m_dateDebut) & _
                   " and DAT <= " & Date2DateSQL(m_datefin) & _
                   " and CTP <> '9'" & _
                   " and CPT <> ?"
                cptExclu2 = "" & iCompta.DefVirInterneRetrait

            Else
                req2 = "SELECT * from AGFECR" & _
                    " where TYP<>'D'" & _
                    " and DAT >= " & Date2DateSQL(m_dateDebut) & _
                    " and DAT <= " & Date2DateSQL(m_datefin) & _
                    " and CTP <> '9'" & _
                    " and CPT <> ?"
                cptExclu2 = "" & iCompta.DefVirInterneApport

            End If
            dta2 = New OleDbDataAdapter(req2, iUtilisateur.Base)
            dta2.SelectCommand.Parameters.AddWithValue("CPT", cptExclu2)
            dtb2 = New DataTable
            dta2.Fill(dtb2)

            'Ajout de la colonne de VALIDATION pour connaitre les ecritures validees
            Dim dc As DataColumn
            Dim dr As DataRow
            ' With no validated rows, neither the VAL column nor the merge is needed, since dtb
            ' already has VAL.
            If dtb2.Rows.Count = 0 Then
                'Rien a faire
            Else
                dc = Nothing
                dc = New DataColumn
                With dc
                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "VAL"
                    .Unique = False
                End With
                dtb2.Columns.Add(dc)
                For Each dr In dtb2.Rows
                    dr("VAL") = Params.iCompta.CaractereValidation
                Next
                ' No primary key is set on either table, so Merge appends the validated rows,
                ' matching columns by name.
                dtb.Merge(dtb2)
            End If

        End If

        ' Returns before any data source is attached; NoRecord makes RenderingComplete close the
        ' form.
        If dtb.Rows.Count = 0 Then
            MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            Me.NoRecord = True
            Exit Sub
        End If

        Dim lng(1) As Integer
        lng(0) = 4
        lng(1) = 10
        Call ConvertirEnEuros(dtb, 19, lng)


        ' MTF and MTP split MTE between the PCT share and the remainder.
        dtb.Columns.Add(New DataColumn("MTF", GetType(Double)))
        dtb.Columns.Add(New DataColumn("MTP", GetType(Double)))
        dtb.Columns.Add(New DataColumn("LIBCTP", GetType(String))) ' Libelle du compte de tresorerie
        dtb.Columns.Add(New DataColumn("LIBCPT", GetType(String))) ' Libelle du compte de nomenclature

        Dim Mdb As OleDbConnection
        Dim DtaCpte As OleDbDataAdapter

        Dim DtbActe As DataTable = Nothing
        Dim DtbComptesTresorerie As DataTable = Nothing
        Dim LibCTP As String
        Dim r As DataRow

        For Each r In dtb.Rows
            ' For MTE 150 and PCT 40, the values passed to Arrondi are 60 for MTF and 90 for MTP.
            r("MTF") = Arrondi((r("MTE") * r("PCT")) / 100, 2)
            r("MTP") = Arrondi((r("MTE") * (100 - r("PCT"))) / 100, 2)
            ' Only the detaillesansnom report type replaces LIB, and only on rows of TYP "A", with
            ' the label returned by LireLibelleActe for ACT.
            If m_typeetat = eTypeEtat.detaillesansnom Then
                If r("TYP") = "A" Then
                    r("LIB") = LireLibelleActe(r("ACT"), DtbActe)
                End If
            End If

            ' Only the label column that matches the grouping is filled; the other label column
            ' stays null.
            Select Case m_regroupement
                Case eRegroupement.ParCTP
                    r("LIBCTP") = LireLibelleCompteTresorerie(r("CTP"), DtbComptesTresorerie)
                Case eRegroupement.ParCPT
                    r("LIBCPT") = LireLibelleCompteNomenclature(r("CPT"), DtbComptesTresorerie)
                Case eRegroupement.Aucun

            End Select

        Next

        ' The grouping column leads the sort, so grouped layouts get rows in group order. VAL
        ' separates draft and validated entries of the same date, and ID breaks the remaining
        ' ties.
        Select Case m_regroupement
            Case eRegroupement.ParCTP
                dtb.DefaultView.Sort = "CTP,DAT,VAL,ID"
            Case eRegroupement.ParCPT
                dtb.DefaultView.Sort = "CPT,DAT,VAL,ID"
            Case eRegroupement.Aucun
                dtb.DefaultView.Sort = "DAT,VAL,ID"
        End Select

        ' The viewer is bound to the sorted DefaultView, not to the table, so the order set above
        ' reaches the report.
        Dim rd As New Microsoft.Reporting.WinForms.ReportDataSource("dtsListeEcrituresParDate_DONNEES", dtb.DefaultView)

        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(rd)
    End Sub

    ''' <summary>
    ''' These values go to the report as the Condense parameter; the two condensed types also fill
    ''' %1 in the title.
    ''' </summary>
    Public Enum eTypeEtat
        detaillesansnom = 1
        detailleavecnom = 2
        condensesstotjour = 3
        condenseavtotjour = 4
    End Enum

    ''' <summary>
    ''' Chooses the rdlc in the constructor, and the label column and sort order in
    ''' ChargementDonnees.
    ''' </summary>
    Public Enum eRegroupement
        Aucun = 1
        ParCTP = 2
        ParCPT = 3
    End Enum

End Class
