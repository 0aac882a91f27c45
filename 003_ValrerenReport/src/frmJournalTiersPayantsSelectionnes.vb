Public Class frmJournalTiersPayantsSelectionnes

    'constructeur de la fenetre
    Public Sub New(ByVal ModeImpression As Valreren.Kernel.OutilsReport.eModeImpression, _
                   ByVal CallingForm As Windows.Forms.Form, _
                   ByVal Mode As eMODE, _
                   ByVal typeTP As String, _
                   ByVal Donnees As DataTable, _
                   ByVal Tri As String)


        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_typeTP = typeTP
        m_donnees = Donnees
        m_tri = Tri
        m_mode = Mode

        'affiche la fenetre d'attente
        Dim laform As Windows.Forms.Form
        laform = Valreren.Kernel.OutilsEcran.OuvrirFenetreAttente(Valreren.Kernel.Ressources.LireChaine("Msg000019", False), "")

        ' Data is loaded before the form is shown, so an empty selection already shows its warning
        ' and sets NoRecord before Load runs.
        ChargementDonnees()
        'masque la fenetre d'attente
        Valreren.Kernel.OutilsEcran.FermerFenetreAttente(laform)


    End Sub

    Private m_ModeImpression As Kernel.OutilsReport.eModeImpression 'Mode d'impression: Apercu ou Directe
    Private m_IsLoaded As Boolean = False 'boolean permettant de savoir si l'initialisation du rv est faite
    Private m_CallingForm As System.Windows.Forms.Form 'fenetre de lappel du report
    Public NoRecord As Boolean = False 'indique si le DS est vide ou pas
    Private m_typeTP As String
    Private m_dateDebut As Date
    Private m_datefin As Date
    Private m_donnees As Data.DataTable
    Private m_tri As String
    Private m_mode As eMODE = eMODE.TP
    Public enum eMODE
        TP
        TPNOEMIE
    End Enum

    Private Sub frmJournalTiersPayantsSelectionnes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'on arrete le rendu pour ne pas avoir lerreur car le user peut fermer pendant le rendu
        ReportViewer1.CancelRendering(-1)
        'Enregistrer les parametres du reportviewer (popup)
        Valreren.Kernel.OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub


    Private Sub rptjournaltierspayantsselectionnes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        'Initialisation de la fenetre
        Valreren.Kernel.OutilsReport.InitialiserFenetreReport(Me, Me.ReportViewer1)
        ' Escape triggers Button1, which cancels rendering before the form closes.
        Me.CancelButton = Me.Button1

        'Gestion de l'affichage

        InitialiserReportViewer()

        ' This flag is set only after the parameters are in place. Until then RenderingBegin
        ' cancels every render.
        m_IsLoaded = True
        Me.ReportViewer1.RefreshReport()

    End Sub

    Private Sub InitialiserReportViewer()

        'preparation des parametres du Report Viewer
        Dim Parameters(6) As Microsoft.Reporting.WinForms.ReportParameter


        Kernel.OutilsReport.InitialiserReportViewer(Me.ReportViewer1)

        'chargement des parametres standards
        Kernel.OutilsReport.ChargerParametresStandard(Parameters)

        'Titre
        Dim TitreRpt As String = UCase(Kernel.Ressources.LireChaine("rptTitre00024", False))
        ' The array has seven slots. Slots 3 to 6 are filled here, after the standard parameters.
        Parameters(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE", TitreRpt)

        'Sous-Titres
        Dim titre2 As String = ""
        titre2 = UCase(Kernel.Params.iUtilisateur.Nom)
        ' In TPNOEMIE mode the payer code is not shown, and a fixed label is used instead.
        If m_mode = eMODE.TPNOEMIE Then
            titre2 = titre2 & " - " & Kernel.Ressources.LireChaine("rptLib00032", False)
        Else
            titre2 = titre2 & " - " & m_typeTP & " : " & _
                    Kernel.OutilsCompta.LireLibelleTiersPayant(m_typeTP, Nothing)
        End If
        Parameters(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", titre2)

        'Sous-Titre 3
        Dim titre3 As String = "" 

        Parameters(5) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE3", titre3)
         
        If m_mode = eMODE.TP Then
            ' The report receives MODE as the text "0" for TP and "1" for TPNOEMIE.
            Parameters(6) = New Microsoft.Reporting.WinForms.ReportParameter("MODE", "0")
        Else
            Parameters(6) = New Microsoft.Reporting.WinForms.ReportParameter("MODE", "1")
        End If

        ReportViewer1.LocalReport.SetParameters(Parameters)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'on arrete le rendu pour ne pas avoir lerreur car le user peut fermer pendant le rendu
        ReportViewer1.CancelRendering(-1)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If m_ModeImpression = Kernel.OutilsReport.eModeImpression.Impression Then
            Try
                ' On arrete le timer
                Timer1.Enabled = False
                'on affiche la boite de dialogue
                ReportViewer1.PrintDialog()
                ' Si on imprime, la boite de dialogue d'impression est OK, on ferme la fenetre
                Me.Close()

            Catch ex As InvalidOperationException
                ' Rendu encore en cours : le timer est réactivé pour réessayer au tick suivant
                Timer1.Enabled = True
            Catch ex As Exception
                Kernel.Outils.AfficherException(ex, "", "")
                Me.Close()
            End Try
        End If

    End Sub

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
        'pour ne pas avoir lerreur si le user ferme pendant le rendu du rv
        e.Cancel = Not m_IsLoaded

    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete

        'si pas de record , on ferme directe
        If NoRecord Then
            Me.Close()
            Exit Sub
        End If

        'Lancer le Time Si lon veut imprimer directe
        If m_IsLoaded Then
            ' The timer restarts after every completed render, but its tick only acts in
            ' direct-print mode.
            Timer1.Enabled = True
        End If

    End Sub

    Private Sub ChargementDonnees()
        ' On donne au report viewer, une data view contenant les donnees. 
        ' De cette facons, nous n'avons pas a créer ou alimenter des tables dans un dataset (typés ou ustyper),
        ' et toutes les info utiles sont contenu dans un seul dataset contenant toutes les écritures


        'copie du datatable
        Dim dt As DataTable = m_donnees.Clone
        Dim dv As DataView
        Dim rds As Microsoft.Reporting.WinForms.ReportDataSource


        '1 - on ne garde que les écritures ayant une FLA
        For Each dr As DataRow In m_donnees.Rows
            ' Rows whose FLA is null, empty or only spaces are left out. dt is a schema-only
            ' clone, so the kept rows are copied in value by value.
            If Kernel.OutilsConv.DBnullDonneVide(dr("FLA")).Trim = "" Then
                'pas de FLA , on passe
            Else
                Dim dr2 As DataRow = dt.NewRow
                dr2.ItemArray = dr.ItemArray
                dt.Rows.Add(dr2)
            End If
        Next

        ' With no rows, the designer's data source stays bound and the report renders empty.
        ' RenderingComplete then closes the form because NoRecord is set.
        If dt.Rows.Count = 0 Then
            Kernel.OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            Me.NoRecord = True
        Else

            'ajout des colonnes pour mettre les mnt dans bonne colonne
            dt.Columns.Add(New DataColumn("MTR", GetType(Double))) 'recettes
            dt.Columns.Add(New DataColumn("MTNEG", GetType(Double))) 'négatifs (par defaut dans depenses)

            For Each dr As DataRow In dt.Rows
                ' Negative amounts go only to MTNEG, and zero or positive amounts go to MTR. For
                ' example, MTE -12.5 gives MTNEG -12.5 and MTR 0, and MTE 40 gives MTR 40 and
                ' MTNEG 0.
                If (dr("MTE") < 0) Then
                    dr("MTNEG") = dr("MTE")
                    dr("MTR") = 0
                Else
                    dr("MTNEG") = 0
                    dr("MTR") = dr("MTE")
                End If
            Next


            ' An empty or Nothing sort string sorts by DAT. A non-empty one must name columns of
            ' dt, or the DataView throws.
            dv = New DataView(dt, "", CType(IIf(m_tri = "", "DAT", m_tri), String), DataViewRowState.CurrentRows)

            'report data source
            rds = New Microsoft.Reporting.WinForms.ReportDataSource("dtsJournalTiersPayantsSelectionnes_DONNEES", dv)

            ' The data source name must stay the same as the one in the designer and in the RDLC.
            ' Clearing the sources removes the designer's binding source.
            With Me.ReportViewer1.LocalReport
                .DataSources.Clear()
                .DataSources.Add(rds)
            End With
        End If
    End Sub

End Class
