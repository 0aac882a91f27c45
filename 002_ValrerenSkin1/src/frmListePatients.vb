Imports OleDb
Imports Valreren.Kernel

''' <summary>
''' Fichier des patients (AGFNOM) : liste des noms avec recherche, ajout (contrôlé par uiAjoutPatient), suppression
''' (le nom est marqué SUPPRIME, la réorganisation l'efface), fiche administrative, historique des actes et
''' impression de la liste. Reconstitution du fichier à partir des noms portés par les actes.
''' </summary>
Public Class frmListePatients
    Inherits modTooltipAide

    Public Enum eMode
        FichierPatients
    End Enum

    Private m_largeur As Integer
    Private m_nom As String
    Private m_mode As eMode
    Private m_dt As DataTable

    Public Sub New(ByVal Largeur As Integer, ByVal Nom As String, ByVal Mode As eMode)
        MyBase.New()
        InitializeComponent()
        m_largeur = Largeur
        m_nom = Nom
        m_mode = Mode
    End Sub

    Private Sub frmListePatients_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, liste)
        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTitre(Me, "TitreFichierPatients", "")
        InitialiserDataview(liste, Nothing, False)
        Me.Width = Math.Max(m_largeur, Me.Width)
        Me.CancelButton = CtrlExit1.btnExit
        txtRecherche.Text = m_nom
        ChargerListe("")
        Me.ActiveControl = txtRecherche
    End Sub

#Region "Règles"

    ''' <summary>
    ''' Ajoute un patient : "" ou l'identifiant du message de refus (ErrAjoutPatient1 à 3, voir
    ''' uiAjoutPatient.VerificationNouveauNom). Un nom supprimé mais encore dans le fichier est rétabli.
    ''' </summary>
    Public Shared Function AjouterPatient(ByVal Nom As String) As String
        Dim da As OleDbDataAdapter = Nothing
        Dim dt As New DataTable
        Dim err As String = uiAjoutPatient.VerificationNouveauNom(If(Nom, ""), da, dt)
        If err = "ErrAjoutPatient3" AndAlso CBool(dt.Rows(0)("SUPPRIME")) Then
            dt.Rows(0)("SUPPRIME") = False
        ElseIf err <> "" Then
            Return err
        Else
            Dim r As DataRow = dt.NewRow
            ' le nom tel que VerificationNouveauNom l'a cherché
            r("NOM") = OutilsConv.DebutMajuscule(OutilsConv.String2StringSQL(Nom))
            r("SUPPRIME") = False
            dt.Rows.Add(r)
        End If
        da.Update(dt)
        Return ""
    End Function

    ''' <summary>Supprime un patient du fichier : il est marqué SUPPRIME, la réorganisation des fichiers l'efface.</summary>
    Public Shared Sub SupprimerPatient(ByVal Id As Integer)
        Dim cmd As New OleDbCommand("update agfnom set SUPPRIME = ? where ID = ?", Params.iUtilisateur.Base)
        cmd.Parameters.AddWithValue("?", True)
        cmd.Parameters.AddWithValue("?", Id)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Reconstitue le fichier des patients à partir des actes (LIB des écritures TYP 'A' du brouillard et des
    ''' écritures validées), comme la réorganisation traite AGFNOM et AGFADM : les noms marqués supprimés sont
    ''' effacés, chaque nom d'acte absent est ajouté s'il est admis par uiAjoutPatient, puis les fiches
    ''' administratives sans nom sont effacées. Renvoie le nombre de patients ajoutés.
    ''' </summary>
    Public Shared Function ReconstituerFichier() As Integer
        Dim n As Integer = 0
        Dim cmd As New OleDbCommand("delete from AGFNOM where SUPPRIME = true", Params.iUtilisateur.Base)
        cmd.ExecuteNonQuery()
        Dim noms As DataTable = OutilsBD.LireTable("select distinct LIB from agfbro where TYP = 'A' and LIB is not null", Params.iUtilisateur.Base)
        noms.Merge(OutilsBD.LireTable("select distinct LIB from agfecr where TYP = 'A' and LIB is not null", Params.iUtilisateur.Base))
        For Each r As DataRow In noms.Rows
            If AjouterPatient(CStr(r("LIB"))) = "" Then n += 1
        Next
        Dim orphelines As DataTable = OutilsBD.LireTable("SELECT agfadm.ID FROM agfadm LEFT JOIN agfnom ON agfadm.NOM = agfnom.NOM WHERE agfnom.ID Is Null", Params.iUtilisateur.Base)
        For Each r As DataRow In orphelines.Rows
            cmd = New OleDbCommand("delete from AGFADM where ID = ?", Params.iUtilisateur.Base)
            cmd.Parameters.AddWithValue("?", r(0))
            cmd.ExecuteNonQuery()
        Next
        Return n
    End Function

#End Region

#Region "Liste"

    Private Sub ChargerListe(ByVal NomChoisi As String)
        m_dt = OutilsBD.LireTable("select ID, NOM from agfnom where SUPPRIME = false order by NOM", Params.iUtilisateur.Base)
        liste.DataSource = m_dt.DefaultView
        Filtrer()
        If NomChoisi <> "" Then
            For Each ligne As DataGridViewRow In liste.Rows
                If String.Compare(CStr(ligne.Cells("colNOM").Value), NomChoisi, True) = 0 Then
                    liste.CurrentCell = ligne.Cells("colNOM")
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>La recherche garde les noms qui contiennent le texte tapé.</summary>
    Private Sub Filtrer() Handles txtRecherche.TextChanged
        If m_dt Is Nothing Then Exit Sub
        Dim s As String = txtRecherche.Text.Trim.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
        m_dt.DefaultView.RowFilter = IIf(s = "", "", "NOM LIKE '*" & s & "*'")
        Dim actif As Boolean = liste.Rows.Count > 0
        btnFiche.Enabled = actif
        btnHistorique.Enabled = actif
        btnSupprimer.Enabled = actif
    End Sub

    Private Function NomSelectionne() As String
        If liste.CurrentRow Is Nothing Then Return ""
        Return CStr(liste.CurrentRow.Cells("colNOM").Value)
    End Function

    Private Sub btnAjouter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAjouter.Click
        Dim err As String = AjouterPatient(txtNouveau.Text)
        If err <> "" Then
            OutilsEcran.MessageErreur("MsgAttention", err, "", "", Nothing, Nothing)
            Me.ActiveControl = txtNouveau
            Exit Sub
        End If
        Dim nom As String = OutilsConv.DebutMajuscule(OutilsConv.String2StringSQL(txtNouveau.Text))
        txtNouveau.Text = ""
        txtRecherche.Text = ""
        ChargerListe(nom)
        Me.ActiveControl = liste
    End Sub

    Private Sub txtNouveau_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtNouveau.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btnAjouter_Click(sender, e)
        End If
    End Sub

    Private Sub btnSupprimer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSupprimer.Click
        If liste.CurrentRow Is Nothing Then Exit Sub
        Dim msg As String = Ressources.LireChaine("Msg000020", False).Replace("%1", NomSelectionne())
        If OutilsEcran.Confirmer("", "Titre00029", msg, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            SupprimerPatient(CInt(liste.CurrentRow.Cells("colID").Value))
            ChargerListe("")
        End If
    End Sub

    Private Sub btnFiche_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFiche.Click, liste.CellDoubleClick
        If NomSelectionne() = "" Then Exit Sub
        Dim frm As New frmficheAdministrative(NomSelectionne())
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnHistorique_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHistorique.Click
        If NomSelectionne() = "" Then Exit Sub
        Dim frm As New frmHistoriqueActes(NomSelectionne())
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>Ctrl+A ouvre la fiche administrative du patient choisi, Ctrl+H son historique des actes.</summary>
    Private Sub liste_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles liste.KeyDown
        If e.Control And e.KeyCode = Keys.A Then
            e.Handled = True
            btnFiche_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.H Then
            e.Handled = True
            btnHistorique_Click(sender, e)
        End If
    End Sub

    Private Sub Imprimer(ByVal Mode As OutilsReport.eModeImpression)
        Try
            Dim frm As New Report.frmTableNomsPatients(Mode, Me)
            If Not frm.NoRecord Then frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        Imprimer(OutilsReport.eModeImpression.Apercu)
    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        Imprimer(OutilsReport.eModeImpression.Impression)
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

#End Region

End Class
