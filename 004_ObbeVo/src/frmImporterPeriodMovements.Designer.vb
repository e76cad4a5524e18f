<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImporterPeriodMovements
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblWeek = New System.Windows.Forms.Label()
        Me.lblMonth = New System.Windows.Forms.Label()
        Me.lblFortnight = New System.Windows.Forms.Label()
        Me.cbxWeek = New System.Windows.Forms.ComboBox()
        Me.cbxMonth = New System.Windows.Forms.ComboBox()
        Me.cbxFortnight = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(418, 222)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "&Cancelar"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(337, 222)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "&Aceptar"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(40, 36)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(453, 47)
        Me.lblInfo.TabIndex = 10
        Me.lblInfo.Text = "Está a punto de importar incidencias de asistencia a la base de datos %0. Selecci" & _
            "one los periodos en los cuales desea agregar los datos."
        '
        'lblWeek
        '
        Me.lblWeek.AutoSize = True
        Me.lblWeek.Location = New System.Drawing.Point(92, 103)
        Me.lblWeek.Name = "lblWeek"
        Me.lblWeek.Size = New System.Drawing.Size(88, 13)
        Me.lblWeek.TabIndex = 11
        Me.lblWeek.Text = "Periodo semanal:"
        '
        'lblMonth
        '
        Me.lblMonth.AutoSize = True
        Me.lblMonth.Location = New System.Drawing.Point(92, 169)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(82, 13)
        Me.lblMonth.TabIndex = 12
        Me.lblMonth.Text = "Perido mensual:"
        '
        'lblFortnight
        '
        Me.lblFortnight.AutoSize = True
        Me.lblFortnight.Location = New System.Drawing.Point(92, 135)
        Me.lblFortnight.Name = "lblFortnight"
        Me.lblFortnight.Size = New System.Drawing.Size(92, 13)
        Me.lblFortnight.TabIndex = 13
        Me.lblFortnight.Text = "Periodo quincenal"
        '
        'cbxWeek
        '
        Me.cbxWeek.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxWeek.FormattingEnabled = True
        Me.cbxWeek.Location = New System.Drawing.Point(224, 100)
        Me.cbxWeek.Name = "cbxWeek"
        Me.cbxWeek.Size = New System.Drawing.Size(269, 21)
        Me.cbxWeek.TabIndex = 14
        '
        'cbxMonth
        '
        Me.cbxMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxMonth.FormattingEnabled = True
        Me.cbxMonth.Location = New System.Drawing.Point(224, 166)
        Me.cbxMonth.Name = "cbxMonth"
        Me.cbxMonth.Size = New System.Drawing.Size(269, 21)
        Me.cbxMonth.TabIndex = 15
        '
        'cbxFortnight
        '
        Me.cbxFortnight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxFortnight.FormattingEnabled = True
        Me.cbxFortnight.Location = New System.Drawing.Point(224, 132)
        Me.cbxFortnight.Name = "cbxFortnight"
        Me.cbxFortnight.Size = New System.Drawing.Size(269, 21)
        Me.cbxFortnight.TabIndex = 16
        '
        'frmImporterPeriodMovements
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 286)
        Me.Controls.Add(Me.cbxFortnight)
        Me.Controls.Add(Me.cbxMonth)
        Me.Controls.Add(Me.cbxWeek)
        Me.Controls.Add(Me.lblFortnight)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.lblWeek)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImporterPeriodMovements"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar incidencias desde ZalleRex Reloj Checador"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblWeek As System.Windows.Forms.Label
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents lblFortnight As System.Windows.Forms.Label
    Friend WithEvents cbxWeek As System.Windows.Forms.ComboBox
    Friend WithEvents cbxMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cbxFortnight As System.Windows.Forms.ComboBox
End Class
