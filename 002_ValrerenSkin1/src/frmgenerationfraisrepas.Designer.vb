<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmgenerationfraisrepas
    Inherits modTooltipAide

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
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.MyButton1 = New Valreren.Skin1.myButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LVRepas = New System.Windows.Forms.ListView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(395, 320)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 1002
        '
        'MyButton1
        '
        Me.MyButton1.Location = New System.Drawing.Point(105, 330)
        Me.MyButton1.Name = "MyButton1"
        Me.MyButton1.Size = New System.Drawing.Size(254, 25)
        Me.MyButton1.TabIndex = 1003
        Me.MyButton1.Text = "Générer les écritures pour les frais de repas "
        Me.MyButton1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(77, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 1004
        Me.Label1.Text = "Année :"
        '
        'LVRepas
        '
        Me.LVRepas.GridLines = True
        Me.LVRepas.Location = New System.Drawing.Point(39, 74)
        Me.LVRepas.Name = "LVRepas"
        Me.LVRepas.Size = New System.Drawing.Size(408, 217)
        Me.LVRepas.TabIndex = 1005
        Me.LVRepas.UseCompatibleStateImageBehavior = False
        Me.LVRepas.View = System.Windows.Forms.View.Details
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(82, 294)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 1006
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmgenerationfraisrepas
        '
        Me.ClientSize = New System.Drawing.Size(486, 377)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LVRepas)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.MyButton1)
        Me.KeyPreview = True
        Me.Name = "frmgenerationfraisrepas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Génération des écritures de frais de repas"
        Me.Controls.SetChildIndex(Me.MyButton1, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.LVRepas, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents MyButton1 As Valreren.Skin1.myButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LVRepas As System.Windows.Forms.ListView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
