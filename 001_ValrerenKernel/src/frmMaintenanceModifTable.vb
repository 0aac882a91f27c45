' Lets the user browse and edit the tables of an OleDb database in a grid. A timer tick after Load
' either uses the connection passed in or asks for a database file and opens it, then fills the
' table list. Picking a table loads it through a data adapter with a command builder. Before
' another table is picked or the form closes, DemanderSiEnregistrer counts pending changes and
' offers to write them back. m_dt, m_da and m_curindex always describe the table on screen, and
' m_dontmove stops the selection handler from running again while it is still at work.
Imports OleDb

Public Class frmMaintenanceModifTable
    Private m_base As OleDbConnection
    Private m_cheminbase As String = ""
    ''' <summary>
    ''' When not empty, this is the only table offered and it is loaded straight away.
    ''' </summary>
    Private m_table As String = ""

    Public Property Base() As OleDbConnection
        Get
            Return m_base
        End Get
        Set(ByVal value As OleDbConnection)
            m_base = value
        End Set
    End Property

    Private m_da As OleDbDataAdapter
    Private m_cb As OleDbCommandBuilder
    Private m_dt As DataTable = Nothing

    ''' <summary>
    ''' Stays True while a selection change is being handled, so selection events raised during that
    ''' time return at once.
    ''' </summary>
    Private m_dontmove As Boolean = False
    ''' <summary>
    ''' Combo index of the table held in m_dt, or -1 before any table is loaded; it is used to undo
    ''' a cancelled selection and to name the table in prompts and the title.
    ''' </summary>
    Private m_curindex As Integer = -1
    ''' <summary>
    ''' True only when Timer1_Tick created the connection, so FormClosed disposes only that
    ''' connection and leaves one passed in by the caller open.
    ''' </summary>
    Private m_baseouverteici As Boolean = False

    Private Sub frmMaintenance_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
        Handles MyBase.FormClosing

        ' The close is stopped when the user cancels the save prompt or the save fails.
        If DemanderSiEnregistrer() = MsgBoxResult.Cancel Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmMaintenance_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) _
        Handles MyBase.FormClosed

        ' Only the connection opened by this form from the file dialog is released here.
        If m_baseouverteici AndAlso m_base IsNot Nothing Then
            m_base.Dispose()
        End If
    End Sub

    Private Sub frmMaintenance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub


    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub
    ''' <summary>
    ''' Base may be Nothing, in which case the timer asks for a file; an empty Table lists every
    ''' table.
    ''' </summary>
    Public Sub New(ByVal Base As OleDbConnection, ByVal CheminBase As String, Optional ByVal Table As String = "")

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_base = Base
        m_cheminbase = CheminBase
        m_table = Table
    End Sub

    Private Sub frmMaintenance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load

        OutilsEcran.ChangerTaille(Me, True, True)
        OutilsGrille.InitialiserDataview(Me.dgvTable, Nothing, True)

        ' The file dialog and table loading run on the first tick, after Load has returned.
        Me.Timer1.Enabled = True

    End Sub

    Private Sub frmMaintenance_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim deltaw, deltah As Integer

        ' The grid grows by the same amount as the form beyond its 354x250 base size; for example,
        ' a form 454 wide gives a grid 420 wide.
        deltaw = CInt(Me.Width - 354)
        deltah = CInt(Me.Height - 250)

        dgvTable.Width = 320 + deltaw
        dgvTable.Height = 158 + deltah
    End Sub



    Private Sub cbTable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cbTable.SelectedIndexChanged

        If m_dontmove Then Exit Sub ' provoqué par l'utilisation du MsgBox dans la routine "DemanderSiEnregistrer()".
        m_dontmove = True

        If DemanderSiEnregistrer() = MsgBoxResult.Cancel Then
            ' Restoring the index raises this event again, and it returns at once because
            ' m_dontmove is still True.
            cbTable.SelectedIndex = m_curindex
            m_dontmove = False
            Exit Sub
        End If

        Try
            AffichageTable()
        Finally
            m_dontmove = False
        End Try

    End Sub

    Private Sub AffichageTable()
        Dim requete, nomtable As String

        nomtable = CStr(Me.cbTable.Items(Me.cbTable.SelectedIndex))
        ' Closing brackets in the name are doubled, so a table named a]b is queried as [a]]b].
        requete = "select * from [" & nomtable.Replace("]", "]]") & "]"

        m_da = New OleDbDataAdapter(requete, m_base)
        ' Builds the insert, update and delete commands that m_da.Update later uses in
        ' DemanderSiEnregistrer.
        m_cb = New OleDbCommandBuilder(m_da)
        m_dt = New DataTable
        m_da.Fill(m_dt)
        m_curindex = Me.cbTable.SelectedIndex

        Me.dgvTable.DataSource = m_dt

        ' The row count in the title is taken before the blank row below is added, so that row is
        ' not counted.
        AfficherTitre()

        ' La ligne de création de la grille de Mono arrête le programme : une ligne vide de la table en tient lieu
        ' (une autre la suit dès qu'on la saisit) ; vide, elle n'est ni comptée ni enregistrée.
        Me.dgvTable.AllowUserToAddRows = False
        m_dt.Rows.Add(m_dt.NewRow())
    End Sub

    Private Sub dgvTable_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgvTable.CellBeginEdit
        If e.RowIndex = dgvTable.Rows.Count - 1 Then m_dt.Rows.Add(m_dt.NewRow())
    End Sub

    Private Function DemanderSiEnregistrer() As MsgBoxResult

        Dim NbInsert As Integer = 0
        Dim NbDelete As Integer = 0
        Dim NbModif As Integer = 0
        Dim Reponse As MsgBoxResult = MsgBoxResult.Yes
        Dim Lignes() As DataRow = {}

        ' on compte les différents changement qui ont eu lieu dans la table actuelle
        If Not m_dt Is Nothing Then
            ' An added row is kept only if some value is not empty (DBNull converts to ""); every
            ' other row is kept, so blank grid rows are neither counted nor sent to the database.
            Lignes = m_dt.Rows.Cast(Of DataRow).Where(Function(r) r.RowState <> DataRowState.Added OrElse r.ItemArray.Any(Function(v) Convert.ToString(v) <> "")).ToArray()
            For Each r As DataRow In Lignes
                If r.RowState = DataRowState.Added Then
                    NbInsert = NbInsert + 1
                ElseIf r.RowState = DataRowState.Deleted Then
                    NbDelete = NbDelete + 1
                ElseIf r.RowState = DataRowState.Modified Then
                    NbModif = NbModif + 1
                End If
            Next
        End If

        ' The counts are combined bitwise, and any nonzero result counts as True; for example, 0
        ' Or 0 Or 2 gives 2.
        If NbInsert Or NbDelete Or NbModif Then
            Dim msg As String = Ressources.LireChaine("Msg000031", False)
            msg = msg.Replace("%TABLE", CStr(Me.cbTable.Items(m_curindex)))
            msg = msg.Replace("%1", CStr(NbInsert))
            msg = msg.Replace("%2", CStr(NbDelete))
            msg = msg.Replace("%3", CStr(NbModif))
            Reponse = OutilsEcran.Confirmer("", "MsgAttention", msg, "", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Critical Or _
                                                  MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2)
            If Reponse = MsgBoxResult.Yes Then
                ' tentative de mise à jour de la base    
                Try
                    ' Only the filtered rows are saved, so blank added rows stay in the table
                    ' unsaved.
                    m_da.Update(Lignes)
                    DemanderSiEnregistrer = MsgBoxResult.Yes
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                    ' Redraws each row's error text after the failed update, and the Cancel result
                    ' keeps the current table and the form in place.
                    For i As Integer = 0 To dgvTable.Rows.Count - 1
                        dgvTable.UpdateRowErrorText(i)
                    Next
                    DemanderSiEnregistrer = MsgBoxResult.Cancel
                End Try
                Exit Function
            ElseIf Reponse = MsgBoxResult.No Then
                ' No means go on without saving, so the caller is told Yes.
                Reponse = MsgBoxResult.Yes
            Else
                ' Any other answer cancels the action that was asked for.
                Reponse = MsgBoxResult.Cancel
            End If
        End If

        ' With no pending changes, Reponse is still Yes and the caller goes on without a prompt.
        DemanderSiEnregistrer = Reponse
    End Function


    Private Sub dgvTable_ColumnAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) _
    Handles dgvTable.ColumnAdded

        ' Names are compared in upper case; other columns keep their default width.
        Select Case e.Column.Name.ToUpper
            Case "NOM", "MAT", "LIB"
                e.Column.Width = 250
            Case "MOT"
                e.Column.Width = 300
            Case "LIBELLE"
                e.Column.Width = 250
            Case "CODE"
                e.Column.Width = 200
            Case "TEXTE"
                e.Column.Width = 300
        End Select
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Timer1.Tick

        ' The timer is switched off first so this work runs only once.
        Me.Timer1.Enabled = False

        ' si pas de base explicitement affectée, on ouvre la boite de dialogue sélection fichier et on ouvre
        ' le fichier sélectionné.
        If m_base Is Nothing Then
            ' 05/02/2018 Modif des filtres 
            ofd.Filter = "Base utilisateur Valreren (Valreren*.mdb)|Valreren*.mdb|Base système Valreren (Agfuser*.mdb)|Agfuser*.mdb|Base temporaire Valreren (Agftemp*.mdb)|Agftemp*.mdb|Base de données (*.mdb)|*.mdb|Tous les fichiers (*.*)|*.*"
            ofd.InitialDirectory = Application.StartupPath
            ofd.FileName = ""
            If ofd.ShowDialog = DialogResult.OK Then
                ' The connection string is the system prefix followed by the chosen file path.
                m_base = New OleDbConnection(Params.iSysteme.Connexion & ofd.FileName)
                m_baseouverteici = True
                Try
                    m_base.Open()
                    ChargerListeTables()
                Catch ex As Exception
                    AfficherException(ex, "", "")
                    Me.Close()
                End Try
                m_cheminbase = ofd.FileName
                ' The path is added to the caption until AfficherTitre replaces the caption when a
                ' table loads.
                Me.Text = Me.Text & m_cheminbase
            Else
                Me.Close()
            End If
        Else
            ChargerListeTables()
        End If
    End Sub

    Private Sub ChargerListeTables()

        ' Without a preset table, base tables are listed in upper case and none is selected. With
        ' one, setting index 0 loads it through the selection handler.
        If m_table = "" Then
            Dim liste As DataTable = m_base.GetSchema("Tables")
            For Each r As DataRow In liste.Rows
                If r.Item("TABLE_TYPE").ToString.ToUpper = "TABLE" Then
                    Me.cbTable.Items.Add(r.Item("TABLE_NAME").ToString.ToUpper)
                End If
            Next
        Else
            Me.cbTable.Items.Add(m_table.ToUpper)
            Me.cbTable.SelectedIndex = 0
        End If
    End Sub

    Private Sub AfficherTitre()
        Dim ch As String

        ' seulement s'il y a une table de charger...
        If m_curindex > -1 And Not IsNothing(m_dt) Then
            ch = Ressources.LireChaine("Titre00038", False)
            ch = ch.Replace("%1", m_cheminbase)
            ch = ch.Replace("%2", CStr(cbTable.Items(m_curindex)))
            ch = ch.Replace("%3", CStr(m_dt.Rows.Count))

            Me.Text = ch
        End If
    End Sub

End Class
