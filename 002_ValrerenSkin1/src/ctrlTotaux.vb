Imports Valreren.Kernel

''' <summary>
''' Bouton des totaux dans un encadrement.
''' </summary>
Public Class ctrlTotaux

    Public Event agTclick()

    ''' <summary>
    ''' The property is the T button's Enabled state itself, so while it is False the user cannot
    ''' click the button and agTclick is not raised.
    ''' </summary>
    Public Property agTactif() As Boolean
        Get
            Return T.Enabled
        End Get
        Set(ByVal Value As Boolean)
            T.Enabled = Value
        End Set
    End Property

    Private Sub T_Click(ByVal sender As Object, ByVal e As EventArgs) Handles T.Click
        RaiseEvent agTclick()
    End Sub

    Private Sub ctrlTotaux_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        OutilsEcran.ChangerLookTooltip(ToolTip1)
    End Sub

End Class
