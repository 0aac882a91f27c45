' A user control that re-raises its exit button's click as agClick and, on load, passes its
' tooltip to OutilsEcran.ChangerLookTooltip and sets its size.
Imports Valreren.Kernel


Public Class ctrlExit

    Public Event agClick()

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' agClick carries no sender or arguments, so handlers cannot tell which instance raised
        ' it.
        RaiseEvent agClick()
    End Sub

    Private Sub ctrlExit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OutilsEcran.ChangerLookTooltip(Me.ToolTip1)
        ' Runs on every load and replaces any size set in the designer or by the host form.
        Me.Size = New Size(56, 44)
    End Sub
End Class
