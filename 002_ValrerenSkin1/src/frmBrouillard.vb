Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsConv
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.OutilsGrille
Imports Valreren.Kernel.Params

''' <summary>
''' Ecritures d'un type (D dépenses, R recettes, A actes médicaux) : en mode brouillard, celles du
''' brouillard (AGFBRO) avec ajout, modification et suppression par les écrans de saisie ; en mode
''' écritures validées, celles d'AGFECR, en lecture seule. frmBrouillardDepenses, frmBrouillardActes
''' et frmBrouillardRecettes en sont les trois formes.
''' </summary>
Public Class frmBrouillard
    Inherits modTooltipAide

    ''' <summary>
    ''' m_mode chooses the table read (AGFBRO or AGFECR) and whether editing keys, right click and
    ''' the add/modify/delete bar act at all; m_typ is the TYP value filtered on and also picks the
    ''' entry screen and the visible columns.
    ''' </summary>
    Private m_mode As OutilsCompta.eEcritures
    Private m_typ As String
    Private m_titre As String
    Private m_cletitre As String
    ''' <summary>
    ''' Replaced by a new table at each Afficher; the grid is bound to it, so a selected grid row
    ''' leads back to its DataRow.
    ''' </summary>
    Private m_table As New DataTable
    ''' <summary>ID de l'écriture en cours, resélectionnée après chaque rechargement.</summary>
    Private m_idEC As Integer = 0

    ''' <param name="Titre">titre du brouillard</param>
    ''' <param name="CleTitre">titre des écritures validées (chaîne)</param>
    Public Sub New(ByVal Mode As OutilsCompta.eEcritures, ByVal Typ As String, ByVal Titre As String, ByVal CleTitre As String)
        InitializeComponent()
        m_mode = Mode
        m_typ = Typ
        m_titre = Titre
        m_cletitre = CleTitre
        ' les largeurs de colonnes sont enregistrées sous le nom de chaque forme
        Name = Me.GetType().Name
    End Sub

    Private Sub frmBrouillard_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, dg)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, True, False)
        CancelButton = CtrlExit1.btnExit
        ' In validated mode the title comes from the resource key and the add/modify/delete bar is
        ' hidden, so reading is all that is left.
        If m_mode = OutilsCompta.eEcritures.Brouillard Then
            ChangerTitre(Me, "", m_titre)
        Else
            ChangerTitre(Me, m_cletitre, "")
            CtrlAMS1.Visible = False
        End If

        InitialiserDataview(dg, ToolTip1, False)
        dg.AutoGenerateColumns = False
        ' Visible columns by type: ACT and TIE only for acts, and COE only when
        ' iCompta.SaisieCoeff is also on; PCT for D and R; BQE for R and A. For "D", PCT shows and
        ' BQE does not.
        colACT.Visible = (m_typ = "A")
        colCOE.Visible = (m_typ = "A" And iCompta.SaisieCoeff)
        colTIE.Visible = (m_typ = "A")
        colPCT.Visible = (m_typ <> "A")
        colBQE.Visible = (m_typ <> "D")
        If m_typ = "A" Then colLIB.HeaderText = "Patient"
        ChargerParametrageColonnes(dg)
        Afficher()
    End Sub

    ''' <summary>
    ''' Column settings are saved under Name, which the constructor set to the concrete form's type
    ''' name.
    ''' </summary>
    Private Sub frmBrouillard_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        SauverParametrageColonnes(dg)
    End Sub

    Private Sub frmBrouillard_TooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        CtrlAMS1.ToolTip1.Active = Etat
        CtrlExit1.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    ''' <summary>
    ''' The form's extra height goes to the grid. With Height 584, h is 100: the grid becomes 456
    ''' high, the buttons move to 500 and the total to 510. At 484 or less nothing moves.
    ''' </summary>
    Private Sub frmBrouillard_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' la hauteur en plus de celle du modèle va à la grille
        Dim h As Integer = Height - 484
        If h > 0 Then
            dg.Height = 356 + h
            CtrlAMS1.Top = 400 + h
            CtrlExit1.Top = 400 + h
            lblTotal.Top = 410 + h
        End If
    End Sub

    ''' <summary>Lit les écritures du type (brouillard ou validées), par date, et resélectionne l'écriture en cours.</summary>
    Private Sub Afficher()
        ' Only the table name is joined into the text, and it is one of two fixed names; TYP goes
        ' in as a parameter. Rows come in date order, then ID order within a date.
        Dim da As New OleDb.OleDbDataAdapter("select DAT, LIB, REF, ACT, COE, TIE, CPT, CTP, MTE, PCT, BQE, PNT, MON, ID from " &
                                             IIf(m_mode = OutilsCompta.eEcritures.Brouillard, "AGFBRO", "AGFECR") & " where TYP = ? order by DAT, ID", iUtilisateur.Base)
        da.SelectCommand.Parameters.AddWithValue("@TYP", m_typ)
        m_table = New DataTable
        da.Fill(m_table)
        ' 12 and 8 are the positions of MON and MTE in the select list above, so that list and
        ' these indexes must change together.
        OutilsBD.ConvertirEnEuros(m_table, 12, New Integer() {8})
        dg.DataSource = m_table
        ' Without a current entry no row stays selected, which leaves modify and delete off.
        dg.ClearSelection()
        If m_idEC <> 0 Then SelectionnerID(dg, m_idEC)
        ' The total adds MTE after the conversion above, with a null amount counted as zero; the
        ' label shows the row count, then the total.
        Dim Total As Double = 0
        For Each r As DataRow In m_table.Rows
            Total += DBnullDonneDoubleZero(r("MTE"))
        Next
        lblTotal.Text = m_table.Rows.Count & "   " & Format(Total, "### ### ### ##0.00 €")
        ActualiserBoutons()
        ActiveControl = dg
    End Sub

    ''' <summary>
    ''' Modify and delete follow the selection; add is not touched here.
    ''' </summary>
    Private Sub ActualiserBoutons()
        CtrlAMS1.agMactif = dg.SelectedRows.Count > 0
        CtrlAMS1.agSactif = dg.SelectedRows.Count > 0
    End Sub

    Private Sub dg_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dg.SelectionChanged
        ActualiserBoutons()
    End Sub

    ''' <summary>
    ''' Sorting by a header changes row positions, so the current entry is found again by its ID and
    ''' not by its position.
    ''' </summary>
    Private Sub dg_Sorted(ByVal sender As Object, ByVal e As EventArgs) Handles dg.Sorted
        AfficherColonneTriee(dg, -1, False)
        If m_idEC <> 0 Then SelectionnerID(dg, m_idEC)
    End Sub

    Private Sub dg_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dg.CellMouseClick
        ' A click on the header row comes with RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' clic droit : modifier l'écriture
        If e.Button = MouseButtons.Right And m_mode = OutilsCompta.eEcritures.Brouillard Then
            ' The clicked row becomes the only selection before IDselectionne reads the selection,
            ' so the clicked entry is the one opened.
            dg.ClearSelection()
            dg.Rows(e.RowIndex).Selected = True
            Saisir(CInt(IDselectionne(dg)))
        End If
    End Sub

    Private Sub dg_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dg.KeyDown
        If m_mode <> OutilsCompta.eEcritures.Brouillard Then Exit Sub
        ' Ctrl+Entrée modifie, Entrée ajoute, Suppr supprime
        If e.KeyCode = Keys.Enter Then
            ' Enter is swallowed so that the grid does not also move down a row.
            e.SuppressKeyPress = True
            If e.Control Then
                If dg.SelectedRows.Count > 0 Then Saisir(CInt(IDselectionne(dg)))
            Else
                Saisir(0)
            End If
        ElseIf e.KeyCode = Keys.Delete Then
            ' Delete goes through the same confirmation as the delete button.
            CtrlAMS1_agSclick()
        End If
    End Sub

    Private Sub CtrlAMS1_agAclick() Handles CtrlAMS1.agAclick
        Saisir(0)
    End Sub

    Private Sub CtrlAMS1_agMclick() Handles CtrlAMS1.agMclick
        If dg.SelectedRows.Count > 0 Then Saisir(CInt(IDselectionne(dg)))
    End Sub

    ''' <summary>Ouvre l'écran de saisie de l'écriture (Id 0 : nouvelle) ; ce brouillard reste caché jusqu'à la fin de la saisie.</summary>
    Private Sub Saisir(ByVal Id As Integer)
        Dim d As Date = OutilsSaisie.DateParDefaut(m_typ)
        Dim frm As Form
        If m_typ = "A" Then
            Dim f As New frmSaisieActes(d, Id, -1)
            ' Both entry screens report back through agSaisieTerminee to DetailOK, the only place
            ' where this form is made visible again.
            AddHandler f.agSaisieTerminee, AddressOf DetailOK
            frm = f
        Else
            Dim f As New frmSaisieDepensesRecettes(IIf(m_typ = "D", frmSaisieDepensesRecettes.eMODE.Depenses, frmSaisieDepensesRecettes.eMODE.Recettes), d, Id, -1)
            AddHandler f.agSaisieTerminee, AddressOf DetailOK
            frm = f
        End If
        ' A new entry (Id 0) leaves m_idEC as it was; DetailOK replaces it with the last ID the
        ' screen reports.
        If Id <> 0 Then m_idEC = Id
        frm.MdiParent = MdiParent
        Visible = False
        frm.Show()
    End Sub

    ''' <summary>
    ''' A reported ID of 0 keeps the previous current entry; if the screen reports 57, the reload
    ''' selects the entry with ID 57.
    ''' </summary>
    Private Sub DetailOK(ByVal DernierIdModifie As Integer)
        Visible = True
        If DernierIdModifie <> 0 Then m_idEC = DernierIdModifie
        Afficher()
    End Sub

    Private Sub CtrlAMS1_agSclick() Handles CtrlAMS1.agSclick
        If dg.SelectedRows.Count = 0 Then Exit Sub
        ' The fields are read from the bound DataRow, not from the grid cells, so they do not
        ' depend on which columns are visible or in what order.
        Dim r As DataRow = CType(dg.SelectedRows(0).DataBoundItem, DataRowView).Row
        Dim msg As String
        ' An entry with a non-blank PNT gets its own warning (Msg000018); any other entry gets the
        ' plain confirmation that names its LIB.
        If DBnullDonneVide(r("PNT")).Trim <> "" Then
            msg = Ressources.LireChaine("Msg000018", False)
        Else
            msg = Ressources.LireChaine("Msg000006", False).Replace("%1", DBnullDonneVide(r("LIB")).Trim)
        End If
        If Confirmer("", "Titre00008", msg, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Exit Sub
        Try
            ' The delete always targets AGFBRO; in validated mode the button bar is hidden and the
            ' grid's key handler stops first, so this code is reached only for the brouillard.
            Dim cmd As New OleDb.OleDbCommand("delete from AGFBRO where ID = ?", iUtilisateur.Base)
            cmd.Parameters.AddWithValue("@ID", r("ID"))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
        ' The reload runs even after a failed delete, whose exception has already been shown, and
        ' the current entry is reset either way.
        m_idEC = 0
        Afficher()
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Close()
    End Sub

End Class
