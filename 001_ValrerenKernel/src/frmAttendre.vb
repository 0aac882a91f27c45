''' <summary>
''' Displays a wait window whose caption and message can be changed while work runs; each change
''' calls Application.DoEvents so the new text is painted before control returns.
''' </summary>
Public Class frmAttendre

    Public WriteOnly Property agTitre() As String
        Set(ByVal value As String)
            Me.Text = value
            Application.DoEvents()
        End Set
    End Property

    Public WriteOnly Property agMessage() As String
        Set(ByVal value As String)
            Me.Label1.Text = value
            Application.DoEvents()
        End Set
    End Property

    Private Sub frmAttendre_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        OutilsEcran.ChangerLook(Me, True, True, True)
        Application.DoEvents()
    End Sub

End Class
