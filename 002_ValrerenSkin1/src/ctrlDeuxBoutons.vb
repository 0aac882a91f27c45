Imports Valreren.Kernel

''' <summary>
''' Bar of two buttons in a frame. Unlike the three-button bar, it also exposes the frame caption
''' and can reverse the tab order.
''' </summary>
Public Class ctrlDeuxBoutons

    ' Déclaration d'évènements
    Public Event agBouton1Click()
    Public Event agBouton2Click()

    ''' <summary>
    ''' Texte de l'encadrement.
    ''' </summary>
    Public Property agTexteEncadrement() As String
        Get
            Return GroupBox1.Text
        End Get
        Set(ByVal Value As String)
            ' The caption is drawn in the frame border and does not change the frame width.
            GroupBox1.Text = Value
        End Set
    End Property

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
            ' Re-lay out at once, since button 2's position and the frame width depend on the
            ' spacing.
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
            ' Button 2 sits after button 1, so a new width here must shift it and widen the frame.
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
    ''' Texte du bouton 1.
    ''' </summary>
    Public Property agTexteBouton1() As String
        Get
            Return btn1.Text
        End Get
        Set(ByVal Value As String)
            ' Changing a caption does not resize the button.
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
    ''' Active ou désactive le bouton 1.
    ''' </summary>
    Public Property agBouton1Actif() As Boolean
        Get
            Return btn1.Enabled
        End Get
        Set(ByVal Value As Boolean)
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
    ''' Inverse la tabulation lorsqu'on navigue entre les boutons.
    ''' </summary>
    Private m_InverserTabulation As Boolean = False
    Public Property agInverserTabulation() As Boolean
        Get
            Return m_InverserTabulation
        End Get
        Set(ByVal Value As Boolean)
            m_InverserTabulation = Value
            ' Only the relative order of the two indexes matters. True makes Tab reach button 2
            ' before button 1. False restores the designer's order, where button 1 comes first (0
            ' before 3).
            If m_InverserTabulation = True Then
                btn1.TabIndex = 1
                btn2.TabIndex = 0
            Else
                btn1.TabIndex = 0
                btn2.TabIndex = 1
            End If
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
    ''' Redimensionne l'encadrement en fonction des dimensions des boutons.
    ''' </summary>
    Private Sub DefinirTailles()
        ' Two buttons take three gaps. With widths of 83 and spacing 8, the lefts are 8 and 99 and
        ' the frame is 190 wide. The control's own Size is left unchanged.
        btn1.Left = m_distanceboutons
        btn2.Left = btn1.Width + m_distanceboutons * 2
        GroupBox1.Width = btn1.Width + btn2.Width + m_distanceboutons * 3
    End Sub

    Private Sub ctrlDeuxBoutons_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OutilsEcran.ChangerLookTooltip(ToolTip1)
    End Sub
End Class
