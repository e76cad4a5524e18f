Public Class frmDateSelector


    Private Sub frmDateSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dateTimePickerValue.Value = DateTime.Today
    End Sub

    ''' <summary>
    ''' Muestra el formulario modalmente y devuelve la fecha seleccionada.
    ''' </summary>
    ''' <param name="owner">Ventana propietaria (para modalidad)</param>
    ''' <param name="prompt">Texto aclaratorio</param>
    ''' <returns>Nothing si se canceló, la fecha si se aceptó</returns>
    Public Shared Function Ask(ByVal owner As IWin32Window, ByVal prompt As String) As Nullable(Of DateTime)
        ' ShowDialog does not dispose the form; Using does, after the value is read.
        Using dateSelector As New frmDateSelector
            dateSelector.lblNotice.Text = prompt
            dateSelector.ShowDialog(owner)
            ' Only btnOK yields OK; Cancel or closing the window returns Nothing.
            If dateSelector.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Drops the time of day, returning midnight of the chosen date.
                Return New Nullable(Of DateTime)(dateSelector.dateTimePickerValue.Value.Date)
            Else
                Return New Nullable(Of DateTime)
            End If
        End Using
    End Function

End Class
