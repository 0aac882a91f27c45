<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlPreviewPrint
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlPreviewPrint))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonImprimer = New Valreren.Skin1.myButton()
        Me.ButtonApercu = New Valreren.Skin1.myButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'ButtonImprimer
        '
        Me.ButtonImprimer.ImageIndex = 1
        Me.ButtonImprimer.ImageList = Me.ImageList1
        Me.ButtonImprimer.Location = New System.Drawing.Point(55, 13)
        Me.ButtonImprimer.Name = "ButtonImprimer"
        Me.ButtonImprimer.Size = New System.Drawing.Size(40, 24)
        Me.ButtonImprimer.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ButtonImprimer, "Impression (F7 ou Ctrl-I)")
        '
        'ButtonApercu
        '
        Me.ButtonApercu.ImageIndex = 0
        Me.ButtonApercu.ImageList = Me.ImageList1
        Me.ButtonApercu.Location = New System.Drawing.Point(7, 13)
        Me.ButtonApercu.Name = "ButtonApercu"
        Me.ButtonApercu.Size = New System.Drawing.Size(40, 24)
        Me.ButtonApercu.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ButtonApercu, "Prévisualisation de l'impression (F6 ou Ctrl-P)")
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ButtonImprimer)
        Me.GroupBox4.Controls.Add(Me.ButtonApercu)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(102, 44)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Red
        Me.ImageList1.Images.SetKeyName(0, "Ag_preview.bmp")
        Me.ImageList1.Images.SetKeyName(1, "Ag_print.bmp")
        '
        'ctrlPreviewPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox4)
        Me.Name = "ctrlPreviewPrint"
        Me.Size = New System.Drawing.Size(105, 46)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonImprimer As Valreren.Skin1.myButton
    Friend WithEvents ButtonApercu As Valreren.Skin1.myButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
