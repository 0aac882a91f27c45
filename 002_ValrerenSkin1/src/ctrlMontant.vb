Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

''' <summary>
''' Saisie d'un montant borné par agMinValue et agMaxValue, affiché au format agFormatValeur, avec l'unité
''' monétaire à la position agXlibelle et, si agAutoriserFrancs et si l'utilisateur affiche les montants en francs,
''' sa contre-valeur à agXLibelleConversion.
''' </summary>
Public Class ctrlMontant
    Implements IControleAg

    Private m_minvalue As Double = -9999999.99
    Private m_maxvalue As Double = 9999999.99
    Private m_format As String = "0.00"
    Private m_devise As OutilsCompta.eDevise = OutilsCompta.eDevise.Euros
    Private m_autoriserfrancs As Boolean = False
    Private m_aveccalculatrice As Boolean = False
    Private m_canbezero As Boolean = True
    Private m_xlibelle As Integer = 110
    Private m_xconversion As Integer = 178
    ''' <summary>
    ''' Montant au dernier Enter ou à la dernière vérification terminée.
    ''' </summary>
    Private m_valeurinitiale As Double = 0

    Public Event agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Implements IControleAg.agSaisieTerminee
    Public Event agSaisieCommencee() Implements IControleAg.agSaisieCommencee

    ''' <summary>
    ''' Le montant de la zone (0 si elle est vide ou illisible) ; une valeur posée par le code devient la référence.
    ''' </summary>
    Public Property agValue() As Double
        Get
            Dim v As Double
            If LireMontant(Saisie.Text, v) Then Return v
            Return 0
        End Get
        Set(ByVal Value As Double)
            Saisie.Text = Format(Value, m_format)
            m_valeurinitiale = agValue
            AfficherLibelles()
        End Set
    End Property

    Public Property agMinValue() As Double
        Get
            Return m_minvalue
        End Get
        Set(ByVal Value As Double)
            m_minvalue = Value
        End Set
    End Property

    Public Property agMaxValue() As Double
        Get
            Return m_maxvalue
        End Get
        Set(ByVal Value As Double)
            m_maxvalue = Value
        End Set
    End Property

    Public Property agFormatValeur() As String
        Get
            Return m_format
        End Get
        Set(ByVal Value As String)
            m_format = Value
        End Set
    End Property

    Public Property agDevise() As OutilsCompta.eDevise
        Get
            Return m_devise
        End Get
        Set(ByVal Value As OutilsCompta.eDevise)
            m_devise = Value
            AfficherLibelles()
        End Set
    End Property

    Public Property agAutoriserFrancs() As Boolean
        Get
            Return m_autoriserfrancs
        End Get
        Set(ByVal Value As Boolean)
            m_autoriserfrancs = Value
            AfficherLibelles()
        End Set
    End Property

    Public Property agAvecCalculatrice() As Boolean
        Get
            Return m_aveccalculatrice
        End Get
        Set(ByVal Value As Boolean)
            m_aveccalculatrice = Value
        End Set
    End Property

    Public Property agCanBeZero() As Boolean
        Get
            Return m_canbezero
        End Get
        Set(ByVal Value As Boolean)
            m_canbezero = Value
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

    Public Property agXLibelleConversion() As Integer
        Get
            Return m_xconversion
        End Get
        Set(ByVal Value As Integer)
            m_xconversion = Value
            Disposer()
        End Set
    End Property

    ''' <summary>
    ''' Lit un montant tapé avec une virgule ou un point ; faux si le texte n'est pas un nombre (une zone vide vaut 0).
    ''' </summary>
    Private Function LireMontant(ByVal t As String, ByRef v As Double) As Boolean
        If t.Trim = "" Then
            v = 0
            Return True
        End If
        Return Double.TryParse(OutilsConv.TraiterSeparateurDecimal(t.Replace(" ", "")), Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, v)
    End Function

    ''' <summary>
    ''' L'unité de la saisie et, quand les francs sont admis et demandés (Params.iEcran.AfficherFrancs), la
    ''' contre-valeur dans l'autre unité.
    ''' </summary>
    Private Sub AfficherLibelles()
        Dim v As Double = agValue
        lblDevise.Text = IIf(m_devise = OutilsCompta.eDevise.Euros, "€", "F")
        lblConversion.Visible = m_autoriserfrancs And Params.iEcran.AfficherFrancs
        If m_devise = OutilsCompta.eDevise.Euros Then
            lblConversion.Text = Format(OutilsCompta.Euros2Francs(v), m_format) & " F"
        Else
            lblConversion.Text = Format(OutilsCompta.Francs2Euros(v), m_format) & " €"
        End If
    End Sub

    Public Sub agVerifierSaisie(ByVal SaisieTerminee As Boolean, Optional ByVal ForcerPasDeModification As Boolean = False) Implements IControleAg.agVerifierSaisie
        Dim message As String = ""
        Dim v As Double

        If Not LireMontant(Saisie.Text, v) Then
            message = Ressources.LireChaine("ErrMontantInvalide", False)
        Else
            ' Le montant est arrondi au nombre de décimales du format, puis réaffiché dans ce format.
            Dim decimales As Integer = 0
            If m_format.IndexOf(".") >= 0 Then decimales = m_format.Length - m_format.IndexOf(".") - 1
            v = Math.Round(v, decimales)
            Saisie.Text = Format(v, m_format)
            If v < m_minvalue Or v > m_maxvalue Then
                message = Ressources.LireChaine("ErrMontantBornes", False).Replace("%1", Format(m_minvalue, m_format)).Replace("%2", Format(m_maxvalue, m_format))
            ElseIf v = 0 And Not m_canbezero Then
                message = Ressources.LireChaine("ErrMontantNul", False)
            End If
        End If
        AfficherLibelles()

        If SaisieTerminee Then
            RaiseEvent agSaisieTerminee(Me, message, Not ForcerPasDeModification And m_valeurinitiale <> agValue)
            m_valeurinitiale = agValue
        End If
    End Sub

    Private Sub Disposer()
        Saisie.Width = Math.Max(Math.Min(Width, m_xlibelle - 4), 20)
        lblDevise.Left = m_xlibelle
        lblConversion.Left = m_xconversion
        lblConversion.Width = Math.Max(Width - m_xconversion, 0)
    End Sub

    Private Sub Saisie_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Saisie.KeyPress
        RaiseEvent agSaisieCommencee()
        ' Un opérateur ouvre la calculatrice, partant du montant affiché ; elle réécrit la zone.
        If m_aveccalculatrice And InStr("+*/", e.KeyChar) > 0 Then
            e.Handled = True
            Dim calc As New frmCalculatrice(Saisie.Text, IIf(e.KeyChar = "*"c, "x", e.KeyChar), "", Saisie, m_format)
            calc.StartPosition = FormStartPosition.Manual
            calc.Location = PointToScreen(New Point(0, Height))
            calc.ShowDialog()
            calc.Dispose()
            Exit Sub
        End If
        If e.KeyChar <> "-"c Then ConvertirTouchesNumeriquesSansShift(e.KeyChar)
        If Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) And InStr(",.-", e.KeyChar) = 0 Then e.Handled = True
    End Sub

    Private Sub Saisie_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Saisie.GotFocus
        ' Un écran qui donne le focus directement à la zone laisse le contrôle sans contrôle actif, et la première
        ' tabulation resterait alors sur place (Mono).
        ActiveControl = Saisie
        Saisie.SelectAll()
    End Sub

    Private Sub ctrlMontant_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Enter
        m_valeurinitiale = agValue
    End Sub

    Private Sub ctrlMontant_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
        agVerifierSaisie(True)
    End Sub

    Private Sub ctrlMontant_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ChangerLookTooltip(ToolTip1)
    End Sub

    Private Sub ctrlMontant_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Disposer()
    End Sub

End Class
