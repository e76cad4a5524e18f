''' <summary>
''' Pregunta cuántos recibos de nómina se imprimen en cada hoja.
''' </summary>
Public Class frmReceiptsPerSheets

    ''' <summary>
    ''' Muestra el selector modalmente.
    ''' </summary>
    ''' <returns>El número de recibos por hoja, o 0 si se canceló.</returns>
    Public Shared Function GetReceiptsPerSheets() As Integer
        Using Selector As New frmReceiptsPerSheets
            If Selector.ShowDialog() = DialogResult.OK Then
                Return CInt(Selector.nudReceipts.Value)
            Else
                Return 0
            End If
        End Using
    End Function

End Class
