''' <summary>
''' Maintains the perceptions and deductions catalog stored in table twnom_pyd through a list driven
''' by a SQL query. Loading registers new, edit, delete and copy actions and sets UpdateSource, the
''' query UpdateList reruns to refresh the rows. New and edit open a web form in a modal dialog and
''' refresh only when it returns OK. Delete asks for confirmation and then runs a DELETE directly.
''' </summary>
Public Class frmPerceptionsDeductions

    Private Sub frmCompanies_Load(sender As Object, e As EventArgs) Handles Me.Load
        AddButton("&Nueva P/D", "Crear una nueva percepción o deducción", Img32("New"), AddressOf New_Click, False)
        AddButton("&Editar P/D", "Editar la información de la percepción o deducción seleccionada", Img32("Edit"), AddressOf Edit_Click, True, True)
        AddButton("&Borrar P/D", "Borrar la percepción o deducción seleccionada", Img32("Remove"), AddressOf Delete_Click, True)
        AddCopyButton()

        Me.QuickInfo = "Cree y edite el catálogo de percepciones y deducciones de la empresa." & _
                       " Una percepción o deducción es un concepto de pago o de descuento de nómina que puede aplicar individualmente a los empleados, por ejemplo 'Bono por productividad' o 'Descuento por préstamo'."

        ' id_percepcion comes first in the select list. Edit_Click and Delete_Click send the
        ' selected item's Tag as that id. The IF expressions turn the stored 'P' and '1' flags
        ' into display labels, and the rows are ordered by Clave.
        Me.UpdateSource = "SELECT id_percepcion, Clave AS Clave, clave_sat as 'Clave SAT', " & _
                          "Concepto AS Concepto, IF (Tipo='P','Percepción','Deducción') as Tipo, " & _
                          "IF (Gravable='1','Gravable','No Gravable') as Gravable " & _
                          "FROM twnom_pyd " & _
                          "ORDER BY Clave"

        UpdateList()
    End Sub

    Private Sub New_Click()
        Dim frmModal As New frmModalWeb
        Dim dlgres As DialogResult = frmModal.ShowDialog("Nueva percepción o deducción", ClsPath.NewPerceptionDeduction, 2, 608, 196)
        If dlgres = Windows.Forms.DialogResult.OK Then UpdateList()
    End Sub

    Private Sub Edit_Click()
        Dim frmModal As New frmModalWeb
        If SelectedItem IsNot Nothing Then
            ' The selected item's Tag goes into the id_percepcion query parameter, so the web form
            ' opens that record.
            Dim dlgres As DialogResult = frmModal.ShowDialog("Editar percepción o deducción", ClsPath.EditPerceptionDeduction & "?id_percepcion=" & SelectedItem.Tag.ToString, 2, 608, 196)
            If dlgres = Windows.Forms.DialogResult.OK Then UpdateList()
        End If
    End Sub

    Private Sub Delete_Click()
        If SelectedItem IsNot Nothing Then
            ' The prompt quotes SubItems(0) of the selection, and nothing is deleted unless the
            ' answer is Yes.
            If YesNo("¿Está seguro que desea borrar la percepción/deducción con clave " & SelectedItem.SubItems(0).Text & "?", True) = DialogResult.Yes Then
                ' Single quotes in the id are doubled before it is placed inside the quoted SQL
                ' literal, and the list is reloaded afterwards.
                ClsDatabase.ExecuteNonQuery("DELETE FROM twnom_pyd WHERE id_percepcion='" & SelectedItem.Tag.ToString.Replace("'", "''") & "'")
                UpdateList()
            End If
        End If
    End Sub
End Class
