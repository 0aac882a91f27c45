' Shows the rows of TableauxOG.DonneesTableauOG24 in an editable grid, totals the REINTEG amounts
' of MODE "1" rows into Total_DAR, and on confirmation checks every row before saving the table as
' OG24.xml in the user's folder. Load sets up the form and grid and then calls PreparerTableau,
' which labels groups, binds the table, computes the first total and sets IsReady. Each validated
' cell recomputes the total. btnContinuer closes with OK after validation and the save, and the
' exit control closes with Cancel.
Imports Valreren.Kernel
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms.DataGridViewTextBoxColumn

Public Class frmTableauOG24Affichage

    Dim IsReady As Boolean = False          ' Passe à True lorsque le form est chargé
    Dim GridOK As Boolean = False
    '
    ' Current : Résultat du tableau
    '
    Public Total_DAR As Double = 0

    Private Sub frmTableauOG24Affichage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        AfficherLargeurColonnes(dg)

    End Sub
    Private Sub frmTableauOG24Affichage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)
        CancelButton = CtrlExit1.btnExit
        ChangerTitre(Me, "Titre00155", "")
        InitialiserDataview(dg, ToolTip1, True)
        ToolTip1.SetToolTip(dg, LireChaine("TooltipStdGrid2", False))

        ' Runs after the grid has been initialised, so the data is bound to a grid that is already
        ' configured.
        PreparerTableau()

    End Sub

    Private Sub frmTableauOG24Affichage_TooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange

        CtrlExit1.ToolTip1.Active = Etat
        btnContinuer.ToolTip1.Active = Etat
        ToolTip1.Active = Etat

    End Sub
    Private Sub frmTableauOG24Affichage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        Dim diff As Integer

        ' The height is forced to 723, so diff is always 463 and the If always runs. That gives
        ' dg.Height 557, buttons at 633, Label2 and lblTOT at 608, Label1 at 629 and txtTOT at
        ' 605.
        Me.Height = 723
        diff = Me.Height - 260
        If diff > 0 Then
            dg.Height = 94 + diff
            btnContinuer.Top = 170 + diff
            CtrlExit1.Top = 170 + diff
            Label2.Top = 145 + diff
            Label1.Top = 166 + diff
            lblTOT.Top = Label2.Top
            txtTOT.Top = Label2.Top - 3
        End If

    End Sub

    Private Sub frmTableauOG24Affichage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Form-level key handling is skipped while the grid has focus, so the grid keeps its own
        ' keyboard behaviour.
        If ActiveControl.Name.ToLower <> "dg" Then
            TraiterKeyDown(sender, e)
        End If

    End Sub

    Private Sub frmTableauOG24Affichage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        TraiterKeyPress(sender, e)

    End Sub
    Private Sub PreparerTableau()

        '
        ' On fait un premier passage destiné à insérer manuellement un groupe
        '
        Dim cRegroup As String = ""
        '
        For Each Ligne As DataRow In TableauxOG.DonneesTableauOG24.Rows
            ' cRegroup holds the previous row's code, so only the first row of each run of the
            ' same REGROUP gets a label. For example, codes 01, 01, 02 label rows one and three
            ' with "Salaires" and "Locaux". Codes other than 01 to 04 are left untouched.
            If Ligne("REGROUP") = "01" And cRegroup <> "01" Then
                Ligne("LIBREGROUP") = "Salaires"
            End If
            If Ligne("REGROUP") = "02" And cRegroup <> "02" Then
                Ligne("LIBREGROUP") = "Locaux"
            End If
            If Ligne("REGROUP") = "03" And cRegroup <> "03" Then
                Ligne("LIBREGROUP") = "Véhicules"
            End If
            If Ligne("REGROUP") = "04" And cRegroup <> "04" Then
                Ligne("LIBREGROUP") = "Autres"
            End If
            cRegroup = Ligne("REGROUP")
        Next Ligne
        ' The grid is bound only after the labels are written, so it shows them straight away.
        dg.DataSource = TableauxOG.DonneesTableauOG24
        AfficherColonneTriee(dg, -1, False)
        CalculerTotal()
        '
        ' Positionnement curseur en début
        '
        Try
            ' Selecting row 0 throws when the table is empty or has fewer than three columns, and
            ' the empty Catch ignores that.
            dg.CurrentCell = dg.Rows(0).Cells(2)
            ActiveControl = dg
        Catch ex As Exception
        End Try
        '
        IsReady = True
        '
    End Sub

    Private Sub dg_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dg.CellFormatting

        Try

            ' Columns 2 and 4 show negative values in red, also when the cell is selected. Blank
            ' or DBNull cells are skipped, and formatting errors are ignored.
            If e.ColumnIndex = 2 Or e.ColumnIndex = 4 Then
                If DBnullDonneVide(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) <> "" Then
                    If DBnullDonneDoubleZero(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) < 0 Then
                        e.CellStyle.ForeColor = Color.Red
                        e.CellStyle.SelectionForeColor = Color.Red
                    End If
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick

        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnContinuer_agClick() Handles btnContinuer.agClick

        Try
            ' Each amount is first written back with DBNull turned into 0. The first row that
            ' breaks a rule gets the focus, an error message and an open editor, and the save is
            ' abandoned. REINTEG greater than MONTANT is checked before the two negative-value
            ' checks.
            For Each ligne As DataGridViewRow In dg.Rows
                ligne.Cells("MONTANT").Value = DBnullDonneDoubleZero(ligne.Cells("MONTANT").Value)
                ligne.Cells("REINTEG").Value = DBnullDonneDoubleZero(ligne.Cells("REINTEG").Value)
                If ligne.Cells("MONTANT").Value < ligne.Cells("REINTEG").Value Then
                    dg.CurrentCell = ligne.Cells("REINTEG")
                    MessageErreur("MsgErreur", "Err00093", "", "", Nothing, Nothing)
                    dg.BeginEdit(True)
                    Exit Sub
                End If
                If ligne.Cells("MONTANT").Value < 0 Then
                    dg.CurrentCell = ligne.Cells("MONTANT")
                    MessageErreur("MsgErreur", "Err00095", "", "", Nothing, Nothing)
                    dg.BeginEdit(True)
                    Exit Sub
                End If
                If ligne.Cells("REINTEG").Value < 0 Then
                    dg.CurrentCell = ligne.Cells("REINTEG")
                    MessageErreur("MsgErreur", "Err00095", "", "", Nothing, Nothing)
                    dg.BeginEdit(True)
                    Exit Sub
                End If
                ' MODE "0" requires both amounts to be zero, "1" and "2" accept any amounts that
                ' passed the earlier checks, and any other value, including a DBNull that becomes
                ' an empty string, is rejected.
                Select Case ligne.Cells("MODE").Value.ToString
                    Case "0"
                        If ligne.Cells("MONTANT").Value <> 0 Or ligne.Cells("REINTEG").Value <> 0 Then
                            dg.CurrentCell = ligne.Cells("MODE")
                            MessageErreur("MsgErreur", "Err00094", "", "", Nothing, Nothing)
                            dg.BeginEdit(True)
                            Exit Sub
                        End If
                    Case "1"

                    Case "2"

                    Case Else
                        dg.CurrentCell = ligne.Cells("MODE")
                        MessageErreur("MsgErreur", "Err00096", "", "", Nothing, Nothing)
                        dg.BeginEdit(True)
                        Exit Sub
                End Select
            Next
        Catch ex As Exception
            ' An unexpected error shows its message and keeps the dialog open without saving.
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Try
            ' Setting TableName before WriteXml names the row elements OG24. A failed write is
            ' ignored, and the dialog still returns OK.
            Dim chemin As String = Params.iUtilisateur.DossierUtilisateur
            AjouterAntislash(chemin)
            chemin += "OG24.xml"
            TableauxOG.DonneesTableauOG24.TableName = "OG24"
            TableauxOG.DonneesTableauOG24.WriteXml(chemin)
        Catch ex As Exception

        End Try

        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub dg_CellValuePushed(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dg.CellValuePushed

    End Sub

    Private Sub dg_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dg.DataError

        ' Invalid input for a cell's type brings up a message, and CancelEdit puts back the
        ' previous value.
        MessageErreur("MsgErreur", "Err00092", "", "", Nothing, Nothing)
        dg.CancelEdit()

    End Sub

    Private Sub dg_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dg.EditingControlShowing
        ' The grid can reuse the same editing control, so the handler is removed before it is
        ' added to keep it attached only once.
        RemoveHandler e.Control.KeyPress, AddressOf CellKeyPress
        AddHandler e.Control.KeyPress, AddressOf CellKeyPress
    End Sub

    Private Sub CellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' A typed period becomes a comma, the decimal separator these numeric cells are entered
        ' with.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If

    End Sub

    ''' <summary>
    ''' Sums REINTEG, with DBNull as 0, over rows whose MODE is "1", so MODE "0" and "2" rows never
    ''' count. For example, MODE 1 rows of 100.5 and 20 give 120.5, shown with two decimals and a
    ''' euro sign.
    ''' </summary>
    Private Sub CalculerTotal()

        Total_DAR = 0
        For Each ligne As DataGridViewRow In dg.Rows
            If ligne.Cells("MODE").Value = "1" Then
                Total_DAR += DBnullDonneDoubleZero(ligne.Cells("REINTEG").Value)
            End If
        Next
        Total_DAR = Arrondi(Total_DAR, 2)
        txtTOT.Text = Format(Total_DAR, "### ### ### ##0.00 €")

    End Sub

    Private Sub dg_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellValidated

        ' The total is recomputed after every validated cell so it follows each edit.
        CalculerTotal()

    End Sub

    Private Sub btnContinuer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinuer.Load

    End Sub

    Private Sub dg_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellContentClick

    End Sub
End Class
