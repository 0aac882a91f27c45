Imports Valreren.Kernel

''' <summary>
''' Boutons Précédent / Suivant dans un encadrement.
''' </summary>
Public Class ctrlPreviousNext

    ''' <summary>
    ''' Both events carry no arguments, so the host form alone decides what moving back or forward
    ''' means.
    ''' </summary>
    Public Event agClickPrevious()
    Public Event agClickNext()

    ''' <summary>
    ''' The property is the button's own Enabled state, so while it is False the user cannot click
    ''' the button and agClickPrevious is not raised.
    ''' </summary>
    Public Property agPreviousActive() As Boolean
        Get
            Return btnPrevious.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btnPrevious.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Works like agPreviousActive, but for the next button and agClickNext.
    ''' </summary>
    Public Property agNextActive() As Boolean
        Get
            Return btnNext.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btnNext.Enabled = Value
        End Set
    End Property

    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrevious.Click
        RaiseEvent agClickPrevious()
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        RaiseEvent agClickNext()
    End Sub

    Private Sub ctrlPreviousNext_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        OutilsEcran.ChangerLookTooltip(ToolTip1)
    End Sub

End Class
