Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

''' <summary>
''' Saisie d'un code pris dans une table de l'utilisateur selon agMode (plan comptable, banques, écritures types,
''' formats d'exportation, rubriques 2035, actes, types de tiers payant), restreinte par agSelection (un filtre
''' RowFilter sur les colonnes de la table), avec sa liste déroulante (BoutonListe, F4 ou Alt+Bas) et son libellé.
''' </summary>
Public Class ctrlListe
    Implements IControleAg

    Public Enum eMode
        CompteNomenclature
        Banque
        EcrituresTypesMAJ
        FichiersImportExport
        RubriquesComptables
        TypeActe
        TypeTP
    End Enum

    Private m_mode As eMode = eMode.CompteNomenclature
    Private m_selection As String = ""
    Private m_obligatoire As Boolean = False
    Private m_autorisergrap As Boolean = False
    Private m_pasdebouton As Boolean = False
    Private m_repositionnement As Boolean = True
    Private m_aveclibelle As Boolean = True
    Private m_largeur As Integer = 68
    Private m_xlibelle As Integer = 110
    Private m_valeurinitiale As String = ""
    ''' <summary>
    ''' La table du mode (colonnes CODE et LIBELLE au moins), lue à la première recherche et relue à chaque fin de
    ''' saisie et à chaque ouverture de la liste.
    ''' </summary>
    Private m_table As DataTable = Nothing

    Public Event agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Implements IControleAg.agSaisieTerminee
    Public Event agSaisieCommencee() Implements IControleAg.agSaisieCommencee

#Region "Propriétés"

    ''' <summary>
    ''' Le code saisi ; une valeur posée par le code devient la référence (pas de modification signalée).
    ''' </summary>
    Public Property agValue() As String
        Get
            Return Saisie.Text.Trim
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = ""
            Saisie.Text = Value.Trim
            m_valeurinitiale = Saisie.Text
            AfficherLibelle()
        End Set
    End Property

    Public Property agLibelle() As String
        Get
            Return lblLibelle.Text
        End Get
        Set(ByVal Value As String)
            lblLibelle.Text = Value
        End Set
    End Property

    Public Property agXlibelle() As Integer
        Get
            Return m_xlibelle
        End Get
        Set(ByVal Value As Integer)
            m_xlibelle = Value
            Disposer()
        End Set
    End Property

    Public Property agLargeurSaisie() As Integer
        Get
            Return m_largeur
        End Get
        Set(ByVal Value As Integer)
            m_largeur = Value
            Disposer()
        End Set
    End Property

    Public Property agAvecLibelle() As Boolean
        Get
            Return m_aveclibelle
        End Get
        Set(ByVal Value As Boolean)
            m_aveclibelle = Value
            Disposer()
        End Set
    End Property

    Public Property agObligatoire() As Boolean
        Get
            Return m_obligatoire
        End Get
        Set(ByVal Value As Boolean)
            m_obligatoire = Value
        End Set
    End Property

    ''' <summary>
    ''' En mode TypeTP, admet aussi le type "GRAP" des écritures en grappe.
    ''' </summary>
    Public Property agAutoriserGRAP() As Boolean
        Get
            Return m_autorisergrap
        End Get
        Set(ByVal Value As Boolean)
            m_autorisergrap = Value
        End Set
    End Property

    Public Property agPasDeBouton() As Boolean
        Get
            Return m_pasdebouton
        End Get
        Set(ByVal Value As Boolean)
            m_pasdebouton = Value
            Disposer()
        End Set
    End Property

    ''' <summary>
    ''' La liste s'ouvre sur le code saisi.
    ''' </summary>
    Public Property agRepositionnementListe() As Boolean
        Get
            Return m_repositionnement
        End Get
        Set(ByVal Value As Boolean)
            m_repositionnement = Value
        End Set
    End Property

    Public Property agMode() As eMode
        Get
            Return m_mode
        End Get
        Set(ByVal Value As eMode)
            m_mode = Value
            m_table = Nothing
            ' Les codes se tapent en majuscules ; le libellé d'une écriture type garde sa casse.
            Saisie.CharacterCasing = IIf(m_mode = eMode.EcrituresTypesMAJ, CharacterCasing.Normal, CharacterCasing.Upper)
            Select Case m_mode
                Case eMode.CompteNomenclature : Saisie.MaxLength = 6
                Case eMode.RubriquesComptables : Saisie.MaxLength = 2
                Case eMode.EcrituresTypesMAJ : Saisie.MaxLength = 36
                Case eMode.FichiersImportExport : Saisie.MaxLength = 50
                Case Else : Saisie.MaxLength = 8
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Filtre des lignes admises, sur les colonnes de la table du mode (ex. "CLE &lt;&gt; 'SIG'", "patrim = true and typ = 'REC'").
    ''' </summary>
    Public Property agSelection() As String
        Get
            Return m_selection
        End Get
        Set(ByVal Value As String)
            m_selection = Value
        End Set
    End Property

    ''' <summary>
    ''' Type (DEP / REC) du compte saisi, en mode CompteNomenclature.
    ''' </summary>
    Public ReadOnly Property agTypeCompte() As String
        Get
            Return OutilsConv.DBnullDonneVide(Colonne("TYP"))
        End Get
    End Property

    ''' <summary>
    ''' Rubrique 2035 du compte saisi.
    ''' </summary>
    Public ReadOnly Property agRubriqueCompte() As String
        Get
            Return OutilsConv.DBnullDonneVide(Colonne("RUB"))
        End Get
    End Property

    ''' <summary>
    ''' Pourcentage professionnel par défaut du compte saisi.
    ''' </summary>
    Public ReadOnly Property agPourcentProf() As Double
        Get
            Return OutilsConv.DBnullDonneDoubleZero(Colonne("PCT"))
        End Get
    End Property

    ''' <summary>
    ''' Vrai pour les comptes d'amortissement (dotation, réintégration), dont les écritures ne donnent lieu à aucun
    ''' règlement et passent par le compte de trésorerie 9.
    ''' </summary>
    Public ReadOnly Property agPasDeReglement() As Boolean
        Get
            Return agValue <> "" And (agValue = Params.iCompta.DefAmortDotation Or agValue = Params.iCompta.DefAmortReinteg)
        End Get
    End Property

    ''' <summary>
    ''' Compte de trésorerie proposé pour le compte saisi : celui qui lui est rattaché, 9 s'il n'y a pas de règlement,
    ''' sinon le compte de trésorerie par défaut.
    ''' </summary>
    Public ReadOnly Property agCompteTresorerie() As String
        Get
            If agValue = "" Then Return ""
            For i As Integer = 0 To 9
                Dim c As Params.CompteTresorerie = Params.iCompta.ComptesTresorerie(i)
                If c IsNot Nothing AndAlso c.CompteNomenclature = agValue Then Return CStr(i)
            Next
            If agPasDeReglement Then Return "9"
            Return Params.iCompta.DefCompteTresorerie
        End Get
    End Property

    ''' <summary>
    ''' En mode FichiersImportExport : le format du fichier choisi (DELIRIEN : largeur fixe, sans délimiteurs).
    ''' </summary>
    Public ReadOnly Property agTypeFichier() As OutilsSauvegardeEtExport.TypeFichierImportExport
        Get
            Dim delirien As Object = Colonne("DELIRIEN")
            If Not IsDBNull(delirien) AndAlso CBool(delirien) Then Return OutilsSauvegardeEtExport.TypeFichierImportExport.SansDelimiteurs
            Return OutilsSauvegardeEtExport.TypeFichierImportExport.AvecDelimiteurs
        End Get
    End Property

    ''' <summary>
    ''' En mode FichiersImportExport : le chemin du fichier choisi, dans le dossier de l'utilisateur sauf chemin complet.
    ''' </summary>
    Public ReadOnly Property agCheminFichier() As String
        Get
            If System.IO.Path.IsPathRooted(agValue) Or agValue.Contains(":") Then Return agValue
            Return Params.iUtilisateur.DossierUtilisateur & "\" & agValue
        End Get
    End Property

