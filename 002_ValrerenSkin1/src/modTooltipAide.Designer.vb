Partial Class modTooltipAide
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnTooltip As Valreren.Skin1.myButton
    Friend WithEvents btnAide As Valreren.Skin1.myButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTipModele As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(modTooltipAide))
        Me.btnTooltip = New Valreren.Skin1.myButton
        Me.btnAide = New Valreren.Skin1.myButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTipModele = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'btnTooltip
        '
        Me.btnTooltip.Image = CType(resources.GetObject("btnTooltip.Image"), System.Drawing.Image)
        Me.btnTooltip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTooltip.Location = New System.Drawing.Point(420, 4)
        Me.btnTooltip.Name = "btnTooltip"
        Me.btnTooltip.Size = New System.Drawing.Size(28, 28)
        Me.btnTooltip.TabIndex = 1000
        Me.ToolTipModele.SetToolTip(Me.btnTooltip, "Bouton d'activation / désactivation des bulles d'aide")
        '
        'btnAide
        '
        Me.btnAide.Image = CType(resources.GetObject("btnAide.Image"), System.Drawing.Image)
        Me.btnAide.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAide.Location = New System.Drawing.Point(452, 4)
        Me.btnAide.Name = "btnAide"
        Me.btnAide.Size = New System.Drawing.Size(28, 28)
        Me.btnAide.TabIndex = 1001
        Me.ToolTipModele.SetToolTip(Me.btnAide, "Affiche l'aide en ligne pour le sujet en cours (équivalent clavier : F1)")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'ToolTipModele
        '
        Me.ToolTipModele.Active = False
        Me.ToolTipModele.IsBalloon = True
        Me.ToolTipModele.ShowAlways = True
        '
        'modTooltipAide
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(486, 399)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAide)
        Me.Controls.Add(Me.btnTooltip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "modTooltipAide"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmModeleTooltipAide"
        Me.ResumeLayout(False)

    End Sub
End Class
