' Dialog for choosing one of three chart-of-accounts options, tagged with the user number in its
' title. Checking any option enables ctrlInitialiser, which closes the dialog with
' DialogResult.Yes, while ctrlAnnuler closes it with Abort. PlanComptable reads the option buttons
' when it is accessed.
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsCompta

Public Class frmChoixPlanComptable
    Inherits modVide

    Private m_noutil As Integer
    Private m_noutils As String

    ''' <summary>
    ''' Anything other than the first two options falls to PC1982, so PC1982 is returned even when
    ''' no option is checked.
    ''' </summary>
    Public ReadOnly Property PlanComptable As ePlanComptable
        Get
            If ctrlValreren.Checked Then
                Return ePlanComptable.Valreren
            ElseIf ctrl1957.Checked Then
                Return ePlanComptable.PC1957
            Else
                Return ePlanComptable.PC1982
            End If
        End Get
    End Property

    Public Sub New(ByVal NumeroUtilisateur As Integer)

        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_noutil = NumeroUtilisateur
        ' The "00" format pads to two digits, so 7 becomes "07", while 123 stays "123".
        m_noutils = Format(m_noutil, "00")

    End Sub

    Private Sub frmChoixPlanComptable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        OutilsEcran.ChangerTitre(Me, "Titre00057", "")
        ' The number is appended to whatever title ChangerTitre has just set.
        Me.Text = Me.Text & " " & m_noutils
    End Sub

    Private Sub frmChoixPlanComptable_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmChoixPlanComptable_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    Private Sub ctrlQuitter_agClick() Handles ctrlAnnuler.agClick
        ' Only ctrlInitialiser closes with Yes.
        Me.DialogResult = Windows.Forms.DialogResult.Abort
        Me.Close()
    End Sub

    Private Sub ctrlValreren_CheckedChanged(sender As Object, e As EventArgs) Handles ctrlValreren.CheckedChanged
        ' Once enabled, the button is never disabled again by this form.
        ctrlInitialiser.Enabled = True
    End Sub

    Private Sub ctrl1957_CheckedChanged(sender As Object, e As EventArgs) Handles ctrl1957.CheckedChanged
        ctrlInitialiser.Enabled = True
    End Sub

    Private Sub ctrl1982_CheckedChanged(sender As Object, e As EventArgs) Handles ctrl1982.CheckedChanged
        ctrlInitialiser.Enabled = True
    End Sub

    Private Sub ctrlInitialiser_agClick() Handles ctrlInitialiser.agClick
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

End Class
