<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculatrice
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.b7 = New System.Windows.Forms.Button()
        Me.b8 = New System.Windows.Forms.Button()
        Me.b9 = New System.Windows.Forms.Button()
        Me.b4 = New System.Windows.Forms.Button()
        Me.b5 = New System.Windows.Forms.Button()
        Me.b6 = New System.Windows.Forms.Button()
        Me.b1 = New System.Windows.Forms.Button()
        Me.b2 = New System.Windows.Forms.Button()
        Me.b3 = New System.Windows.Forms.Button()
        Me.b0 = New System.Windows.Forms.Button()
        Me.virg = New System.Windows.Forms.Button()
        Me.plusmoins = New System.Windows.Forms.Button()
        Me.divise = New System.Windows.Forms.Button()
        Me.multiplie = New System.Windows.Forms.Button()
        Me.moins = New System.Windows.Forms.Button()
        Me.plus = New System.Windows.Forms.Button()
        Me.clear = New System.Windows.Forms.Button()
        Me.back = New System.Windows.Forms.Button()
        Me.egal = New System.Windows.Forms.Button()
        Me.tbCurrent = New System.Windows.Forms.TextBox()
        Me.tbResult = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'b7
        '
        Me.b7.CausesValidation = False
        Me.b7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b7.Location = New System.Drawing.Point(2, 58)
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(30, 30)
        Me.b7.TabIndex = 0
        Me.b7.TabStop = False
        Me.b7.Text = "7"
        Me.b7.UseVisualStyleBackColor = True
        '
        'b8
        '
        Me.b8.CausesValidation = False
        Me.b8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b8.Location = New System.Drawing.Point(38, 58)
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(30, 30)
        Me.b8.TabIndex = 1
        Me.b8.TabStop = False
        Me.b8.Text = "8"
        Me.b8.UseVisualStyleBackColor = True
        '
        'b9
        '
        Me.b9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b9.Location = New System.Drawing.Point(74, 58)
        Me.b9.Name = "b9"
        Me.b9.Size = New System.Drawing.Size(30, 30)
        Me.b9.TabIndex = 2
        Me.b9.TabStop = False
        Me.b9.Text = "9"
        Me.b9.UseVisualStyleBackColor = True
        '
        'b4
        '
        Me.b4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b4.Location = New System.Drawing.Point(2, 94)
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(30, 30)
        Me.b4.TabIndex = 4
        Me.b4.TabStop = False
        Me.b4.Text = "4"
        Me.b4.UseVisualStyleBackColor = True
        '
        'b5
        '
        Me.b5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b5.Location = New System.Drawing.Point(38, 94)
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(30, 30)
        Me.b5.TabIndex = 5
        Me.b5.TabStop = False
        Me.b5.Text = "5"
        Me.b5.UseVisualStyleBackColor = True
        '
        'b6
        '
        Me.b6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b6.Location = New System.Drawing.Point(74, 94)
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(30, 30)
        Me.b6.TabIndex = 6
        Me.b6.TabStop = False
        Me.b6.Text = "6"
        Me.b6.UseVisualStyleBackColor = True
        '
        'b1
        '
        Me.b1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b1.Location = New System.Drawing.Point(2, 130)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(30, 30)
        Me.b1.TabIndex = 8
        Me.b1.TabStop = False
        Me.b1.Text = "1"
        Me.b1.UseVisualStyleBackColor = True
        '
        'b2
        '
        Me.b2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b2.Location = New System.Drawing.Point(38, 130)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(30, 30)
        Me.b2.TabIndex = 9
        Me.b2.TabStop = False
        Me.b2.Text = "2"
        Me.b2.UseVisualStyleBackColor = True
        '
        'b3
        '
        Me.b3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b3.Location = New System.Drawing.Point(74, 130)
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(30, 30)
        Me.b3.TabIndex = 10
        Me.b3.TabStop = False
        Me.b3.Text = "3"
        Me.b3.UseVisualStyleBackColor = True
        '
        'b0
        '
        Me.b0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b0.Location = New System.Drawing.Point(2, 166)
        Me.b0.Name = "b0"
        Me.b0.Size = New System.Drawing.Size(30, 30)
        Me.b0.TabIndex = 12
        Me.b0.TabStop = False
        Me.b0.Text = "0"
        Me.b0.UseVisualStyleBackColor = True
        '
        'virg
        '
        Me.virg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.virg.Location = New System.Drawing.Point(38, 166)
        Me.virg.Name = "virg"
        Me.virg.Size = New System.Drawing.Size(30, 30)
        Me.virg.TabIndex = 13
        Me.virg.TabStop = False
        Me.virg.Text = "."
        Me.virg.UseVisualStyleBackColor = True
        '
        'plusmoins
        '
        Me.plusmoins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.plusmoins.Location = New System.Drawing.Point(74, 166)
        Me.plusmoins.Name = "plusmoins"
        Me.plusmoins.Size = New System.Drawing.Size(30, 30)
        Me.plusmoins.TabIndex = 14
        Me.plusmoins.TabStop = False
        Me.plusmoins.Text = "±"
        Me.plusmoins.UseVisualStyleBackColor = True
        '
        'divise
        '
        Me.divise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.divise.Location = New System.Drawing.Point(110, 58)
        Me.divise.Name = "divise"
        Me.divise.Size = New System.Drawing.Size(30, 30)
        Me.divise.TabIndex = 3
        Me.divise.TabStop = False
        Me.divise.Text = "/"
        Me.divise.UseVisualStyleBackColor = True
        '
        'multiplie
        '
        Me.multiplie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.multiplie.Location = New System.Drawing.Point(110, 94)
        Me.multiplie.Name = "multiplie"
        Me.multiplie.Size = New System.Drawing.Size(30, 30)
        Me.multiplie.TabIndex = 7
        Me.multiplie.TabStop = False
        Me.multiplie.Text = "X"
        Me.multiplie.UseVisualStyleBackColor = True
        '
        'moins
        '
        Me.moins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.moins.Location = New System.Drawing.Point(110, 130)
        Me.moins.Name = "moins"
        Me.moins.Size = New System.Drawing.Size(30, 30)
        Me.moins.TabIndex = 11
        Me.moins.TabStop = False
        Me.moins.Text = "-"
        Me.moins.UseVisualStyleBackColor = True
        '
        'plus
        '
        Me.plus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.plus.Location = New System.Drawing.Point(110, 166)
        Me.plus.Name = "plus"
        Me.plus.Size = New System.Drawing.Size(30, 30)
        Me.plus.TabIndex = 15
        Me.plus.TabStop = False
        Me.plus.Text = "+"
        Me.plus.UseVisualStyleBackColor = True
        '
        'clear
        '
        Me.clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clear.Location = New System.Drawing.Point(2, 202)
        Me.clear.Name = "clear"
        Me.clear.Size = New System.Drawing.Size(30, 30)
        Me.clear.TabIndex = 16
        Me.clear.TabStop = False
        Me.clear.Text = "C"
        Me.clear.UseVisualStyleBackColor = True
        '
        'back
        '
        Me.back.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.back.Location = New System.Drawing.Point(38, 202)
        Me.back.Name = "back"
        Me.back.Size = New System.Drawing.Size(30, 30)
        Me.back.TabIndex = 17
        Me.back.TabStop = False
        Me.back.Text = "←"
        Me.back.UseVisualStyleBackColor = True
        '
        'egal
        '
        Me.egal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.egal.Location = New System.Drawing.Point(74, 202)
        Me.egal.Name = "egal"
        Me.egal.Size = New System.Drawing.Size(66, 30)
        Me.egal.TabIndex = 18
        Me.egal.TabStop = False
        Me.egal.Text = "="
        Me.egal.UseVisualStyleBackColor = True
        '
        'tbCurrent
        '
        Me.tbCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCurrent.Location = New System.Drawing.Point(3, 32)
        Me.tbCurrent.Name = "tbCurrent"
        Me.tbCurrent.ReadOnly = True
        Me.tbCurrent.Size = New System.Drawing.Size(138, 20)
        Me.tbCurrent.TabIndex = 20
        Me.tbCurrent.TabStop = False
        Me.tbCurrent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbResult
        '
        Me.tbResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbResult.Location = New System.Drawing.Point(3, 6)
        Me.tbResult.Name = "tbResult"
        Me.tbResult.ReadOnly = True
        Me.tbResult.Size = New System.Drawing.Size(138, 20)
        Me.tbResult.TabIndex = 19
        Me.tbResult.TabStop = False
        Me.tbResult.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmCalculatrice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(143, 238)
        Me.ControlBox = False
        Me.Controls.Add(Me.tbResult)
        Me.Controls.Add(Me.tbCurrent)
        Me.Controls.Add(Me.egal)
        Me.Controls.Add(Me.back)
        Me.Controls.Add(Me.clear)
        Me.Controls.Add(Me.plus)
        Me.Controls.Add(Me.moins)
        Me.Controls.Add(Me.multiplie)
        Me.Controls.Add(Me.divise)
        Me.Controls.Add(Me.plusmoins)
        Me.Controls.Add(Me.virg)
        Me.Controls.Add(Me.b0)
        Me.Controls.Add(Me.b3)
        Me.Controls.Add(Me.b2)
        Me.Controls.Add(Me.b1)
        Me.Controls.Add(Me.b6)
        Me.Controls.Add(Me.b5)
        Me.Controls.Add(Me.b4)
        Me.Controls.Add(Me.b9)
        Me.Controls.Add(Me.b8)
        Me.Controls.Add(Me.b7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmCalculatrice"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents b7 As System.Windows.Forms.Button
    Friend WithEvents b8 As System.Windows.Forms.Button
    Friend WithEvents b9 As System.Windows.Forms.Button
    Friend WithEvents b4 As System.Windows.Forms.Button
    Friend WithEvents b5 As System.Windows.Forms.Button
    Friend WithEvents b6 As System.Windows.Forms.Button
    Friend WithEvents b1 As System.Windows.Forms.Button
    Friend WithEvents b2 As System.Windows.Forms.Button
    Friend WithEvents b3 As System.Windows.Forms.Button
    Friend WithEvents b0 As System.Windows.Forms.Button
    Friend WithEvents virg As System.Windows.Forms.Button
    Friend WithEvents plusmoins As System.Windows.Forms.Button
    Friend WithEvents divise As System.Windows.Forms.Button
    Friend WithEvents multiplie As System.Windows.Forms.Button
    Friend WithEvents moins As System.Windows.Forms.Button
    Friend WithEvents plus As System.Windows.Forms.Button
    Friend WithEvents clear As System.Windows.Forms.Button
    Friend WithEvents back As System.Windows.Forms.Button
    Friend WithEvents egal As System.Windows.Forms.Button
    Friend WithEvents tbCurrent As System.Windows.Forms.TextBox
    Friend WithEvents tbResult As System.Windows.Forms.TextBox
End Class
