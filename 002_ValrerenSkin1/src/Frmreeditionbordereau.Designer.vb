<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmreeditionbordereau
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
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rbSTO = New Valreren.Skin1.myRadioButton()
        Me.rbSTN = New Valreren.Skin1.myRadioButton()
        Me.rbOCC = New Valreren.Skin1.myRadioButton()
        Me.rbOCA = New Valreren.Skin1.myRadioButton()
        Me.rbIZO = New Valreren.Skin1.myRadioButton()
        Me.rbIZN = New Valreren.Skin1.myRadioButton()
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.MnuPreviewPrint1 = New Valreren.Skin1.mnuPreviewPrint()
        Me.MyPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.MultiSelect = False
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersVisible = False
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dg.Location = New System.Drawing.Point(12, 41)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(530, 200)
        Me.dg.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Sous totaux par banque émettrice"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Ordre chronologique ou alphabétique"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Impression de la zone ""référence"""
        '
        'rbSTO
        '
        Me.rbSTO.Location = New System.Drawing.Point(0, 2)
        Me.rbSTO.Name = "rbSTO"
        Me.rbSTO.Size = New System.Drawing.Size(50, 18)
        Me.rbSTO.TabIndex = 0
        Me.rbSTO.Text = "Oui"
        '
        'rbSTN
        '
        Me.rbSTN.Location = New System.Drawing.Point(70, 2)
        Me.rbSTN.Name = "rbSTN"
        Me.rbSTN.Size = New System.Drawing.Size(50, 18)
        Me.rbSTN.TabIndex = 1
        Me.rbSTN.Text = "Non"
        '
        'rbOCC
        '
        Me.rbOCC.Location = New System.Drawing.Point(0, 2)
        Me.rbOCC.Name = "rbOCC"
        Me.rbOCC.Size = New System.Drawing.Size(65, 18)
        Me.rbOCC.TabIndex = 0
        Me.rbOCC.Text = "Chrono"
        '
        'rbOCA
        '
        Me.rbOCA.Location = New System.Drawing.Point(70, 2)
        Me.rbOCA.Name = "rbOCA"
        Me.rbOCA.Size = New System.Drawing.Size(60, 18)
        Me.rbOCA.TabIndex = 1
        Me.rbOCA.Text = "Alpha"
        '
        'rbIZO
        '
        Me.rbIZO.Location = New System.Drawing.Point(0, 2)
        Me.rbIZO.Name = "rbIZO"
        Me.rbIZO.Size = New System.Drawing.Size(50, 18)
        Me.rbIZO.TabIndex = 0
        Me.rbIZO.Text = "Oui"
        '
        'rbIZN
        '
        Me.rbIZN.Location = New System.Drawing.Point(70, 2)
        Me.rbIZN.Name = "rbIZN"
        Me.rbIZN.Size = New System.Drawing.Size(50, 18)
        Me.rbIZN.TabIndex = 1
        Me.rbIZN.Text = "Non"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbSTN)
        Me.Panel1.Controls.Add(Me.rbSTO)
        Me.Panel1.Location = New System.Drawing.Point(300, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 22)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbOCA)
        Me.Panel2.Controls.Add(Me.rbOCC)
        Me.Panel2.Location = New System.Drawing.Point(300, 31)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 22)
        Me.Panel2.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rbIZN)
        Me.Panel3.Controls.Add(Me.rbIZO)
        Me.Panel3.Location = New System.Drawing.Point(300, 56)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(200, 22)
        Me.Panel3.TabIndex = 0
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.Panel3)
        Me.MyPanel1.Controls.Add(Me.Panel2)
        Me.MyPanel1.Controls.Add(Me.Panel1)
        Me.MyPanel1.Controls.Add(Me.Label3)
        Me.MyPanel1.Controls.Add(Me.Label2)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Location = New System.Drawing.Point(12, 251)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(530, 86)
        Me.MyPanel1.TabIndex = 1
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = True
        Me.CtrlPreviewPrint1.agPrintActif = True
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(12, 347)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 2
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(486, 349)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 3
        '
        'MnuPreviewPrint1
        '
        Me.MnuPreviewPrint1.Name = "MnuPreviewPrint1"
        Me.MnuPreviewPrint1.Size = New System.Drawing.Size(207, 92)
        '
        'Frmreeditionbordereau
        '
        Me.ClientSize = New System.Drawing.Size(554, 402)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "Frmreeditionbordereau"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlPreviewPrint1, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.dg, 0)
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents MyPanel1 As myPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents rbSTO As myRadioButton
    Friend WithEvents rbSTN As myRadioButton
    Friend WithEvents rbOCC As myRadioButton
    Friend WithEvents rbOCA As myRadioButton
    Friend WithEvents rbIZO As myRadioButton
    Friend WithEvents rbIZN As myRadioButton
    Friend WithEvents CtrlPreviewPrint1 As ctrlPreviewPrint
    Friend WithEvents CtrlExit1 As ctrlExit
    Friend WithEvents MnuPreviewPrint1 As mnuPreviewPrint
End Class
