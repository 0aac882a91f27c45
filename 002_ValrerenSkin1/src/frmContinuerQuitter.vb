Imports Valreren.Kernel

''' <summary>
''' Message avant un traitement : Continuer (OK) ou Quitter (Cancel).
''' </summary>
Public Class frmContinuerQuitter
    Inherits modTooltipAide

    ''' <summary>
    ''' Only one mode exists; the chosen value is kept in m_mode.
    ''' </summary>
    Public Enum eMode
        ContinuerOuQuitter
    End Enum

    Private m_mode As eMode

    ''' <summary>
    ''' The caller supplies size, title, message and help keyword, so this one form can carry any
    ''' message shown before a process.
    ''' </summary>
    Public Sub New(ByVal Mode As eMode, ByVal Largeur As Integer, ByVal Hauteur As Integer, ByVal Titre As String, ByVal Message As String, ByVal Aide As String)
        MyBase.New()

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        m_mode = Mode
        Size = New Size(Largeur, Hauteur)
        Text = Titre
        lblMessage.Text = Message
        HelpProvider1.SetHelpKeyword(Me, Aide)
    End Sub

    Private Sub frmContinuerQuitter_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        CtrlDeuxBoutons1.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub frmContinuerQuitter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyBase.InitialiserModele(Me.ToolTip1, HelpProvider1, False, Nothing, Nothing)
        OutilsEcran.ChangerLook(Me, True, True, True)
        ' Enter acts as the first button (continue, OK) and Escape as the second (quit, Cancel);
        ' setting DialogResult closes the form when it is shown modally.
        Me.AcceptButton = CtrlDeuxBoutons1.btn1
        Me.CancelButton = CtrlDeuxBoutons1.btn2
    End Sub

    Private Sub CtrlDeuxBoutons1_agBouton1Click() Handles CtrlDeuxBoutons1.agBouton1Click
        DialogResult = DialogResult.OK
    End Sub

    Private Sub CtrlDeuxBoutons1_agBouton2Click() Handles CtrlDeuxBoutons1.agBouton2Click
        DialogResult = DialogResult.Cancel
    End Sub

End Class
