''' <summary>
''' The search runs top to bottom in one column and resumes after the last match; the matched cell
''' is underlined and scrolled to the top.
''' </summary>
Public Class frmRechercheGrille

#Region "Interface"
#Region "Nouveaux membres"

    ''' <summary>
    ''' m_row is the last matched row, -1 before any match, so the next Suivant starts at row 0.
    ''' </summary>
    Private m_dg As DataGridView
    Private m_col As Integer
    Private m_row As Integer
    Private m_index As Integer
    ''' <summary>
    ''' Cell currently underlined; -1 means none, and EnleverGras then leaves the grid alone.
    ''' </summary>
    Private m_oldcol As Integer = -1
    Private m_oldrow As Integer = -1

    ''' <summary>
    ''' Obtient ou définit 
    ''' La colonne dans laquelle la recherche se fait.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Colonne() As Integer
        Get
            Return m_col
        End Get
        Set(ByVal Value As Integer)
            m_col = Value

            ' Réinitialiser la recherche
            ReinitialiserRecherche()

            ' Définir le titre selon le nom de la colonne
            DefinirTitre()

            ' Focus sur la zone de texte
            Me.ActiveControl = cbRecherche

        End Set
    End Property

    ''' <summary>
    ''' Obtient ou définit 
    ''' La grille de données dans laquelle la recherche se fait.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Grille() As DataGridView
        Get
            Return m_dg
        End Get
        Set(ByVal Value As DataGridView)
            ' m_dg must be set before Colonne, since that resets scrolling and reads the column
            ' header.
            EnleverGras()
            m_dg = Value

            ' recommence de la première colonne
            Colonne = 0

            ' enlever le gras s'il y en
            EnleverGras()

        End Set
    End Property
#End Region

#Region "Nouvelles méthodes"

    Public Sub New(ByVal grid As DataGridView, ByVal col As Integer)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajouter une initialisation quelconque après l'appel InitializeComponent()
        Me.Grille = grid
        ' Grille already reset to column 0, so this second assignment sets the real column and its
        ' title.
        Me.Colonne = col

    End Sub

    Private Sub DefinirTitre()

        ' "%COL" in the resource text is replaced by the column header; the first row's value
        ' decides the label for the whole column.
        Me.Text = Ressources.LireChaine("Titre00145", False).Replace("%COL", m_dg.Columns(m_col).HeaderText)
        ' les textes de radio boutton on oublie pas d'enregistrer les fichiers ressources dans Ressources -> Resfrench.resx
        '---------- Début des champs ressources ----------
        ' no   , Quartier Libre                           , Fonction
        ' Lib00142, rbDebutChamp                            , g=Texte du bouton
        ' Lib00143, rbDebutChamp                            , g=Texte du bouton
        '---------- Fin des champs ressources ------------
        If TypeOf m_dg.Item(m_col, 0).Value Is Double Then
            Me.rbDebutChamp.Text = Ressources.LireChaine("Lib00143", False)
        Else
            Me.rbDebutChamp.Text = Ressources.LireChaine("Lib00142", False)
        End If

    End Sub

#End Region

#End Region

    Private Sub frmRechercheGrille_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Boutons par defaut
        Me.CancelButton = Me.btnAnnuler
        Me.AcceptButton = Me.btnSuivant
    End Sub

#Region "Gestion des Boutons"

    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnnuler.Click

        ' Hidden, not closed, so the typed history and position are kept for the next use.
        Me.Hide()

    End Sub

    Private Sub btnSuivant_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSuivant.Click

        ' Boutons par defaut
        Me.AcceptButton = Me.btnSuivant

        ' Ajouter la recherche dans la liste
        AjouterRecherche()

        ' Ancienne ligne
        Dim oldrow As Integer = m_row

        ' Faire la recherche
        Dim Champ, texte As String
        ' Starts after the last match, so the same row is never found twice in a row.
        For iLigne As Integer = m_row + 1 To m_dg.Rows.Count - 1
            If rbDebutChamp.Checked And TypeOf m_dg.Item(m_col, iLigne).Value Is Double Then
                ' Both sides formatted with two decimals and the same length, so this is an
                ' equality test: 12.499 and 12.5 both give "12.50".
                Champ = Format(m_dg.Item(m_col, iLigne).Value, "0.00")
                texte = Format(Val(cbRecherche.Text.Replace(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, ".")), "0.00")
            ElseIf rbDansChamp.Checked And TypeOf m_dg.Item(m_col, iLigne).Value Is Double Then
                Champ = Format(m_dg.Item(m_col, iLigne).Value, "0.00")
                ' The typed text is looked for inside the two-decimal form of the cell, so "2"
                ' finds 12.50.
                texte = OutilsConv.TraiterSeparateurDecimal(cbRecherche.Text.ToUpper)
            Else
                ' Both sides upper-cased, so text search ignores case.
                Champ = Convert.ToString(m_dg.Item(m_col, iLigne).Value).ToUpper
                texte = cbRecherche.Text.ToUpper
            End If
            If (rbDebutChamp.Checked And Microsoft.VisualBasic.Left(Champ, Len(texte)) = texte) Then
                ' Cela correspond
                ' Mettre en gras, Positionner la ligne puis sortir
                m_row = iLigne
                MettreEnGras()
                Exit Sub
            ElseIf (rbDansChamp.Checked And InStr(Champ, texte) > 0) Then
                ' Cela correspond
                ' Mettre en gras, Positionner la ligne puis sortir
                m_row = iLigne
                MettreEnGras()
                Exit Sub
            End If
        Next

        ' Si on arrive ici, c'est que l'on a rien trouvé
        OutilsEcran.MessageInformation("", "Msg000096", Me.Text, "")
        ' m_row keeps the last match, so another click resumes from there.
        m_row = oldrow
    End Sub

    Private Sub btnPrecedent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrecedent.Click

        ' Boutons par defaut
        Me.AcceptButton = Me.btnPrecedent

        ' Ajouter la recherche dans la liste
        AjouterRecherche()

        ' Ancienne ligne
        Dim oldrow As Integer = m_row

        ' Faire la recherche
        Dim Champ, texte As String
        ' With m_row at 0 or -1 nothing lies above, so the not-found message shows directly.
        If m_row > 0 Then
            For iLigne As Integer = m_row - 1 To 0 Step -1
                If rbDebutChamp.Checked And TypeOf m_dg.Item(m_col, iLigne).Value Is Double Then
                    Champ = Format(m_dg.Item(m_col, iLigne).Value, "0.00")
                    texte = Format(Val(cbRecherche.Text.Replace(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, ".")), "0.00")
                ElseIf rbDansChamp.Checked And TypeOf m_dg.Item(m_col, iLigne).Value Is Double Then
                    Champ = Format(m_dg.Item(m_col, iLigne).Value, "0.00")
                    texte = OutilsConv.TraiterSeparateurDecimal(cbRecherche.Text.ToUpper)
                Else
                    Champ = Convert.ToString(m_dg.Item(m_col, iLigne).Value).ToUpper
                    texte = cbRecherche.Text.ToUpper
                End If
                If (rbDebutChamp.Checked And Microsoft.VisualBasic.Left(Champ, Len(texte)) = texte) Then
                    ' Cela correspond
                    ' Mettre en gras, Positionner la ligne puis sortir
                    m_row = iLigne
                    MettreEnGras()
                    Exit Sub
                ElseIf (rbDansChamp.Checked And InStr(Champ, texte) > 0) Then
                    ' Cela correspond
                    ' Mettre en gras, Positionner la ligne puis sortir
                    m_row = iLigne
                    MettreEnGras()
                    Exit Sub
                End If
            Next
        End If

        ' Si on arrive ici, c'est que l'on a rien trouvé
        OutilsEcran.MessageInformation("", "Msg000097", Me.Text, "")
        m_row = oldrow
    End Sub

