' Serves as the background window inside the main MDI frame. It sizes itself to the parent, shows
' a background picture and three footer labels, and publishes its size, position and centre label
' through iParametresUI for other code to use. DefinirTaille sets the geometry and Rafraichir sets
' the visuals; both branch on whether iUtilisateur.Numero is -1. The Resize handler then lays out
' the picture and labels.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsConv
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Report


Public Class frmFondMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub DefinirTaille()
        If iUtilisateur.Numero = -1 Then
            Me.Width = Me.MdiParent.Width
            Me.Height = Me.MdiParent.Height
        Else
            With CType(Me.MdiParent, Valreren.Skin1.frmMain)
                Me.Top = 0
                Me.Left = 0
                Me.Width = .ClientSize.Width - 4
                Me.Height = .ClientSize.Height - .ToolStrip1.Height - .StatusBar1.Height - .ToolStrip1.Top - 4
            End With
        End If
        iParametresUI.TailleZonePrincipale = Me.Size
        ' The vertical offset is the toolbar height plus twice the status bar height, for example
        ' 25 + 22 * 2 = 69.
        iParametresUI.PositionZonePrincipale.Y = CType(Me.MdiParent, Valreren.Skin1.frmMain).ToolStrip1.Height + CType(Me.MdiParent, Valreren.Skin1.frmMain).StatusBar1.Height * 2
        iParametresUI.PositionZonePrincipale.X = 2
    End Sub

    Public Sub Rafraichir()
        If iUtilisateur.Numero = -1 Then
            Me.BackColor = System.Drawing.Color.FromArgb(255, 145, 166, 238)
            Me.BackPicture.Visible = False
            Me.LabelMainL.Visible = False
            Me.LabelMainC.Visible = False
            Me.LabelMainR.Visible = False
        Else
            ' A failure reading the configured colour is ignored, and the current BackColor is
            ' kept.
            Try
                Me.BackColor = iEcran.CouleurFondEcran
            Catch ex As Exception

            End Try

            ' The previous image is held so it can be disposed once a new one has been assigned.
            Dim imgAncienne As Image = Me.BackPicture.Image
            ' The default comes from the image list, replaced by AGLOGO.gif from the application
            ' folder when that file exists.
            Dim imgFondDefaut As Bitmap = Me.ImageList1.Images(0)
            Try
                Dim sChemin As String = iSysteme.CheminApplication
                AjouterAntislash(sChemin)
                sChemin = sChemin & "AGLOGO.gif"
                If File.Exists(sChemin) Then
                    imgFondDefaut = Image.FromFile(sChemin)
                End If
            Catch ex As Exception
            End Try

            ' The configured file is used only when it is non-blank and exists. A missing setting,
            ' a missing file or a load error all fall back to the default.
            Try
                If iEcran.ImageFond = Nothing Then
                    Me.BackPicture.Image = imgFondDefaut
                    Me.BackPicture.Visible = True
                Else
                    Dim sFichier As String = iEcran.ImageFond
                    If sFichier.Trim = "" Then
                        Me.BackPicture.Image = imgFondDefaut
                        Me.BackPicture.Visible = True
                    Else
                        If System.IO.File.Exists(sFichier) Then
                            Me.BackPicture.Image = Image.FromFile(sFichier)
                            Me.BackPicture.Visible = True
                        Else
                            Me.BackPicture.Image = imgFondDefaut
                            Me.BackPicture.Visible = True
                        End If
                    End If
                End If
            Catch ex As Exception
                Me.BackPicture.Image = imgFondDefaut
                Me.BackPicture.Visible = True
            End Try
            ' Each image is released only when it is no longer the one displayed.
            If imgAncienne IsNot Nothing AndAlso imgAncienne IsNot Me.BackPicture.Image Then
                imgAncienne.Dispose()
            End If
            If Me.BackPicture.Image IsNot imgFondDefaut Then
                imgFondDefaut.Dispose()
            End If

            ' The "9999" placeholder becomes the value plus one in four digits, so 7 gives "0008".
            ' Once it has been replaced, later calls find no placeholder.
            Me.LabelMainL.Text = Replace(Me.LabelMainL.Text, "9999", Format(iSysteme.Version.ExerciceDeclaration2035 + 1, "0000"))
            Me.LabelMainL.Visible = True
            Me.LabelMainC.Visible = True
            Me.LabelMainR.Visible = True
            Me.LabelMainR.Text = "Version " & GetApplicationVersion(iSysteme.ExecutableAg, False, False, False)
            Me.LabelMainL.BackColor = iEcran.CouleurFondEcran
            Me.LabelMainC.BackColor = iEcran.CouleurFondEcran
            Me.LabelMainR.BackColor = iEcran.CouleurFondEcran
            ' The centre label is shared through iParametresUI before DefinirLibelleExercice sets
            ' its text.
            iParametresUI.LibelleExercice = Me.LabelMainC
            DefinirLibelleExercice()
        End If
    End Sub

    ''' <summary>
    ''' The picture fills all but a 20-pixel bottom strip that holds the labels. The centre label
    ''' sits 100 pixels right of centre, so a width of 1000 and a label of 200 give (1000 - 200) / 2
    ''' + 100 = 500.
    ''' </summary>
    Private Sub frmFondMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.BackPicture.Left = 0
        Me.BackPicture.Top = 0
        Me.BackPicture.Width = Me.Width
        Me.BackPicture.Height = Me.Height - 20

        Me.LabelMainL.Left = 0
        Me.LabelMainR.Left = Me.Width - Me.LabelMainR.Width - 15
        Me.LabelMainC.Left = (Me.Width - Me.LabelMainC.Width) / 2 + 100

        Me.LabelMainL.Top = Me.Height - 20
        Me.LabelMainC.Top = Me.LabelMainL.Top
        Me.LabelMainR.Top = Me.LabelMainL.Top
    End Sub

    Private Sub frmFondMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