#End Region

#Region "Table du mode"

    Private Function Table(Optional ByVal Recharger As Boolean = False) As DataTable
        If m_table Is Nothing Or Recharger Then
            Dim sql As String = ""
            Select Case m_mode
                Case eMode.CompteNomenclature : sql = "select * from agfplc order by CODE"
                Case eMode.Banque : sql = "select * from agfsys where CLE = 'BQE' order by CODE"
                Case eMode.EcrituresTypesMAJ : sql = "select LIB as CODE, LIB as LIBELLE from agflib order by LIB"
                Case eMode.FichiersImportExport : sql = "select * from agfpar order by CODE"
                Case eMode.RubriquesComptables : sql = "select * from agfrub order by CODE"
                Case eMode.TypeActe : sql = "select * from agfsys where CLE = 'ACT' order by CODE"
                Case eMode.TypeTP : sql = "select * from agfsys where CLE = 'TIE' order by CODE"
            End Select
            m_table = OutilsBD.LireTable(sql, Params.iUtilisateur.Base)
        End If
        Return m_table
    End Function

    ''' <summary>
    ''' Les lignes de la table, restreintes par agSelection si demandé.
    ''' </summary>
    Private Function Vue(ByVal AvecSelection As Boolean, Optional ByVal Recharger As Boolean = False) As DataView
        Return New DataView(Table(Recharger), IIf(AvecSelection, m_selection, ""), "", DataViewRowState.CurrentRows)
    End Function

    Private Function Ligne(ByVal code As String, ByVal AvecSelection As Boolean) As DataRow
        If code = "" Then Return Nothing
        For Each r As DataRowView In Vue(AvecSelection)
            If String.Compare(OutilsConv.DBnullDonneVide(r("CODE")), code, True) = 0 Then Return r.Row
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Une colonne de la ligne du code saisi, DBNull s'il n'est pas dans la table.
    ''' </summary>
    Private Function Colonne(ByVal nom As String) As Object
        Dim r As DataRow = Ligne(agValue, False)
        If r Is Nothing OrElse Not r.Table.Columns.Contains(nom) Then Return DBNull.Value
        Return r(nom)
    End Function

