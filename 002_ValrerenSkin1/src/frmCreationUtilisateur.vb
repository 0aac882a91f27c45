' Collects a name and a six-character code for one numbered user, checks the pair with
' Protection.TypeDeVersion, and saves the name in that user's 2035.ini. The constructor presets
' the values and runs the check once. The Load handler picks the label texts and, when updating,
' reloads the stored name. Entering the code field rejects a name already used by another user in
' AGFUSER. The caller reads the outcome from DialogResult: Yes after saving, No or Abort on
' leaving.
Imports Valreren.Kernel
Imports OleDb

Public Class frmCreationUtilisateur

  Private m_noutil As Int32
  Private m_noutils As String
  Private m_maj As Boolean
  Private m_avecBoutonPrecedent As Boolean = False

  Public ReadOnly Property Nom() As String
    Get
      Nom = ctrlNom.agValue
    End Get
  End Property

  Public ReadOnly Property Code() As String
    Get
      Code = ctrlCode.agValue
    End Get
  End Property

  Public Sub New(ByVal MAJ As Boolean, ByVal NumeroUtilisateur As Integer, ByVal AvecBoutonPrecedent As Boolean, ByVal Nom As String, ByVal Code As String)

    ' Cet appel est requis par le concepteur.
    InitializeComponent()

    ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
    m_noutil = NumeroUtilisateur
    ' Padded to at least two digits, so user 3 gives "03". This string names the user's folder and
    ' fills every %1 placeholder.
    m_noutils = Format$(m_noutil, "00")
    m_avecBoutonPrecedent = AvecBoutonPrecedent
    m_maj = MAJ

    ctrlNom.agValue = Nom
    ctrlCode.agValue = Code

    ' Running the key-up check once with a dummy key sets Next's enabled state from the preset
    ' name and code, before the handler is attached to later typing.
    Dim ee As New KeyEventArgs(Keys.A)
    Saisie_KeyUp(Me, ee)
    AddHandler ctrlCode.Saisie.KeyUp, AddressOf Saisie_KeyUp

  End Sub

  Private Sub frmCreationUtilisateur_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Dim chaine As String = ""
    Dim lCaractereRetournes As Integer
    Dim fichier As String
    Dim s0 As String = New [String](" "c, 255)

    ' This per-user path must match the one written in ctrlSuivant_agClick.
    fichier = Application.StartupPath & "\" & m_noutils & "\2035.ini"

    If m_maj = True Then
      Call ChangerTitre(Me, "Titre00049", "")

      lbl1.Text = (LireChaine("Lib00044", False) + LireChaine("Lib00045", False)).Replace("%1", m_noutils)

      lbl2.Text = LireChaine("Lib00046", False)

      lCaractereRetournes = GetPrivateProfileString("general", "decladu", "", s0, 255, fichier)

      lCaractereRetournes = GetPrivateProfileString("Utilisateur", "nom", "", s0, 255, fichier)

      ' The return value is the number of characters copied, so only that prefix of the
      ' space-filled buffer is kept. Zero leaves the name given to the constructor.
      If lCaractereRetournes > 0 Then
        ctrlNom.agValue = Strings.Left(s0, lCaractereRetournes)
      End If

    Else
      Call ChangerTitre(Me, "Titre00049", "")

      lbl1.Text = LireChaine("Lib00043", False) + LireChaine("Lib00045", False)

      lbl2.Text = LireChaine("Lib00046", False)

    End If

    Me.Text = Me.Text.Replace("%1", m_noutils)

    ' Without a back button, Next moves into its place and Escape triggers Quit instead.
    If m_avecBoutonPrecedent Then
      Me.CancelButton = Me.ctrlPrecedent.Button1
    Else
      Me.ctrlPrecedent.Visible = False
      Me.ctrlSuivant.Left = Me.ctrlPrecedent.Left
      Me.CancelButton = Me.ctrlQuitter.Button1
    End If

    lblNom.Text = lblNom.Text.Replace("%1", m_noutils)

    lblcode.Text = lblcode.Text.Replace("%1", m_noutils)

  End Sub

  Private Sub frmCreationUtilisateur_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Call TraiterKeyDown(sender, e)
  End Sub

  Private Sub frmCreationUtilisateur_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    Call TraiterKeyPress(sender, e)
  End Sub

  Private Sub Saisie_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    ' Static keeps the count across calls on this form. It rises on every complete check, pass or
    ' fail. A failure shows message 1, 2 or 3 according to that count, and the third one also
    ' quits.
    Static err As Integer = 0
    Dim tv As typeDeVersion

    ' Only a six-character code with a non-empty name is checked. Anything shorter, or an empty
    ' name, keeps Next disabled.
    If Len(ctrlCode.agValue) = 6 And Len(ctrlNom.agValue) > 0 Then

      tv = Protection.TypeDeVersion(ctrlNom.agValue, ctrlCode.agValue, "")
      ctrlSuivant.Enabled = (Not tv = typeDeVersion.tvNonAutoriseNonSaisi)

      err += 1

      If ctrlSuivant.Enabled = False Then

        ctrlCode.agValue = ""
        Select Case err

          Case 1
            Call OutilsEcran.Erreur(LireChaine("Err00029", False), "", Nothing, Nothing)

          Case 2
            Call OutilsEcran.Erreur(LireChaine("Err00030", False), "", Nothing, Nothing)

          Case 3
            Call OutilsEcran.Erreur(LireChaine("Err00031", False), "", Nothing, Nothing)
            Call ctrlQuitter_agClick()

        End Select

      Else
        ' On a valid pair, focus moves on to the next control.
        SendKeys.Send("{TAB}")

      End If

    Else
      ctrlSuivant.Enabled = False
    End If

  End Sub

  ''' <summary>
  ''' With a back button shown, Abort lets the caller tell quitting apart from going back (No).
  ''' </summary>
  Private Sub ctrlQuitter_agClick() Handles ctrlQuitter.agClick
    If m_avecBoutonPrecedent Then
      Me.DialogResult = System.Windows.Forms.DialogResult.Abort      '>>> 02/09/2016
    Else
      Me.DialogResult = System.Windows.Forms.DialogResult.No  ' 25/09/2015  Changement valeur de DialogResult.
    End If
    Me.Close()
  End Sub

  Private Sub ctrlCode_Enter(sender As Object, e As EventArgs) Handles ctrlCode.Enter
    Dim req As OleDbDataAdapter
    Dim dt As DataTable

    If ctrlNom.agValue = "" Then
      Call OutilsEcran.Erreur(LireChaine("Err00028", False), "", Nothing, Nothing)
      ctrlSuivant.Enabled = False
      Exit Sub
    End If

    ' In development mode the duplicate check is skipped. Otherwise any row with the same name
    ' under another NUM clears the name. For example, a name held by user 5 reports "05".
    If Not iDeveloppement.ModeDeveloppement Then
      'Vérifi que le nom n'est pas déjà utilisé
      req = New OleDbDataAdapter("select * from AGFUSER where NOM = ?", iSysteme.Base)
      req.SelectCommand.Parameters.AddWithValue("?", ctrlNom.agValue)
      dt = New DataTable
      req.Fill(dt)
      For Each ro As DataRow In dt.Rows
        If ro("NOM") = ctrlNom.agValue And ro("NUM") <> m_noutil Then
          Call OutilsEcran.Erreur(LireChaine("Err00032", False).Replace("%1", Format$(ro("NUM"), "00")), "", Nothing, Nothing)
          ctrlNom.agValue = ""
          ctrlSuivant.Enabled = False
        End If
      Next
    End If
  End Sub

  Private Sub ctrlSuivant_agClick() Handles ctrlSuivant.agClick
    Dim retour As Int32

    Dim fichier As String
    Dim s0 As String = New [String](" "c, 255)

    'Sauvegarder les modif
    fichier = Application.StartupPath & "\" & m_noutils & "\2035.ini"
    ' Only the name is stored; the caller gets the code through the Code property. Setting Yes
    ' closes the form when it was shown with ShowDialog.
    retour = WritePrivateProfileString("Utilisateur", "nom", ctrlNom.agValue, fichier)

    Me.DialogResult = System.Windows.Forms.DialogResult.Yes
  End Sub

  Private Sub ctrlPrecedent_agClick() Handles ctrlPrecedent.agClick
    Me.DialogResult = System.Windows.Forms.DialogResult.No
    Me.Close()

  End Sub

End Class
