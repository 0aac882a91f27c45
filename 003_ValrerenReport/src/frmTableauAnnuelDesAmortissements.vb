' Builds the annual depreciation table for one fiscal year and shows it in a ReportViewer, either
' for viewing or for printing. The constructor loads the data under a wait window before the form
' is shown. Asset rows are read from the database, run through the Amortissements calculations and
' bound as the report data source, and the year's ANNUITE and DAR totals are added up into
' MtDotation and MtReintegration. Rendering is cancelled until the Load handler has set the report
' parameters. When rendering completes, the form closes if there was no data, or starts the timer
' that opens the print dialog.
Imports Valreren.Kernel
Imports Microsoft.Reporting.WinForms

Public Class frmTableauAnnuelDesAmortissements

    Private m_ModeImpression As OutilsReport.eModeImpression
    ''' <summary>
    ''' Stays False until the Load handler has set the parameters, so RenderingBegin refuses any
    ''' render that starts earlier.
    ''' </summary>
    Private m_IsLoaded As Boolean = False
    Private m_CallingForm As Form
    ''' <summary>
    ''' Set by ChargementDonnees when the query returns no rows; RenderingComplete then closes the
    ''' form.
    ''' </summary>
    Public NoRecord As Boolean = False
    Private m_exercice As Integer
    ''' <summary>
    ''' Sum of the rounded ANNUITE values of the rows read from the database, filled during
    ''' construction.
    ''' </summary>
    Private m_mtdotation As Double = 0.0#
    Private m_mtreintegration As Double = 0.0#

    ''' <summary>
    ''' Meaningful only after the constructor has run ChargementDonnees; stays 0 when NoRecord is
    ''' set.
    ''' </summary>
    Public ReadOnly Property MtDotation() As Double
        Get
            MtDotation = m_mtdotation
        End Get
    End Property

    ''' <summary>
    ''' Sum of the rounded DAR values, gathered in the same loop as MtDotation.
    ''' </summary>
    Public ReadOnly Property MtReintegration() As Double
        Get
            MtReintegration = m_mtreintegration
        End Get
    End Property


    ''' <summary>
    ''' Exercice is the fiscal year; it drives both the SQL date window and the report title.
    ''' </summary>
    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, _
                   ByVal CallingForm As Form, _
                   ByVal Exercice As Integer)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_ModeImpression = ModeImpression
        m_CallingForm = CallingForm
        m_exercice = Exercice

        ' Afficher la fenêtre d'attente durant le chargement des données
        Dim frmAttente As Form = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Msg000019", False), "")
        ' Runs before the form is shown, so NoRecord and both totals are already set when the
        ' constructor returns.
        ChargementDonnees()
        OutilsEcran.FermerFenetreAttente(frmAttente)

    End Sub

    ''' <summary>
    ''' Stops any render in progress before the viewer settings are saved.
    ''' </summary>
    Private Sub frmTableauAnnuelDesAmortissements_FormClosing(ByVal sender As Object, 
                                                              ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                                              Handles Me.FormClosing
        ReportViewer1.CancelRendering(-1)
        OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
    End Sub

    Private Sub rptlistefichesimmo_Load(ByVal sender As Object, 
                                        ByVal e As System.EventArgs) _
                                        Handles MyBase.Load

        OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
        ' Button1 becomes the form's cancel button, so Escape goes through Button1_Click.
        Me.CancelButton = Button1
        ' paramètres
        InitialiserReportViewer()
        ' Set before RefreshReport so the RenderingBegin handler lets this render through.
        m_IsLoaded = True
        ReportViewer1.RefreshReport()

    End Sub

    Private Sub InitialiserReportViewer()

        ' Intialise le contrôle Reportviewer
        OutilsReport.InitialiserReportViewer(ReportViewer1)

        ' Charge les parametres du Reportviewer
        Dim ReportParameters(5) As ReportParameter
        ' Only slots 3 to 5 of the six-slot array are filled in this method.
        OutilsReport.ChargerParametresStandard(ReportParameters)
        ' The year is formatted on four digits, so exercice 987 gives "0987" in place of %1.
        Dim titre As String = Ressources.LireChaine("rptTitre00036", False).Replace("%1", Format(m_exercice, "0000"))
        ReportParameters(3) = New ReportParameter("TITRE", titre)
        ReportParameters(4) = New ReportParameter("TITRE2", Ressources.LireChaine("rptLib00030", False))
        ReportParameters(5) = New ReportParameter("EXERCICE", Format(m_exercice, "0000"))
        ' Envoi les parametres au Report
        ReportViewer1.LocalReport.SetParameters(ReportParameters)

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, 
                              ByVal e As System.EventArgs) _
                              Handles Button1.Click

        ' Annule le rendu du rapport
        ReportViewer1.CancelRendering(-1)
        ' Ferme la fenêtre de visualisation
        Me.Close()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, 
                            ByVal e As System.EventArgs) _
                            Handles Timer1.Tick
        'affichage de la boite de dialogue d'impression
        If m_ModeImpression = Valreren.Kernel.OutilsReport.eModeImpression.Impression Then
            Try
                ' The timer is stopped before the modal print dialog so a later tick cannot open
                ' it again.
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

    Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, 
                                             ByVal e As System.ComponentModel.CancelEventArgs) _
                                             Handles ReportViewer1.RenderingBegin

        ' Any render requested before the Load handler finishes is cancelled.
        e.Cancel = Not m_IsLoaded

    End Sub

    Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, 
                                                ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) _
                                                Handles ReportViewer1.RenderingComplete

        ' With no data no source is bound, so the form closes as soon as a render completes.
        If NoRecord = True Then
            Me.Close()
            Exit Sub
        End If

        ' Starts Timer1, whose handler opens the print dialog only in print mode.
        If m_IsLoaded = True Then
            Timer1.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Keeps assets acquired up to the last day of the year that were not disposed of before its
    ''' first day. For year N, an asset disposed of during N-1 is left out, while one disposed of
    ''' during N is kept. CESSION is 0 for every row read here.
    ''' </summary>
    Private Sub ChargementDonnees()

        Dim DtsTableau As New DataTable
        Dim sSQL As String

        'Récupère les immobilisations encore amortissables et amortis en même temps les montants attachés
        sSQL = "select 0 as CESSION, * from AGFAMO where supprime = false" _
                & " and DAT <= " & OutilsConv.Date2DateSQL(New Date(m_exercice, 12, 31)) _
                & " AND (CES is null or CES >= " & OutilsConv.Date2DateSQL(New Date(m_exercice, 1, 1)) & ")" _
                & " ORDER BY NUM"

        ' Reads from the current user's database.
        DtsTableau = OutilsBD.LireTable(sSQL, Params.iUtilisateur.Base, Nothing)

        If DtsTableau.Rows.Count = 0 Then
            OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
            ' Exits before any data source is bound and before the totals are computed.
            NoRecord = True
            Exit Sub
        End If

        ' Conversion en euros des montants
        Dim ColToConvert() As Integer = {6}
        ' Each call pairs one column index with a one-element index array, which is reused by
        ' overwriting its single entry.
        OutilsBD.ConvertirEnEuros(DtsTableau, 7, ColToConvert)
        ColToConvert(0) = 8
        OutilsBD.ConvertirEnEuros(DtsTableau, 9, ColToConvert)
        ColToConvert(0) = 15
        OutilsBD.ConvertirEnEuros(DtsTableau, 16, ColToConvert)

        ' Rajout des colonnes supplémentaires pour le retraitement des données
        DtsTableau.Columns.Add("TAUX", GetType(Double))
        ' These five columns are filled for every row by the loop below.
        DtsTableau.Columns.Add("CUMUL", GetType(Double))
        DtsTableau.Columns.Add("ANNUITE", GetType(Double))
        DtsTableau.Columns.Add("RESID", GetType(Double))
        DtsTableau.Columns.Add("DAR", GetType(Double))


        ' The array is used from index 1, because the counter is increased before the ReDim, so
        ' slot 0 is never set.
        Dim vImmo() As Amortissements.FicheImmobilisation
        Dim iNombreImmo As Integer = 0
        For Each DtrImmo As DataRow In DtsTableau.Rows
            iNombreImmo += 1
            ReDim Preserve vImmo(iNombreImmo)
            vImmo(iNombreImmo).nofiche = CType(DtrImmo("NUM"), Long)
            vImmo(iNombreImmo).mode = CType(DtrImmo("MOD6"), String)
            vImmo(iNombreImmo).duree = CType(DtrImmo("DUR"), Long)
            vImmo(iNombreImmo).prix = CType(DtrImmo("PRI"), Double)
            vImmo(iNombreImmo).pourcentage = CType(DtrImmo("POU"), Double)
            vImmo(iNombreImmo).dateachat = CType(DtrImmo("DAT"), Date)
            vImmo(iNombreImmo).amortissable = CType(DtrImmo("AMO"), Double)
            vImmo(iNombreImmo).coefficient = CType(DtrImmo("COE"), Double)
            vImmo(iNombreImmo).montantcession = CType(DtrImmo("VTE"), Double)

            ' A null or non-date CES means the asset has not been disposed of.
            If IsDate(DtrImmo("CES")) Then
                vImmo(iNombreImmo).datecession = CType(DtrImmo("CES"), Date)
            Else
                vImmo(iNombreImmo).datecession = ""
            End If


            vImmo(iNombreImmo).libelle = CType(DtrImmo("MAT"), String)
            ' Fills nombreannees and amortissementannee for the given year; the row's values come
            ' from entry 1.
            Amortissements.CalculTableauAmortissement(vImmo(iNombreImmo), m_exercice)

            ' Il faut maintenant calculer les annuités
            If vImmo(iNombreImmo).nombreannees = 0 Then
                ' Année = 0 il n'y a pas d'annuité, les valeurs sont donc à 0 ou aux prix et mode des immobilisations
                If DtrImmo("MOD6") <> "D" And DtrImmo("MOD6") <> "L" Then
                    ' With no year to depreciate, modes other than D and L show no rate or
                    ' accumulated amount, and the residual is the full price.
                    DtrImmo("TAUX") = 0
                    DtrImmo("CUMUL") = 0
                    DtrImmo("ANNUITE") = 0
                    DtrImmo("RESID") = DtrImmo("PRI")
                    DtrImmo("DAR") = 0
                Else
                    ' Modes D and L show the computed rate, with the full price as accumulated
                    ' depreciation and nothing left.
                    DtrImmo("TAUX") = Amortissements.CalculerTauxResultant(DtrImmo("DUR"), DtrImmo("COE"))
                    DtrImmo("CUMUL") = DtrImmo("PRI")
                    DtrImmo("ANNUITE") = 0
                    DtrImmo("RESID") = 0
                    DtrImmo("DAR") = 0
                End If
            Else
                ' Année > 0 on restitue les données de l'année en cours
                DtrImmo("TAUX") = Amortissements.CalculerTauxResultant(DtrImmo("DUR"), DtrImmo("COE"))
                ' Each value is rounded to 2 decimals, so 123.456 is stored as 123.46.
                DtrImmo("CUMUL") = OutilsCompta.Arrondi(vImmo(iNombreImmo).amortissementannee(1).cumulanterieur, 2)
                DtrImmo("ANNUITE") = OutilsCompta.Arrondi(vImmo(iNombreImmo).amortissementannee(1).amortissement, 2)
                DtrImmo("RESID") = OutilsCompta.Arrondi(vImmo(iNombreImmo).amortissementannee(1).residuelle, 2)
                DtrImmo("DAR") = OutilsCompta.Arrondi(vImmo(iNombreImmo).amortissementannee(1).divers, 2)

            End If

        Next

        ' Traitement des immos cédées dans l'exercice
        Dim dtLigneAjouter As DataRow
        ' New rows are gathered here and added after the loop, because adding rows to DtsTableau
        ' while it is being enumerated would break the For Each.
        Dim DtListeLignes As New Collections.ArrayList
        Dim dtCession As Date
        For Each DtrImmo As DataRow In DtsTableau.Rows
            If IsDate(DtrImmo("CES")) Then
                dtCession = CType(DtrImmo("CES"), Date)
                ' Only disposals dated within the fiscal year get an extra reversal row.
                If dtCession.Year = m_exercice Then
                    dtLigneAjouter = DtsTableau.NewRow

                    For Each DtcColumn As DataColumn In DtsTableau.Columns
                        dtLigneAjouter.Item(DtcColumn.ColumnName) = DtrImmo.Item(DtcColumn.ColumnName)
                    Next

                    ' The copy is flagged CESSION = 1 and carries the opposite amounts. For PRI
                    ' 1000, CUMUL 400 and RESID 600, the copy holds -1000, -400 and -600, so the
                    ' two rows cancel in any column sum.
                    dtLigneAjouter("CESSION") = 1
                    dtLigneAjouter("PRI") = -DtrImmo("PRI")
                    dtLigneAjouter("CUMUL") = -DtrImmo("CUMUL")
                    dtLigneAjouter("ANNUITE") = 0
                    dtLigneAjouter("RESID") = -DtrImmo("RESID")
                    dtLigneAjouter("DAR") = 0

                    DtListeLignes.Add(dtLigneAjouter)
                End If
            End If
            ' Runs for every original row, disposed of or not. The reversal rows are not yet in
            ' the table, so they never count in the totals.
            m_mtdotation += OutilsCompta.Arrondi(DtrImmo("ANNUITE"), 2)
            m_mtreintegration += OutilsCompta.Arrondi(DtrImmo("DAR"), 2)
        Next

        ' The reversal rows go after all the NUM-sorted rows.
        For Each DtrLigne As DataRow In DtListeLignes
            DtsTableau.Rows.Add(DtrLigne)
        Next

        Dim ReportDs As ReportDataSource
        ' The name must match the dataset name the report expects, or the report gets no data.
        ReportDs = New ReportDataSource("dtsTableauAnnuelDesAmortissements_DONNEES", DtsTableau)
        ReportViewer1.LocalReport.DataSources.Clear()
        ReportViewer1.LocalReport.DataSources.Add(ReportDs)


    End Sub

End Class