#End Region

    Private Sub AfficherLibelle()
        Dim r As DataRow = Ligne(agValue, False)
        If r IsNot Nothing Then
            lblLibelle.Text = OutilsConv.DBnullDonneVide(r("LIBELLE"))
        ElseIf m_mode = eMode.Banque And agValue <> "" Then
            lblLibelle.Text = Ressources.LireChaine("LibBanqueInconnue", False)
        Else
            lblLibelle.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Un code absent de la table (ou exclu par agSelection) est refusé, sauf une banque inconnue, admise avec le
    ''' libellé LibBanqueInconnue ; une écriture type inconnue donne ErrEcritureTypeInconnue (l'écran la crée alors).
    ''' </summary>
    Public Sub agVerifierSaisie(ByVal SaisieTerminee As Boolean, Optional ByVal ForcerPasDeModification As Boolean = False) Implements IControleAg.agVerifierSaisie
        Dim message As String = ""
        Dim code As String = Saisie.Text.Trim

        If code = "" Then
            If m_obligatoire Then message = Ressources.LireChaine("ErrChampObligatoire", False)
        ElseIf Not (m_mode = eMode.TypeTP And m_autorisergrap And code.ToUpper = "GRAP") Then
            Dim r As DataRow
            Table(SaisieTerminee)
            r = Ligne(code, True)
            If r IsNot Nothing Then
                ' Le code prend l'écriture de la table.
                code = OutilsConv.DBnullDonneVide(r("CODE"))
            ElseIf m_mode = eMode.EcrituresTypesMAJ Then
                message = Ressources.LireChaine("ErrEcritureTypeInconnue", False)
            ElseIf m_mode <> eMode.Banque Then
                message = Ressources.LireChaine("ErrCodeInconnu", False)
            End If
        End If
        If Saisie.Text <> code Then Saisie.Text = code
        AfficherLibelle()

        If SaisieTerminee Then
            RaiseEvent agSaisieTerminee(Me, message, Not ForcerPasDeModification And m_valeurinitiale <> code)
            m_valeurinitiale = code
        End If
    End Sub

