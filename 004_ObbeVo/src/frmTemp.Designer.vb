<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTemp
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Algo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Otra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Si = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.No = New System.Windows.Forms.DataGridViewComboBoxColumn
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Algo, Me.Otra, Me.Si, Me.No})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(996, 516)
        Me.DataGridView1.TabIndex = 0
        '
        'Algo
        '
        Me.Algo.HeaderText = "a"
        Me.Algo.Name = "Algo"
        '
        'Otra
        '
        Me.Otra.HeaderText = "b"
        Me.Otra.Name = "Otra"
        '
        'Si
        '
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Si.DefaultCellStyle = DataGridViewCellStyle6
        Me.Si.HeaderText = "c"
        Me.Si.Name = "Si"
        '
        'No
        '
        DataGridViewCellStyle7.Format = "C2"
        Me.No.DefaultCellStyle = DataGridViewCellStyle7
        Me.No.HeaderText = "d"
        Me.No.Items.AddRange(New Object() {"aha", "si", "andele pues"})
        Me.No.Name = "No"
        Me.No.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'frmTemp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(996, 516)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "frmTemp"
        Me.Text = "frmTemp"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Algo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Otra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Si As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents No As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
