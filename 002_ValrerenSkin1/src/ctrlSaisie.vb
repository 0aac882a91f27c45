' A user control around the text box Saisie that gathers one value, applies length, casing and
' trimming options, and reports the result when editing ends. Entering the control stores the
' current text as the baseline m_valeurinitiale and raises agGotFocus. Each key press raises
' agSaisieCommencee, and each key release hands the box and the six allow-flags to TraiterKeyUp.
' Losing focus runs agVerifierSaisie(True), which trims, checks the mandatory rule or the
' agControle callback, and raises agSaisieTerminee with a message and a modified flag measured
' against the baseline. The agValue setter, Enter and agVerifierSaisie all rewrite that baseline.
Imports Valreren.Kernel
Imports Valreren.Kernel.Ressources
Imports Valreren.Kernel.OutilsEcran

Public Class ctrlSaisie
    Implements IControleAg
    'Déclaration des variables qui vont stocker les propriétés
    '---------------------------------------------------------
    Private m_AutoriserAlpha As Boolean = True
    Private m_AutoriserBlanc As Boolean = True
    Private m_AutoriserNum As Boolean = True
    Private m_AutoriserVirgule As Boolean = True
    Private m_AutoriserMoins As Boolean = True
    Private m_AutoriserAutres As Boolean = True
    Private m_obligatoire As Boolean = False
    Private m_valeur As String = ""
    Private m_valeurinitiale As String = ""
    Private m_trim As Boolean = True
    ''' <summary>
    ''' Only copied to Saisie.CharacterCasing in the Load handler, so setting agCasing after the
    ''' control has loaded does not change the box.
    ''' </summary>
    Private m_casing As CharacterCasing = CharacterCasing.Normal
    ''' <summary>
    ''' Called by agVerifierSaisie only when the value is not empty; its returned string is passed
    ''' unchanged as the message of agSaisieTerminee.
    ''' </summary>
    Public agControle As agControleDelegate

    Public Delegate Function agControleDelegate(ByVal agValeur As String) As String
    Public Shadows Event agGotFocus()

    Public Event agSaisieTerminee(ByVal obj As Control, ByVal message As String, ByVal Modifie As Boolean) _
        Implements IControleAg.agSaisieTerminee

    Public Event agSaisieCommencee() _
        Implements Valreren.Kernel.OutilsEcran.IControleAg.agSaisieCommencee


    Public Property agCasing() As CharacterCasing
        Get
            Return m_casing
        End Get
        Set(ByVal Value As CharacterCasing)
            m_casing = Value
        End Set
    End Property
    Public Property agAutoriserAlpha() As Boolean
        Get
            agAutoriserAlpha = m_AutoriserAlpha
        End Get

        Set(ByVal Value As Boolean)
            m_AutoriserAlpha = Value
        End Set
    End Property

    Public Property agAutoriserBlanc() As Boolean
        Get
            agAutoriserBlanc = m_AutoriserBlanc
        End Get

        Set(ByVal Value As Boolean)
            m_AutoriserBlanc = Value
        End Set
    End Property


    Public Property agAutoriserNum() As Boolean
        Get
            agAutoriserNum = m_AutoriserNum
        End Get

        Set(ByVal Value As Boolean)
            m_AutoriserNum = Value
        End Set
    End Property

    Public Property agAutoriserVirgule() As Boolean
        Get
            agAutoriserVirgule = m_AutoriserVirgule
        End Get

        Set(ByVal Value As Boolean)
            m_AutoriserVirgule = Value
        End Set
    End Property

    Public Property agAutoriserMoins() As Boolean
        Get
            agAutoriserMoins = m_AutoriserMoins
        End Get

        Set(ByVal Value As Boolean)
            m_AutoriserMoins = Value
        End Set
    End Property

    Public Property agAutoriserAutres() As Boolean
        Get
            agAutoriserAutres = m_AutoriserAutres
        End Get

        Set(ByVal Value As Boolean)
            m_AutoriserAutres = Value
        End Set
    End Property

    Public Property agTrimSaisie() As Boolean
        'Permet de supprimer automatiquement les espaces avant et arrière (mode non multi)
        '---------------------------------------------------------------------------------
        Get
            agTrimSaisie = m_trim
        End Get

        Set(ByVal Value As Boolean)
            m_trim = Value
        End Set
    End Property

    Public Property agTaillePolice() As Single
        Get
            Return Saisie.Font.Size
        End Get

        Set(ByVal Value As Single)
            Dim leFont As Font
            ' This Font constructor keeps only the family and uses the regular style in points, so
            ' any bold or italic on the box is lost when the size changes.
            leFont = New Font(Saisie.Font.FontFamily, Value)
            Saisie.Font = leFont
        End Set
    End Property


    Public Property agMultiline() As Boolean
        Get
            Return Saisie.Multiline
        End Get

        Set(ByVal Value As Boolean)
            Saisie.Multiline = Value
            ' Multiline mode adds a vertical scroll bar; it also changes focus and resize
            ' behaviour in Saisie_GotFocus and ctrlSaisie_Resize.
            If Value = True Then
                Saisie.ScrollBars = ScrollBars.Vertical
            Else
                Saisie.ScrollBars = ScrollBars.None
            End If
        End Set
    End Property
    ''' <summary>
    ''' Negative values are ignored and leave the old limit; the agValue setter treats 0 as no
    ''' truncation.
    ''' </summary>
    Public Property agMaxChar() As Integer
        Get
            Return Saisie.MaxLength
        End Get

        Set(ByVal Value As Integer)
            'La longueur maxi est dans la propriété MAXLENGTH
            '------------------------------------------------
            If Value >= 0 Then Saisie.MaxLength = Value

        End Set
    End Property


    Public Property agValue() As String
        Get
            Return Saisie.Text
        End Get

        Set(ByVal Value As String)
            ' The value is cut to agMaxChar characters, e.g. a limit of 5 turns "abcdefg" into
            ' "abcde"; the stored baseline then makes a programmatic assignment count as
            ' unmodified.
            If agMaxChar = 0 Then
                Saisie.Text = Value
            Else
                Saisie.Text = Microsoft.VisualBasic.Strings.Left(Value, agMaxChar)
            End If
            m_valeurinitiale = Saisie.Text
        End Set
    End Property


    Public Property agObligatoire() As Boolean
        Get
            agObligatoire = m_obligatoire
        End Get

        Set(ByVal Value As Boolean)
            m_obligatoire = Value
        End Set
    End Property

    Private Sub Saisie_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Saisie.GotFocus
        'Sélectionne le contenu de la zone de saisie quand elle obtient le focus
        '(en mode multi ligne, place le curseur à la fin)
        '------------------------------------------------
        If Saisie.Multiline Then
            ' In multiline mode the caret goes to the end with nothing selected, so typing appends
            ' instead of replacing the whole text.
            Saisie.SelectionStart = Saisie.Text.Length
            Saisie.SelectionLength = 0
        Else
            Saisie.SelectionStart = 0
            Saisie.SelectionLength = Saisie.Text.Length
        End If
    End Sub

    Private Sub Saisie_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Saisie.KeyDown
        If Saisie.Multiline = False Then
            'si on est en mode multi ligne, on laisse le comportement de la 
            'zone de saisie gérer les touches de contrôle
            '-------------------------------------------

        End If

    End Sub

    Private Sub Saisie_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Saisie.KeyPress
        ' Raised on every key press, not only the first one of an edit.
        RaiseEvent agSaisieCommencee()
    End Sub

    ''' <summary>
    ''' The flags are read at each key release, so changing an agAutoriser property takes effect on
    ''' the next key.
    ''' </summary>
    Private Sub Saisie_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Saisie.KeyUp
        ' Restreint la saisie dans la zone de saisie aux seuls caractères autorisés
        ' et remplace le contenu de la zone de saisie par les seuls caractères autorisés
        '-------------------------------------------------------------------------
        TraiterKeyUp(Saisie, agAutoriserAlpha, agAutoriserBlanc, agAutoriserNum, agAutoriserVirgule, agAutoriserMoins, agAutoriserAutres)
    End Sub

    ''' <summary>
    ''' Runs on every loss of focus, so agSaisieTerminee is raised each time the user leaves the
    ''' box, even without edits.
    ''' </summary>
    Private Sub Saisie_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Saisie.LostFocus
        ' Au moment de sortir du champ de saisie vérifie si un pb est détecté 
        '-------------------------------------------------------------------
        agVerifierSaisie(True)
    End Sub

    ''' <summary>
    ''' With SaisieTerminee False the text is still trimmed and checked, but no event is raised and
    ''' the baseline is kept.
    ''' </summary>
    Public Sub agVerifierSaisie(ByVal SaisieTerminee As Boolean, Optional ByVal ForcerPasDeModification As Boolean = False) Implements OutilsEcran.IControleAg.agVerifierSaisie
        Dim messagedecontrole As String = ""

        ' Trimming writes back into the box, so the user sees the trimmed text; multiline text is
        ' never trimmed.
        If Saisie.Multiline = False And m_trim Then
            Saisie.Text = Saisie.Text.Trim()
        End If

        m_valeur = Saisie.Text
        ' An empty value skips agControle: it yields the resource message ErrChampObligatoire when
        ' mandatory and an empty message otherwise.
        If m_valeur = "" Then
            If m_obligatoire Then
                messagedecontrole = LireChaine("ErrChampObligatoire", False)
            End If
        Else
            If Not IsNothing(agControle) Then messagedecontrole = agControle(m_valeur)
        End If

        If SaisieTerminee Then
            ' Modifie is False when forced or when the value equals the baseline; e.g. baseline
            ' "abc" and typed " abc " trims to "abc", giving False.
            RaiseEvent agSaisieTerminee(Me, messagedecontrole, IIf(ForcerPasDeModification Or m_valeurinitiale = m_valeur, False, True))
            ' Resetting the baseline means a second exit without edits reports Modifie False.
            m_valeurinitiale = m_valeur
        End If
    End Sub

    ''' <summary>
    ''' Capturing the text on Enter makes the modified flag describe only this visit to the control.
    ''' </summary>
    Private Sub ctrlSaisie_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' Récupère la valeur initiale à la récupération du focus
        '-------------------------------------------------------
        m_valeurinitiale = Saisie.Text
        RaiseEvent agGotFocus()
    End Sub

    Private Sub ctrlSaisie_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Casing is applied here, once, from the value set before loading.
        ChangerLookTooltip(ToolTip1)
        Saisie.CharacterCasing = m_casing
    End Sub
    Private Sub ctrlSaisie_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The width always follows the control; the height only follows in multiline mode, as a
        ' single-line box keeps its own height.
        Saisie.Width = Me.Width
        If Saisie.Multiline Then Saisie.Height = Me.Height
    End Sub

    Private Sub Saisie_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Saisie.MouseDown
        ' A middle click focuses the box and selects everything, even in multiline mode where
        ' gaining focus alone puts the caret at the end.
        If e.Button = MouseButtons.Middle Then
            Me.ActiveControl = Saisie
            Saisie.SelectAll()
        End If
    End Sub

End Class
