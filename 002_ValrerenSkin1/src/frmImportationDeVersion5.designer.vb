<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportationDeVersion5
    Inherits modVide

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
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.btnGo = New Valreren.Skin1.myButton()
        Me.grp1 = New System.Windows.Forms.GroupBox()
        Me.btnDossier = New System.Windows.Forms.Button()
        Me.rb1perso = New System.Windows.Forms.RadioButton()
        Me.rb1std = New System.Windows.Forms.RadioButton()
        Me.grp2 = New System.Windows.Forms.GroupBox()
        Me.lbUsers = New System.Windows.Forms.ListBox()
        Me.grp3 = New System.Windows.Forms.GroupBox()
        Me.imparc = New System.Windows.Forms.CheckBox()
        Me.grp4 = New System.Windows.Forms.GroupBox()
        Me.exec = New System.Windows.Forms.Label()
        Me.pgbl = New System.Windows.Forms.ProgressBar()
        Me.pgb = New System.Windows.Forms.ProgressBar()
        Me.pgt = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grp1.SuspendLayout()
        Me.grp2.SuspendLayout()
        Me.grp3.SuspendLayout()
        Me.grp4.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(528, 404)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 4
        '
        'btnGo
        '
        Me.btnGo.Location = New System.Drawing.Point(19, 24)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(162, 23)
        Me.btnGo.TabIndex = 0
        Me.btnGo.Text = "Importer cette comptabilité "
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'grp1
        '
        Me.grp1.Controls.Add(Me.btnDossier)
        Me.grp1.Controls.Add(Me.rb1perso)
        Me.grp1.Controls.Add(Me.rb1std)
        Me.grp1.Location = New System.Drawing.Point(12, 12)
        Me.grp1.Name = "grp1"
        Me.grp1.Size = New System.Drawing.Size(572, 73)
        Me.grp1.TabIndex = 0
        Me.grp1.TabStop = False
        Me.grp1.Text = "1. Indiquez dans quel dossier est installé Valreren version 5.x ou 6.x ou indiquez " & _
    "le dossier de données à importer"
        '
        'btnDossier
        '
        Me.btnDossier.AutoSize = True
        Me.btnDossier.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDossier.Location = New System.Drawing.Point(122, 39)
        Me.btnDossier.Name = "btnDossier"
        Me.btnDossier.Size = New System.Drawing.Size(199, 23)
        Me.btnDossier.TabIndex = 2
        Me.btnDossier.Text = "Cliquez ici pour choisir un autre dossier"
        Me.btnDossier.UseVisualStyleBackColor = True
        '
        'rb1perso
        '
        Me.rb1perso.AutoSize = True
        Me.rb1perso.Location = New System.Drawing.Point(21, 42)
        Me.rb1perso.Name = "rb1perso"
        Me.rb1perso.Size = New System.Drawing.Size(95, 17)
        Me.rb1perso.TabIndex = 1
        Me.rb1perso.TabStop = True
        Me.rb1perso.Text = "Autre dossier : "
        Me.rb1perso.UseVisualStyleBackColor = True
        '
        'rb1std
        '
        Me.rb1std.AutoSize = True
        Me.rb1std.Location = New System.Drawing.Point(21, 19)
        Me.rb1std.Name = "rb1std"
        Me.rb1std.Size = New System.Drawing.Size(107, 17)
        Me.rb1std.TabIndex = 0
        Me.rb1std.TabStop = True
        Me.rb1std.Text = "Dossier standard "
        Me.rb1std.UseVisualStyleBackColor = True
        '
        'grp2
        '
        Me.grp2.Controls.Add(Me.lbUsers)
        Me.grp2.Location = New System.Drawing.Point(12, 91)
        Me.grp2.Name = "grp2"
        Me.grp2.Size = New System.Drawing.Size(572, 127)
        Me.grp2.TabIndex = 1
        Me.grp2.TabStop = False
        Me.grp2.Text = "2. Indiquez l'utilisateur que vous souhaitez importer"
        '
        'lbUsers
        '
        Me.lbUsers.FormattingEnabled = True
        Me.lbUsers.Location = New System.Drawing.Point(19, 23)
        Me.lbUsers.Name = "lbUsers"
        Me.lbUsers.Size = New System.Drawing.Size(533, 82)
        Me.lbUsers.TabIndex = 0
        '
        'grp3
        '
        Me.grp3.Controls.Add(Me.Label1)
        Me.grp3.Controls.Add(Me.imparc)
        Me.grp3.Controls.Add(Me.btnGo)
        Me.grp3.Location = New System.Drawing.Point(12, 224)
        Me.grp3.Name = "grp3"
        Me.grp3.Size = New System.Drawing.Size(572, 76)
        Me.grp3.TabIndex = 2
        Me.grp3.TabStop = False
        Me.grp3.Text = "3. Appuyez sur le bouton ci-dessous pour commencer le traitement"
        '
        'imparc
        '
        Me.imparc.AutoSize = True
        Me.imparc.Checked = True
        Me.imparc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.imparc.Location = New System.Drawing.Point(37, 53)
        Me.imparc.Name = "imparc"
        Me.imparc.Size = New System.Drawing.Size(498, 17)
        Me.imparc.TabIndex = 1
        Me.imparc.Text = "Importer également les exercices archivés (en cas d'erreur lors de l'importation" & _
    ", décocher cette case)"
        Me.imparc.UseVisualStyleBackColor = True
        '
        'grp4
        '
        Me.grp4.Controls.Add(Me.exec)
        Me.grp4.Controls.Add(Me.pgbl)
        Me.grp4.Controls.Add(Me.pgb)
        Me.grp4.Controls.Add(Me.pgt)
        Me.grp4.Location = New System.Drawing.Point(12, 306)
        Me.grp4.Name = "grp4"
        Me.grp4.Size = New System.Drawing.Size(572, 92)
        Me.grp4.TabIndex = 3
        Me.grp4.TabStop = False
        Me.grp4.Text = "4. Importation en cours. Veuillez patienter..."
        '
        'exec
        '
        Me.exec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.exec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exec.Location = New System.Drawing.Point(21, 26)
        Me.exec.Name = "exec"
        Me.exec.Size = New System.Drawing.Size(228, 22)
        Me.exec.TabIndex = 3
        Me.exec.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pgbl
        '
        Me.pgbl.Location = New System.Drawing.Point(255, 54)
        Me.pgbl.Name = "pgbl"
        Me.pgbl.Size = New System.Drawing.Size(297, 23)
        Me.pgbl.TabIndex = 2
        '
        'pgb
        '
        Me.pgb.Location = New System.Drawing.Point(255, 25)
        Me.pgb.Name = "pgb"
        Me.pgb.Size = New System.Drawing.Size(297, 23)
        Me.pgb.TabIndex = 1
        '
        'pgt
        '
        Me.pgt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pgt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pgt.Location = New System.Drawing.Point(21, 54)
        Me.pgt.Name = "pgt"
        Me.pgt.Size = New System.Drawing.Size(228, 23)
        Me.pgt.TabIndex = 0
        Me.pgt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(187, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(348, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "(Cette opération va EFFACER toutes les données de l'utilisateur courant)"
        '
        'frmImportationDeVersion5
        '
        Me.ClientSize = New System.Drawing.Size(599, 453)
        Me.Controls.Add(Me.grp4)
        Me.Controls.Add(Me.grp3)
        Me.Controls.Add(Me.grp2)
        Me.Controls.Add(Me.grp1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.KeyPreview = True
        Me.Name = "frmImportationDeVersion5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Importation des données d'une version précédente d'Valreren"
        Me.grp1.ResumeLayout(False)
        Me.grp1.PerformLayout()
        Me.grp2.ResumeLayout(False)
        Me.grp3.ResumeLayout(False)
        Me.grp3.PerformLayout()
        Me.grp4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents btnGo As Valreren.Skin1.myButton
    Friend WithEvents grp1 As System.Windows.Forms.GroupBox
    Friend WithEvents grp2 As System.Windows.Forms.GroupBox
    Friend WithEvents grp3 As System.Windows.Forms.GroupBox
    Friend WithEvents grp4 As System.Windows.Forms.GroupBox
    Friend WithEvents pgbl As System.Windows.Forms.ProgressBar
    Friend WithEvents pgb As System.Windows.Forms.ProgressBar
    Friend WithEvents pgt As System.Windows.Forms.Label
    Friend WithEvents rb1std As System.Windows.Forms.RadioButton
    Friend WithEvents rb1perso As System.Windows.Forms.RadioButton
    Friend WithEvents btnDossier As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lbUsers As System.Windows.Forms.ListBox
    Friend WithEvents exec As System.Windows.Forms.Label
    Friend WithEvents imparc As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
