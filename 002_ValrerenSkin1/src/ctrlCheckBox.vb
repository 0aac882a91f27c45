' Wraps a check box as an OutilsEcran.IControleAg input control that reports when editing starts
' and ends. Entering the control records the current checked state and raises agSaisieCommencee.
' Leaving it calls agVerifierSaisie, which raises agSaisieTerminee with an empty message and a
' flag saying whether the state changed since entry, then records a new state. Clicks are raised
' again as agClick and can move focus on with a Tab keystroke.
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

Public Class ctrlCheckBox
    Implements OutilsEcran.IControleAg

    ''' <summary>
    ''' Holds the checked state captured on Enter and after each finished check; agVerifierSaisie
    ''' compares the current value against it to decide whether a save is needed.
    ''' </summary>
    Private m_valeurinitiale As Boolean
    Private m_autotab As Boolean = False

    Public Event agSaisieTerminee(ByVal control As Control, ByVal MessageAVerifier As String, ByVal EnregistrementNecessaire As Boolean) Implements OutilsEcran.IControleAg.agSaisieTerminee
    Public Event agSaisieCommencee() Implements OutilsEcran.IControleAg.agSaisieCommencee
    Public Event agClick()


    Public Property agValue() As Boolean
        Get
            Return CheckBox1.Checked
        End Get
        Set(ByVal value As Boolean)
            CheckBox1.Checked = value
        End Set
    End Property
    Public Property agTexte() As String
        Get
            Return CheckBox1.Text
        End Get
        Set(ByVal value As String)
            CheckBox1.Text = value
        End Set
    End Property
    Public Property agAutoTab() As Boolean
        Get
            Return m_autotab
        End Get
        Set(ByVal value As Boolean)
            m_autotab = value
        End Set
    End Property

    ' un checkbox doit gérer le Text
    Public Overrides Property Text() As String
        Get
            Return CheckBox1.Text
        End Get
        Set(ByVal value As String)
            CheckBox1.Text = value
        End Set
    End Property

    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click
        RaiseEvent agClick()
        ' When agAutoTab is on, a Tab keystroke is sent after agClick, so focus moves to the next
        ' control once the box is clicked.
        If m_autotab Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub CheckBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles CheckBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter toggles the box by setting Checked directly, so this path does not go through
            ' CheckBox1_Click and raises neither agClick nor the auto-tab.
            CheckBox1.Checked = Not CheckBox1.Checked
        End If
    End Sub

    Public Sub agVerifierSaisie(ByVal SaisieTerminee As Boolean, Optional ForcerPasDeModification As Boolean = False) Implements OutilsEcran.IControleAg.agVerifierSaisie
        If SaisieTerminee Then
            ' The save flag is False when ForcerPasDeModification is set or the value equals the
            ' recorded state, and True otherwise; for example, entering unchecked and leaving
            ' checked gives True.
            RaiseEvent agSaisieTerminee(Me, "", IIf(ForcerPasDeModification Or agValue = m_valeurinitiale, False, True))
            ' Taking a new snapshot here means that a second call with no further change reports
            ' False.
            m_valeurinitiale = agValue
        End If
    End Sub

    Private Sub ctrlAnnee_Leave(sender As Object, e As EventArgs) Handles MyBase.Leave
        agVerifierSaisie(True)
    End Sub

    Private Sub ctrlAnnee_Enter(sender As Object, e As EventArgs) Handles MyBase.Enter
        m_valeurinitiale = agValue
        RaiseEvent agSaisieCommencee()
    End Sub

End Class
