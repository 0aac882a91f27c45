Partial Class Test

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents NOMDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SUPPRIMEDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btnExc As System.Windows.Forms.Button
    Friend WithEvents btnQuitter As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CtrlDate1 As Valreren.Skin1.ctrlDate
    Friend WithEvents CtrlBoutonEncadre1 As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents CtrlBoutonEncadre2 As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents CtrlBoutonEncadre3 As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents CtrlBoutonEncadre4 As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents Button3 As System.Windows.Forms.Button

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Test))
        Me.btnExc = New System.Windows.Forms.Button()
        Me.btnQuitter = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CtrlDate1 = New Valreren.Skin1.ctrlDate()
        Me.CtrlBoutonEncadre1 = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.CtrlBoutonEncadre2 = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.CtrlBoutonEncadre3 = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.CtrlBoutonEncadre4 = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnExc
        '
        resources.ApplyResources(Me.btnExc, "btnExc")
        Me.btnExc.Name = "btnExc"
        Me.btnExc.UseVisualStyleBackColor = True
        '
        'btnQuitter
        '
        resources.ApplyResources(Me.btnQuitter, "btnQuitter")
        Me.btnQuitter.Name = "btnQuitter"
        Me.btnQuitter.UseVisualStyleBackColor = True
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CtrlDate1
        '
        Me.CtrlDate1.agDateValue = resources.GetObject("CtrlDate1.agDateValue")
        Me.CtrlDate1.agLibelle = ""
        Me.CtrlDate1.agMode = Valreren.Skin1.ctrlDate.eMode.ModeExerciceEnCoursAnneeEnCours
        Me.CtrlDate1.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.CtrlDate1.agObligatoire = True
        Me.CtrlDate1.agTextValue = ""
        Me.CtrlDate1.agXlibelle = 103
        resources.ApplyResources(Me.CtrlDate1, "CtrlDate1")
        Me.CtrlDate1.Name = "CtrlDate1"
        '
        'CtrlBoutonEncadre1
        '
        Me.CtrlBoutonEncadre1.agTextColor = System.Drawing.SystemColors.ControlText
        Me.CtrlBoutonEncadre1.agTexte = "?"
        Me.CtrlBoutonEncadre1.agTooltipText = ""
        resources.ApplyResources(Me.CtrlBoutonEncadre1, "CtrlBoutonEncadre1")
        Me.CtrlBoutonEncadre1.Name = "CtrlBoutonEncadre1"
        '
        'CtrlBoutonEncadre2
        '
        Me.CtrlBoutonEncadre2.agTextColor = System.Drawing.SystemColors.ControlText
        Me.CtrlBoutonEncadre2.agTexte = "?"
        Me.CtrlBoutonEncadre2.agTooltipText = ""
        resources.ApplyResources(Me.CtrlBoutonEncadre2, "CtrlBoutonEncadre2")
        Me.CtrlBoutonEncadre2.Name = "CtrlBoutonEncadre2"
        '
        'CtrlBoutonEncadre3
        '
        Me.CtrlBoutonEncadre3.agTextColor = System.Drawing.SystemColors.ControlText
        Me.CtrlBoutonEncadre3.agTexte = "?"
        Me.CtrlBoutonEncadre3.agTooltipText = ""
        resources.ApplyResources(Me.CtrlBoutonEncadre3, "CtrlBoutonEncadre3")
        Me.CtrlBoutonEncadre3.Name = "CtrlBoutonEncadre3"
        '
        'CtrlBoutonEncadre4
        '
        Me.CtrlBoutonEncadre4.agTextColor = System.Drawing.SystemColors.ControlText
        Me.CtrlBoutonEncadre4.agTexte = "?"
        Me.CtrlBoutonEncadre4.agTooltipText = ""
        resources.ApplyResources(Me.CtrlBoutonEncadre4, "CtrlBoutonEncadre4")
        Me.CtrlBoutonEncadre4.Name = "CtrlBoutonEncadre4"
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Test
        '
        resources.ApplyResources(Me, "$this")
        Me.ControlBox = True
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.CtrlBoutonEncadre4)
        Me.Controls.Add(Me.CtrlBoutonEncadre3)
        Me.Controls.Add(Me.CtrlBoutonEncadre2)
        Me.Controls.Add(Me.CtrlBoutonEncadre1)
        Me.Controls.Add(Me.CtrlDate1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnQuitter)
        Me.Controls.Add(Me.btnExc)
        Me.KeyPreview = True
        Me.Name = "Test"
        Me.ResumeLayout(False)

    End Sub

End Class
