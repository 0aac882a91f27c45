Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

''' <summary>
''' Choix d'un compte de trésorerie "0" à "9" parmi les lignes MOD de agfsys (Params.iCompta.ComptesTresorerie),
''' limité aux codes de agValeursAutorisees (un blanc y admet l'absence de compte) et, sauf agAutoriserLesDesactives,
''' aux comptes qui ont un libellé.
''' </summary>
Public Class ctrlCpteTres
    Implements IControleAg

    Private m_valeursautorisees As String = "0123456789"
    Private m_autoriserdesactives As Boolean = False
    Private m_xlibelle As Integer = 110
    Private m_valeurinitiale As String = ""

    Public Event agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Implements IControleAg.agSaisieTerminee
    Public Event agSaisieCommencee() Implements IControleAg.agSaisieCommencee

    ''' <summary>
    ''' Le code du compte choisi ("" pour aucun) ; une valeur posée par le code devient la référence.
    ''' </summary>
    Public Property agValue() As String
        Get
            If Saisie.SelectedIndex < 0 Then Return ""
            Return CStr(Saisie.SelectedItem).Substring(0, 1).Trim
        End Get
        Set(ByVal Value As String)
            RemplirListe(Value.Trim)
            m_valeurinitiale = agValue
            AfficherLibelle()
        End Set
    End Property

    Public Property agValeursAutorisees() As String
        Get
            Return m_valeursautorisees
        End Get
        Set(ByVal Value As String)
            m_valeursautorisees = Value
            RemplirListe(agValue)
        End Set
    End Property

    Public Property agAutoriserLesDesactives() As Boolean
        Get
            Return m_autoriserdesactives
        End Get
        Set(ByVal Value As Boolean)
            m_autoriserdesactives = Value
            RemplirListe(agValue)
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

    ''' <summary>
    ''' Le solde du compte choisi au début de l'exercice, en euros.
    ''' </summary>
    Public ReadOnly Property agSoldeDebutEx() As Double
        Get
            Dim c As Params.CompteTresorerie = Compte(agValue)
            If c Is Nothing Then Return 0
            Return c.SoldeDebutExEnEuros
        End Get
    End Property

    Private Function Compte(ByVal code As String) As Params.CompteTresorerie
        If code.Length <> 1 OrElse Not Char.IsDigit(code(0)) Then Return Nothing
        Return Params.iCompta.ComptesTresorerie(CInt(code))
    End Function

    ''' <summary>
    ''' Vrai si le code fait partie des valeurs autorisées ici et désigne un compte actif (ou si les désactivés sont admis).
    ''' </summary>
    Private Function CodeAutorise(ByVal code As String) As Boolean
        If code = "" Then Return m_valeursautorisees.Contains(" ")
        If Not m_valeursautorisees.Contains(code) Then Return False
        Dim c As Params.CompteTresorerie = Compte(code)
        If c Is Nothing Then Return False
        Return m_autoriserdesactives Or c.Libelle <> ""
    End Function

    ''' <summary>
    ''' Une ligne par compte autorisé : "code - libellé", ou " " pour l'absence de compte ; le code courant hors de la
    ''' liste (compte désactivé ou non autorisé ici) y est ajouté seul, pour être affiché puis refusé.
    ''' </summary>
    Private Sub RemplirListe(ByVal courant As String)
        Saisie.Items.Clear()
        For Each code As Char In m_valeursautorisees
            If CodeAutorise(CStr(code).Trim) Then
                If code = " "c Then Saisie.Items.Add(" ") Else Saisie.Items.Add(code & " - " & Compte(code).Libelle)
            End If
        Next
        Dim i As Integer = IndexDuCode(courant)
        If i < 0 Then i = Saisie.Items.Add(IIf(courant = "", " ", courant))
        Saisie.SelectedIndex = i
    End Sub

    Private Function IndexDuCode(ByVal code As String) As Integer
        For i As Integer = 0 To Saisie.Items.Count - 1
            If CStr(Saisie.Items(i)).Substring(0, 1).Trim = code Then Return i
        Next
        Return -1
    End Function

    Private Sub AfficherLibelle()
        Dim c As Params.CompteTresorerie = Compte(agValue)
        If c Is Nothing Then lblLibelle.Text = "" Else lblLibelle.Text = c.Libelle
    End Sub

    Public Sub agVerifierSaisie(ByVal SaisieTerminee As Boolean, Optional ByVal ForcerPasDeModification As Boolean = False) Implements IControleAg.agVerifierSaisie
        Dim message As String = ""
        Dim code As String = agValue

        If Not CodeAutorise(code) Then
            If code = "" Then
                message = Ressources.LireChaine("ErrChampObligatoire", False)
            Else
                message = Ressources.LireChaine("ErrCodeInconnu", False)
            End If
        End If
        AfficherLibelle()

        If SaisieTerminee Then
            RaiseEvent agSaisieTerminee(Me, message, Not ForcerPasDeModification And m_valeurinitiale <> code)
            m_valeurinitiale = code
        End If
    End Sub

    Private Sub Disposer()
        Saisie.Width = Math.Max(Math.Min(Width, m_xlibelle - 4), 20)
        Saisie.DropDownWidth = Math.Max(Saisie.Width, 180)
        lblLibelle.Left = m_xlibelle
        lblLibelle.Width = Math.Max(Width - m_xlibelle, 0)
    End Sub

    Private Sub Saisie_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Saisie.KeyPress
        RaiseEvent agSaisieCommencee()
        ConvertirTouchesNumeriquesSansShift(e.KeyChar)
    End Sub

    Private Sub Saisie_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Saisie.SelectedIndexChanged
        AfficherLibelle()
    End Sub

    Private Sub ctrlCpteTres_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        ' Les libellés ont pu changer (Tables ▸ Comptes de trésorerie) depuis le dernier passage.
        RemplirListe(agValue)
        m_valeurinitiale = agValue
    End Sub

    Private Sub ctrlCpteTres_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
        agVerifierSaisie(True)
    End Sub

    Private Sub ctrlCpteTres_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ChangerLookTooltip(ToolTip1)
    End Sub

    Private Sub ctrlCpteTres_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Disposer()
    End Sub

End Class
