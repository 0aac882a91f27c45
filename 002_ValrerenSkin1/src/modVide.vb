''' <summary>
''' Form template that applies the shared look on load, with all three ChangerLook flags set. It
''' saves m_iPosition through OutilsEcran on each paint and restores it on each move. Unlike
''' modTooltipAide, it does not catch errors from the restore.
''' </summary>
Public Class modVide

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private m_iPosition As Point

    Private Sub frmModeleVide_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Valreren.Kernel.OutilsEcran.SauverPositionInitiale(Me, m_iPosition)
    End Sub
    Private Sub frmModeleVide_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        Valreren.Kernel.OutilsEcran.RestaurerPositionInitiale(Me, m_iPosition)
    End Sub
    Private Sub frmModeleVide_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Valreren.Kernel.OutilsEcran.ChangerLook(Me, True, True, True)

    End Sub
End Class
