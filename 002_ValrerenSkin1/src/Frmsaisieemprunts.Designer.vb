<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmsaisieemprunts
    Inherits modTooltipAide

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cDAT = New Valreren.Skin1.ctrlDate()
        Me.cCTP = New Valreren.Skin1.ctrlCpteTres()
        Me.txtLIB = New System.Windows.Forms.TextBox()
        Me.cCAPITAL = New Valreren.Skin1.ctrlMontant()
        Me.cCPTCAPITAL = New Valreren.Skin1.ctrlListe()
        Me.cINTERETS = New Valreren.Skin1.ctrlMontant()
        Me.cCPTINTERETS = New Valreren.Skin1.ctrlListe()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.cEnregistrer = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Libellés des zones
        '
        Me.Label1.Location = New System.Drawing.Point(12, 44)
        Me.Label1.Size = New System.Drawing.Size(135, 20)
        Me.Label1.Text = "Date de l'échéance"
        Me.Label2.Location = New System.Drawing.Point(12, 72)
        Me.Label2.Size = New System.Drawing.Size(135, 20)
        Me.Label2.Text = "Payée par le compte"
        Me.Label3.Location = New System.Drawing.Point(12, 100)
        Me.Label3.Size = New System.Drawing.Size(135, 20)
        Me.Label3.Text = "Libellé"
        Me.Label4.Location = New System.Drawing.Point(12, 128)
        Me.Label4.Size = New System.Drawing.Size(135, 20)
        Me.Label4.Text = "Part de capital"
        Me.Label5.Location = New System.Drawing.Point(12, 156)
        Me.Label5.Size = New System.Drawing.Size(135, 20)
        Me.Label5.Text = "Compte du capital"
        Me.Label6.Location = New System.Drawing.Point(12, 184)
        Me.Label6.Size = New System.Drawing.Size(135, 20)
        Me.Label6.Text = "Part d'intérêts"
        Me.Label7.Location = New System.Drawing.Point(12, 212)
        Me.Label7.Size = New System.Drawing.Size(135, 20)
        Me.Label7.Text = "Compte des intérêts"
        '
        'Zones de saisie
        '
        Me.cDAT.Location = New System.Drawing.Point(150, 40)
        Me.cDAT.Name = "cDAT"
        Me.cDAT.Size = New System.Drawing.Size(200, 22)
        Me.cDAT.TabIndex = 1
        Me.cCTP.Location = New System.Drawing.Point(150, 68)
        Me.cCTP.Name = "cCTP"
        Me.cCTP.Size = New System.Drawing.Size(320, 22)
        Me.cCTP.TabIndex = 2
        Me.txtLIB.Location = New System.Drawing.Point(150, 98)
        Me.txtLIB.MaxLength = 36
        Me.txtLIB.Name = "txtLIB"
        Me.txtLIB.Size = New System.Drawing.Size(250, 20)
        Me.txtLIB.TabIndex = 3
        Me.txtLIB.Text = "Remboursement d'emprunt"
        Me.cCAPITAL.Location = New System.Drawing.Point(150, 124)
        Me.cCAPITAL.Name = "cCAPITAL"
        Me.cCAPITAL.Size = New System.Drawing.Size(200, 22)
        Me.cCAPITAL.TabIndex = 4
        Me.cCPTCAPITAL.Location = New System.Drawing.Point(150, 152)
        Me.cCPTCAPITAL.Name = "cCPTCAPITAL"
        Me.cCPTCAPITAL.Size = New System.Drawing.Size(330, 22)
        Me.cCPTCAPITAL.TabIndex = 5
        Me.cINTERETS.Location = New System.Drawing.Point(150, 180)
        Me.cINTERETS.Name = "cINTERETS"
        Me.cINTERETS.Size = New System.Drawing.Size(200, 22)
        Me.cINTERETS.TabIndex = 6
        Me.cCPTINTERETS.Location = New System.Drawing.Point(150, 208)
        Me.cCPTINTERETS.Name = "cCPTINTERETS"
        Me.cCPTINTERETS.Size = New System.Drawing.Size(330, 22)
        Me.cCPTINTERETS.TabIndex = 7
        Me.lblTotal.Location = New System.Drawing.Point(12, 244)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(460, 20)
        '
        'Boutons
        '
        Me.cEnregistrer.agTexte = "&Enregistrer"
        Me.cEnregistrer.agTooltipText = "Crée les dépenses de l'échéance dans le brouillard"
        Me.cEnregistrer.Location = New System.Drawing.Point(150, 272)
        Me.cEnregistrer.Name = "cEnregistrer"
        Me.cEnregistrer.Size = New System.Drawing.Size(130, 45)
        Me.cEnregistrer.TabIndex = 8
        Me.CtrlExit1.Location = New System.Drawing.Point(418, 276)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 9
        '
        'Frmsaisieemprunts
        '
        Me.ClientSize = New System.Drawing.Size(486, 330)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, _
            Me.cDAT, Me.cCTP, Me.txtLIB, Me.cCAPITAL, Me.cCPTCAPITAL, Me.cINTERETS, Me.cCPTINTERETS, Me.lblTotal, Me.cEnregistrer, Me.CtrlExit1})
        Me.KeyPreview = True
        Me.Name = "Frmsaisieemprunts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Remboursement d'emprunt"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cDAT As Valreren.Skin1.ctrlDate
    Friend WithEvents cCTP As Valreren.Skin1.ctrlCpteTres
    Friend WithEvents txtLIB As System.Windows.Forms.TextBox
    Friend WithEvents cCAPITAL As Valreren.Skin1.ctrlMontant
    Friend WithEvents cCPTCAPITAL As Valreren.Skin1.ctrlListe
    Friend WithEvents cINTERETS As Valreren.Skin1.ctrlMontant
    Friend WithEvents cCPTINTERETS As Valreren.Skin1.ctrlListe
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents cEnregistrer As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
