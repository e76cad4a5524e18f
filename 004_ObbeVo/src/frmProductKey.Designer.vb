<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductKey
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProductKey))
        Me.lblInfo = New System.Windows.Forms.Label
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.radInputByCD = New System.Windows.Forms.RadioButton
        Me.radInputByHand = New System.Windows.Forms.RadioButton
        Me.txtLicensePart1 = New System.Windows.Forms.TextBox
        Me.txtLicensePart2 = New System.Windows.Forms.TextBox
        Me.txtLicensePart3 = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.lstLicenses = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(179, 29)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(150, 13)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Llave de licencia de producto:"
        '
        'picIcon
        '
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(29, 29)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(128, 125)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 1
        Me.picIcon.TabStop = False
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(373, 319)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "&Cancelar"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'radInputByCD
        '
        Me.radInputByCD.Checked = True
        Me.radInputByCD.Location = New System.Drawing.Point(205, 56)
        Me.radInputByCD.Name = "radInputByCD"
        Me.radInputByCD.Size = New System.Drawing.Size(245, 54)
        Me.radInputByCD.TabIndex = 1
        Me.radInputByCD.TabStop = True
        Me.radInputByCD.UseVisualStyleBackColor = True
        '
        'radInputByHand
        '
        Me.radInputByHand.AutoSize = True
        Me.radInputByHand.Location = New System.Drawing.Point(205, 116)
        Me.radInputByHand.Name = "radInputByHand"
        Me.radInputByHand.Size = New System.Drawing.Size(211, 17)
        Me.radInputByHand.TabIndex = 2
        Me.radInputByHand.Text = "Ingresar llave de licencia manualmente:"
        Me.radInputByHand.UseVisualStyleBackColor = True
        '
        'txtLicensePart1
        '
        Me.txtLicensePart1.Enabled = False
        Me.txtLicensePart1.Font = New System.Drawing.Font("Courier New", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicensePart1.Location = New System.Drawing.Point(205, 139)
        Me.txtLicensePart1.MaxLength = 5
        Me.txtLicensePart1.Name = "txtLicensePart1"
        Me.txtLicensePart1.Size = New System.Drawing.Size(77, 31)
        Me.txtLicensePart1.TabIndex = 3
        '
        'txtLicensePart2
        '
        Me.txtLicensePart2.Enabled = False
        Me.txtLicensePart2.Font = New System.Drawing.Font("Courier New", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicensePart2.Location = New System.Drawing.Point(288, 139)
        Me.txtLicensePart2.MaxLength = 5
        Me.txtLicensePart2.Name = "txtLicensePart2"
        Me.txtLicensePart2.Size = New System.Drawing.Size(77, 31)
        Me.txtLicensePart2.TabIndex = 4
        '
        'txtLicensePart3
        '
        Me.txtLicensePart3.Enabled = False
        Me.txtLicensePart3.Font = New System.Drawing.Font("Courier New", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicensePart3.Location = New System.Drawing.Point(371, 139)
        Me.txtLicensePart3.MaxLength = 5
        Me.txtLicensePart3.Name = "txtLicensePart3"
        Me.txtLicensePart3.Size = New System.Drawing.Size(77, 31)
        Me.txtLicensePart3.TabIndex = 5
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(292, 319)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "&Aceptar"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lstLicenses
        '
        Me.lstLicenses.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLicenses.FormattingEnabled = True
        Me.lstLicenses.ItemHeight = 18
        Me.lstLicenses.Location = New System.Drawing.Point(204, 190)
        Me.lstLicenses.Name = "lstLicenses"
        Me.lstLicenses.Size = New System.Drawing.Size(244, 112)
        Me.lstLicenses.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(74, 190)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Licencias registradas:"
        '
        'frmProductKey
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(499, 374)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstLicenses)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtLicensePart3)
        Me.Controls.Add(Me.txtLicensePart2)
        Me.Controls.Add(Me.txtLicensePart1)
        Me.Controls.Add(Me.radInputByHand)
        Me.Controls.Add(Me.radInputByCD)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.picIcon)
        Me.Controls.Add(Me.lblInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProductKey"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Llave de licencia"
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents radInputByCD As System.Windows.Forms.RadioButton
    Friend WithEvents radInputByHand As System.Windows.Forms.RadioButton
    Friend WithEvents txtLicensePart1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLicensePart2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLicensePart3 As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lstLicenses As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
