Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

''' <summary>
''' Définiton de l'éditions des cumul d'actes par compte de trésorerie sur une période donnée
''' </summary>
''' <remarks></remarks>
Public Class frmEditionCumulActesParCompte

#Region "Variables Privées"

    ''' <summary>
    ''' Mode d'impression de l'état
    ''' </summary>
    ''' <remarks></remarks>
    Private m_ModeImpression As OutilsReport.eModeImpression
    ''' <summary>
    ''' Variable indiquant que la fenetre est Chargée
    ''' </summary>
    ''' <remarks></remarks>
    Private m_IsLoaded As Boolean = False
    ''' <summary>
    ''' Fenetre qui appelle l'état
    ''' </summary>
    ''' <remarks></remarks>
    Private m_CallingForm As Form
    ''' <summary>
    ''' Variable indiquant qu'il n'y a aucun enregistrement à afficher
    ''' </summary>
    ''' <remarks></remarks>
    Public NoRecord As Boolean = False
    ''' <summary>
    ''' Date de l'exercie en cours
    ''' </summary>
    ''' <remarks></remarks>
    Dim m_exercice As DateTime
    ''' <summary>
    ''' Date Debut de la période
    ''' </summary>
    ''' <remarks></remarks>
    Dim m_datedeb As DateTime
    ''' <summary>
    ''' Date Fin de la période
    ''' </summary>
    ''' <remarks></remarks>
    Dim m_datefin As DateTime
    ''' <summary>
    ''' Nombre d'enregistrement à afficher
    ''' </summary>
    ''' <remarks></remarks>
    Dim m_nbreg As Integer
    ''' <summary>
    ''' Nombre de patient à afficher
    ''' </summary>
    ''' <remarks></remarks>
    Dim m_nbpatients As Integer
    ''' <summary>
    ''' Edition d'une impression détaillée
    ''' </summary>
    ''' <remarks></remarks>
    Dim m_editiondetaillee As Boolean
