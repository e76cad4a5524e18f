<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChildWithListView
    Inherits ObbeVo.frmChild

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
        Me.lvwMain = New ObbeVo.CtrlDoubleBufferedListview()
        Me.webSource = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'lvwMain
        '
        Me.lvwMain.BackColor = System.Drawing.Color.White
        Me.lvwMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvwMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwMain.ForeColor = System.Drawing.Color.Black
        Me.lvwMain.FullRowSelect = True
        Me.lvwMain.HideSelection = False
        Me.lvwMain.Location = New System.Drawing.Point(0, 95)
        Me.lvwMain.MultiSelect = False
        Me.lvwMain.Name = "lvwMain"
        Me.lvwMain.Size = New System.Drawing.Size(711, 493)
        Me.lvwMain.TabIndex = 7
        Me.lvwMain.UseCompatibleStateImageBehavior = False
        Me.lvwMain.View = System.Windows.Forms.View.Details
        '
        'webSource
        '
        Me.webSource.Location = New System.Drawing.Point(110, 110)
        Me.webSource.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webSource.Name = "webSource"
        Me.webSource.Size = New System.Drawing.Size(320, 240)
        Me.webSource.TabIndex = 8
        Me.webSource.Visible = False
        '
        'frmChildWithListView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(839, 588)
        Me.Controls.Add(Me.webSource)
        Me.Controls.Add(Me.lvwMain)
        Me.Name = "frmChildWithListView"
        Me.Text = "frmChildWithListView"
        Me.Controls.SetChildIndex(Me.lvwMain, 0)
        Me.Controls.SetChildIndex(Me.webSource, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvwMain As ObbeVo.CtrlDoubleBufferedListview
    Friend WithEvents webSource As System.Windows.Forms.WebBrowser
End Class
