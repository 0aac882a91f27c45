Partial Class frmFondMain
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelMainC As System.Windows.Forms.Label
    Friend WithEvents LabelMainR As System.Windows.Forms.Label
    Friend WithEvents LabelMainL As System.Windows.Forms.Label
    Friend WithEvents BackPicture As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFondMain))
        Me.LabelMainC = New System.Windows.Forms.Label
        Me.LabelMainR = New System.Windows.Forms.Label
        Me.LabelMainL = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BackPicture = New System.Windows.Forms.PictureBox
        CType(Me.BackPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelMainC
        '
        Me.LabelMainC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMainC.Location = New System.Drawing.Point(348, 316)
        Me.LabelMainC.Name = "LabelMainC"
        Me.LabelMainC.Size = New System.Drawing.Size(332, 20)
        Me.LabelMainC.TabIndex = 10
        Me.LabelMainC.Text = "Exercice ????"
        Me.LabelMainC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelMainC.Visible = False
        '
        'LabelMainR
        '
        Me.LabelMainR.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMainR.Location = New System.Drawing.Point(516, 316)
        Me.LabelMainR.Name = "LabelMainR"
        Me.LabelMainR.Size = New System.Drawing.Size(264, 20)
        Me.LabelMainR.TabIndex = 9
        Me.LabelMainR.Text = "Version 5.6   "
        Me.LabelMainR.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelMainR.Visible = False
        '
        'LabelMainL
        '
        Me.LabelMainL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMainL.Location = New System.Drawing.Point(4, 316)
        Me.LabelMainL.Name = "LabelMainL"
        Me.LabelMainL.Size = New System.Drawing.Size(456, 20)
        Me.LabelMainL.TabIndex = 8
        Me.LabelMainL.Text = "   Copyright © LanriRex 1990-9999 - Tous droits réservés"
        Me.LabelMainL.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "AGLOGO.BMP")
        '
        'BackPicture
        '
        Me.BackPicture.Location = New System.Drawing.Point(121, 53)
        Me.BackPicture.Name = "BackPicture"
        Me.BackPicture.Size = New System.Drawing.Size(572, 212)
        Me.BackPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.BackPicture.TabIndex = 12
        Me.BackPicture.TabStop = False
        Me.BackPicture.Visible = False
        '
        'frmFondMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(792, 344)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelMainC)
        Me.Controls.Add(Me.BackPicture)
        Me.Controls.Add(Me.LabelMainL)
        Me.Controls.Add(Me.LabelMainR)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmFondMain"
        Me.ShowInTaskbar = False
        CType(Me.BackPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