#End Region
#Region "Constructeurs"

    ''' <summary>
    ''' Constructeur Standard valable pour tous les modes d'affichage
    ''' </summary>
    ''' <param name="ModeImpression">Preview Directe ou avec choix de l'imprimante</param>
    ''' <param name="CallingForm">Fenetre qui appelle cette fenetre</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As System.Windows.Forms.Form, ByVal datedeb As DateTime, ByVal datefin As DateTime)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_datedeb = datedeb
        m_datefin = datefin
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Dim FenAttente As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ' Data is loaded in the constructor, before Load, while the wait window is shown.
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(FenAttente)
    End Sub

#End Region
#Region "Gestion des evènements de la fenetre"

    Private Sub frmEditionCumulActesParCompte_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' -1 waits with no time limit for rendering to stop before the viewer settings are saved.
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)

    End Sub

    Private Sub rptcumulactespartype_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OutilsReport.InitialiserFenetreReport(Me, Me.ReportViewer1)
        Me.CancelButton = Me.Button1
        ' The parameters must be set before m_IsLoaded allows rendering.
        InitialiserReportViewer()
        m_IsLoaded = True
        ReportViewer1.RefreshReport()

    End Sub
    Private Sub InitialiserReportViewer()
        ' The array has six slots, 0 to 5. Slots 3 to 5 are set below, and all six are passed to
        ' SetParameters.
        Dim ParamTab(5) As Microsoft.Reporting.WinForms.ReportParameter
        OutilsReport.InitialiserReportViewer(ReportViewer1)
        OutilsReport.ChargerParametresStandard(ParamTab)
        Dim Titre As String = Ressources.LireChaine("rptTitre00014", False)
        ParamTab(3) = New ReportParameter("TITRE", Titre)
        Dim param As String = Ressources.LireChaine("rptLib00013", False)
        Dim perpmois As String = Ressources.LireChaine("rptLib00005", False)

        ParamTab(4) = New ReportParameter("TITRE2", param)
        ' %1 and %2 in the resource string are replaced by the period bounds in dd/MM/yyyy format.
        perpmois = perpmois.Replace("%1", Format(m_datedeb, "dd/MM/yyyy"))
        perpmois = perpmois.Replace("%2", Format(m_datefin, "dd/MM/yyyy"))
        ParamTab(5) = New ReportParameter("TITRE3", perpmois)

        ReportViewer1.LocalReport.SetParameters(ParamTab)


    End Sub

#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReportViewer1.CancelRendering(-1)
        Me.Close()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m_ModeImpression = OutilsReport.eModeImpression.Impression Then
            Try
                ' The timer is stopped before the dialog so further ticks cannot open it again.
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
        ' Rendering stays cancelled until Load has set the parameters and m_IsLoaded, so the
        ' RefreshReport call in Load is the first render that goes through.
        e.Cancel = Not m_IsLoaded
    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As System.Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        ' An empty result closes the window. In print mode, the timer below would otherwise open
        ' the print dialog.
        If Me.NoRecord = True Then
            Me.Close()
            Exit Sub

        End If
        ' The timer starts only after a render that happened once loading was complete.
        If m_IsLoaded Then
            Me.Timer1.Enabled = True
        End If

    End Sub

    Private Sub ChargementDonnees()
        'Chargement du dataset contenant les données
        Dim dt As New Data.DataTable
        Dim dtgrouper As New Data.DataTable
        Dim dr As Data.DataRow
        Dim dc As Data.DataColumn
        Dim dv As Data.DataView

        Dim clef, libcle As String
        Dim datemodif As DateTime
        Dim tablibs As ArrayList
        Dim i As Integer
        Dim dtcomptes As DataTable 'cache de lecture des libelles.
        Try
            dt = Valreren.Kernel.Statistiques.ChargerActesPourCumuls(m_datedeb, m_datefin, "")
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            ' NoRecord makes RenderingComplete close the window once the report has rendered.
            Me.NoRecord = True
            Exit Sub
        End Try
        If dt.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            Me.NoRecord = True
            Exit Sub
        End If
        m_nbreg = dt.Rows.Count ' Nombre d'enregistrements à afficher
        dc = New Data.DataColumn() 'champ type tresoreir
        With dc
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "CODE"
            .Unique = False
        End With
        dtgrouper.Columns.Add(dc)
        dc = New Data.DataColumn() 'champ libelle
        With dc
            .DataType = System.Type.GetType("System.String")
            .ColumnName = "LIBELLE"
            .Unique = False
        End With
        dtgrouper.Columns.Add(dc)
        dc = New Data.DataColumn()
        With dc
            .DataType = System.Type.GetType("System.Double")
            .ColumnName = "MONTANT"
            .Unique = False
        End With
        dtgrouper.Columns.Add(dc)
        dc = New Data.DataColumn()
        With dc
            .DataType = System.Type.GetType("System.Double")
            .ColumnName = "AUT"
            .Unique = False
        End With
        dtgrouper.Columns.Add(dc)
        dv = New DataView(dt, "", "CTP", DataViewRowState.CurrentRows)
        clef = ""
        datemodif = CDate("01/01/1900")
        libcle = ""
        tablibs = New ArrayList
        tablibs.Clear()

        ' There are two running totals: index 0 for MTE and index 1 for AUT.
        For i = 0 To 1
            tablibs.Add(0)
        Next
        dtcomptes = Nothing
        For Each dr0 As DataRow In dv.ToTable.Rows
            ' The view is sorted on CTP, so rows with the same code are adjacent and a change of
            ' code closes the previous group. For example, rows A/10, A/5, B/7 in MTE give A = 15
            ' and B = 7.
            If Not dr0("CTP") = clef Then

                ' An empty clef means this is the first row, so there is no previous group to
                ' write yet.
                If clef <> "" Then
                    dr = dtgrouper.NewRow
                    dr.Item("CODE") = clef
                    dr.Item("LIBELLE") = OutilsCompta.LireLibelleCompteTresorerie(clef, dtcomptes)
                    dr.Item("MONTANT") = tablibs(0)
                    dr.Item("AUT") = tablibs(1)
                    dtgrouper.Rows.Add(dr)
                    For i = 0 To 1
                        tablibs.Item(i) = 0
                    Next
                End If
                clef = dr0("CTP")
                tablibs.Item(0) = dr0("MTE")
                tablibs.Item(1) = dr0("AUT")

            Else
                tablibs.Item(0) = tablibs.Item(0) + dr0("MTE")
                tablibs.Item(1) = tablibs.Item(1) + dr0("AUT")
                clef = dr0("CTP")
            End If
        Next

        ' The last group is never closed inside the loop, so it is written here.
        If clef <> "" Then
            dr = dtgrouper.NewRow
            dr.Item("CODE") = clef
            dr.Item("LIBELLE") = OutilsCompta.LireLibelleCompteTresorerie(clef, dtcomptes)
            dr.Item("MONTANT") = tablibs(0)
            dr.Item("AUT") = tablibs(1)
            dtgrouper.Rows.Add(dr)
        End If

        ' This replaces the designer-bound source under the same name "dtscumulcompte_DONNEES", so
        ' the report reads the grouped table.
        Dim r1 As New Microsoft.Reporting.WinForms.ReportDataSource("dtscumulcompte_DONNEES", dtgrouper)
        Me.ReportViewer1.LocalReport.DataSources.Clear()
        Me.ReportViewer1.LocalReport.DataSources.Add(r1)

    End Sub
End Class
