Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

''' <summary>
''' Saisie d'une date au format jj/mm/aaaa, contrôlée selon agMode par rapport à l'exercice en cours,
''' avec un libellé (jour de la semaine ou durée écoulée) à la position agXlibelle.
''' </summary>
Public Class ctrlDate
    Implements IControleAg

    Public Enum eMode
        ModeExerciceEnCoursAnneeEnCours
        ModeToutesAnnees
        ModePasDateFuture
    End Enum
    Public Enum eModeLibelle
        JourSemaine
        DureeEcoulee
    End Enum

    Private m_obligatoire As Boolean = False
    Private m_mode As eMode = eMode.ModeExerciceEnCoursAnneeEnCours
    Private m_modelibelle As eModeLibelle = eModeLibelle.JourSemaine
    Private m_xlibelle As Integer = 103
    ''' <summary>
    ''' Texte au dernier Enter ou à la dernière vérification terminée, pour savoir si la saisie a modifié la date.
    ''' </summary>
    Private m_valeurinitiale As String = ""

    Public Event agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Implements IControleAg.agSaisieTerminee
    Public Event agSaisieCommencee() Implements IControleAg.agSaisieCommencee

    ''' <summary>
    ''' La date saisie, sans heure ; Nothing (01/01/0001) quand la zone est vide ou la saisie invalide.
    ''' </summary>
    Public Property agDateValue() As Date
        Get
            Return LireDate(Saisie.Text)
        End Get
        Set(ByVal Value As Date)
            If Value = Nothing Then agTextValue = "" Else agTextValue = Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        End Set
    End Property

    ''' <summary>
    ''' Le texte de la zone ; une valeur posée par le code devient la référence (pas de modification signalée).
    ''' </summary>
    Public Property agTextValue() As String
        Get
            Return Saisie.Text
        End Get
        Set(ByVal Value As String)
            Saisie.Text = Value
            m_valeurinitiale = Saisie.Text
            AfficherLibelle()
        End Set
    End Property

    ''' <summary>
    ''' La date en littéral SQL, telle que les requêtes du programme l'incorporent.
    ''' </summary>
    Public ReadOnly Property agSqlValue() As String
        Get
            Return OutilsConv.Date2DateSQL(agDateValue)
        End Get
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

    Public Property agObligatoire() As Boolean
        Get
            Return m_obligatoire
        End Get
        Set(ByVal Value As Boolean)
            m_obligatoire = Value
        End Set
    End Property

    Public Property agMode() As eMode
        Get
            Return m_mode
        End Get
        Set(ByVal Value As eMode)
            m_mode = Value
        End Set
    End Property

    Public Property agModeLibelle() As eModeLibelle
        Get
            Return m_modelibelle
        End Get
        Set(ByVal Value As eModeLibelle)
            m_modelibelle = Value
            AfficherLibelle()
        End Set
    End Property

    ''' <summary>
    ''' Lit une date tapée jj/mm/aaaa, j/m/aa, jjmmaaaa ou jjmmaa ; Nothing si le texte n'en est pas une.
    ''' </summary>
    Private Function LireDate(ByVal t As String) As Date
        Dim d As Date
        If Date.TryParseExact(t.Trim, New String() {"d/M/yyyy", "d/M/yy", "ddMMyyyy", "ddMMyy"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
        Return Nothing
    End Function

    ''' <summary>
    ''' Bornes de la saisie selon le mode : l'exercice en cours (ou l'exercice archivé consulté) jusqu'à la fin de
    ''' l'année en cours, aucune borne, ou pas au-delà d'aujourd'hui.
    ''' </summary>
    Private Sub Bornes(ByRef Mini As Date, ByRef Maxi As Date)
        Mini = Date.MinValue
        Maxi = Date.MaxValue
        Select Case m_mode
            Case eMode.ModeExerciceEnCoursAnneeEnCours
                If Params.iUtilisateur.ModeArchive Then
                    Mini = New Date(Params.iUtilisateur.ExerciceArchiveEC, 1, 1)
                    Maxi = New Date(Params.iUtilisateur.ExerciceArchiveEC, 12, 31)
                Else
                    Mini = New Date(Params.iUtilisateur.ExerciceEC, 1, 1)
                    Maxi = New Date(Math.Max(Params.iUtilisateur.ExerciceEC, Now.Year), 12, 31)
                End If
            Case eMode.ModePasDateFuture
                Maxi = Now.Date
        End Select
    End Sub

    Private Sub AfficherLibelle()
        Dim d As Date = agDateValue
        If d = Nothing Then
            lblLibelle.Text = ""
        ElseIf m_modelibelle = eModeLibelle.JourSemaine Then
            lblLibelle.Text = OutilsConv.DebutMajuscule(Format(d, "dddd"))
        Else
            lblLibelle.Text = DureeEcoulee(d, Now)
        End If
    End Sub

    Public Sub agVerifierSaisie(ByVal SaisieTerminee As Boolean, Optional ByVal ForcerPasDeModification As Boolean = False) Implements IControleAg.agVerifierSaisie
        Dim message As String = ""
        Dim d As Date = LireDate(Saisie.Text)
        Dim mini, maxi As Date

        If Saisie.Text.Trim = "" Then
            Saisie.Text = ""
            If m_obligatoire Then message = Ressources.LireChaine("ErrChampObligatoire", False)
        ElseIf d = Nothing Then
            message = Ressources.LireChaine("ErrDateInvalide", False)
        Else
            ' La date reconnue est réécrite au format jj/mm/aaaa.
            Saisie.Text = d.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            Bornes(mini, maxi)
            If d < mini Then
                message = Ressources.LireChaine("ErrDateMin", False)
            ElseIf d > maxi Then
                message = Ressources.LireChaine("ErrDateMax", False)
            End If
        End If
        AfficherLibelle()

        If SaisieTerminee Then
            RaiseEvent agSaisieTerminee(Me, message, Not ForcerPasDeModification And m_valeurinitiale <> Saisie.Text)
            m_valeurinitiale = Saisie.Text
        End If
    End Sub

    Private Sub Disposer()
        Saisie.Width = Math.Max(Math.Min(Width, m_xlibelle - 4), 20)
        lblLibelle.Left = m_xlibelle
        lblLibelle.Width = Math.Max(Width - m_xlibelle, 0)
    End Sub

    Private Sub Saisie_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Saisie.KeyPress
        RaiseEvent agSaisieCommencee()
        ' Chiffres tapés sans Maj sur un clavier français, puis seuls chiffres et "/" sont admis.
        ConvertirTouchesNumeriquesSansShift(e.KeyChar)
        If Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) And e.KeyChar <> "/"c Then e.Handled = True
    End Sub

    Private Sub Saisie_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Saisie.GotFocus
        ' Un écran qui donne le focus directement à la zone laisse le contrôle sans contrôle actif, et la première
        ' tabulation resterait alors sur place (Mono).
        ActiveControl = Saisie
        Saisie.SelectAll()
    End Sub

    Private Sub ctrlDate_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        m_valeurinitiale = Saisie.Text
    End Sub

    Private Sub ctrlDate_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
        agVerifierSaisie(True)
    End Sub

    Private Sub ctrlDate_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ChangerLookTooltip(ToolTip1)
    End Sub

    Private Sub ctrlDate_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Disposer()
    End Sub

End Class
