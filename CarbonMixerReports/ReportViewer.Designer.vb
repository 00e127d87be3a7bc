<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportViewer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportViewer))
        Me.PreviewControl = New C1.Win.C1Preview.C1PrintPreviewControl
        CType(Me.PreviewControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PreviewControl.PreviewPane, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PreviewControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'PreviewControl
        '
        Me.PreviewControl.AvailablePreviewActions = CType(1937243916, C1.Win.C1Preview.C1PreviewActionFlags)
        Me.PreviewControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewControl.Location = New System.Drawing.Point(0, 0)
        Me.PreviewControl.Name = "PreviewControl"
        Me.PreviewControl.PreviewOutlineView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewControl.PreviewOutlineView.Location = New System.Drawing.Point(0, 0)
        Me.PreviewControl.PreviewOutlineView.Name = "OutlineView"
        Me.PreviewControl.PreviewOutlineView.Size = New System.Drawing.Size(165, 427)
        Me.PreviewControl.PreviewOutlineView.TabIndex = 0
        Me.PreviewControl.PreviewPane.ExportOptions.Content = New C1.Win.C1Preview.ExporterOptions() {New C1.Win.C1Preview.ExporterOptions("C1dExportProvider", "", False, False, False), New C1.Win.C1Preview.ExporterOptions("PdfExportProvider", "C1.C1Preview.Export.PdfOptionsForm", True, False, True), New C1.Win.C1Preview.ExporterOptions("RtfExportProvider", "CarbonMixerReports.AutoRTFExporterOptionsForm", True, True, True), New C1.Win.C1Preview.ExporterOptions("DocxExportProvider", "C1.C1Preview.Export.DocxOptionsForm", False, True, True), New C1.Win.C1Preview.ExporterOptions("XlsExportProvider", "C1.C1Preview.Export.XlsOptionsForm", False, True, True), New C1.Win.C1Preview.ExporterOptions("XlsxExportProvider", "C1.C1Preview.Export.XlsxOptionsForm", False, True, True), New C1.Win.C1Preview.ExporterOptions("EmfExportProvider", "C1.C1Preview.Export.EmfOptionsForm", False, True, True), New C1.Win.C1Preview.ExporterOptions("TiffExportProvider", "C1.C1Preview.Export.ImagesOptionsForm", False, True, True), New C1.Win.C1Preview.ExporterOptions("PngExportProvider", "C1.C1Preview.Export.ImagesOptionsForm", False, True, True), New C1.Win.C1Preview.ExporterOptions("JpegExportProvider", "C1.C1Preview.Export.ImagesOptionsForm", False, True, True), New C1.Win.C1Preview.ExporterOptions("GifExportProvider", "C1.C1Preview.Export.ImagesOptionsForm", False, True, True), New C1.Win.C1Preview.ExporterOptions("BmpExportProvider", "C1.C1Preview.Export.ImagesOptionsForm", False, True, True), New C1.Win.C1Preview.ExporterOptions("HtmlExportProvider", "C1.C1Preview.Export.HtmlOptionsForm", True, False, True), New C1.Win.C1Preview.ExporterOptions("C1dxExportProvider", "", False, False, False)}
        Me.PreviewControl.PreviewPane.IntegrateExternalTools = True
        Me.PreviewControl.PreviewPane.PageLayout = CType(2, C1.Win.C1Preview.PageLayoutEnum)
        Me.PreviewControl.PreviewPane.TabIndex = 0
        Me.PreviewControl.PreviewTextSearchPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.PreviewControl.PreviewTextSearchPanel.Location = New System.Drawing.Point(530, 0)
        Me.PreviewControl.PreviewTextSearchPanel.MinimumSize = New System.Drawing.Size(200, 240)
        Me.PreviewControl.PreviewTextSearchPanel.Name = "PreviewTextSearchPanel"
        Me.PreviewControl.PreviewTextSearchPanel.Size = New System.Drawing.Size(200, 453)
        Me.PreviewControl.PreviewTextSearchPanel.TabIndex = 0
        Me.PreviewControl.PreviewTextSearchPanel.Visible = False
        Me.PreviewControl.PreviewThumbnailView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewControl.PreviewThumbnailView.HideSelection = False
        Me.PreviewControl.PreviewThumbnailView.Location = New System.Drawing.Point(0, 0)
        Me.PreviewControl.PreviewThumbnailView.Name = "ThumbnailView"
        Me.PreviewControl.PreviewThumbnailView.OwnerDraw = True
        Me.PreviewControl.PreviewThumbnailView.Size = New System.Drawing.Size(165, 435)
        Me.PreviewControl.PreviewThumbnailView.TabIndex = 0
        Me.PreviewControl.PreviewThumbnailView.ThumbnailSize = New System.Drawing.Size(96, 96)
        Me.PreviewControl.PreviewThumbnailView.UseImageAsThumbnail = False
        Me.PreviewControl.Size = New System.Drawing.Size(729, 508)
        Me.PreviewControl.TabIndex = 0
        Me.PreviewControl.Text = "PrintPreviewControl"
        Me.PreviewControl.ToolBars.File.Open.Image = CType(resources.GetObject("PreviewControl.ToolBars.File.Open.Image"), System.Drawing.Image)
        Me.PreviewControl.ToolBars.File.Open.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PreviewControl.ToolBars.File.Open.Name = "btnFileOpen"
        Me.PreviewControl.ToolBars.File.Open.Size = New System.Drawing.Size(32, 22)
        Me.PreviewControl.ToolBars.File.Open.Tag = "C1PreviewActionEnum.FileOpen"
        Me.PreviewControl.ToolBars.File.Open.ToolTipText = "Open File"
        Me.PreviewControl.ToolBars.File.Open.Visible = False
        Me.PreviewControl.ToolBars.File.Reflow.Image = CType(resources.GetObject("PreviewControl.ToolBars.File.Reflow.Image"), System.Drawing.Image)
        Me.PreviewControl.ToolBars.File.Reflow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PreviewControl.ToolBars.File.Reflow.Name = "btnReflow"
        Me.PreviewControl.ToolBars.File.Reflow.Size = New System.Drawing.Size(23, 22)
        Me.PreviewControl.ToolBars.File.Reflow.Tag = "C1PreviewActionEnum.Reflow"
        Me.PreviewControl.ToolBars.File.Reflow.ToolTipText = "Reflow"
        Me.PreviewControl.ToolBars.File.Reflow.Visible = False
        '
        'ReportViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(729, 508)
        Me.Controls.Add(Me.PreviewControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReportViewer"
        Me.Text = "Carbon Mixer Report"
        CType(Me.PreviewControl.PreviewPane, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PreviewControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PreviewControl.ResumeLayout(False)
        Me.PreviewControl.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PreviewControl As C1.Win.C1Preview.C1PrintPreviewControl
End Class
