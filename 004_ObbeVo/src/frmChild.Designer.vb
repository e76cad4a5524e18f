<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChild
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChild))
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.lblWindowTitle = New System.Windows.Forms.Label
        Me.tlsRightButtons = New System.Windows.Forms.ToolStrip
        Me.tlsPeriodType = New System.Windows.Forms.ToolStrip
        Me.tsbWeek = New System.Windows.Forms.ToolStripButton
        Me.tsbFortnight = New System.Windows.Forms.ToolStripButton
        Me.tsbMonth = New System.Windows.Forms.ToolStripButton
        Me.tmrNavigate = New System.Windows.Forms.Timer(Me.components)
        Me.pnlTop.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlsPeriodType.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.pnlTop.BackgroundImage = CType(resources.GetObject("pnlTop.BackgroundImage"), System.Drawing.Image)
        Me.pnlTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlTop.Controls.Add(Me.picIcon)
        Me.pnlTop.Controls.Add(Me.lblWindowTitle)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(839, 64)
        Me.pnlTop.TabIndex = 3
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Location = New System.Drawing.Point(10, 8)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(48, 48)
        Me.picIcon.TabIndex = 1
        Me.picIcon.TabStop = False
        '
        'lblWindowTitle
        '
        Me.lblWindowTitle.AutoSize = True
        Me.lblWindowTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblWindowTitle.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWindowTitle.ForeColor = System.Drawing.Color.White
        Me.lblWindowTitle.Location = New System.Drawing.Point(64, 15)
        Me.lblWindowTitle.Name = "lblWindowTitle"
        Me.lblWindowTitle.Size = New System.Drawing.Size(95, 34)
        Me.lblWindowTitle.TabIndex = 0
        Me.lblWindowTitle.Text = "          "
        '
        'tlsRightButtons
        '
        Me.tlsRightButtons.AutoSize = False
        Me.tlsRightButtons.BackColor = System.Drawing.SystemColors.Control
        Me.tlsRightButtons.Dock = System.Windows.Forms.DockStyle.Right
        Me.tlsRightButtons.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlsRightButtons.Location = New System.Drawing.Point(669, 64)
        Me.tlsRightButtons.Name = "tlsRightButtons"
        Me.tlsRightButtons.Padding = New System.Windows.Forms.Padding(0)
        Me.tlsRightButtons.Size = New System.Drawing.Size(170, 524)
        Me.tlsRightButtons.TabIndex = 6
        '
        'tlsPeriodType
        '
        Me.tlsPeriodType.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tlsPeriodType.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbWeek, Me.tsbFortnight, Me.tsbMonth})
        Me.tlsPeriodType.Location = New System.Drawing.Point(0, 64)
        Me.tlsPeriodType.Name = "tlsPeriodType"
        Me.tlsPeriodType.Size = New System.Drawing.Size(711, 31)
        Me.tlsPeriodType.TabIndex = 9
        Me.tlsPeriodType.Visible = False
        '
        'tsbWeek
        '
        Me.tsbWeek.AutoToolTip = False
        Me.tsbWeek.CheckOnClick = True
        Me.tsbWeek.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.tsbWeek.Image = CType(resources.GetObject("tsbWeek.Image"), System.Drawing.Image)
        Me.tsbWeek.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbWeek.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbWeek.Name = "tsbWeek"
        Me.tsbWeek.Size = New System.Drawing.Size(68, 28)
        Me.tsbWeek.Text = "Week"
        Me.tsbWeek.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbFortnight
        '
        Me.tsbFortnight.AutoToolTip = False
        Me.tsbFortnight.CheckOnClick = True
        Me.tsbFortnight.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.tsbFortnight.Image = CType(resources.GetObject("tsbFortnight.Image"), System.Drawing.Image)
        Me.tsbFortnight.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFortnight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFortnight.Name = "tsbFortnight"
        Me.tsbFortnight.Size = New System.Drawing.Size(85, 28)
        Me.tsbFortnight.Text = "Fortnight"
        Me.tsbFortnight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbMonth
        '
        Me.tsbMonth.AutoToolTip = False
        Me.tsbMonth.CheckOnClick = True
        Me.tsbMonth.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.tsbMonth.Image = CType(resources.GetObject("tsbMonth.Image"), System.Drawing.Image)
        Me.tsbMonth.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbMonth.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMonth.Name = "tsbMonth"
        Me.tsbMonth.Size = New System.Drawing.Size(70, 28)
        Me.tsbMonth.Text = "Month"
        Me.tsbMonth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrNavigate
        '
        Me.tmrNavigate.Interval = 1
        '
        'frmChild
        '
        Me.ClientSize = New System.Drawing.Size(839, 588)
        Me.ControlBox = False
        Me.Controls.Add(Me.tlsPeriodType)
        Me.Controls.Add(Me.tlsRightButtons)
        Me.Controls.Add(Me.pnlTop)
        Me.Name = "frmChild"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "frmChild"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlsPeriodType.ResumeLayout(False)
        Me.tlsPeriodType.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblWindowTitle As System.Windows.Forms.Label
    Friend WithEvents tlsRightButtons As System.Windows.Forms.ToolStrip
    Friend WithEvents tlsPeriodType As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbWeek As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFortnight As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbMonth As System.Windows.Forms.ToolStripButton
    Friend WithEvents tmrNavigate As System.Windows.Forms.Timer
End Class
