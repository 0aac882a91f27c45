''' <summary>
''' Wraps one button inside a group box as a reusable control. Its text, colour and tooltip
''' properties pass straight through to Button1 and ToolTip1, and a click on the button is raised
''' again as agClick.
''' </summary>
Public Class ctrlBoutonEncadre


    Public Event agClick()

    Public Property agTexte As String
        Get
            Return Button1.Text
        End Get
        Set(ByVal value As String)
            Button1.Text = value
        End Set
    End Property

    Public Property agTextColor As Color
        Get
            Return Button1.ForeColor
        End Get
        Set(ByVal value As Color)
            Button1.ForeColor = value
        End Set
    End Property

    Public Property agTooltipText As String
        Get
            Return Me.ToolTip1.GetToolTip(Me.Button1)
        End Get
        Set(value As String)
            Me.ToolTip1.SetToolTip(Me.Button1, value)
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        RaiseEvent agClick()
    End Sub

    Private Sub ctrlBoutonEncadre_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The group box follows the control's width, and the button stays 16 pixels narrower (40 +
        ' width - 56). For example, a 200-pixel control gives a 200-pixel group box and a
        ' 184-pixel button.
        GroupBox1.Width = Me.Width
        Dim dec As Integer = GroupBox1.Width - 56
        Button1.Width = 40 + dec
    End Sub

    Private Sub ctrlBoutonEncadre_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Valreren.Kernel.OutilsEcran.ChangerLookTooltip(ToolTip1)
    End Sub
End Class
