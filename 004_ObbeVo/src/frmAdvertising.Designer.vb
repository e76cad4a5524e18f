<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvertising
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
        Me.chkHideAdvertising = New System.Windows.Forms.CheckBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.picAdvertising = New System.Windows.Forms.PictureBox()
        CType(Me.picAdvertising, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkHideAdvertising
        '
        Me.chkHideAdvertising.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkHideAdvertising.AutoSize = True
        Me.chkHideAdvertising.Location = New System.Drawing.Point(12, 432)
        Me.chkHideAdvertising.Name = "chkHideAdvertising"
        Me.chkHideAdvertising.Size = New System.Drawing.Size(183, 17)
        Me.chkHideAdvertising.TabIndex = 1
        Me.chkHideAdvertising.Text = "No volver a mostrar este mensaje"
        Me.chkHideAdvertising.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(668, 427)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 25)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Cerrar"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'picAdvertising
        '
        Me.picAdvertising.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picAdvertising.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picAdvertising.Location = New System.Drawing.Point(0, 0)
        Me.picAdvertising.Name = "picAdvertising"
        Me.picAdvertising.Size = New System.Drawing.Size(792, 412)
        Me.picAdvertising.TabIndex = 0
        Me.picAdvertising.TabStop = False
        '
        'frmAdvertising
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 464)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.chkHideAdvertising)
        Me.Controls.Add(Me.picAdvertising)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdvertising"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Oferta para usuarios de ZalleRex Nómina"
        CType(Me.picAdvertising, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picAdvertising As PictureBox
    Friend WithEvents chkHideAdvertising As CheckBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
