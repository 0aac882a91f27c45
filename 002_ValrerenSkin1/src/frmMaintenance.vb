' Asks for a technician code, checks it against two codes derived from the moment the form loaded,
' and leaves the granted access level in agResultat for the caller to read after closing. Load
' stamps m_date and shows it in the title. Enter, Tab, the arrow keys or losing focus run the
' check. Escape, an empty entry or three failed tries close the form with CodeInvalide.
#Region "Options"
Option Explicit On
Option Strict On
#End Region

Public Class frmMaintenance
    Inherits modTooltipAide

    Public Enum eResult
        CodeInvalide = 0
        DeblocageSoldes = 1
        ModificationTables = 2
    End Enum
    ''' <summary>
    ''' Stays CodeInvalide unless an entered code matches.
    ''' </summary>
    Public agResultat As eResult = eResult.CodeInvalide
    ''' <summary>
    ''' Set once in Load; the same timestamp builds the title and the expected codes, so the codes
    ''' match the date and time shown.
    ''' </summary>
    Private m_date As DateTime
    ''' <summary>
    ''' Counts failures and also picks the error text key, so the second failure reads
    ''' "CodeTechnicienInvalide2".
    ''' </summary>
    Private m_tentatives As Int32 = 0

#Region "Evénements"

    Private Sub frmMaintenance_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the status message that Load set.
        Valreren.Kernel.OutilsEcran.DefinirZoneMessage("", "")
    End Sub

    Private Sub frmMaintenance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmTotaux_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ToolTip1.Active = Etat
    End Sub

    Private Sub frmMaintenance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Titre As String
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        Valreren.Kernel.OutilsEcran.ChangerLook(Me, True, True, True)
        Valreren.Kernel.OutilsEcran.ChangerTaille(Me, False, False)
        Me.ActiveControl = TextBox1
        Call Valreren.Kernel.OutilsEcran.DefinirZoneMessage("Status00001", "")
        Titre = Valreren.Kernel.Ressources.LireChaine("Titre00039", False)
        m_date = Now()
        Titre = Titre.Replace("%1", Format(m_date, "dd/MM/yyyy"))
        Titre = Titre.Replace("%2", Format(m_date, "HH:mm:ss"))
        Me.Text = Titre
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            ' A blank entry acts as a cancel, leaving agResultat at CodeInvalide.
            If TextBox1.Text.Trim = "" Then
                Me.Close()
            Else
                ControleCode()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The first code grants ModificationTables and the second DeblocageSoldes. The first is tested
    ''' first, so it wins if both codes are equal. In development mode, fixed entries are also
    ''' accepted.
    ''' </summary>
    Private Function ControleCode() As Boolean
        Dim Chaine As String = ""
        Dim Chaine21 As String = ""
        Valreren.Kernel.Outils.CalculerCodesMaintenance(m_date, Chaine, Chaine21)
        If TextBox1.Text = Chaine Or (Valreren.Kernel.Params.iDeveloppement.ModeDeveloppement And TextBox1.Text = "1234") Then
            agResultat = eResult.ModificationTables
            Me.Close()
        Else
            If TextBox1.Text = Chaine21 Or (Valreren.Kernel.Params.iDeveloppement.ModeDeveloppement And TextBox1.Text = "4321") Then
                agResultat = eResult.DeblocageSoldes
                Me.Close()
            Else
                m_tentatives += 1
                TextBox1.Text = ""
                Call Valreren.Kernel.OutilsEcran.Erreur(Valreren.Kernel.Ressources.LireChaine("CodeTechnicienInvalide" & m_tentatives, False), "", Nothing, Nothing)
                Me.ActiveControl = TextBox1
                ' The third failure closes the form with agResultat still CodeInvalide.
                If m_tentatives = 3 Then
                    Me.Close()
                End If
            End If
        End If
    End Function

    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        ' The agResultat test skips the check once a code has been accepted.
        If TextBox1.Text.Trim <> "" AndAlso agResultat = eResult.CodeInvalide Then ControleCode()
    End Sub

#End Region

End Class
