' Shows a ledger-entry report in a ReportViewer, filtered by an account or heading range, a date
' range and a choice of draft entries, validated entries or both. The constructor stores the
' filters and calls ChargementDonnees under a wait window, so the data source is bound before the
' form loads. The Load handler then sets the report parameters, sets m_IsLoaded and refreshes the
' viewer. RenderingBegin refuses to render until m_IsLoaded is set. RenderingComplete closes the
' form when NoRecord is set, otherwise starts Timer1, which in print mode opens the print dialog
' and then closes the form.
Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel.OutilsReport
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.OutilsConv
Imports Valreren.Kernel.Params
Imports Valreren.Kernel.OutilsCompta
Imports Valreren.Kernel.OutilsBD
Imports Valreren.Kernel

Public Class frmListeEcrituresParCompte
    Inherits Form

    ''' <summary>
    ''' Only eModeImpression.Impression makes Timer1_Tick print; any other mode leaves the report on
    ''' screen.
    ''' </summary>
    Private m_ModeImpression As eModeImpression
    Private m_IsLoaded As Boolean = False
    Private ReadOnly m_CallingForm As Form

    ''' <summary>
    ''' Set by ChargementDonnees when the query returns no rows; RenderingComplete then closes the
    ''' form at once.
    ''' </summary>
    Public NoRecord As Boolean = False
    Public Enum typeetat
        detaille = 1
        condensesstotjour = 2
        condenseavtotjour = 3
    End Enum

    Public Enum typeselection
        parcompte = 1
        parrubrique = 2
    End Enum
    Private ReadOnly m_typeetat As typeetat
    Private ReadOnly m_typeselection As typeselection
    Public Enum brouillard
        brouillardseul = 1
        valideesseules = 2
        broetval = 3
    End Enum
    Private ReadOnly m_typebrouillard As brouillard
    Private ReadOnly m_comptedebut, m_comptefin As String
    Private ReadOnly m_dateDebut As Date
    Private ReadOnly m_datefin As Date
    Private ReadOnly m_incluregrappes As Boolean = False
    Private ReadOnly m_uniquementpartprivee As Boolean = False

    Public Sub New(ByVal ModeImpression As eModeImpression,
                   ByVal CallingForm As Form,
                   ByVal TypeBrouillard As brouillard,
                   ByVal DateDebut As Date,
                   ByVal DateFin As Date,
                   ByVal comptedebut As String,
                   ByVal comptefin As String,
                   ByVal typeetat As typeetat,
                   ByVal typeselection As typeselection,
                   Optional ByVal InclureGrappes As Boolean = False,
                   Optional ByVal UniquementPartPrivee As Boolean = False
            )
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_typebrouillard = TypeBrouillard
        m_typeselection = typeselection
        m_dateDebut = DateDebut
        m_datefin = DateFin
        m_comptedebut = comptedebut
        m_comptefin = comptefin
        m_typeetat = typeetat
        m_incluregrappes = InclureGrappes
        m_uniquementpartprivee = UniquementPartPrivee

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Dim fAttente As Form
        ' Data is loaded here, inside the constructor and before Load, so ChargementDonnees can
        ' only touch the viewer's data sources, not its parameters.
        fAttente = OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ChargementDonnees()
        FermerFenetreAttente(fAttente)
    End Sub

    Private Sub frmListeEcrituresParCompte_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' A timeout of -1 waits until any render in progress has stopped before the viewer
        ' settings are saved and the form goes away.
        ReportViewer1.CancelRendering(-1)
        EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptListeecrituresparcompte_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        InitialiserFenetreReport(Me, ReportViewer1)
        Me.CancelButton = Me.Button1
        InitialiserReportViewer()
        ' The flag is set only after the parameters exist, so the RefreshReport below is the first
        ' render that RenderingBegin lets through.
        m_IsLoaded = True
        ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitialiserReportViewer()
        ' Eight slots, 0 to 7; this method fills slots 3 to 7 after ChargerParametresStandard has
        ' been given the array.
        Dim ReportParameters(7) As ReportParameter
        Dim Titre, Titre2, Titre3 As String
        Dim strGrappe As String

        OutilsReport.InitialiserReportViewer(ReportViewer1)

        '' Charger les paramêtres standards
        ChargerParametresStandard(ReportParameters)

        Titre = CStr(IIf(m_typebrouillard = brouillard.brouillardseul, Ressources.LireChaine("rptTitre00027", False), Ressources.LireChaine("rptTitre00028", False)))
        ' A detailed report replaces %1 with an empty string; both condensed types insert
        ' rptTitre00037.
        Titre = Titre.Replace("%1", CStr(IIf(m_typeetat = typeetat.detaille, "", Ressources.LireChaine("rptTitre00037", False))))
        ReportParameters(3) = New ReportParameter("TITRE", Titre)

        Titre2 = Ressources.LireChaine("rptLib00005", False)
        Titre2 = Titre2.Replace("%1", Format(m_dateDebut, "dd/MM/yyyy"))
        Titre2 = Titre2.Replace("%2", Format(m_datefin, "dd/MM/yyyy"))
        ReportParameters(4) = New ReportParameter("TITRE2", Titre2)

        If m_typeselection = typeselection.parcompte Then
            Titre3 = Ressources.LireChaine("rptLib00018", False)
        Else
            Titre3 = Ressources.LireChaine("rptLib00019", False)
        End If
        Titre3 = Titre3.Replace("%1", m_comptedebut)
        Titre3 = Titre3.Replace("%2", m_comptefin)
        ReportParameters(5) = New ReportParameter("TITRE3", Titre3)

        ' CStr on the enum gives its number, so condenseavtotjour is passed as "3" and the report
        ' tests that value.
        ReportParameters(6) = New ReportParameter("Condense", CStr(m_typeetat))

        ' Draft-only reports get an empty TITRE4; the other two choices each get their own
        ' resource string.
        If m_typebrouillard = brouillard.brouillardseul Then
            strGrappe = ""
        ElseIf m_typebrouillard = brouillard.valideesseules Then
            strGrappe = Ressources.LireChaine("rptLib00037", False)
        Else
            strGrappe = Ressources.LireChaine("rptLib00038", False)
        End If
        ReportParameters(7) = New ReportParameter("TITRE4", strGrappe)

        ReportViewer1.LocalReport.SetParameters(ReportParameters)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Close()
    End Sub

    ''' <summary>
    ''' Timer1 starts from RenderingComplete, so printing is attempted only after a render has
    ''' finished.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        If m_ModeImpression = eModeImpression.Impression Then
            Try
                Timer1.Enabled = False
                ReportViewer1.PrintDialog()
                Close()
            Catch excError As InvalidOperationException
                ' The viewer throws this while it is still rendering; the next tick tries again.
                Timer1.Enabled = True
            Catch excError As Exception
                Outils.AfficherException(excError, "", "")
                Close()
            End Try
        End If
    End Sub

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        ' Cancels every render requested before the Load handler has set the parameters.
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete

        ' Closes before Timer1 can start, so nothing is printed when there is no data.
        If NoRecord Then Close() : Exit Sub

        If m_IsLoaded Then Timer1.Enabled = True
    End Sub

    Private Sub ChargementDonnees()

        Dim strsql As String
        Dim strSelectionBrouillard As String
        Dim strSelectionBroEtVal As String
        Dim strGrappe As String

        strSelectionBroEtVal = ""
        strSelectionBrouillard = ""

        If m_uniquementpartprivee Then

            ' Keeps only rows whose PCT is not 100 and whose RUB does not start with 6, 7 or 9;
            ' this string goes on the agfbro query and the next one on the agfecr query.
            strSelectionBroEtVal &= " and (agfbro.PCT <> 100 and not (agfbro.RUB like '6%' or agfbro.RUB like '7%' or agfbro.RUB like '9%'))"
            strSelectionBrouillard &= " and (agfecr.PCT <> 100 and not (agfecr.RUB like '6%' or agfecr.RUB like '7%' or agfecr.RUB like '9%'))"
        End If

        strGrappe = ""
        ' The GRAP exclusion is added only to the agfecr query further down, not to the agfbro
        ' query.
        If Not m_incluregrappes Then strGrappe = " and TIE <> 'GRAP'"

        '' Préparer la requete
        If m_typebrouillard = brouillard.valideesseules Then
            ' With validated entries only, this query returns just rows whose ID is 0 but gives
            ' dtBro the agfbro columns, so the agfecr rows can be merged into it.
            strsql = "SELECT agfbro.*, agfplc.LIBELLE AS LIBCPT FROM (agfbro INNER JOIN agfplc ON agfbro.CPT = agfplc.CODE) where agfbro.ID = 0"
        Else
            If m_typeselection = typeselection.parcompte Then
                ' The account bounds go in through the two ? placeholders, while the dates are
                ' written into the SQL text by Date2DateSQL.
                strsql = "SELECT agfbro.*, agfplc.LIBELLE AS LIBCPT FROM (agfbro INNER JOIN agfplc ON agfbro.CPT = agfplc.CODE) " &
                         "where CPT >= ? and  CPT <= ? " &
                         "and DAT >= " & Date2DateSQL(m_dateDebut) & " " &
                         "and DAT <= " & Date2DateSQL(m_datefin) & strSelectionBroEtVal
            Else
                strsql = "SELECT agfbro.*, agfplc.LIBELLE AS LIBCPT FROM (agfbro INNER JOIN agfplc ON agfbro.CPT = agfplc.CODE) " &
                         "where agfbro.RUB >= ? and  agfbro.RUB <= ? " &
                         "and DAT >= " & Date2DateSQL(m_dateDebut) & " " &
                         "and DAT <= " & Date2DateSQL(m_datefin) & strSelectionBroEtVal & " " &
                         "order by CPT, DAT"
            End If
        End If

        ' OleDb binds ? placeholders by position, so @debut and @fin must stay in this order; a
        ' Nothing bound becomes an empty string.
        Dim daBro As New OleDb.OleDbDataAdapter(strsql, iUtilisateur.Base)
        ' The ID = 0 query has no placeholders, so no parameters are added for it.
        If m_typebrouillard <> brouillard.valideesseules Then
            daBro.SelectCommand.Parameters.AddWithValue("@debut", If(m_comptedebut, ""))
            daBro.SelectCommand.Parameters.AddWithValue("@fin", If(m_comptefin, ""))
        End If
        Dim dtBro As New DataTable
        daBro.Fill(dtBro)
        ' Rows read from agfbro keep VAL empty; only rows from agfecr get a value in it, which
        ' lets the report tell the two apart.
        dtBro.Columns.Add(New DataColumn("VAL", GetType(String)))

        If m_typebrouillard = brouillard.broetval Or m_typebrouillard = brouillard.valideesseules Then

            If m_typeselection = typeselection.parcompte Then
                strsql = "SELECT agfecr.*, agfplc.LIBELLE AS LIBCPT FROM (agfecr INNER JOIN agfplc ON agfecr.CPT = agfplc.CODE) where " &
                          "CPT >= ? and  CPT <= ? and " &
                          "DAT >= " & Date2DateSQL(m_dateDebut) & " and DAT <= " & Date2DateSQL(m_datefin) & strSelectionBrouillard & strGrappe
            Else
                strsql = "SELECT agfecr.*, agfplc.LIBELLE AS LIBCPT " &
                         "FROM (agfecr INNER JOIN agfplc ON agfecr.CPT = agfplc.CODE) " &
                         "where agfecr.RUB >= ? and  agfecr.RUB <= ? and " &
                         "DAT >= " & Date2DateSQL(m_dateDebut) & " and DAT <= " & Date2DateSQL(m_datefin) & strSelectionBrouillard & strGrappe
            End If

            Dim daEcr As New OleDb.OleDbDataAdapter(strsql, iUtilisateur.Base)
            daEcr.SelectCommand.Parameters.AddWithValue("@debut", If(m_comptedebut, ""))
            daEcr.SelectCommand.Parameters.AddWithValue("@fin", If(m_comptefin, ""))
            Dim dtEcr As New DataTable
            daEcr.Fill(dtEcr)

            ' When agfecr returns nothing, no VAL column is added and no merge takes place, so
            ' dtBro keeps only what the first query returned.
            If dtEcr.Rows.Count = 0 Then
                '' Pas besoin de colonne 'VAL'' dans le dt ecr
            Else
                Dim MyColumn As DataColumn
                MyColumn = Nothing
                MyColumn = New DataColumn
                With MyColumn
                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "VAL"
                    .Unique = False
                End With
                dtEcr.Columns.Add(MyColumn)

                Dim row As DataRow
                For Each row In dtEcr.Rows
                    ' Every validated row is tagged with iCompta.CaractereValidation before the
                    ' merge.
                    row("VAL") = iCompta.CaractereValidation
                Next

                ''Concaténer les tables
                dtBro.Merge(dtEcr)

            End If

        End If

        If dtBro.Rows.Count = 0 Then
            ' The data source is not bound on this path; the form relies on NoRecord to close
            ' itself after rendering.
            MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            NoRecord = True
            Exit Sub
        End If

        ''Convertir les champs monétaires
        Dim ChampsMonetaires() As Integer = {4, 10}
        ' Columns are given by position, so they depend on the column order of agfbro.* in the
        ' queries; changing the SELECT lists shifts these indexes.
        ConvertirEnEuros(dtBro, 19, ChampsMonetaires)

        '' Créer les champs calculés MTF et  MTP
        dtBro.Columns.Add(New DataColumn("MTF", GetType(Double)))
        dtBro.Columns.Add(New DataColumn("MTP", GetType(Double)))

        Dim row1 As DataRow
        For Each row1 In dtBro.Rows
            ' MTF is the PCT share of MTE and MTP the rest, each rounded to 2 decimals; MTE 250
            ' with PCT 80 gives MTF 200 and MTP 50.
            row1("MTF") = Arrondi(row1.Item("MTE") * row1.Item("PCT") / 100, 2)
            row1("MTP") = Arrondi(row1.Item("MTE") * (100 - row1.Item("PCT")) / 100, 2)
        Next

        ' For the same account and date, draft rows with an empty VAL sort before validated rows,
        ' and ID breaks any remaining ties; this sort takes the place of the ORDER BY that only
        ' one query has.
        dtBro.DefaultView.Sort = "CPT,DAT,VAL,ID"
        ' The data source name must match the dataset named in the report definition, or the
        ' report finds no data.
        Dim rptDataSource As New ReportDataSource("dtsToutesEcrituresValTexte_DONNEES", dtBro.DefaultView)
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(rptDataSource)

    End Sub

End Class
