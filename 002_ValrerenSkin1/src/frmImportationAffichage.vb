' Shows a copy of a table of entries for a named file in a grid and lets the user either confirm
' the import or leave. The constructor stores the copy and the file name, and Load then calls
' PreparerTableau. That method adds display columns, fills them row by row, binds the grid and
' sorts it by date. Leaving raises agSaisieTerminee with False, and confirming raises it with
' True; both then close the form. m_idEC remembers the selected row's ID so the row can be
' reselected after each sort.
Imports Valreren.Kernel
Public Class frmImportationAffichage
    Inherits Valreren.Skin1.modTooltipAide

    Private IsReady As Boolean = False
    ''' <summary>
    ''' Ensures the column widths are loaded only once per form instance.
    ''' </summary>
    Private GridOK As Boolean = False
    Private m_ecritures As New DataTable
    Private m_nomfichier As String = ""
    ''' <summary>
    ''' ID of the last selected row, or -1 until the user clicks or moves to a row.
    ''' </summary>
    Private m_idEC As Integer = -1

    ''' <summary>
    ''' Raised with True after the user confirms the import, or with False when the exit control is
    ''' used.
    ''' </summary>
    Public Event agSaisieTerminee(ByVal ContinuerImportation As Boolean)

    Public Sub New(ByVal NomFichier As String, ByVal TableEcritures As DataTable)
        ' Cet appel est requis par le concepteur et doit être le premier appel dans la méthode. 
        InitializeComponent()
        ' Copy keeps the added columns and values out of the caller's table.
        m_ecritures = TableEcritures.Copy
        m_nomfichier = NomFichier
    End Sub

    Private Sub frmImportationAffichage_agSaisieTerminee(ByVal ContinuerImportation As Boolean) Handles Me.agSaisieTerminee
    End Sub

    Private Sub frmImportationAffichage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
    End Sub

    Private Sub frmImportationAffichage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        OutilsGrille.SauverParametrageColonnes(dg, False, "")
    End Sub

    Private Sub frmImportationAffichage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTaille(Me, True, False)
        ' Escape goes through the exit control, so it also raises agSaisieTerminee(False).
        Me.CancelButton = CtrlExit1.btnExit
        OutilsEcran.ChangerTitre(Me, "Titre00086", "")
        ' Appended after ChangerTitre, so the file name follows the title text.
        Me.Text = Me.Text & m_nomfichier
        OutilsGrille.InitialiserDataview(dg, ToolTip1, False)
        ToolTip1.SetToolTip(dg, Valreren.Kernel.Ressources.LireChaine("TooltipStdGrid2", False))
        ' Only the designer-defined columns are shown; they bind to the table's columns by name.
        dg.AutoGenerateColumns = False
        PreparerTableau()

    End Sub

    Private Sub frmImportationAffichage_TooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        CtrlExit1.ToolTip1.Active = Etat
        btnImporter.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub frmImportationAffichage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The constants are the designer heights and positions. At a height of 217 or below the
        ' designed layout is restored, so shrinking never goes below the designed layout.
        Dim delta As Integer = Math.Max(0, Me.Height - 217)
        dg.Height = 88 + delta
        btnImporter.Top = 132 + delta
        CtrlExit1.Top = 132 + delta
        Label1.Top = 140 + delta
    End Sub

    Private Sub frmImportationAffichage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The grid keeps its own key handling; keys on other controls go to the shared handler.
        If Me.ActiveControl.Name.ToLower <> "dg" Then Valreren.Kernel.OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmImportationAffichage_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Valreren.Kernel.OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' The source table must already have DAT, TYP, MTE, MON, FLA and ID columns. It must also not
    ''' contain any of the six names added here, or Columns.Add throws a DuplicateNameException.
    ''' </summary>
    Private Sub PreparerTableau()
        m_ecritures.Columns.Add("DATTRI", GetType(DateTime))
        m_ecritures.Columns.Add("MTED", GetType(String))
        m_ecritures.Columns.Add("MOND", GetType(String))
        m_ecritures.Columns.Add("MTER", GetType(String))
        m_ecritures.Columns.Add("MONR", GetType(String))
        m_ecritures.Columns.Add("V", GetType(String))

        ' Runs before the loop, so the MTE and MON copies below take whatever values this call
        ' leaves.
        Dim cols() As Integer = New Integer() {3, 9}
        OutilsBD.ConvertirEnEuros(m_ecritures, 18, cols)
        For Each dr As DataRow In m_ecritures.Rows()
            ' A DAT value that is not a date leaves DATTRI as DBNull, and such rows come first in
            ' the ascending sort.
            If IsDate(dr.Item("DAT")) Then dr.Item("DATTRI") = dr.Item("DAT")
            ' TYP "D" fills the D pair and any other value fills the R pair. For example, TYP "D"
            ' with MTE "100" gives MTED "100" and leaves MTER empty.
            If dr("TYP") = "D" Then
                dr("MTED") = dr("MTE")
                dr("MOND") = dr("MON")
            Else
                dr("MTER") = dr("MTE")
                dr("MONR") = dr("MON")
            End If
            If dr("FLA") = "~" Then
                dr("V") = Params.iCompta.CaractereValidation
            Else
                dr("V") = ""
            End If
        Next
        dg.DataSource = m_ecritures
        ' The grid shows the table's DefaultView, so this sort orders the rows chronologically
        ' rather than as text.
        m_ecritures.DefaultView.Sort = "DATTRI"

        ' %1 becomes the row count, so 25 entries yield "25" in the label text.
        lblNbre.Text = Valreren.Kernel.Ressources.LireChaine("Lib00096", False).Replace("%1", m_ecritures.Rows.Count)

        If Not GridOK Then
            GridOK = True
            ' Nineteen widths, one for each grid column in order.
            Dim colsizes() As Integer = New Integer() {66, 116, 38, 40, 35, 37, 55, 14, 16, 55, 14, 45, 45, 23, 16, 47, 66, 100, 100}
            OutilsGrille.ChargerParametrageColonnes(dg, colsizes, "")
        End If
        OutilsGrille.AfficherColonneTriee(dg, -1, False)
        IsReady = True
    End Sub

    Private Sub dg_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dg.CellFormatting
        ' Column 17 is always green. Columns 6, 9 and 11 turn red only when they are non-empty and
        ' negative, so "-12.5" is red while an empty or null cell is skipped.
        If e.ColumnIndex = 17 Then e.CellStyle.ForeColor = Color.Green
        If e.ColumnIndex = 6 Or e.ColumnIndex = 9 Or e.ColumnIndex = 11 Then
            If OutilsConv.DBnullDonneVide(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) <> "" Then
                If OutilsConv.DBnullDonneDoubleZero(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) < 0 Then
                    e.CellStyle.ForeColor = Color.Red
                    e.CellStyle.SelectionForeColor = Color.Red
                End If
            End If
        End If
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        RaiseEvent agSaisieTerminee(False)
        Me.Close()
    End Sub

    Private Sub btnImporter_agClick() Handles btnImporter.agClick
        If OutilsEcran.Confirmer("", "Titre00085", "", "Msg000071", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' The form is hidden before the event so it is out of view while the handlers run.
            Me.Visible = False
            RaiseEvent agSaisieTerminee(True)
            Me.Close()
        End If
    End Sub

    Private Sub dg_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dg.CellMouseClick
        If e.RowIndex <> -1 Then
            ' A RowIndex of -1 is a header click, which sorts the grid, so the ID is read only
            ' from data rows.
            m_idEC = CInt(OutilsGrille.IDselectionne(dg, "ID"))
        End If
    End Sub

    Private Sub dg_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyUp
        ' Keyboard moves update the remembered ID as well.
        m_idEC = CInt(OutilsGrille.IDselectionne(dg, "ID"))
    End Sub

    Private Sub dg_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.Sorted
        OutilsGrille.AfficherColonneTriee(dg, -1, False)
        ' Reselects the remembered row after sorting; with -1, nothing is selected.
        If m_idEC > 0 Then
            OutilsGrille.SelectionnerID(dg, m_idEC, "ID")
        End If
    End Sub

    Private Sub btnImporter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImporter.Load
    End Sub

End Class
