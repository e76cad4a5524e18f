<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModalWeb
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModalWeb))
        Me.webMain = New System.Windows.Forms.WebBrowser
        Me.tmrShowError = New System.Windows.Forms.Timer(Me.components)
        Me.tlsTopToolbar = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbExportHSBC = New System.Windows.Forms.ToolStripButton
        Me.tsbCFDI = New System.Windows.Forms.ToolStripButton
        Me.tsbPageSetup = New System.Windows.Forms.ToolStripButton
        Me.tsbPreview = New System.Windows.Forms.ToolStripButton
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.ofdOpen = New System.Windows.Forms.OpenFileDialog
        Me.tmrSelectedFileChange = New System.Windows.Forms.Timer(Me.components)
        Me.sfdSave = New System.Windows.Forms.SaveFileDialog
        Me.tlsTopToolbar.SuspendLayout()
        Me.SuspendLayout()
        '
        'webMain
        '
        Me.webMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webMain.IsWebBrowserContextMenuEnabled = False
        Me.webMain.Location = New System.Drawing.Point(0, 0)
        Me.webMain.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webMain.Name = "webMain"
        Me.webMain.ScrollBarsEnabled = False
        Me.webMain.Size = New System.Drawing.Size(663, 483)
        Me.webMain.TabIndex = 0
        '
        'tmrShowError
        '
        Me.tmrShowError.Interval = 1
        '
        'tlsTopToolbar
        '
        Me.tlsTopToolbar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlsTopToolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbExportHSBC, Me.tsbCFDI, Me.tsbPageSetup, Me.tsbPreview, Me.tsbPrint, Me.tsbClose})
        Me.tlsTopToolbar.Location = New System.Drawing.Point(0, 0)
        Me.tlsTopToolbar.Name = "tlsTopToolbar"
        Me.tlsTopToolbar.Size = New System.Drawing.Size(663, 31)
        Me.tlsTopToolbar.TabIndex = 9
        Me.tlsTopToolbar.Visible = False
        '
        'tsbSave
        '
        Me.tsbSave.AutoToolTip = False
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(74, 28)
        Me.tsbSave.Text = "&Guardar"
        Me.tsbSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbExportHSBC
        '
        Me.tsbExportHSBC.AutoToolTip = False
        Me.tsbExportHSBC.Image = CType(resources.GetObject("tsbExportHSBC.Image"), System.Drawing.Image)
        Me.tsbExportHSBC.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbExportHSBC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExportHSBC.Name = "tsbExportHSBC"
        Me.tsbExportHSBC.Size = New System.Drawing.Size(115, 28)
        Me.tsbExportHSBC.Text = "&Exportar a HSBC"
        Me.tsbExportHSBC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbExportHSBC.Visible = False
        '
        'tsbCFDI
        '
        Me.tsbCFDI.AutoToolTip = False
        Me.tsbCFDI.Image = CType(resources.GetObject("tsbCFDI.Image"), System.Drawing.Image)
        Me.tsbCFDI.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCFDI.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCFDI.Name = "tsbCFDI"
        Me.tsbCFDI.Size = New System.Drawing.Size(71, 28)
        Me.tsbCFDI.Text = "&Timbrar"
        Me.tsbCFDI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbCFDI.Visible = False
        '
        'tsbPageSetup
        '
        Me.tsbPageSetup.AutoToolTip = False
        Me.tsbPageSetup.Image = CType(resources.GetObject("tsbPageSetup.Image"), System.Drawing.Image)
        Me.tsbPageSetup.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPageSetup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPageSetup.Name = "tsbPageSetup"
        Me.tsbPageSetup.Size = New System.Drawing.Size(121, 28)
        Me.tsbPageSetup.Text = "Configurar pá&gina"
        Me.tsbPageSetup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbPreview
        '
        Me.tsbPreview.AutoToolTip = False
        Me.tsbPreview.Image = CType(resources.GetObject("tsbPreview.Image"), System.Drawing.Image)
        Me.tsbPreview.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPreview.Name = "tsbPreview"
        Me.tsbPreview.Size = New System.Drawing.Size(91, 28)
        Me.tsbPreview.Text = "Vista pre&via"
        Me.tsbPreview.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbPrint
        '
        Me.tsbPrint.AutoToolTip = False
        Me.tsbPrint.Image = CType(resources.GetObject("tsbPrint.Image"), System.Drawing.Image)
        Me.tsbPrint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(73, 28)
        Me.tsbPrint.Text = "Im&primir"
        Me.tsbPrint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbClose
        '
        Me.tsbClose.AutoToolTip = False
        Me.tsbClose.Image = CType(resources.GetObject("tsbClose.Image"), System.Drawing.Image)
        Me.tsbClose.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(66, 28)
        Me.tsbClose.Text = "&Cerrar"
        Me.tsbClose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ofdOpen
        '
        Me.ofdOpen.FileName = "OpenFileDialog1"
        '
        'tmrSelectedFileChange
        '
        Me.tmrSelectedFileChange.Interval = 1
        '
        'frmModalWeb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(663, 483)
        Me.Controls.Add(Me.webMain)
        Me.Controls.Add(Me.tlsTopToolbar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmModalWeb"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.tlsTopToolbar.ResumeLayout(False)
        Me.tlsTopToolbar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents webMain As System.Windows.Forms.WebBrowser
    Friend WithEvents tmrShowError As System.Windows.Forms.Timer
    Friend WithEvents tlsTopToolbar As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ofdOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tmrSelectedFileChange As System.Windows.Forms.Timer
    Friend WithEvents tsbPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPageSetup As System.Windows.Forms.ToolStripButton
    Friend WithEvents sfdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tsbExportHSBC As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCFDI As System.Windows.Forms.ToolStripButton
End Class
