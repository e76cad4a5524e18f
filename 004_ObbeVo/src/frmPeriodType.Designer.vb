<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeriodType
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblNotice = New System.Windows.Forms.Label()
        Me.radWeek = New System.Windows.Forms.RadioButton()
        Me.radFortnight = New System.Windows.Forms.RadioButton()
        Me.radMonth = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(242, 132)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancelar"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(161, 132)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "&Aceptar"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblNotice
        '
        Me.lblNotice.Location = New System.Drawing.Point(12, 14)
        Me.lblNotice.Name = "lblNotice"
        Me.lblNotice.Size = New System.Drawing.Size(305, 32)
        Me.lblNotice.TabIndex = 0
        Me.lblNotice.Text = "#"
        '
        'radWeek
        '
        Me.radWeek.AutoSize = True
        Me.radWeek.Location = New System.Drawing.Point(32, 52)
        Me.radWeek.Name = "radWeek"
        Me.radWeek.Size = New System.Drawing.Size(66, 17)
        Me.radWeek.TabIndex = 1
        Me.radWeek.Text = "&Semanal"
        Me.radWeek.UseVisualStyleBackColor = True
        '
        'radFortnight
        '
        Me.radFortnight.AutoSize = True
        Me.radFortnight.Location = New System.Drawing.Point(32, 75)
        Me.radFortnight.Name = "radFortnight"
        Me.radFortnight.Size = New System.Drawing.Size(72, 17)
        Me.radFortnight.TabIndex = 2
        Me.radFortnight.Text = "&Quincenal"
        Me.radFortnight.UseVisualStyleBackColor = True
        '
        'radMonth
        '
        Me.radMonth.AutoSize = True
        Me.radMonth.Location = New System.Drawing.Point(32, 98)
        Me.radMonth.Name = "radMonth"
        Me.radMonth.Size = New System.Drawing.Size(62, 17)
        Me.radMonth.TabIndex = 3
        Me.radMonth.Text = "&Mensual"
        Me.radMonth.UseVisualStyleBackColor = True
        '
        'frmPeriodType
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(329, 167)
        Me.Controls.Add(Me.radMonth)
        Me.Controls.Add(Me.radFortnight)
        Me.Controls.Add(Me.radWeek)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblNotice)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPeriodType"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tipo de periodo de pago"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblNotice As System.Windows.Forms.Label
    Friend WithEvents radWeek As System.Windows.Forms.RadioButton
    Friend WithEvents radFortnight As System.Windows.Forms.RadioButton
    Friend WithEvents radMonth As System.Windows.Forms.RadioButton
End Class
