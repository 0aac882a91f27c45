Imports Valreren.Kernel

''' <summary>
''' Bar of three buttons in a frame. The host learns of clicks only through the agBoutonNClick
''' events, which carry no arguments.
''' </summary>
Public Class ctrlTroisBoutons

    ' Déclaration d'évènements
    Public Event agBouton1Click()
    Public Event agBouton2Click()
    Public Event agBouton3Click()

    ''' <summary>
    ''' Distance entre chacun des boutons, en pixels. Les boutons sont accolés dans l'encadrement.
    ''' </summary>
    Private m_distanceboutons As Integer = 8
    Public Property agDistanceBoutons() As Integer
        Get
            Return m_distanceboutons
        End Get
        Set(ByVal Value As Integer)
            m_distanceboutons = Value
            ' Recompute the layout at once, since every button position and the frame width depend
            ' on this spacing.
            DefinirTailles()
        End Set
    End Property

    ''' <summary>
    ''' Largeur du bouton 1, en pixels.
    ''' </summary>
    Public Property agLargeurBouton1() As Integer
        Get
            Return btn1.Width
        End Get
        Set(ByVal Value As Integer)
            btn1.Width = Value
            ' Buttons 2 and 3 are placed after button 1, so a new width here must shift them and
            ' widen the frame.
            DefinirTailles()
        End Set
    End Property
    ''' <summary>
    ''' Largeur du bouton 2, en pixels.
    ''' </summary>
    Public Property agLargeurBouton2() As Integer
        Get
            Return btn2.Width
        End Get
        Set(ByVal Value As Integer)
            btn2.Width = Value
            DefinirTailles()
        End Set
    End Property
    ''' <summary>
    ''' Largeur du bouton 3, en pixels.
    ''' </summary>
    Public Property agLargeurBouton3() As Integer
        Get
            Return btn3.Width
        End Get
        Set(ByVal Value As Integer)
            btn3.Width = Value
            DefinirTailles()
        End Set
    End Property

    ''' <summary>
    ''' Texte du bouton 1.
    ''' </summary>
    Public Property agTexteBouton1() As String
        Get
            Return btn1.Text
        End Get
        Set(ByVal Value As String)
            ' Changing a caption does not resize the button; set agLargeurBouton1 to fit a longer
            ' text.
            btn1.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Texte du bouton 2.
    ''' </summary>
    Public Property agTexteBouton2() As String
        Get
            Return btn2.Text
        End Get
        Set(ByVal Value As String)
            btn2.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Texte du bouton 3.
    ''' </summary>
    Public Property agTexteBouton3() As String
        Get
            Return btn3.Text
        End Get
        Set(ByVal Value As String)
            btn3.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Texte de l'infobulle du bouton 1.
    ''' </summary>
    Public Property agTooltipBouton1() As String
        Get
            Return ToolTip1.GetToolTip(btn1)
        End Get
        Set(ByVal Value As String)
            ToolTip1.SetToolTip(btn1, Value)
        End Set
    End Property
    ''' <summary>
    ''' Texte de l'infobulle du bouton 2.
    ''' </summary>
    Public Property agTooltipBouton2() As String
        Get
            Return ToolTip1.GetToolTip(btn2)
        End Get
        Set(ByVal Value As String)
            ToolTip1.SetToolTip(btn2, Value)
        End Set
    End Property
    ''' <summary>
    ''' Texte de l'infobulle du bouton 3.
    ''' </summary>
    Public Property agTooltipBouton3() As String
        Get
            Return ToolTip1.GetToolTip(btn3)
        End Get
        Set(ByVal Value As String)
            ToolTip1.SetToolTip(btn3, Value)
        End Set
    End Property

    ''' <summary>
    ''' Active ou désactive le bouton 1.
    ''' </summary>
    Public Property agBouton1Actif() As Boolean
        Get
            Return btn1.Enabled
        End Get
        Set(ByVal Value As Boolean)
            ' A disabled button raises no Click, so agBouton1Click cannot fire while it is off.
            btn1.Enabled = Value
        End Set
    End Property
    ''' <summary>
    ''' Active ou désactive le bouton 2.
    ''' </summary>
    Public Property agBouton2Actif() As Boolean
        Get
            Return btn2.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btn2.Enabled = Value
        End Set
    End Property
    ''' <summary>
    ''' Active ou désactive le bouton 3.
    ''' </summary>
    Public Property agBouton3Actif() As Boolean
        Get
            Return btn3.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btn3.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Procedure appellée lors du click sur le bouton 1.
    ''' </summary>
    Private Sub btn1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn1.Click
        RaiseEvent agBouton1Click()
    End Sub
    ''' <summary>
    ''' Procedure appellée lors du click sur le bouton 2.
    ''' </summary>
    Private Sub btn2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn2.Click
        RaiseEvent agBouton2Click()
    End Sub
    ''' <summary>
    ''' Procedure appellée lors du click sur le bouton 3.
    ''' </summary>
    Private Sub btn3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn3.Click
        RaiseEvent agBouton3Click()
    End Sub

    ''' <summary>
    ''' Redimensionne l'encadrement en fonction des dimensions des boutons.
    ''' </summary>
    Private Sub DefinirTailles()
        ' Three buttons take four gaps: one before each button and one after the last. With widths
        ' of 83 and spacing 8, the lefts are 8, 99 and 190 and the frame is 281 wide.
        btn1.Left = m_distanceboutons
        btn2.Left = btn1.Width + m_distanceboutons * 2
        btn3.Left = btn1.Width + btn2.Width + m_distanceboutons * 3
        ' Only the frame is resized; the control's own Size stays as designed. Until a width or
        ' spacing setter runs, the designer layout (8, 97, 186, frame 279) is kept.
        GroupBox1.Width = btn1.Width + btn2.Width + btn3.Width + m_distanceboutons * 4
    End Sub

    Private Sub ctrlTroisBoutons_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OutilsEcran.ChangerLookTooltip(ToolTip1)
    End Sub
End Class
