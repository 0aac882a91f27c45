<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditionCumulNombreActes
    Inherits System.Windows.Forms.Form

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
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditionCumulNombreActes))
        Me.DONNEESBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dtsCumulActesMois = New Valreren.Report.dtsCumulactesmois()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DONNEESTableAdapter = New Valreren.Report.dtsCumulactesmoisTableAdapters.DONNEESTableAdapter()
        Me.DONNEES = New Valreren.Report.dtsCumulactesmoisTableAdapters.DONNEESTableAdapter()
        CType(Me.DONNEESBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtsCumulActesMois, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DONNEESBindingSource
        '
        Me.DONNEESBindingSource.DataMember = "DONNEES"
        Me.DONNEESBindingSource.DataSource = Me.dtsCumulActesMois
        '
        'dtsCumulActesMois
        '
        Me.dtsCumulActesMois.DataSetName = "dtsCumulactesmois"
        Me.dtsCumulActesMois.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "dtsCumulactesmois_DONNEES"
        ReportDataSource1.Value = Me.DONNEESBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Valreren.Report.rptCumulNombreActes.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(779, 394)
        Me.ReportViewer1.TabIndex = 0
        Me.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ImageIndex = 0
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(700, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 26)
        Me.Button1.TabIndex = 1
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "Ag_close.bmp")
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'DONNEESTableAdapter
        '
        Me.DONNEESTableAdapter.ClearBeforeFill = True
        '
        'DONNEES
        '
        Me.DONNEES.ClearBeforeFill = True
        '
        'frmEditionCumulNombreActes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(779, 394)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ReportViewer1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditionCumulNombreActes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmEditionCumulNombreActes"
        CType(Me.DONNEESBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtsCumulActesMois, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents Button1 As Button
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Timer1 As Timer
    Friend WithEvents DONNEESBindingSource As BindingSource
    Friend WithEvents dtsCumulActesMois As dtsCumulactesmois
    Friend WithEvents DONNEESTableAdapter As dtsCumulactesmoisTableAdapters.DONNEESTableAdapter
    Friend WithEvents DONNEES As dtsCumulactesmoisTableAdapters.DONNEESTableAdapter
End Class
