' A composite control of four buttons in a group box. It exposes each button's width, caption,
' tooltip and enabled state as properties. Each button click is re-raised as its own parameterless
' event. Changing the spacing or any button width re-runs DefinirTailles, which places the buttons
' left to right and sizes the box around them; other property changes leave the layout as it is.
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

Public Class ctrlQuatreBoutons
    ''' <summary>
    ''' Gap in pixels used at the box's left edge, between buttons and after the last button; it
    ''' starts at 8.
    ''' </summary>
    Dim m_distanceboutons As Integer = 8

    ''' <summary>
    ''' The events carry no sender or arguments, so a handler can only tell which button was clicked
    ''' by which event it subscribed to.
    ''' </summary>
    Public Event agBouton1Click()
    Public Event agBouton2Click()
    Public Event agBouton3Click()
    Public Event agBouton4Click()

    ''' <summary>
    ''' Setting the spacing re-runs DefinirTailles immediately, so the new gap is applied to every
    ''' button and to the box width.
    ''' </summary>
    Public Property agDistanceBoutons As Integer
        Get
            Return m_distanceboutons
        End Get
        Set(value As Integer)
            m_distanceboutons = value
            DefinirTailles()
        End Set
    End Property

    ''' <summary>
    ''' Each width setter resizes its button first and then re-runs DefinirTailles, so the buttons
    ''' to its right shift and the box grows or shrinks to match.
    ''' </summary>
    Public Property agLargeurBouton1 As Integer
        Get
            Return btn1.Width
        End Get
        Set(value As Integer)
            btn1.Width = value
            DefinirTailles()
        End Set
    End Property

    Public Property agLargeurBouton2 As Integer
        Get
            Return btn2.Width
        End Get
        Set(value As Integer)
            btn2.Width = value
            DefinirTailles()
        End Set
    End Property

    Public Property agLargeurBouton3 As Integer
        Get
            Return btn3.Width
        End Get
        Set(value As Integer)
            btn3.Width = value
            DefinirTailles()
        End Set
    End Property

    Public Property agLargeurBouton4 As Integer
        Get
            Return btn4.Width
        End Get
        Set(value As Integer)
            btn4.Width = value
            DefinirTailles()
        End Set
    End Property


    ''' <summary>
    ''' Caption setters do not call DefinirTailles, so a longer text does not widen its button;
    ''' change the width property for that.
    ''' </summary>
    Public Property agTexteBouton1 As String
        Get
            Return btn1.Text
        End Get
        Set(value As String)
            btn1.Text = value
        End Set
    End Property

    Public Property agTexteBouton2 As String
        Get
            Return btn2.Text
        End Get
        Set(value As String)
            btn2.Text = value
        End Set
    End Property

    Public Property agTexteBouton3 As String
        Get
            Return btn3.Text
        End Get
        Set(value As String)
            btn3.Text = value
        End Set
    End Property

    Public Property agTexteBouton4 As String
        Get
            Return btn4.Text
        End Get
        Set(value As String)
            btn4.Text = value
        End Set
    End Property

    ''' <summary>
    ''' All four tooltips share the one ToolTip1 component, whose styling is set once when the
    ''' control loads.
    ''' </summary>
    Public Property agTooltipBouton1 As String
        Get
            Return ToolTip1.GetToolTip(btn1)
        End Get
        Set(value As String)
            ToolTip1.SetToolTip(btn1, value)
        End Set
    End Property

    Public Property agTooltipBouton2 As String
        Get
            Return ToolTip1.GetToolTip(btn2)
        End Get
        Set(value As String)
            ToolTip1.SetToolTip(btn2, value)
        End Set
    End Property

    Public Property agTooltipBouton3 As String
        Get
            Return ToolTip1.GetToolTip(btn3)
        End Get
        Set(value As String)
            ToolTip1.SetToolTip(btn3, value)
        End Set
    End Property

    Public Property agTooltipBouton4 As String
        Get
            Return ToolTip1.GetToolTip(btn4)
        End Get
        Set(value As String)
            ToolTip1.SetToolTip(btn4, value)
        End Set
    End Property

    ''' <summary>
    ''' Enabled state is passed straight to the button, so a disabled button raises no Click and
    ''' therefore none of these events.
    ''' </summary>
    Public Property agBouton1Actif As Boolean
        Get
            Return btn1.Enabled
        End Get
        Set(value As Boolean)
            btn1.Enabled = value
        End Set
    End Property

    Public Property agBouton2Actif As Boolean
        Get
            Return btn2.Enabled
        End Get
        Set(value As Boolean)
            btn2.Enabled = value
        End Set
    End Property

    Public Property agBouton3Actif As Boolean
        Get
            Return btn3.Enabled
        End Get
        Set(value As Boolean)
            btn3.Enabled = value
        End Set
    End Property

    Public Property agBouton4Actif As Boolean
        Get
            Return btn4.Enabled
        End Get
        Set(value As Boolean)
            btn4.Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' Each handler forwards its button's Click without the original sender or EventArgs.
    ''' </summary>
    Private Sub btn1_Click(sender As Object, e As EventArgs) Handles btn1.Click
        RaiseEvent agBouton1Click()
    End Sub

    Private Sub btn2_Click(sender As Object, e As EventArgs) Handles btn2.Click
        RaiseEvent agBouton2Click()
    End Sub

    Private Sub btn3_Click(sender As Object, e As EventArgs) Handles btn3.Click
        RaiseEvent agBouton3Click()
    End Sub

    Private Sub btn4_Click(sender As Object, e As EventArgs) Handles btn4.Click
        RaiseEvent agBouton4Click()
    End Sub

    ''' <summary>
    ''' Each Left is the widths of the earlier buttons plus one gap per position. The box width adds
    ''' a fifth gap so the right margin equals the left one. With gap 8 and all widths 75, the Left
    ''' values are 8, 91, 174 and 257, and the box width is 340.
    ''' </summary>
    Private Sub DefinirTailles()
        btn1.Left = m_distanceboutons
        btn2.Left = btn1.Width + (m_distanceboutons * 2)
        btn3.Left = btn1.Width + btn2.Width + (m_distanceboutons * 3)
        btn4.Left = btn1.Width + btn2.Width + btn3.Width + (m_distanceboutons * 4)
        GroupBox1.Width = btn1.Width + btn2.Width + btn3.Width + btn4.Width + (m_distanceboutons * 5)
    End Sub

    ''' <summary>
    ''' Layout is not computed on load; the designer positions stay until the spacing or a width
    ''' property is set.
    ''' </summary>
    Private Sub ctrlQuatreBoutons_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OutilsEcran.ChangerLookTooltip(ToolTip1)
    End Sub
End Class
