''' <summary>
''' Dialog for one user number that reports the pressed button through DialogResult: Abort for quit,
''' Yes for next, No for previous. The number fills the "%1" placeholder in the title, and the erase
''' choice stays readable through EffacerDonnees.
''' </summary>
Public Class frmCreationUtilisateurSuite
    Inherits modVide

    Private m_noutil As Integer
    Private m_noutils As String

    ''' <summary>
    ''' Reads the checkbox live, so it gives the final choice only once the dialog has closed.
    ''' </summary>
    Public ReadOnly Property EffacerDonnees() As Boolean
        Get
            Return ctrlEFFACER.Checked
        End Get
    End Property

    Public Sub New(ByVal NumeroUtilisateur As Integer)
        MyBase.New()
        Me.InitializeComponent()
        m_noutil = NumeroUtilisateur
        ' Pads to at least two digits, so 7 gives "07" and 123 stays "123".
        m_noutils = Format(m_noutil, "00")
    End Sub

    Private Sub frmCreationUtilisateurSuite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Kernel.OutilsEcran.ChangerTitre(Me)
        ' Runs after ChangerTitre, so the substitution acts on whatever title that call leaves.
        Me.Text = Me.Text.Replace("%1", m_noutils)
    End Sub

    Private Sub frmCreationUtilisateurSuite_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Kernel.OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmCreationUtilisateurSuite_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Kernel.OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

#Region " Gestion du clavier et des boutons "

    Private Sub ctrlQuitter_agClick() _
        Handles ctrlQuitter.agClick
        Me.DialogResult = Windows.Forms.DialogResult.Abort
        Me.Close()
    End Sub
    Private Sub ctrlSuivant_agClick() _
        Handles ctrlSuivant.agClick
        ' Unlike the other buttons, this one does not call Close.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
    Private Sub ctrlPrecedent_agClick() _
        Handles ctrlPrecedent.agClick
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub ctrlConserver_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctrlConserver.CheckedChanged
        Me.ctrlSuivant.Enabled = True
    End Sub

    ''' <summary>
    ''' Choosing either option enables Suivant.
    ''' </summary>
    Private Sub ctrlEFFACER_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctrlEFFACER.CheckedChanged
        Me.ctrlSuivant.Enabled = True
    End Sub

#End Region

End Class
