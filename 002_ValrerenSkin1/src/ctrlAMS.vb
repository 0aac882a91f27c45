''' <summary>
''' Exposes three child elements through the control's own interface: each agXactif property reads
''' or writes the matching element's Enabled state, and each Click handler re-raises the click as an
''' argument-free event for the host.
''' </summary>
Public Class ctrlAMS
#Region " Déclaration des evènements "
    Public Event agAclick()
    Public Event agMclick()
    Public Event agSclick()
#End Region

#Region " Propriétés "

    ''' <summary>
    ''' Nothing is stored here, so the value always mirrors A's current Enabled state, and agMactif
    ''' and agSactif follow the same pattern.
    ''' </summary>
    Public Property agAactif() As Boolean
        Get
            Return A.Enabled()
        End Get
        Set(ByVal value As Boolean)
            A.Enabled = value
        End Set
    End Property
    Public Property agMactif() As Boolean
        Get
            Return M.Enabled()
        End Get
        Set(ByVal value As Boolean)
            M.Enabled = value
        End Set
    End Property
    Public Property agSactif() As Boolean
        Get
            Return S.Enabled()
        End Get
        Set(ByVal value As Boolean)
            S.Enabled = value
        End Set
    End Property
#End Region

#Region " Procédures évènementielles "

    ''' <summary>
    ''' The raised event drops sender and arguments, so a listener knows only which event fired.
    ''' </summary>
    Private Sub A_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles A.Click
        RaiseEvent agAclick()
    End Sub
    Private Sub M_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M.Click
        RaiseEvent agMclick()
    End Sub
    Private Sub S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S.Click
        RaiseEvent agSclick()
    End Sub
#End Region

End Class