#End Region

#Region "Méthodes d'Actions"

    Private Sub AjouterRecherche()
        ' Fonction de recherche

        ' Recherche dans la collection
        Dim sRecherche As String
        For Each sRecherche In cbRecherche.Items
            ' Exact, case-sensitive comparison: "abc" and "ABC" are both listed.
            If sRecherche = cbRecherche.Text Then
                ' Existe déjà
                Exit Sub
            End If
        Next

        ' Si ici alors ajouter dans la liste
        cbRecherche.Items.Add(cbRecherche.Text)

    End Sub

    Private Sub MettreEnGras()
        ' Le texte est trouvé ici

        ' Enlever les autres gras
        EnleverGras()

        ' Grille le nom
        m_dg.Item(m_col, m_row).Style.Font = New System.Drawing.Font(m_dg.DefaultCellStyle.Font, FontStyle.Underline)

        ' Positionner la ligne puis sortir
        m_dg.FirstDisplayedScrollingRowIndex = m_row
        ' The found cell is also made current: Mono's grid only scrolls to its current cell.
        m_dg.CurrentCell = m_dg.Item(m_col, m_row)
        ' Remembered so the next match or reset can clear this underline.
        m_oldrow = m_row
        m_oldcol = m_col

        ' Débloquer le bouton précédent
        Me.btnPrecedent.Enabled = True

    End Sub

    Private Sub EnleverGras()
        ' enlever les autres gras
        If Not m_oldcol = -1 And Not m_oldrow = -1 Then
            ' The grid may have lost rows or columns since the cell was underlined.
            If m_oldcol < m_dg.Columns.Count And m_oldrow < m_dg.Rows.Count Then
                m_dg.Item(m_oldcol, m_oldrow).Style.Font = New System.Drawing.Font(m_dg.DefaultCellStyle.Font, FontStyle.Regular)
            End If
        End If
        ' Cleared even when out of range, so a stale cell is never retried.
        m_oldcol = -1
        m_oldrow = -1
    End Sub

#End Region

#Region "Gestion des radios boutons"

    ''' <summary>
    ''' Changing mode restarts the search from the top.
    ''' </summary>
    Private Sub rbDansChamp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbDansChamp.Click
        Me.ActiveControl = Me.cbRecherche
        ReinitialiserRecherche()
    End Sub

    Private Sub rbDebutChamp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbDebutChamp.Click
        Me.ActiveControl = Me.cbRecherche
        ReinitialiserRecherche()
    End Sub

    Private Sub ReinitialiserRecherche()

        ' Réinitialiser la recherche
        m_row = -1
        ' m_row = -1 and scrolling to row 0 make the next Suivant start from the first row.
        m_dg.FirstDisplayedScrollingRowIndex = 0
        EnleverGras()

        ' Boutons par defaut
        Me.AcceptButton = Me.btnSuivant
        ' Précédent stays off until a match gives a row to search back from.
        Me.btnPrecedent.Enabled = False

    End Sub

    ''' <summary>
    ''' Any edit, including picking from the list, restarts the search; Suivant needs non-empty
    ''' text.
    ''' </summary>
    Private Sub cbRecherche_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbRecherche.TextChanged
        'activer le bouton chercher s'il y un text
        ReinitialiserRecherche()
        Me.btnSuivant.Enabled = (cbRecherche.Text <> "")
    End Sub

#End Region

End Class
