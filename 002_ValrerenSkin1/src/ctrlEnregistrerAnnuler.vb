''' <summary>
''' Pairs a save button and a cancel button in one control, and raises each click again as
''' agEnregistrerclick or agAnnulerclick for the hosting form to handle. agEnregistrerActif and
''' agAnnulerActif read and set each button's Enabled state directly, so a disabled button raises no
''' event.
''' </summary>
Public Class ctrlEnregistrerAnnuler


#Region "Evènements"
    Public Event agEnregistrerclick()
    Public Event agAnnulerclick()
#End Region

#Region "Propriétés"
    Public Property agEnregistrerActif() As Boolean
        Get
            Return btnEnregistrer.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnEnregistrer.Enabled = value
        End Set
    End Property

    Public Property agAnnulerActif() As Boolean
        Get
            Return btnAnnuler.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnAnnuler.Enabled = value
        End Set
    End Property
#End Region

#Region "enregistrer et annuler"
    Private Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnregistrer.Click
        RaiseEvent agEnregistrerclick()
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        RaiseEvent agAnnulerclick()
    End Sub


    Private Sub ctrlEnregistrerAnnuler_ClientSizeChanged(sender As Object, e As EventArgs) Handles Me.ClientSizeChanged
    End Sub

    ''' <summary>
    ''' The shared tooltip look from OutilsEcran is applied to ToolTip1 once the control has loaded,
    ''' after the designer components exist.
    ''' </summary>
    Private Sub ctrlEnregistrerAnnuler_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Valreren.Kernel.OutilsEcran.ChangerLookTooltip(ToolTip1)
    End Sub
#End Region

End Class
