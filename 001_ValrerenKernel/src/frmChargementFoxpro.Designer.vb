<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmChargementFoxpro
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents pgt As System.Windows.Forms.Label
    Friend WithEvents pgb As System.Windows.Forms.ProgressBar
    Friend WithEvents pgbl As System.Windows.Forms.ProgressBar
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.pgt = New System.Windows.Forms.Label()
        Me.pgb = New System.Windows.Forms.ProgressBar()
        Me.pgbl = New System.Windows.Forms.ProgressBar()
        Me.cbImporterArchives = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(236, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Emplacement des données FoxPro d'origine : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(236, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Base de données Access de destination  : "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(604, 95)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 28)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "&Fermer"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(248, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(416, 20)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "TextBox1"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(248, 32)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(416, 20)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Text = "TextBox2"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(248, 95)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(344, 28)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Transférer les données de la base FoxPro vers la base Access"
        '
        'pgt
        '
        Me.pgt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pgt.Location = New System.Drawing.Point(12, 135)
        Me.pgt.Name = "pgt"
        Me.pgt.Size = New System.Drawing.Size(228, 48)
        Me.pgt.TabIndex = 6
        Me.pgt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pgt.Visible = False
        '
        'pgb
        '
        Me.pgb.Location = New System.Drawing.Point(248, 135)
        Me.pgb.Name = "pgb"
        Me.pgb.Size = New System.Drawing.Size(416, 23)
        Me.pgb.TabIndex = 7
        Me.pgb.Visible = False
        '
        'pgbl
        '
        Me.pgbl.Location = New System.Drawing.Point(248, 163)
        Me.pgbl.Name = "pgbl"
        Me.pgbl.Size = New System.Drawing.Size(416, 23)
        Me.pgbl.TabIndex = 8
        Me.pgbl.Visible = False
        '
        'cbImporterArchives
        '
        Me.cbImporterArchives.AutoSize = True
        Me.cbImporterArchives.Location = New System.Drawing.Point(248, 59)
        Me.cbImporterArchives.Name = "cbImporterArchives"
        Me.cbImporterArchives.Size = New System.Drawing.Size(223, 17)
        Me.cbImporterArchives.TabIndex = 3
        Me.cbImporterArchives.Text = "Importer également les exercices archivés"
        Me.cbImporterArchives.UseVisualStyleBackColor = True
        '
        'frmChargementFoxpro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(676, 199)
        Me.ControlBox = False
        Me.Controls.Add(Me.cbImporterArchives)
        Me.Controls.Add(Me.pgbl)
        Me.Controls.Add(Me.pgb)
        Me.Controls.Add(Me.pgt)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChargementFoxpro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Debug : "
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbImporterArchives As System.Windows.Forms.CheckBox
End Class
