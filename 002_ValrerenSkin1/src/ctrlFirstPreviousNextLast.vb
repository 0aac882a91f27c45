Imports Valreren.Kernel

''' <summary>
''' Boutons Premier / Précédent / Suivant / Dernier enregistrement dans un encadrement.
''' </summary>
Public Class ctrlFirstPreviousNextLast

    ''' <summary>
    ''' Each event only relays a click on its button; the control keeps no position of its own, so
    ''' the host screen moves through its records and then sets the four agXxxActive flags to match.
    ''' </summary>
    Public Event agClickFirst()
    Public Event agClickPrevious()
    Public Event agClickNext()
    Public Event agClickLast()

    ''' <summary>
    ''' Maps straight onto the button's Enabled state, and a disabled button raises no Click, so
    ''' agClickFirst cannot fire while this is False; the three properties below work the same way.
    ''' </summary>
    Public Property agFirstActive() As Boolean
        Get
            Return btnFirst.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btnFirst.Enabled = Value
        End Set
    End Property

    Public Property agPreviousActive() As Boolean
        Get
            Return btnPrevious.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btnPrevious.Enabled = Value
        End Set
    End Property

    Public Property agNextActive() As Boolean
        Get
            Return btnNext.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btnNext.Enabled = Value
        End Set
    End Property

    Public Property agLastActive() As Boolean
        Get
            Return btnLast.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btnLast.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' No check is made here: whatever the host enabled is what it receives.
    ''' </summary>
    Private Sub btnFirst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFirst.Click
        RaiseEvent agClickFirst()
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrevious.Click
        RaiseEvent agClickPrevious()
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        RaiseEvent agClickNext()
    End Sub

    Private Sub btnLast_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLast.Click
        RaiseEvent agClickLast()
    End Sub

    ''' <summary>
    ''' Restyles the control's tooltips once, when it first loads.
    ''' </summary>
    Private Sub ctrlFirstPreviousNextLast_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        OutilsEcran.ChangerLookTooltip(ToolTip1)
    End Sub

End Class
