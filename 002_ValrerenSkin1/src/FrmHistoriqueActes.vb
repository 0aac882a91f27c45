' Shows one patient's history of acts in a grid, gathered from the current database and then from
' each archived year's database found on disk. ChargerEcritures adds rows to the shared table m_dt
' and fills in each new row's act label and amount. Load then binds the grid to a view of m_dt
' sorted by date and applies row colors. Rows not marked "V" whose column 7 contains "DIF" get one
' color, and "V" rows with a non-empty column 7 get another. A header click runs the same coloring
' again after the grid is re-sorted.
Imports OleDb
Imports Valreren.Kernel

Public Class frmHistoriqueActes
    Inherits modVide
    ''' <summary>
    ''' Used as the window title and as the LIB value that filters every query.
    ''' </summary>
    Private m_patient As String = ""
    ''' <summary>
    ''' Collects rows from every database read. It is never cleared, so the rows of the current base
    ''' and of each archive stay together in one grid.
    ''' </summary>
    Private m_dt As New DataTable
    ''' <summary>
    ''' Holds the AGFSYS 'ACT' label rows of the database being read at the moment. ChargerEcritures
    ''' clears and refills it on each call.
    ''' </summary>
    Private m_actes As New DataTable

    Public Sub New(ByVal Patient As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        m_patient = Patient
    End Sub

    Private Sub frmHistoriqueActes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub

    Private Sub frmHistoriqueActes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the Escape key trigger the exit button.
        Me.CancelButton = CtrlExit1.btnExit
        CtrlExit1.ToolTip1.Active = False

        Call InitialiserDataview(dgv, Nothing, False)
        Me.Text = m_patient

        Dim fAt As frmAttendre = OuvrirFenetreAttente(Ressources.LireChaine("Lib00078", False), "")
        ' The current base is read first, and it is the only one read with ModeArchive False, so
        ' agfbro rows come only from it.
        ChargerEcritures(Params.iUtilisateur.Base, False)
        'charges archives
        For Each Exercice As String In Params.iUtilisateur.ExercicesArchives
            ' Builds the archive path as the user folder, then the year name, then valreren.mdb.
            ' Years whose file is missing are skipped.
            Dim CheminDeLaBase As String = Params.iUtilisateur.DossierUtilisateur & "\" & Exercice & "\valreren.mdb"
            If IO.File.Exists(CheminDeLaBase) = True Then
                ' An error is swallowed, and any rows already added from that archive before the
                ' failure stay in m_dt.
                Try
                    Using dbArchive As New OleDbConnection(Params.iSysteme.Connexion & CheminDeLaBase)
                        dbArchive.Open()
                        ChargerEcritures(dbArchive, True)
                    End Using
                Catch ex As Exception

                End Try
            End If
        Next

        Dim DifColor As Integer = 0
        Dim FuturColor As Integer = 0
        ' Both colors are read as OLE color integers. A value of 0 makes the loop below fall back
        ' to Red or Blue.
        DifColor = Params.LireParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "HISTOCOULEURDIF", Nothing)
        FuturColor = Params.LireParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "HISTOCOULEURTP", Nothing)

        FermerFenetreAttente(fAt)
        Dim dgvStyle As New DataGridViewCellStyle With {.Font = dgv.Font, .ForeColor = dgv.ForeColor}
        ' Selection uses the normal back color, so selecting a row does not highlight it.
        dgvStyle.SelectionBackColor = dgvStyle.BackColor

        dgv.DefaultCellStyle = dgvStyle
        ' Newest date comes first, and rows with the same date are ordered by ID, highest first.
        m_dt.DefaultView.Sort = "DAT desc, ID desc"
        dgv.DataSource = m_dt.DefaultView

        Dim j As Long, k As Integer
        For j = 0 To dgv.Rows.Count - 1
            ' Reading by query column order, cell 8 is VALIDE and cell 7 is TIE. agfbro rows carry
            ' '' and come here, while agfecr rows carry 'V'.
            If dgv.Rows(j).Cells(8).Value <> "V" Then
                ' InStr returns the match position, and any nonzero value counts as True. For
                ' example, TIE "XDIF" gives 2.
                If InStr(dgv.Rows(j).Cells(7).Value, "DIF") Then
                    For k = 0 To dgv.ColumnCount - 1
                        If DifColor Then
                            dgv.Rows(j).Cells(k).Style.ForeColor = System.Drawing.ColorTranslator.FromOle(DifColor)
                        Else
                            dgv.Rows(j).Cells(k).Style.ForeColor = Color.Red
                        End If
                        ' Selection colors are copied from the cell's own colors, so a selected
                        ' colored row keeps its look.
                        dgv.Rows(j).Cells(k).Style.SelectionBackColor = dgv.Rows(j).Cells(k).Style.BackColor
                        dgv.Rows(j).Cells(k).Style.SelectionForeColor = dgv.Rows(j).Cells(k).Style.ForeColor
                    Next 'colonne
                End If
            Else
                If dgv.Rows(j).Cells(7).Value <> "" Then
                    For k = 0 To dgv.ColumnCount - 1
                        If FuturColor Then
                            dgv.Rows(j).Cells(k).Style.ForeColor = System.Drawing.ColorTranslator.FromOle(FuturColor)
                        Else
                            dgv.Rows(j).Cells(k).Style.ForeColor = Color.Blue
                        End If
                        dgv.Rows(j).Cells(k).Style.SelectionBackColor = dgv.Rows(j).Cells(k).Style.BackColor
                        dgv.Rows(j).Cells(k).Style.SelectionForeColor = dgv.Rows(j).Cells(k).Style.ForeColor

                    Next
                End If
            End If
        Next
        dgv.Refresh()

    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reads one database's rows for the patient and appends them to m_dt. It then sets LIBACTE and
    ''' MTEC only on the rows it just added.
    ''' </summary>
    Private Sub ChargerEcritures(ByVal db As OleDbConnection, ByVal ModeArchive As Boolean)
        m_actes.Clear()
        Dim daLibActes = New OleDbDataAdapter("select * from AGFSYS where CLE = 'ACT'", db)
        daLibActes.Fill(m_actes)

        ' debut is the index of the first row this call will add.
        Dim debut As Integer = m_dt.Rows.Count
        Dim da As OleDbDataAdapter
        If ModeArchive = False Then 'charger les reports a nouveau
            ' LIBACTE '' and MTEC ROUND(0,2) only create the columns here; the loop below fills
            ' their values.
            da = New OleDbDataAdapter("SELECT ID, DAT, ACT, MON , '' as LIBACTE, ROUND(0,2) as MTEC, MTE , TIE, '' AS VALIDE FROM agfbro where agfbro.LIB = ?", db)
            ' If m_patient is Nothing, an empty string is passed instead.
            da.SelectCommand.Parameters.AddWithValue("@LIB", If(m_patient, ""))
            da.Fill(m_dt)
        End If

        da = New OleDbDataAdapter("SELECT ID, DAT, ACT, MON , '' as LIBACTE, ROUND(0,2) as MTEC, MTE, TIE, 'V' AS VALIDE FROM agfecr where agfecr.LIB = ?", db)
        da.SelectCommand.Parameters.AddWithValue("@LIB", If(m_patient, ""))
        da.Fill(m_dt)
        Dim rw As DataRow
        Dim ligne As DataRow()
        ' This runs only over the rows read from this database, so each row keeps the act labels
        ' of the database it came from.
        For iLigne As Integer = debut To m_dt.Rows.Count - 1
            rw = m_dt.Rows(iLigne)
            ligne = m_actes.Select("CODE = '" & rw.Item("ACT") & "'")
            If ligne.Length = 0 Then
                ' When a code has no label row, the code itself is shown as the label.
                rw("LIBACTE") = rw.Item("ACT")
            Else
                rw("LIBACTE") = ligne(0).Item("LIBELLE")
            End If
            ' When MON is 1, MTEC holds MTE passed through Francs2Euros; otherwise it holds MTE
            ' unchanged.
            If rw.Item("MON") = 1 Then
                rw("MTEC") = Francs2Euros(rw.Item("MTE"))
            Else
                rw("MTEC") = rw.Item("MTE")
            End If
        Next
    End Sub
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick

    End Sub

    ''' <summary>
    ''' The parameters are read again and every row is recolored with the same rules as in Load.
    ''' </summary>
    Private Sub dgv_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv.ColumnHeaderMouseClick
        Dim DifColor As Integer = 0
        Dim FuturColor As Integer = 0
        DifColor = Params.LireParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "HISTOCOULEURDIF", Nothing)
        FuturColor = Params.LireParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "HISTOCOULEURTP", Nothing)

        Dim j As Long, k As Integer
        For j = 0 To dgv.Rows.Count - 1
            If dgv.Rows(j).Cells(8).Value <> "V" Then
                If InStr(dgv.Rows(j).Cells(7).Value, "DIF") Then
                    For k = 0 To dgv.ColumnCount - 1
                        If DifColor Then
                            dgv.Rows(j).Cells(k).Style.ForeColor = System.Drawing.ColorTranslator.FromOle(DifColor)
                        Else
                            dgv.Rows(j).Cells(k).Style.ForeColor = Color.Red
                        End If
                        dgv.Rows(j).Cells(k).Style.SelectionBackColor = dgv.Rows(j).Cells(k).Style.BackColor
                        dgv.Rows(j).Cells(k).Style.SelectionForeColor = dgv.Rows(j).Cells(k).Style.ForeColor

                    Next
                End If
            Else
                If dgv.Rows(j).Cells(7).Value <> "" Then
                    For k = 0 To dgv.ColumnCount - 1
                        If FuturColor Then
                            dgv.Rows(j).Cells(k).Style.ForeColor = System.Drawing.ColorTranslator.FromOle(FuturColor)
                        Else
                            dgv.Rows(j).Cells(k).Style.ForeColor = Color.Blue
                        End If
                        dgv.Rows(j).Cells(k).Style.SelectionBackColor = dgv.Rows(j).Cells(k).Style.BackColor
                        dgv.Rows(j).Cells(k).Style.SelectionForeColor = dgv.Rows(j).Cells(k).Style.ForeColor
                    Next
                End If
            End If
        Next
        dgv.Refresh()

    End Sub

    Private Sub dgv_ColumnSortModeChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgv.ColumnSortModeChanged

    End Sub

End Class
