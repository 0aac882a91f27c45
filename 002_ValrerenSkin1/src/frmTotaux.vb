Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsConv
Imports Valreren.Kernel.OutilsEcran

''' <summary>
''' Fenêtre des totaux d'une liste (lignes LIBELLE, MT1, MT2, MT3), imprimable par l'état des totaux
''' (Report frmEditionTotaux). frmTotaux totalise les actes du journal d'activité ; frmTotauxReport
''' totalise les écritures d'une interrogation par compte avec leurs reports.
''' </summary>
Public Class frmTotaux
    Inherits modTooltipAide

    Private m_titre As String
    Private m_infos As String
    Private m_entetes() As String
    Private m_totaux As DataTable
    Private m_libvir As String
    Private m_reportreel As String
    Private m_reportfiscal As String

    ''' <summary>
    ''' Totaux d'une liste d'actes, par valeur de la colonne n° Colonne1 (l'acte) puis de la colonne
    ''' n° Colonne2 (le tiers payant), et au total : nombre d'actes, coefficients et montant. La même
    ''' colonne donnée deux fois ne regroupe qu'une fois.
    ''' </summary>
    ''' <param name="Source">la table de la grille (colonnes COE et MTE)</param>
    ''' <param name="LibelleVirements">libellé des virements internes de l'état imprimé</param>
    ''' <param name="Infos">ligne sous le titre (la période), reprise par l'état imprimé</param>
    Public Sub New(ByVal Titre As String, ByVal Colonne1 As Integer, ByVal Colonne2 As Integer, ByVal Source As Object, ByVal LibelleVirements As String, Optional ByVal Infos As String = "")
        Me.New(Titre, Infos, New String() {"Nombre", "Coefficients", "Montant"}, TotauxParColonnes(CType(Source, DataTable), Colonne1, Colonne2), LibelleVirements, "", "")
    End Sub

    Protected Sub New(ByVal Titre As String, ByVal Infos As String, ByVal Entetes() As String, ByVal Totaux As DataTable, ByVal LibelleVirements As String, ByVal ReportReel As String, ByVal ReportFiscal As String)
        InitializeComponent()
        m_titre = Titre
        m_infos = Infos
        m_entetes = Entetes
        m_totaux = Totaux
        m_libvir = LibelleVirements
        m_reportreel = ReportReel
        m_reportfiscal = ReportFiscal
    End Sub

    ''' <summary>Une table de totaux vide : LIBELLE, MT1, MT2, MT3.</summary>
    Protected Shared Function TableTotaux() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("LIBELLE", GetType(String))
        For Each c As String In New String() {"MT1", "MT2", "MT3"}
            dt.Columns.Add(c, GetType(Double))
        Next
        Return dt
    End Function

    Private Shared Function TotauxParColonnes(ByVal Source As DataTable, ByVal Colonne1 As Integer, ByVal Colonne2 As Integer) As DataTable
        Dim dt As DataTable = TableTotaux()
        For Each c As Integer In New Integer() {Colonne1, Colonne2}.Distinct()
            Dim Nom As String = Source.Columns(c).ColumnName
            Dim Lignes As New SortedDictionary(Of String, DataRow)
            For Each r As DataRow In Source.Rows
                Dim Code As String = DBnullDonneVide(r(c)).Trim
                If Code = "" Then Continue For
                If Not Lignes.ContainsKey(Code) Then
                    ' libellé du code dans les tables (ACT : actes, TIE : tiers payants)
                    Lignes(Code) = dt.NewRow
                    Lignes(Code)("LIBELLE") = Code & " " & DBnullDonneVide(OutilsSaisie.LireValeur("select LIBELLE from agfsys where CLE = ? and CODE = ?", Nom, Code))
                    Lignes(Code)("MT1") = 0 : Lignes(Code)("MT2") = 0 : Lignes(Code)("MT3") = 0
                End If
                Ajouter(Lignes(Code), r)
            Next
            For Each l As DataRow In Lignes.Values
                dt.Rows.Add(l)
            Next
        Next
        Dim Total As DataRow = dt.NewRow
        Total("LIBELLE") = "Total" : Total("MT1") = 0 : Total("MT2") = 0 : Total("MT3") = 0
        For Each r As DataRow In Source.Rows
            Ajouter(Total, r)
        Next
        dt.Rows.Add(Total)
        Return dt
    End Function

    Private Shared Sub Ajouter(ByVal Ligne As DataRow, ByVal Acte As DataRow)
        Ligne("MT1") += 1
        Ligne("MT2") += DBnullDonneDoubleZero(Acte("COE"))
        Ligne("MT3") += DBnullDonneDoubleZero(Acte("MTE"))
    End Sub

    Private Sub frmTotaux_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, dg)
        ChangerLook(Me, True, True, True)
        ChangerTitre(Me, "", m_titre)
        CancelButton = CtrlExit1.btnExit
        lblInfos.Text = m_infos
        OutilsGrille.InitialiserDataview(dg, ToolTip1, False)
        dg.AutoGenerateColumns = False
        colMT1.HeaderText = m_entetes(0)
        colMT2.HeaderText = m_entetes(1)
        colMT3.HeaderText = m_entetes(2)
        dg.DataSource = m_totaux
        dg.ClearSelection()
    End Sub

    Private Sub Imprimer(ByVal Mode As OutilsReport.eModeImpression)
        Try
            Dim frm As New Valreren.Report.frmEditionTotaux(Mode, Me, m_titre, m_infos, m_libvir, m_entetes, New String() {"", "", "", "", "", ""}, m_totaux, m_reportreel, m_reportfiscal)
            If Not frm.NoRecord Then frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        Imprimer(OutilsReport.eModeImpression.Apercu)
    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        Imprimer(OutilsReport.eModeImpression.Impression)
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Close()
    End Sub

    Private Sub frmTotaux_TooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ToolTip1.Active = Etat
    End Sub

End Class
