' Shows the rows of the agflex table in a grid, with one tab per starting letter, and lets the
' user pick, delete or add a word. The constructor stores the width, the start value, the mode and
' the associated control. Load then sizes the form, fills m_dt and the tabs through ChargerListe,
' and selects the nearest row through RepositionnerListe. A choice copies the word in column 2 to
' the clipboard and raises SelectionValeur with the associated control. Grid row indexes are used
' directly as m_dt row indexes, so both must stay in the same order.
Imports Valreren.Kernel

Public Class frmLexique
    Inherits modTooltipAide


    Private m_largeur As Integer
    Private m_currentValue As String
    ''' <summary>
    ''' Start value given to the constructor; unlike m_currentValue, it is never overwritten, and it
    ''' is passed to frmAjoutLexique as its initial text.
    ''' </summary>
    Private m_texteorigine As String = ""
    Private m_currentRow As Integer = -1
    ''' <summary>
    ''' Characters typed into the grid since the last Timer1 tick; it drives the incremental search
    ''' in PositionnerListe.
    ''' </summary>
    Private m_textesaisi As String
    Private m_nomavantmodif As String = ""


    Private m_ControleAssocie As Control
    ''' <summary>
    ''' Raised with the chosen word (column 2) and the control given to the constructor.
    ''' </summary>
    Public Event SelectionValeur(ByVal valeur As String, ByVal controleAssocie As Control)
    Public Enum eMode
        ChoixDansListe = 1
        Fichier = 2
    End Enum
    Private m_mode As eMode = eMode.ChoixDansListe
    Public Property Mode() As eMode
        Get
            Return m_mode
        End Get
        Set(ByVal value As eMode)
            m_mode = value
        End Set
    End Property

    Public Sub New(ByVal largeur As Integer, ByVal currentValue As String, ByVal mode As eMode, ByVal ControleAssocie As Control)
        MyBase.New()
        InitializeComponent()
        m_largeur = largeur
        m_currentValue = currentValue
        m_mode = mode
        m_texteorigine = currentValue
        m_ControleAssocie = ControleAssocie
    End Sub

    Private Sub frmLexique_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        CtrlExit1.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub frmListe_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)

        ChangerLook(Me, True, True, True)

        Dim o As DataGridView = liste
        InitialiserDataview(o, Nothing, False)
        liste = o

        ChangerTitre(Me, "", Me.Text)

        liste.ReadOnly = False

        ' Height and top follow the main zone in iParametresUI; in ChoixDansListe mode the form is
        ' also right-aligned to that zone, with a 5-pixel overhang.
        Me.Width = m_largeur
        With iParametresUI
            Me.Height = .TailleZonePrincipale.Height + 5
            Me.Top = .FenetrePrincipale.Top + .PositionZonePrincipale.Y
            If m_mode = eMode.ChoixDansListe Then
                Me.Left = .FenetrePrincipale.Left + .PositionZonePrincipale.X + .TailleZonePrincipale.Width - m_largeur + 5
                GroupBox1.Visible = True
                GroupBox2.Visible = True
                GroupBox3.Visible = True
                CtrlExit1.Visible = False
            Else
                GroupBox1.Visible = True
                GroupBox2.Visible = True
                GroupBox3.Visible = False
                CtrlExit1.Visible = True
            End If
        End With
        ChargerListe()
        RepositionnerListe()
        If m_mode = eMode.ChoixDansListe Then
            ActiveControl = liste
            Me.CancelButton = ButtonAnnuler
            Me.AcceptButton = ButtonOK
        Else
            ActiveControl = liste
            Me.CancelButton = CtrlExit1.btnExit
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Selectionner()
    End Sub

    Private Sub frmListe_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' Deltas are taken from a 450 x 237 base layout; for example, a 500 x 300 form gives
        ' deltas of 50 and 63, so the buttons move to top 219 and the tab control becomes 480 x
        ' 178.
        Dim deltaWidth As Integer = Me.Width - 450
        Dim deltaHeight As Integer = Me.Height - 237
        GroupBox1.Top = 156 + deltaHeight
        GroupBox2.Top = 156 + deltaHeight
        GroupBox3.Top = 156 + deltaHeight
        CtrlExit1.Top = 156 + deltaHeight
        If m_mode = eMode.ChoixDansListe Then
            GroupBox1.Left = 12
            GroupBox2.Left = 105
            GroupBox3.Left = 268
        Else
            GroupBox1.Left = 120
            GroupBox2.Left = 213
            CtrlExit1.Left = 376
        End If
        TabControl1.Width = 430 + deltaWidth
        TabControl1.Height = 115 + deltaHeight
        ' With no tab pages, there is no page to size the grid from, so it keeps its size.
        If TabControl1.TabPages.Count = 0 Then Exit Sub
        liste.Top = CType(TabControl1.Top + TabControl1.TabPages(0).Top + 5, Integer)
        liste.Left = CType(TabControl1.Left + TabControl1.TabPages(0).Left + 5, Integer)
        liste.Width = CType(TabControl1.TabPages(0).Width - 10, Integer)
        liste.Height = CType(TabControl1.TabPages(0).Height - 10, Integer)
        ' Column 1 is kept narrow, and column 2 takes the rest of the width minus a 20-pixel
        ' margin.
        liste.Columns(1).Width = 10
        liste.Columns(2).Width = CType(liste.Width - liste.Columns(1).Width - 20, Integer)
    End Sub

    Private m_da As OleDb.OleDbDataAdapter
    Private m_dt As New DataTable
    Private Sub ChargerListe()
        ' The empty SUPPRIME column is added to every row; the delete code reads the id from grid
        ' column 0.
        Dim msql As String = "SELECT *, '' as SUPPRIME FROM agflex order by mot;"
        m_da = New OleDb.OleDbDataAdapter(msql, iUtilisateur.Base)
        m_dt = New DataTable
        m_da.Fill(m_dt)

        ' Only deletion is allowed through the view, so removing a grid row in SupprimerLigne also
        ' removes it from m_dt.
        m_dt.DefaultView.AllowDelete = True
        m_dt.DefaultView.AllowEdit = False
        m_dt.DefaultView.AllowNew = False

        liste.DataSource = m_dt


        TabControl1.TabPages.Clear()
        Dim monpage As TabPage
        Dim laLettre As String = ""
        ' A new tab is added each time the uppercased first character of column 2 differs from the
        ' previous row's, so a letter that comes back after a different one gets a second tab.
        For Each dr As DataRow In m_dt.Rows
            If laLettre <> UCase(Strings.Left(dr.Item(2), 1)) Then
                laLettre = UCase(Strings.Left(dr.Item(2), 1))
                monpage = New TabPage(laLettre)
                TabControl1.TabPages.Add(monpage)
            End If
        Next
        If TabControl1.TabPages.Count > 0 Then
            ' Tabs share the width evenly; for example, a width of 480 with 15 pages gives tabs 31
            ' pixels wide.
            TabControl1.ItemSize = New Size((TabControl1.Width - 15) / TabControl1.TabPages.Count, TabControl1.ItemSize.Height)
            ButtonOK.Enabled = True
        Else
            ButtonSupprimer.Enabled = False
            ButtonOK.Enabled = False
        End If
    End Sub

    Private Sub Selectionner()
        Dim ligne As Integer = -1
        If liste.SelectedRows.Count <> 0 Then ligne = liste.SelectedRows(0).Index
        If ligne > -1 Then
            ' The form closes whether or not a row was selected; with no selection nothing is
            ' copied and no event is raised.
            Clipboard.SetText(m_dt.Rows(ligne).Item(2))
            RaiseEvent SelectionValeur(m_dt.Rows(ligne).Item(2), m_ControleAssocie)
        End If
        Me.Close()
    End Sub

    Private Sub RepositionnerListe()
        If m_dt.Rows.Count <= 0 Then Exit Sub
        Dim iLigne As Integer
        Dim iLigneDepart As Integer = -1
        Dim monpage As TabPage

        ' Picks the first row whose prefix, of the same length as m_currentValue, sorts at or
        ' after it, ignoring case; an exact match overrides that choice and ends the loop. With
        ' "ba" and rows abc, bac, bz, row 1 is chosen; with "bz", row 2 is chosen.
        For iLigne = 0 To m_dt.Rows.Count - 1
            If String.Compare(Strings.Left(m_dt.Rows(iLigne).Item(2), Len(m_currentValue)).ToUpper, m_currentValue.ToUpper, StringComparison.CurrentCulture) >= 0 Then
                If iLigneDepart = -1 Then iLigneDepart = iLigne
            End If
            If CType(m_dt.Rows(iLigne).Item(2), String).ToUpper = m_currentValue.ToUpper Then
                iLigneDepart = iLigne
                Exit For
            End If
        Next
        ' If every row sorts before the value, the last row is selected.
        If iLigneDepart = -1 Then
            iLigneDepart = m_dt.Rows.Count - 1
        End If
        Try
            SelectionnerLigne(iLigneDepart)
        Catch ex As Exception
        End Try

        ' Opens the tab whose text equals the uppercased first letter of the value; for an empty
        ' value no tab matches.
        For iLigne = 0 To TabControl1.TabPages.Count - 1
            monpage = TabControl1.TabPages.Item(iLigne)
            If monpage.Text = UCase(Strings.Left(m_currentValue, 1)) Then
                TabControl1.SelectTab(iLigne)
                Exit For
            End If
        Next

    End Sub

    Private Sub frmListe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys typed outside the grid are passed to the inherited handling, so that typing in the
        ' grid stays a search.
        If ActiveControl.Name.ToLower <> "liste" Then TraiterKeyDown(sender, e)
    End Sub
    Private Sub Liste_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles liste.KeyDown
        Timer1.Enabled = False
        ' The timer is stopped while the key is handled, so the typed buffer is not cleared
        ' midway.
        If e.Control And e.KeyCode = Keys.Enter Then
            If liste.SelectedRows.Count <> 0 Then
                liste.Rows(liste.SelectedRows(0).Index).Selected = True
                Dim rect As Rectangle
                rect = liste.GetRowDisplayRectangle(liste.SelectedRows(0).Index, False)
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If liste.SelectedRows.Count <> 0 Then
                Dim i As Integer = liste.SelectedRows(0).Index
                ' Enter raises the event and closes in ChoixDansListe mode; unlike ButtonOK, it
                ' does not copy to the clipboard.
                If m_mode = eMode.ChoixDansListe Then
                    RaiseEvent SelectionValeur(m_dt.Rows(i).Item(2), m_ControleAssocie)
                    Me.Close()
                Else
                    ActiveControl = liste
                End If
            End If
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Clears the search buffer once no key has arrived for a full timer interval.
        m_textesaisi = ""
    End Sub

    Private Sub frmListe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub
    Private Sub PositionnerListe()
        Dim i As Integer
        Dim elt As String
        Try
            elt = m_textesaisi
            If Len(elt) > 0 Then
                ' Selects the first row whose uppercased column 2 starts with the uppercased
                ' buffer; if no row matches, the selection is left unchanged.
                For i = 0 To m_dt.Rows.Count - 1
                    Dim laChaine As String
                    laChaine = UCase(m_dt.Rows(i).Item(2))
                    If Strings.Left(laChaine, Len(elt)) = UCase(elt) Then
                        SelectionnerLigne(i)
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            Stop
        End Try
    End Sub

    Private Sub Liste_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles liste.KeyPress
        Timer1.Enabled = False
        ' Turning the timer off and on restarts its interval, so keys pressed faster than the
        ' interval build up one search prefix.
        m_textesaisi = m_textesaisi & e.KeyChar
        PositionnerListe()
        Timer1.Enabled = True
    End Sub

    Private Sub SelectionnerLigne(ByVal ligne As Integer)
        ' Making the column 2 cell current moves the grid to that row, which is how every search
        ' and tab click shows its result.
        Dim cell As DataGridViewCell = liste.Item(2, ligne)
        liste.CurrentCell = cell
        ActiveControl = liste
    End Sub

    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' Selects the first row whose first character matches the tab letter, ignoring case.
        Dim lettre As String = TabControl1.SelectedTab.Text
        lettre = Strings.Left(lettre, 1)
        Dim i As Integer = 0
        For i = 0 To m_dt.Rows.Count - 1
            If lettre.ToLower = Strings.Left(m_dt.Rows(i).Item(2), 1).ToLower Then
                SelectionnerLigne(i)
                Exit For
            End If
        Next
    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        ' Text left in TextBox1 is used as a one-off search prefix, then the box is cleared.
        If TextBox1.Text.Trim = "" Then Exit Sub
        Timer1.Enabled = False
        m_textesaisi = TextBox1.Text
        PositionnerListe()

        TextBox1.Text = ""
        Timer1.Enabled = True
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        ' In Fichier mode this is the way out: it copies the selected word but raises no event.
        If liste.SelectedRows.Count > 0 Then
            Dim iRow As Integer = liste.SelectedRows(0).Index
            Clipboard.SetText(m_dt.Rows(iRow).Item(2))
        End If
        Me.Close()
    End Sub

    Private Sub ButtonSupprimer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSupprimer.Click
        If liste.SelectedRows.Count > 0 Then
            Dim iRow As Integer = liste.SelectedRows(0).Index
            Dim msg As String = Ressources.LireChaine("Msg000090", False)
            ' %MC in the message is replaced by the word being deleted.
            msg = msg.Replace("%MC", liste.SelectedRows(0).Cells(2).Value)
            If Confirmer("", "Titre00008", msg, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Me.SupprimerLigne(iRow)
                ' After the list is reloaded, the same index is selected again, which is the row
                ' after the deleted one; if the deleted row was last, the first row is selected.
                ChargerListe()
                If iRow < liste.Rows.Count Then
                    SelectionnerLigne(iRow)
                Else
                    If liste.Rows.Count > 0 Then
                        SelectionnerLigne(0)
                    End If
                End If
            Else
                ' On refusal, a default style is set on cell 0, undoing the black marker set in
                ' liste_CellMouseDown.
                Dim sty As New DataGridViewCellStyle
                liste.Rows(iRow).Cells(0).Style = sty
                System.Windows.Forms.Application.DoEvents()
            End If
        End If
    End Sub

    Private Sub SupprimerLigne(ByVal ind As Integer)
        Dim i As Integer
        ' The id must be read from column 0 before RemoveAt, because the row no longer exists
        ' after it.
        i = liste.Rows(ind).Cells(0).Value

        liste.Rows.RemoveAt(ind)
        Try
            ' The database row is deleted by id; a failure is shown to the user, and the caller
            ' reloads the list anyway.
            Dim cmd As New OleDb.OleDbCommand("delete from agflex where id = " & i, iUtilisateur.Base)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    Private Sub ButtonNouveau_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonNouveau.Click
        Dim fr As New frmAjoutLexique(m_texteorigine)
        ' MCAjoute runs only if the add dialog raises agMotCleAjoute before it closes.
        AddHandler fr.agMotCleAjoute, AddressOf MCAjoute
        fr.ShowDialog()
        fr.Dispose()
    End Sub
    Private Sub MCAjoute(ByVal nom As String)
        ChargerListe()
        ' The new word becomes the search value, so RepositionnerListe selects it in the reloaded
        ' list.
        m_currentValue = nom
        RepositionnerListe()

    End Sub

    Private Sub liste_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles liste.CellMouseDown
        If liste.SelectedRows.Count = 0 Then
            ButtonSupprimer.Enabled = False
        Else
            ButtonSupprimer.Enabled = True
        End If
        ' A click in column 0 paints the cell black, including its selection colors, as a delete
        ' marker, selects the row and starts the delete confirmation.
        If e.ColumnIndex = 0 Then
            Dim sty As New DataGridViewCellStyle
            sty.BackColor = Color.Black
            sty.ForeColor = sty.BackColor
            sty.SelectionBackColor = sty.BackColor
            sty.SelectionForeColor = sty.ForeColor
            liste.Rows(e.RowIndex).Cells(0).Style = sty
            System.Windows.Forms.Application.DoEvents()
            liste.Rows(e.RowIndex).Selected = True
            ButtonSupprimer_Click(Me, New EventArgs)
        End If
    End Sub

    Private Sub liste_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles liste.DoubleClick
        ' A double click chooses a row only in ChoixDansListe mode.
        If m_mode = eMode.ChoixDansListe Then
            Selectionner()
        End If
    End Sub

End Class
