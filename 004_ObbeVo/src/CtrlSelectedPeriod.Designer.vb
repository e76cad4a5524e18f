<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlSelectedPeriod
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtrlSelectedPeriod))
        Me.lblMonth = New System.Windows.Forms.Label
        Me.picMonth = New System.Windows.Forms.PictureBox
        Me.lblFortnight = New System.Windows.Forms.Label
        Me.picFornight = New System.Windows.Forms.PictureBox
        Me.lblWeek = New System.Windows.Forms.Label
        Me.picWeek = New System.Windows.Forms.PictureBox
        Me.lblSelectedPeriod = New System.Windows.Forms.Label
        Me.tltToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.picYear = New System.Windows.Forms.PictureBox
        Me.lblSettings = New System.Windows.Forms.Label
        CType(Me.picMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFornight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWeek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMonth
        '
        Me.lblMonth.ForeColor = System.Drawing.Color.Black
        Me.lblMonth.Location = New System.Drawing.Point(48, 124)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(141, 32)
        Me.lblMonth.TabIndex = 18
        Me.tltToolTip.SetToolTip(Me.lblMonth, "Periodo de trabajo mensual seleccionado actualmente")
        '
        'picMonth
        '
        Me.picMonth.Image = CType(resources.GetObject("picMonth.Image"), System.Drawing.Image)
        Me.picMonth.Location = New System.Drawing.Point(20, 124)
        Me.picMonth.Name = "picMonth"
        Me.picMonth.Size = New System.Drawing.Size(22, 24)
        Me.picMonth.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMonth.TabIndex = 19
        Me.picMonth.TabStop = False
        Me.tltToolTip.SetToolTip(Me.picMonth, "Periodo de trabajo mensual seleccionado actualmente")
        '
        'lblFortnight
        '
        Me.lblFortnight.ForeColor = System.Drawing.Color.Black
        Me.lblFortnight.Location = New System.Drawing.Point(49, 84)
        Me.lblFortnight.Name = "lblFortnight"
        Me.lblFortnight.Size = New System.Drawing.Size(141, 32)
        Me.lblFortnight.TabIndex = 16
        Me.tltToolTip.SetToolTip(Me.lblFortnight, "Periodo de trabajo quincenal seleccionado actualmente")
        '
        'picFornight
        '
        Me.picFornight.Image = CType(resources.GetObject("picFornight.Image"), System.Drawing.Image)
        Me.picFornight.Location = New System.Drawing.Point(20, 84)
        Me.picFornight.Name = "picFornight"
        Me.picFornight.Size = New System.Drawing.Size(22, 24)
        Me.picFornight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFornight.TabIndex = 17
        Me.picFornight.TabStop = False
        Me.tltToolTip.SetToolTip(Me.picFornight, "Periodo de trabajo quincenal seleccionado actualmente")
        '
        'lblWeek
        '
        Me.lblWeek.ForeColor = System.Drawing.Color.Black
        Me.lblWeek.Location = New System.Drawing.Point(48, 43)
        Me.lblWeek.Name = "lblWeek"
        Me.lblWeek.Size = New System.Drawing.Size(141, 32)
        Me.lblWeek.TabIndex = 13
        Me.tltToolTip.SetToolTip(Me.lblWeek, "Periodo de trabajo semanal seleccionado actualmente")
        '
        'picWeek
        '
        Me.picWeek.Image = CType(resources.GetObject("picWeek.Image"), System.Drawing.Image)
        Me.picWeek.Location = New System.Drawing.Point(20, 43)
        Me.picWeek.Name = "picWeek"
        Me.picWeek.Size = New System.Drawing.Size(22, 24)
        Me.picWeek.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWeek.TabIndex = 15
        Me.picWeek.TabStop = False
        Me.tltToolTip.SetToolTip(Me.picWeek, "Periodo de trabajo semanal seleccionado actualmente")
        '
        'lblSelectedPeriod
        '
        Me.lblSelectedPeriod.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelectedPeriod.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedPeriod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelectedPeriod.Location = New System.Drawing.Point(0, 0)
        Me.lblSelectedPeriod.Name = "lblSelectedPeriod"
        Me.lblSelectedPeriod.Size = New System.Drawing.Size(192, 24)
        Me.lblSelectedPeriod.TabIndex = 14
        Me.lblSelectedPeriod.Text = "Periodo seleccionado"
        Me.lblSelectedPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tltToolTip.SetToolTip(Me.lblSelectedPeriod, "Periodo de trabajo seleccionado actualmente")
        '
        'picYear
        '
        Me.picYear.Image = CType(resources.GetObject("picYear.Image"), System.Drawing.Image)
        Me.picYear.Location = New System.Drawing.Point(20, 166)
        Me.picYear.Name = "picYear"
        Me.picYear.Size = New System.Drawing.Size(24, 24)
        Me.picYear.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picYear.TabIndex = 20
        Me.picYear.TabStop = False
        Me.tltToolTip.SetToolTip(Me.picYear, "Año de la configuración anual activa")
        '
        'lblSettings
        '
        Me.lblSettings.ForeColor = System.Drawing.Color.Black
        Me.lblSettings.Location = New System.Drawing.Point(48, 166)
        Me.lblSettings.Name = "lblSettings"
        Me.lblSettings.Size = New System.Drawing.Size(141, 24)
        Me.lblSettings.TabIndex = 21
        Me.lblSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tltToolTip.SetToolTip(Me.lblSettings, "Año de la configuración anual activa")
        '
        'CtrlSelectedPeriod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lblSettings)
        Me.Controls.Add(Me.picYear)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.picMonth)
        Me.Controls.Add(Me.lblFortnight)
        Me.Controls.Add(Me.picFornight)
        Me.Controls.Add(Me.lblWeek)
        Me.Controls.Add(Me.picWeek)
        Me.Controls.Add(Me.lblSelectedPeriod)
        Me.Name = "CtrlSelectedPeriod"
        Me.Size = New System.Drawing.Size(192, 210)
        Me.tltToolTip.SetToolTip(Me, "Periodo de trabajo seleccionado actualmente")
        CType(Me.picMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFornight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWeek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents picMonth As System.Windows.Forms.PictureBox
    Friend WithEvents lblFortnight As System.Windows.Forms.Label
    Friend WithEvents picFornight As System.Windows.Forms.PictureBox
    Friend WithEvents lblWeek As System.Windows.Forms.Label
    Friend WithEvents picWeek As System.Windows.Forms.PictureBox
    Friend WithEvents lblSelectedPeriod As System.Windows.Forms.Label
    Friend WithEvents tltToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents picYear As System.Windows.Forms.PictureBox
    Friend WithEvents lblSettings As System.Windows.Forms.Label
End Class
