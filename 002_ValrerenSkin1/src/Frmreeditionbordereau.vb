Imports Valreren.Kernel
Imports Valreren.Kernel.Params

''' <summary>
''' Réédition du bordereau d'une remise en banque validée : choix de la remise (son retrait du
''' compte des chèques ou des cartes, suivi du dépôt en banque), présentation, puis aperçu ou
''' impression de l'état Report.Frmreeditionbordereau.
''' </summary>
Public Class Frmreeditionbordereau
    Inherits modTooltipAide

    ''' <summary>
    ''' The only mode is opening from the Saisie menu; the constructor stores it in m_mode.
    ''' </summary>
    Public Enum eMODE
        Depuismenusaisie
    End Enum

    Private m_mode As eMODE
    ''' <summary>
    ''' This table is reused on every call of ChargerRemises, which clears and refills it; Edition
    ''' reads the selected remise and the IDs of the other remises from it.
    ''' </summary>
    Private m_remises As New DataTable

    Public Sub New(ByVal Mode As eMODE)
        MyBase.New()

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        m_mode = Mode
    End Sub

    ''' <summary>
    ''' Turns the tooltips of the form and of its two command controls on or off together.
    ''' </summary>
    Private Sub Frmreeditionbordereau_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        CtrlExit1.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub Frmreeditionbordereau_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub Frmreeditionbordereau_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyBase.InitialiserModele(Me.ToolTip1, HelpProvider1, False, Nothing, dg)
        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTaille(Me, False, False)
        Me.CancelButton = CtrlExit1.btnExit
        OutilsEcran.ChangerTitre(Me, "rptTitre00039", "")
        HelpProvider1.SetHelpKeyword(Me, Ressources.LireChaine("Titre00073", False))

        ' Les choix de présentation de la remise en banque (frmRemiseEnBanqueSuite)
        rbSTN.Checked = LireParametre(iUtilisateur.Base, "agfsys6", "USR", "frmRemiseEnBanque_SousTotaux", TypeParametre.Valeur) = 0
        ' Each pair of radio buttons mirrors one saved setting: a stored value of 0 checks the
        ' first button of the pair, and any other value checks the second.
        rbSTO.Checked = Not rbSTN.Checked
        rbOCC.Checked = LireParametre(iUtilisateur.Base, "agfsys6", "USR", "frmRemiseEnBanque_OrdreChrono", TypeParametre.Valeur) = 0
        rbOCA.Checked = Not rbOCC.Checked
        rbIZN.Checked = LireParametre(iUtilisateur.Base, "agfsys6", "USR", "frmRemiseEnBanque_ImpRef", TypeParametre.Valeur) = 0
        rbIZO.Checked = Not rbIZN.Checked

        ChargerRemises()

        Me.ContextMenuStrip = Me.MnuPreviewPrint1
        MnuPreviewPrint1.agControleAssocie = Me.CtrlPreviewPrint1
    End Sub

    ''' <summary>
    ''' Les remises validées, la plus récente d'abord : chaque retrait du compte remis (rubrique 61)
    ''' est suivi de son dépôt sur le compte de la banque, puis des pièces remises.
    ''' </summary>
    Private Sub ChargerRemises()
        ' A remise is a type D row under heading 61 on the internal-transfer withdrawal account.
        ' The self-join pairs it with the row whose ID is exactly one higher, and that row must be
        ' on the deposit account. A withdrawal not followed at once by such a deposit is left out
        ' of the list.
        Dim da As New OleDb.OleDbDataAdapter("select R.ID, R.DAT, R.CTP, D.CTP as BQE, R.MTE, R.REF from AGFECR R inner join AGFECR D on D.ID = R.ID + 1" _
            & " where R.TYP = 'D' and R.RUB = '61' and R.CPT = ? and D.CPT = ? order by R.DAT desc, R.ID desc", iUtilisateur.Base)
        ' OleDb binds parameters by position, so these two must stay in the order of the question
        ' marks. Appending "" turns a missing account into an empty string.
        da.SelectCommand.Parameters.AddWithValue("@Retrait", iCompta.DefVirInterneRetrait & "")
        da.SelectCommand.Parameters.AddWithValue("@Apport", iCompta.DefVirInterneApport & "")
        ' Clearing the table keeps a reload from doubling the rows. The label columns are added
        ' only the first time the table is filled.
        m_remises.Clear()
        da.Fill(m_remises)
        If Not m_remises.Columns.Contains("LIBCTP") Then
            m_remises.Columns.Add("LIBCTP", GetType(String))
            m_remises.Columns.Add("LIBBQE", GetType(String))
        End If
        Dim dtl As DataTable = Nothing
        ' Both labels of every row are looked up through the same dtl variable, which starts as
        ' Nothing.
        For Each r As DataRow In m_remises.Rows
            r("LIBCTP") = OutilsCompta.LireLibelleCompteTresorerie(CStr(r("CTP")), dtl)
            r("LIBBQE") = OutilsCompta.LireLibelleCompteTresorerie(CStr(r("BQE")), dtl)
        Next

        dg.DataSource = m_remises
        ' These columns stay in the table because Edition needs them, but the user does not see
        ' them.
        For Each c As String In {"ID", "CTP", "BQE"}
            dg.Columns(c).Visible = False
        Next
        dg.Columns("DAT").HeaderText = "Date"
        dg.Columns("MTE").HeaderText = "Montant"
        dg.Columns("MTE").DefaultCellStyle.Format = "# ### ##0.00"
        dg.Columns("MTE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dg.Columns("REF").HeaderText = "Référence"
        dg.Columns("LIBCTP").HeaderText = "Remise de"
        dg.Columns("LIBBQE").HeaderText = "Banque"

        ' When there is no remise to choose, preview and print stay disabled.
        CtrlPreviewPrint1.agPreviewActif = m_remises.Rows.Count > 0
        CtrlPreviewPrint1.agPrintActif = m_remises.Rows.Count > 0
    End Sub

    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        Edition(OutilsReport.eModeImpression.Apercu)
    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        Edition(OutilsReport.eModeImpression.Impression)
    End Sub

    Private Sub Edition(ByVal mode As OutilsReport.eModeImpression)
        If dg.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRow = CType(dg.CurrentRow.DataBoundItem, DataRowView).Row
        ' Les pièces suivent le dépôt (ID + 1) jusqu'au retrait de la remise suivante
        Dim suivante As Object = m_remises.Compute("min(ID)", "ID > " & r("ID"))
        Dim tri As Report.Frmreeditionbordereau.tri
        ' When rbSTO is checked, the bank variants bqechrono or bqealpha are used; otherwise
        ' chrono or alpha is used. In each case, rbOCC selects the chronological variant.
        If rbSTO.Checked Then
            tri = IIf(rbOCC.Checked, Report.Frmreeditionbordereau.tri.bqechrono, Report.Frmreeditionbordereau.tri.bqealpha)
        Else
            tri = IIf(rbOCC.Checked, Report.Frmreeditionbordereau.tri.chrono, Report.Frmreeditionbordereau.tri.alpha)
        End If
        Try
            Dim frm As New Report.Frmreeditionbordereau(mode, Me, tri, CInt(r("CTP")), CInt(r("BQE")), rbIZN.Checked, CDate(r("DAT")),
                CLng(r("ID")) + 1, IIf(IsDBNull(suivante), Integer.MaxValue, suivante))
            ' The report form is shown only when it found records, and it is disposed in either
            ' case.
            If Not frm.NoRecord Then frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Close()
    End Sub

End Class
