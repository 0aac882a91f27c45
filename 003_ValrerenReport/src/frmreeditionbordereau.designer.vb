<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmreeditionbordereau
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
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmreeditionbordereau))
        Me.DONNEESBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DtsToutesEcritures1 = New Valreren.Report.dtsToutesEcritures()
        Me.DONNEESTableAdapter = New Valreren.Report.dtsToutesEcrituresTableAdapters.DONNEESTableAdapter()
        Me.DtsControleBrouillardActes1 = New Valreren.Report.dtsControleBrouillardActes()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.DONNEESBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtsToutesEcritures1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtsControleBrouillardActes1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DONNEESBindingSource
        '
        Me.DONNEESBindingSource.DataSource = Me.DtsToutesEcritures1
        Me.DONNEESBindingSource.Position = 0
        '
        'DtsToutesEcritures1
        '
        Me.DtsToutesEcritures1.DataSetName = "dtsToutesEcritures"
        Me.DtsToutesEcritures1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DONNEESTableAdapter
        '
        Me.DONNEESTableAdapter.ClearBeforeFill = True
        '
        'DtsControleBrouillardActes1
        '
        Me.DtsControleBrouillardActes1.DataSetName = "dtsControleBrouillardActes"
        Me.DtsControleBrouillardActes1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource2.Name = "dtsToutesEcritures_DONNEES"
        ReportDataSource2.Value = Me.DONNEESBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource2)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Valreren.Report.rptRemiseEnBanque.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(766, 422)
        Me.ReportViewer1.TabIndex = 1
        Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
        '
        'Timer1
        '
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "Ag_close.bmp")
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ImageIndex = 0
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(720, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 26)
        Me.Button1.TabIndex = 2
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Frmreeditionbordereau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(766, 422)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Name = "Frmreeditionbordereau"
        Me.Text = "Form1"
        CType(Me.DONNEESBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtsToutesEcritures1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtsControleBrouillardActes1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DtsToutesEcritures1 As Valreren.Report.dtsToutesEcritures
    Friend WithEvents DONNEESTableAdapter As Valreren.Report.dtsToutesEcrituresTableAdapters.DONNEESTableAdapter
    Friend WithEvents DtsControleBrouillardActes1 As Valreren.Report.dtsControleBrouillardActes
    Friend WithEvents DONNEESBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
