' Final step of a user creation or update sequence: the constructor stores the user number, name
' and update flag, and Load uses them to choose the action label text, show the name and put the
' two-digit number into the window title. The caller tells the buttons apart by DialogResult: Yes
' to finish, No to go back, Abort to quit.
Imports Valreren.Kernel
Public Class frmCreationUtilisateurFin
    Private m_noutil As Integer
    Private m_noutils As String
    Private m_maj As Boolean
    Private m_nom As String = ""
    Private m_code As String = ""

    Enum eMODE
        Creation = 1
        MAJ = 2
    End Enum

    Public Sub New(MAJ As Boolean, ByVal NumeroUtilisateur As Integer, ByVal Nom As String, ByVal Code As String)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_noutil = NumeroUtilisateur
        ' The "00" format pads to at least two digits, so 5 gives "05" while 123 stays "123".
        m_noutils = Format(m_noutil, "00")
        m_nom = Nom
        m_code = Code
        Me.m_maj = MAJ
    End Sub

    Private Sub frmCreationUtilisateurFin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If m_maj Then
            lblAction.Text = Ressources.LireChaine("Lib00048", False)
        Else
            lblAction.Text = Ressources.LireChaine("Lib00047", False)
        End If


        lblNom.Text = m_nom

        Me.CancelButton = ctrlQuitter.Button1
        OutilsEcran.ChangerTitre(Me)

        ' Runs after ChangerTitre, so the "%1" placeholder is replaced in whatever title that call
        ' leaves.
        Me.Text = Me.Text.Replace("%1", m_noutils)
    End Sub

    Private Sub frmCreationUtilisateurFin_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmCreationUtilisateurFin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub


    ''' <summary>
    ''' Abort is what separates quitting from going back (No).
    ''' </summary>
    Private Sub ctrlQuitter_agClick() Handles ctrlQuitter.agClick
        Me.DialogResult = DialogResult.Abort
        Me.Close()
    End Sub

    Private Sub ctrlTerminer_agClick() Handles ctrlTerminer.agClick
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub ctrlPrecedent_agClick() Handles ctrlPrecedent.agClick
        Me.DialogResult = DialogResult.No
        Me.Close()
    End Sub


    Private Sub lblAction_Click(sender As Object, e As EventArgs) Handles lblAction.Click

    End Sub
End Class
