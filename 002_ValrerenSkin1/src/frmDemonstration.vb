'Asm Valreren.Skin1
Imports Valreren.Kernel

''' <summary>
''' Shows a choice screen whose outcome the caller reads from DialogResult: Yes for the installer
''' button, No for the demo button and Abort for quit. The constructor stores the mode flag before
''' Load reads it, and Load either keeps the demo layout or switches the screen to an update layout.
''' </summary>
Public Class frmDemonstration

    ' membres
    Private m_MAJ As Boolean


    ''' <summary>True lancer pour la mise à jour
    ''' false pour la démo</summary>
    ''' <param name="MAJ"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal MAJ As Boolean)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_MAJ = MAJ

    End Sub
    

    Private Sub frmDemonstration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In update mode the installer control takes the demo control's horizontal slot, and lbl4
        ' and lbl5 take the positions of lbl2 and lbl3, which are then hidden.
        If m_MAJ Then
            ctrlDemo.Visible = False
            ctrlInstaller.Left = ctrlDemo.Left
            ctrlInstaller.agTexte = Ressources.LireChaine("Lib00049", False)
            lbl4.Visible = True
            lbl5.Visible = True
            lbl4.Top = lbl2.Top
            lbl4.Left = lbl2.Left
            lbl5.Top = lbl3.Top
            lbl5.Left = lbl3.Left
            img1.Visible = False
            lbl1.Visible = False
            lbl2.Visible = False
            lbl3.Visible = False
            ' lbl0 moves to lbl1's row and img1's column, filling the space left by the hidden
            ' image and label.
            lbl0.Top = lbl1.Top
            lbl0.Left = img1.Left
            Me.Text = "Valreren - Mise à jour"
        Else
            lbl4.Visible = False
            lbl5.Visible = False
        End If
        ' This uses the first ImageList entry, so the list needs at least one image or Item(0)
        ' throws.
        PictureBox1.Image = ImageList1.Images.Item(0)
        ' Escape presses the quit control's inner button.
        Me.CancelButton = ctrlQuitter.Button1
    End Sub
    ''' <summary>
    ''' Both KeyDown and KeyPress are handed to the shared screen helper.
    ''' </summary>
    Private Sub frmDemonstration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub
    Private Sub frmDemonstration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub
    ''' <summary>
    ''' Abort keeps quitting distinct from both the install (Yes) and demo (No) choices.
    ''' </summary>
    Private Sub ctrlQuitter_agClick() Handles ctrlQuitter.agClick
        Me.DialogResult = Windows.Forms.DialogResult.Abort
        Me.Close()
    End Sub
    Private Sub ctrlInstaller_agClick() Handles ctrlInstaller.agClick
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub ctrlDemo_agClick() Handles ctrlDemo.agClick
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub lbl2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl1.Click

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles img1.Click

    End Sub

    Private Sub lbl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl3.Click

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub ctrlInstaller_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctrlInstaller.Load

    End Sub
End Class
