''' <summary>
''' Progress window; the caller fills the public text boxes and closes it with Fermer.
''' </summary>
Public Class frmVerifierStructureBase

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajouter une initialisation quelconque après l'appel InitializeComponent()

    End Sub

    ' Fermer la fenêtre
    Public Sub Fermer()
        Me.Close()
    End Sub

    Private Sub frmVerifierStructureBase_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        OutilsEcran.ChangerLook(Me, True, True, True)
    End Sub

End Class
