Imports Valreren.Kernel

Partial Public Class frmMotDePasse
  '****************************************************
  'Saisie et vérification mot de passe utilisateur
  '****************************************************
  'Arguments
  ' 1 pour demander le mot de passe général
  ' 2 pour demander le mot de passe personnel
  '****************************************************

  Public Enum MODE
    ModeGeneral = 1
    ModePersonnel = 2
  End Enum
  Private m_NbreEssais As Integer = 0
  Private m_Mode As MODE
  Private m_titre As String
  Public Sub New(m As MODE, Optional titre As String = "")
    InitializeComponent()
    m_Mode = m
    m_titre = titre
  End Sub

  '*********************************
  'ici code du Form
  '*********************************

  Private Sub frmMotDePasse_agTooltipActivationChange(Etat As Boolean) Handles MyBase.agTooltipActivationChange
    Me.ToolTip1.Active = Etat
  End Sub
  Private Sub frmMotDePasse_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load
    MyBase.btnTooltip.Location = New System.Drawing.Point(328, 24)
    MyBase.btnAide.Location = New System.Drawing.Point(370, 24)
    InitialiserModele(Me.ToolTip1, HelpProvider1)
    OutilsEcran.ChangerLook(Me)
    Text = Params.iUtilisateur.Nom
    If Params.iUtilisateur.Numero = 0 Then
      ToolTip1.SetToolTip(TextBox1, Ressources.LireChaine("Password.Tooltip1"))
    Else
      ToolTip1.SetToolTip(TextBox1, Ressources.LireChaine("Password.Tooltip2"))
    End If
    If m_titre <> "" Then Text = m_titre
    If m_Mode = MODE.ModeGeneral Then
      Label1.Text = "Mot de passe général"
    Else
      Label1.Text = "Mot de passe personnel"
    End If
    CestOK(False)
  End Sub

  Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
    If (Params.iUtilisateur.Numero = 0 And ((m_Mode = MODE.ModeGeneral And e.KeyCode = Keys.F9) Or (m_Mode = MODE.ModePersonnel And e.KeyCode = Keys.F8))) Then
      'on a saisi CTRL sur la frame général
      CestOK(True)
      Me.Close()
    End If

    If e.KeyCode = Keys.Escape Then
      CestOK(False)
      Me.Close()
    End If
    If e.KeyCode = Keys.Enter Then
      If VerificationMDP() = False Then
        m_NbreEssais = m_NbreEssais + 1
        MsgBox(Ressources.LireChaine("MsgInvalidPassword" & Strings.Format(m_NbreEssais, "0")), MsgBoxStyle.Exclamation, Ressources.LireChaine("MsgAttention"))
        TextBox1.Text = ""
        If m_NbreEssais = 3 Then
          CestOK(False)
          Me.Close()
        End If
      Else
        CestOK(True)
        Me.Close()
      End If
    End If
  End Sub

  Private Sub TextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles TextBox1.MouseDown
    If (Params.iUtilisateur.Numero = 0 And e.Button = Windows.Forms.MouseButtons.Right) Then
      'on a saisi CTRL sur la frame général
      CestOK(True)
      Me.Close()
    End If

  End Sub

  Private Sub frmMotDePasse_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
    If (Params.iUtilisateur.Numero = 0 And e.Button = Windows.Forms.MouseButtons.Right) Then
      'on a saisi CTRL sur la frame général
      CestOK(True)
      Me.Close()
    End If
  End Sub

  Private Function VerificationMDP() As Boolean
    '******************************************************************
    'Vérifie la valide du mot de passe saisi dans la zone de text
    'le mot de passe saisi sera forcé en mamjuscule et comparé
    'avec celui de la collection
    '**************************************************************

    Dim vLeMotDePasse As String
    If m_Mode = MODE.ModeGeneral Then
      vLeMotDePasse = Protection.DeCrypter(Params.iUtilisateur.MdpGeneral, True)
    Else
      vLeMotDePasse = Protection.DeCrypter(Params.iUtilisateur.MdpPerso, True)
    End If

    'on force en majuscule
    TextBox1.Text = TextBox1.Text.ToUpper

    'et on compare
    If TextBox1.Text = vLeMotDePasse Then
      Return True
    Else
      Return False
    End If

  End Function
  Private Sub CestOK(ouiOunon As Boolean)
    If m_Mode = MODE.ModeGeneral Then
      Params.iUtilisateur.MdpGeneralOK = ouiOunon
    Else
      Params.iUtilisateur.MdpPersoOK = ouiOunon
    End If
  End Sub

End Class
