Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

''' <summary>
''' Choix d'un mois de l'année (1 à 12) par son nom.
''' </summary>
Public Class ctrlMois

    Public Event agChange()

    ''' <summary>
    ''' Fills the list with the current culture's twelve month names, first letter in capitals, so
    ''' list index m - 1 holds month m.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        For m As Integer = 1 To 12
            cbMois.Items.Add(OutilsConv.DebutMajuscule(Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(m)))
        Next
    End Sub

    ''' <summary>
    ''' With nothing selected the getter returns 0; setting 0 clears the selection, and a value
    ''' outside 0 to 12 makes SelectedIndex throw.
    ''' </summary>
    Public Property agValue() As Integer
        Get
            Return cbMois.SelectedIndex + 1
        End Get
        Set(ByVal Value As Integer)
            cbMois.SelectedIndex = Value - 1
        End Set
    End Property

    ''' <summary>
    ''' Fires on every index change, including one made by setting agValue from code.
    ''' </summary>
    Private Sub cbMois_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbMois.SelectedIndexChanged
        RaiseEvent agChange()
    End Sub

    Private Sub ctrlMois_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ChangerLookTooltip(ToolTip1)
    End Sub

End Class