#Region "Liste déroulante"

    ''' <summary>
    ''' Ouvre sous la zone, dans une petite fenêtre sans bord, la liste des codes admis (avec leur libellé) ; un
    ''' clic ou Entrée choisit, Échap ou un clic ailleurs ferme.
    ''' </summary>
    Private Sub OuvrirListe()
        If Not Enabled Or Not BoutonListe.Enabled Then Exit Sub
        Dim codes As New List(Of String)
        Dim lb As New ListBox With {.IntegralHeight = False, .Dock = DockStyle.Fill, .Font = Saisie.Font}
        For Each r As DataRowView In Vue(True, True)
            codes.Add(OutilsConv.DBnullDonneVide(r("CODE")))
            lb.Items.Add(IIf(m_mode = eMode.EcrituresTypesMAJ, codes.Last, codes.Last & "   " & OutilsConv.DBnullDonneVide(r("LIBELLE"))))
            If m_repositionnement And String.Compare(codes.Last, agValue, True) = 0 Then lb.SelectedIndex = codes.Count - 1
        Next
        If lb.SelectedIndex < 0 And codes.Count > 0 Then lb.SelectedIndex = 0
        Dim ecran As Form = CType(TopLevelControl, Form)
        Dim liste As New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual,
                                    .Location = Saisie.PointToScreen(New Point(0, Saisie.Height)),
                                    .Size = New Size(Math.Max(Width, 300), Math.Min(200, lb.ItemHeight * codes.Count + 6))}
        liste.Controls.Add(lb)
        Dim fermer = Sub(choix As Boolean)
                         If liste.IsDisposed Then Exit Sub
                         Dim i As Integer = lb.SelectedIndex
                         liste.Close()
                         ecran.Activate()
                         Saisie.Focus()
                         ' Le code choisi termine la saisie, comme s'il avait été tapé puis validé.
                         If choix And i >= 0 Then
                             Saisie.Text = codes(i)
                             agVerifierSaisie(True)
                         End If
                     End Sub
        AddHandler lb.Click, Sub() fermer(True)
        AddHandler lb.KeyDown, Sub(s As Object, e As KeyEventArgs)
                                   If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
                                       e.SuppressKeyPress = True
                                       fermer(e.KeyCode = Keys.Enter)
                                   End If
                               End Sub
        AddHandler liste.Deactivate, Sub() If Not liste.IsDisposed Then liste.Close()
        liste.Show(ecran)
        lb.Focus()
    End Sub

    Private Sub BoutonListe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BoutonListe.Click
        OuvrirListe()
    End Sub

    Private Sub Saisie_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Saisie.KeyDown
        If e.KeyCode = Keys.F4 Or (e.Alt And e.KeyCode = Keys.Down) Then
            e.SuppressKeyPress = True
            If Not m_pasdebouton Then OuvrirListe()
        End If
    End Sub

#End Region

    Private Sub Disposer()
        Saisie.Width = m_largeur
        BoutonListe.Left = m_largeur + 1
        BoutonListe.Visible = Not m_pasdebouton
        lblLibelle.Left = m_xlibelle
        lblLibelle.Width = Math.Max(Width - m_xlibelle, 0)
        lblLibelle.Visible = m_aveclibelle
    End Sub

    Private Sub Saisie_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Saisie.KeyPress
        RaiseEvent agSaisieCommencee()
    End Sub

    Private Sub Saisie_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Saisie.GotFocus
        ' Un écran qui donne le focus directement à la zone laisse le contrôle sans contrôle actif, et la première
        ' tabulation resterait alors sur place (Mono).
        ActiveControl = Saisie
        Saisie.SelectAll()
    End Sub

    Private Sub ctrlListe_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        m_valeurinitiale = Saisie.Text.Trim
    End Sub

    Private Sub ctrlListe_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
        agVerifierSaisie(True)
    End Sub

    Private Sub ctrlListe_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ChangerLookTooltip(ToolTip1)
    End Sub

    Private Sub ctrlListe_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Disposer()
    End Sub

End Class
