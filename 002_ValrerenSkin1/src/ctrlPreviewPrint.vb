' Exposes two buttons' clicks as the agPreviewClick and agPrintClick events and their Enabled
' flags as properties, so a host can fire either action by click or from code.
Imports Valreren.Kernel

Public Class ctrlPreviewPrint
    Public Event agPreviewClick()
    Public Event agPrintClick()

    Public Property agPreviewActif() As Boolean
        Get
            Return ButtonApercu.Enabled
        End Get
        Set(ByVal value As Boolean)
            ButtonApercu.Enabled = value
        End Set
    End Property

    Public Property agPrintActif() As Boolean
        Get
            Return ButtonImprimer.Enabled
        End Get
        Set(ByVal value As Boolean)
            ButtonImprimer.Enabled = value
        End Set
    End Property

    Private Sub ButtonApercu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonApercu.Click
        RaiseEvent agPreviewClick()
    End Sub

    Private Sub ButtonImprimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonImprimer.Click
        RaiseEvent agPrintClick()
    End Sub

    ''' <summary>
    ''' Lets code trigger preview as a click would, but only while the button is enabled, so
    ''' disabling it blocks both paths.
    ''' </summary>
    Public Sub agRaisePreview()
        If agPreviewActif Then RaiseEvent agPreviewClick()
    End Sub

    Public Sub agRaisePrint()
        If agPrintActif Then RaiseEvent agPrintClick()
    End Sub

    Private Sub ctrlPreviewPrint_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Restyles the tooltip once when the control loads.
        OutilsEcran.ChangerLookTooltip(ToolTip1)
    End Sub
End Class
