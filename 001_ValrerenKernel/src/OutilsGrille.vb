Imports System.Windows.Forms
Imports System.Windows.Forms.DataGridView
Imports System.Drawing

''' <summary>
''' Shared grid helpers. The saved sort below is one module-wide slot, so every grid in the program
''' shares it.
''' </summary>
Public Module OutilsGrille

    ''' <summary>
    ''' -1 means no sort is saved; RestaurerTri does nothing until SauverTri records a column.
    ''' </summary>
    Private m_colonnetri_DataGridView As Integer = -1
    Private m_ordretri_DataGridView As Windows.Forms.SortOrder = Windows.Forms.SortOrder.None

    ' Police partagée des en-têtes triés
    Private ReadOnly m_policeTri As New System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 8, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)

    ' Sélectionner toutes les lignes
    ' --------------------------------------------------------------------
    Public Sub SelectionnerTout(dg As DataGridView)
        For i = 0 To dg.Rows.Count - 1
            dg.Rows(i).Selected = True
        Next
    End Sub

    ' Garder une seule ligne sélectionnée
    ' --------------------------------------------------------------------
    Public Sub GarderUneSeuleLigneSelectionnee(dg As DataGridView)
        ' The first selected row in row order is kept, whichever row is current, and every later
        ' selected row is cleared.
        Dim flagTrouve As Boolean = False
        For i As Integer = 0 To dg.Rows.Count - 1
            If dg.Rows(i).Selected Then
                If Not flagTrouve Then
                    flagTrouve = True
                Else
                    dg.Rows(i).Selected = False
                End If
            End If
        Next
    End Sub

    ' Lire l'ID de la ligne sélectionnée
    ' --------------------------------------------------------------------
    <Runtime.CompilerServices.Extension()>
    Public Function IDselectionne(dg As DataGridView, Optional ColumnId As String = "ID") As Long

        ' With no selected row, or with no column bound to ColumnId, the function returns 0, the
        ' default for Long.
        If dg.SelectedRows.Count > 0 Then

            ' Trouver la colonne qui contient l'ID
            Dim colid As Integer = -1
            For i As Integer = 0 To dg.Columns.Count - 1
                ' The match is on DataPropertyName, the bound field, not on the column's Name or
                ' header.
                If dg.Columns(i).DataPropertyName = ColumnId Then
                    colid = i
                    Exit For
                End If
            Next
            If colid < 0 Then Exit Function

            ' Trouver l'ID de la ligne sélectionnée
            For i As Integer = 0 To dg.Rows.Count - 1
                ' This takes the first selected row in row order, which need not be the current
                ' row.
                If dg.Rows(i).Selected Then
                    IDselectionne = dg.Rows(i).Cells(colid).Value
                    Exit For
                End If
            Next
        End If

    End Function

    ' Sélectionne la ligne ayant l'ID donné 
    ' --------------------------------------------------------------------
    <Runtime.CompilerServices.Extension()>
    Public Sub SelectionnerID(dg As DataGridView, Id As Long, Optional ColumnId As String = "ID")

        ' Trouver la colonne qui contient l'ID
        Dim colid As Integer = -1
        For i As Integer = 0 To dg.Columns.Count - 1
            If dg.Columns(i).DataPropertyName = ColumnId Then
                colid = i
                Exit For
            End If
        Next
        ' If no column is bound to ColumnId, the selection is left unchanged.
        If colid < 0 Then Exit Sub

        ' Trouver l'ID de la ligne sélectionnée
        For i As Integer = 0 To dg.Rows.Count - 1
            ' DBNull cells are skipped so that CLng is never called on them.
            If Not IsDBNull(dg.Rows(i).Cells(colid).Value) Then
                If CLng(dg.Rows(i).Cells(colid).Value) = Id Then
                    ' Earlier selections are not cleared, and every row holding the ID is
                    ' selected. The current cell ends on the first visible column of the last match.
                    dg.Rows(i).Selected = True
                    Dim colVisible As DataGridViewColumn = dg.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
                    If colVisible IsNot Nothing Then dg.CurrentCell = dg.Rows(i).Cells(colVisible.Index)
                End If
            End If
        Next

    End Sub

    ' Initialiser le comportement des dataview grille
    ' --------------------------------------------------------------------
    <Runtime.CompilerServices.Extension()>
    Public Sub InitialiserDataview(ByRef dtg As DataGridView, Optional ByRef tt As ToolTip = Nothing, Optional ByVal AutoriserModifs As Boolean = False)

        ' Définir le texte du tooltip
        If Not IsNothing(tt) Then
            tt.SetToolTip(dtg, Ressources.LireChaine("TooltipStdGrid", False))
        End If

        ' Modifier le comportement par défaut des grilles
        If Not AutoriserModifs Then
            ' This only applies when edits are not allowed: the grid is read-only, and clicks
            ' select whole rows.
            dtg.AllowUserToAddRows = False
            dtg.AllowUserToDeleteRows = False
            dtg.AllowUserToResizeRows = False
            dtg.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            dtg.ReadOnly = True
            dtg.RowHeadersVisible = False
            dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dtg.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        End If

        ' Hauteur par défaut des grilles
        If LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "DEFHAUTEURGRILLE", TypeParametre.Valeur) = 0 Then
        Else
            ' A stored value of 0 keeps the grid's own row height. RowTemplate only affects rows
            ' created afterwards, so call this before the data is bound.
            dtg.RowTemplate.Height = LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "DEFHAUTEURGRILLE", TypeParametre.Valeur)
        End If

        ' Modifiable : Grilles
        dtg.AllowUserToOrderColumns = True
        ' Column reorder and resize stay enabled even when edits are not allowed, so the widths
        ' and order saved by SauverParametrageColonnes can change.
        dtg.AllowUserToResizeColumns = True

        ' Modifiable : ToolTips
        dtg.ShowCellToolTips = iEcran.ToolTipsGrilles

        ' Modifiable : Sélection dans la ligne
        dtg.RowTemplate.DefaultCellStyle.SelectionBackColor = Color.FromArgb(224, 224, 224)
        ' The handlers below are added without first being removed, so calling this twice on one
        ' grid runs each one twice. dtg.Parent must already be set.
        dtg.RowTemplate.DefaultCellStyle.SelectionForeColor = Color.Black

        ' Si un click BP sur la grille : afficher le recherche par grille
        AddHandler dtg.ColumnHeaderMouseClick, AddressOf SearchForm_CellMouseClick

        ' Si le parent grille se détruit : détruire le recherche par grille
        AddHandler dtg.Disposed, AddressOf SearchForm_Disposed

        ' Si le parent Visible = false : détruire le recherche par grille
        AddHandler dtg.Parent.VisibleChanged, AddressOf SearchForm_VisibleChanged

    End Sub

    ' Si la visibilité du parent contenant la grille a changé
    ' --------------------------------------------------------------------------------
    Private Sub SearchForm_VisibleChanged(sender As Object, e As EventArgs)
        ' Visible is read late-bound on sender, and any error is ignored.
        Try
            ' Only one search form exists, so it goes whichever grid it was serving: under Mono a
            ' form shown over a screen that is then closed no longer shows again.
            If sender.Visible = False Then SearchForm_Disposed(sender, e)
        Catch ex As Exception
        End Try

    End Sub

    ' Si clic BP sur la grille : afficher le recherche par grille
    ' --------------------------------------------------------------------------------
    Private Sub SearchForm_CellMouseClick(sender As Object, e As Windows.Forms.DataGridViewCellMouseEventArgs)

        Dim g As DataGridView = sender
        ' A right-click on a column header only, since header cells have RowIndex -1.
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex = -1 Then
            ' An empty grid gets no search form.
            If g.Rows.Count > 0 Then
                ' One search form is created once, then pointed at whichever grid was clicked.
                If iSysteme.SearchForm Is Nothing Then iSysteme.SearchForm = New Valreren.Kernel.frmRechercheGrille(g, 0)
                iSysteme.SearchForm.Grille = g
                iSysteme.SearchForm.Colonne = e.ColumnIndex
                ' The form is hidden first, then shown again with this grid's parent as owner.
                iSysteme.SearchForm.Hide()
                iSysteme.SearchForm.Show(g.Parent)
            Else
            End If
        End If

    End Sub

    ' A destruction de la grille : détruire le recherche par grille
    ' --------------------------------------------------------------------------------
    Private Sub SearchForm_Disposed(sender As Object, e As EventArgs)
        ' The shared form goes with the grid (its owner is the closed screen); the next header
        ' right-click creates it again.
        If iSysteme.SearchForm IsNot Nothing Then
            Try
                iSysteme.SearchForm.Dispose()
            Catch ex As Exception
            End Try
            iSysteme.SearchForm = Nothing
        End If
    End Sub

    ' Définir la largeur des colonnes. Le paramètre est un tableau d'integer. Chaque valeur donne la longueur de la colonne correspondante.
    ' --------------------------------------------------------------------------------------------------------------------------------------
    Public Sub DefinirLargeurColonnes(dtg As DataGridView, largeurColonnes As Integer())
        Try
            Dim i As Integer
            For i = 0 To dtg.Columns.Count - 1
                ' Extra widths are ignored, and columns with no entry keep their width. A width
                ' the column refuses stops the loop and is reported as Err00008.
                If i < largeurColonnes.Length Then dtg.Columns(i).Width = largeurColonnes(i)
            Next
        Catch ex As Exception
            AfficherException(ex, "Err00008", "")
        End Try
    End Sub

    ' Charger le paramétrage de largeur de colonnes
    ' --------------------------------------------------------------------------------------------------------------------------------------
    <Runtime.CompilerServices.Extension()>
    Public Sub ChargerParametrageColonnes(dtg As DataGridView, Optional largeurColonnes As Integer() = Nothing, Optional section As String = "")
        ' Every error here is ignored, so a bad stored value leaves the defaults in place.
        Try
            ' largeurColonnes est passé en paramètre : contient la largeur des colonnes par défaut
            If largeurColonnes IsNot Nothing Then DefinirLargeurColonnes(dtg, largeurColonnes)

            ' section contient obligatoirement le nom de l'écran, mais permet de différencier plusieurs grilles sur le même écran

            Dim larg() As String
            Dim ordre() As String
            Dim i As Integer
            Dim casewidth As String
            Dim caseorder As String

            ' These key names must match those built in SauverParametrageColonnes and
            ' EffacerParametrageColonnes. For example, a parent named frmX gives "frmX_ColWidth".
            If section = "" Then
                casewidth = dtg.Parent.Name & "_ColWidth"
                caseorder = dtg.Parent.Name & "_DisplayIndex"
            Else
                casewidth = section & "_ColWidth"
                caseorder = section & "_DisplayIndex"
            End If

            ' Both lists are read as text, in the same form in which SauverParametrageColonnes
            ' writes them.
            Dim plarg As String = LireParametre(iUtilisateur.Base, "agfsys6", "ECR", casewidth, TypeParametre.Texte)
            Dim pord As String = LireParametre(iUtilisateur.Base, "agfsys6", "ECR", caseorder, TypeParametre.Texte)

            ' Largeurs définies
            If plarg <> "" Then
                ' Il y a un parametrage correct et complet de largeur de colonne
                larg = plarg.Split(",")
                ' Entry i goes to Columns(i). The saved string ends with a comma, so Split gives
                ' one extra empty entry, and it is never read. If the list is shorter than the
                ' column count, an error stops the loading.
                For i = 0 To dtg.Columns.Count - 1
                    dtg.Columns(i).Width = larg(i)
                Next
            End If

            ' Ordre des colonnes
            If pord <> "" Then
                ' Il y a un parametrage correct et complet d'ordre de colonnes
                ordre = pord.Split(",")
                ' The stored entries are display positions, given in column-index order.
                For i = 0 To dtg.Columns.Count - 1
                    dtg.Columns(i).DisplayIndex = ordre(i)
                Next
            End If

        Catch ex As Exception
        End Try
    End Sub

    ' Effacer TOUS les paramétrages de largeur de colonnes
    ' --------------------------------------------------------------------------------------------------------------------------------------
    Public Sub EffacerTousParametragesColonnes()

        ' Effacer la largeur de colonnes
        EffacerParametre(iUtilisateur.Base, "agfsys6", "ECR", "%_ColWidth")
        ' Both suffixes must stay the same as the ones used to build keys in
        ' ChargerParametrageColonnes.
        EffacerParametre(iUtilisateur.Base, "agfsys6", "ECR", "%_DisplayIndex")
    End Sub

    ' Effacer le paramétrage de largeur de colonnes
    ' --------------------------------------------------------------------------------------------------------------------------------------
    Public Sub EffacerParametrageColonnes(dtg As DataGridView, Optional section As String = "")

        Dim casewidth = ""
        Dim caseorder = ""
        ' The same key rule applies as when loading and saving, so the right entries are erased.
        If section = "" Then
            casewidth = dtg.Parent.Name & "_ColWidth"
            caseorder = dtg.Parent.Name & "_DisplayIndex"
        Else
            casewidth = section & "_ColWidth"
            caseorder = section & "_DisplayIndex"
        End If

        ' Effacer la largeur de colonnes
        EffacerParametre(iUtilisateur.Base, "agfsys6", "ECR", casewidth)
        EffacerParametre(iUtilisateur.Base, "agfsys6", "ECR", caseorder)

    End Sub

    ' Devrai-ton sauver le paramétrage de largeur de colonnes ?
    ' (s'appelle lors d'un événement Utilisateur : initialisation écran ou fermeture écran)
    ' --------------------------------------------------------------------------------------------------------------------------------------
    <Runtime.CompilerServices.Extension()>
    Public Sub SauverParametrageColonnes(dtg As DataGridView, Optional ForcerSauvegarde As Boolean = False, Optional section As String = "")

        ' Nothing is written unless the user option is on or the caller forces the save.
        If iEcran.SauverLargeurColonnes Or ForcerSauvegarde Then

            Dim larg As String = ""
            Dim ordre As String = ""

            Dim casewidth = ""
            Dim caseorder = ""
            If section = "" Then
                casewidth = dtg.Parent.Name & "_ColWidth"
                caseorder = dtg.Parent.Name & "_DisplayIndex"
            Else
                casewidth = section & "_ColWidth"
                caseorder = section & "_DisplayIndex"
            End If

            ' Columns are walked in index order, not display order, so entry i belongs to
            ' Columns(i) on load. For example, widths 80 and 120 at display positions 1 and 0 give
            ' "80,120," and "1,0,".
            For Each c As DataGridViewColumn In dtg.Columns
                larg = larg & c.Width.ToString
                larg = larg & ","
                ordre = ordre & c.DisplayIndex.ToString
                ordre = ordre & ","
            Next

            ' Stored as text, and read back with TypeParametre.Texte.
            SauverParametre(iUtilisateur.Base, "agfsys6", "ECR", casewidth, Integer.MinValue, Double.MinValue, Nothing, larg, Nothing)
            SauverParametre(iUtilisateur.Base, "agfsys6", "ECR", caseorder, Integer.MinValue, Double.MinValue, Nothing, ordre, Nothing)

        End If

    End Sub

    ' Faire apparaître / disparaître la flèche de tri sur une colonne
    ' --------------------------------------------------------------------
    <Runtime.CompilerServices.Extension()>
    Public Sub AfficherColonneTriee(dg As System.Windows.Forms.DataGridView, Optional ForcerColonneNo As Integer = -1, Optional EffacerTout As Boolean = False)

        ' An explicit column index takes priority over SortedColumn, and EffacerTout is ignored in
        ' this branch.
        If ForcerColonneNo >= 0 Then

            For i = 0 To dg.Columns.Count - 1
                If i = ForcerColonneNo Then
                    dg.Columns(i).HeaderCell.Style.Font = m_policeTri
                Else
                    ' Nothing makes the header fall back to the grid's inherited header font.
                    dg.Columns(i).HeaderCell.Style.Font = Nothing
                End If
            Next

        Else

            For Each c As DataGridViewColumn In dg.Columns
                If c Is dg.SortedColumn And Not EffacerTout Then
                    c.HeaderCell.Style.Font = m_policeTri
                Else
                    c.HeaderCell.Style.Font = Nothing
                End If
            Next

        End If

    End Sub

    ' Sauver la colonne de tri
    ' --------------------------------------------------------------------
    Public Sub SauverTri(dg As DataGridView)
        Try
            ' Only one sort is kept for every grid, so saving one grid overwrites the sort saved
            ' for another.
            If dg.SortedColumn Is Nothing Then
                ' The order is left as it was. That does no harm, because RestaurerTri checks the
                ' column first.
                m_colonnetri_DataGridView = -1
            Else
                m_colonnetri_DataGridView = dg.SortedColumn.Index
                m_ordretri_DataGridView = dg.SortOrder
            End If
        Catch ex As Exception
            m_colonnetri_DataGridView = -1
        End Try
    End Sub

    ' Restaurer la colonne de tri
    ' --------------------------------------------------------------------
    Public Sub RestaurerTri(dg As DataGridView)
        Try
            ' The saved index is applied to whatever grid is passed in. An index out of range, or
            ' a source that cannot be sorted, ends in the empty Catch.
            If m_colonnetri_DataGridView >= 0 Then
                ' Any order other than Ascending sorts descending.
                dg.Sort(dg.Columns(m_colonnetri_DataGridView), IIf(m_ordretri_DataGridView = Windows.Forms.SortOrder.Ascending, System.ComponentModel.ListSortDirection.Ascending, System.ComponentModel.ListSortDirection.Descending))
            End If
        Catch ex As Exception
        End Try
    End Sub

End Module
