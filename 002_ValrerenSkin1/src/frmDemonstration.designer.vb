'Asm Valreren.Skin1
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDemonstration
    Inherits Valreren.Skin1.modVide

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDemonstration))
        Me.ctrlQuitter = New ctrlBoutonEncadre()
        Me.img1 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.ctrlInstaller = New ctrlBoutonEncadre()
        Me.ctrlDemo = New ctrlBoutonEncadre()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lbl0 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ctrlQuitter
        '
        Me.ctrlQuitter.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlQuitter.agTexte = "&Quitter"
        Me.ctrlQuitter.agTooltipText = ""
        Me.ctrlQuitter.Location = New System.Drawing.Point(364, 282)
        Me.ctrlQuitter.Name = "ctrlQuitter"
        Me.ctrlQuitter.Size = New System.Drawing.Size(88, 45)
        Me.ctrlQuitter.TabIndex = 2
        '
        'img1
        '
        Me.img1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.img1.Location = New System.Drawing.Point(186, 116)
        Me.img1.Name = "img1"
        Me.img1.Size = New System.Drawing.Size(16, 31)
        Me.img1.TabIndex = 3
        Me.img1.Text = "•"
        '
        'lbl1
        '
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(208, 124)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(229, 23)
        Me.lbl1.TabIndex = 1
        Me.lbl1.Text = "Lancer la démonstration."
        '
        'ctrlInstaller
        '
        Me.ctrlInstaller.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlInstaller.agTexte = "&Installer maintenant"
        Me.ctrlInstaller.agTooltipText = ""
        Me.ctrlInstaller.Location = New System.Drawing.Point(198, 282)
        Me.ctrlInstaller.Name = "ctrlInstaller"
        Me.ctrlInstaller.Size = New System.Drawing.Size(147, 45)
        Me.ctrlInstaller.TabIndex = 1
        '
        'ctrlDemo
        '
        Me.ctrlDemo.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlDemo.agTexte = "Lancer la &démonstration"
        Me.ctrlDemo.agTooltipText = ""
        Me.ctrlDemo.Location = New System.Drawing.Point(13, 282)
        Me.ctrlDemo.Name = "ctrlDemo"
        Me.ctrlDemo.Size = New System.Drawing.Size(166, 45)
        Me.ctrlDemo.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(13, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(236, 169)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "AGLOGO.BMP")
        '
        'lbl0
        '
        Me.lbl0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl0.Location = New System.Drawing.Point(187, 94)
        Me.lbl0.Name = "lbl0"
        Me.lbl0.Size = New System.Drawing.Size(109, 16)
        Me.lbl0.TabIndex = 5
        Me.lbl0.Text = "Vous pouvez :"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(186, 147)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 31)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "•"
        '
        'lbl2
        '
        Me.lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(208, 156)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(244, 71)
        Me.lbl2.TabIndex = 6
        Me.lbl2.Text = "Transformer la version de démonstration en version personnalisée ('Installer main" & _
            "tenant'). Vous devrez taper le code fourni par votre distributeur."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(186, 219)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 31)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "•"
        '
        'lbl3
        '
        Me.lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.Location = New System.Drawing.Point(208, 227)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(229, 23)
        Me.lbl3.TabIndex = 8
        Me.lbl3.Text = "Quitter le logiciel."
        '
        'lbl4
        '
        Me.lbl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4.Location = New System.Drawing.Point(208, 9)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(244, 60)
        Me.lbl4.TabIndex = 10
        Me.lbl4.Text = resources.GetString("lbl4.Text")
        '
        'lbl5
        '
        Me.lbl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl5.Location = New System.Drawing.Point(208, 250)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(229, 38)
        Me.lbl5.TabIndex = 11
        Me.lbl5.Text = "Quitter le logiciel et reprendre l'installation ultérieurement"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 212)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 38)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Quitter le logiciel et reprendre une activité normale."
        Me.Label2.Visible = False
        '
        'frmDemonstration
        '
        Me.ClientSize = New System.Drawing.Size(464, 339)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl5)
        Me.Controls.Add(Me.lbl4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.lbl0)
        Me.Controls.Add(Me.img1)
        Me.Controls.Add(Me.ctrlDemo)
        Me.Controls.Add(Me.ctrlInstaller)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.ctrlQuitter)
        Me.Controls.Add(Me.PictureBox1)
        Me.KeyPreview = True
        Me.Name = "frmDemonstration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Valreren - Version de démonstration"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctrlQuitter As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents ctrlInstaller As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlDemo As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents img1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lbl0 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
