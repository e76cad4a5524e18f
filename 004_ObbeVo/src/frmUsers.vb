''' <summary>
''' Users screen built on a list-with-toolbar base form. Load registers the new, edit, delete and
''' copy buttons, sets the query that fills the list and fills it once. Each action refreshes the
''' list again only when the dialog returned OK or a delete was confirmed.
''' </summary>
Public Class frmUsers

    Private Sub frmUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddButton("&Nuevo usuario", "Dar de alta un nuevo usuario", Img32("New"), AddressOf New_Click, False)
        AddButton("&Editar usuario", "Editar la información del usuario seleccionado", Img32("Edit"), AddressOf Edit_Click, True, True)
        AddButton("&Borrar usuario", "Borrar el usuario seleccionado", Img32("Delete"), AddressOf Delete_Click, True)
        AddCopyButton()
        UpdateSource = "SELECT ID, Name AS [Nombre de usuario], Comment AS [Comentario] FROM User ORDER BY Name"
        QuickInfo = "Cree y edite las cuentas de los usuarios que pueden ingresar a " & My.Application.Info.ProductName & "."
        UpdateList()
    End Sub

    Private Sub New_Click()
        If frmUser.NewUser = Windows.Forms.DialogResult.OK Then
            UpdateList()
        End If
    End Sub

    Private Sub Edit_Click()
        ' Passes the first selected item's text to EditUser, which returns Cancel without showing
        ' a dialog if no user has that name.
        If frmUser.EditUser(lvwMain.SelectedItems(0).Text) = Windows.Forms.DialogResult.OK Then
            UpdateList()
        End If
    End Sub

    Private Sub Delete_Click()
        ' The ADMINISTRADOR account cannot be deleted from this screen; deleting any other user
        ' needs a confirmation whose default answer is No.
        If SelectedItem.Text <> "ADMINISTRADOR" Then
            If YesNo("¿Está seguro que desea borrar al usuario " & SelectedItem.Text & "?", True) = Windows.Forms.DialogResult.Yes Then
                ClsDatabase.ExecuteNonQuery(String.Format("DELETE FROM User WHERE Name = '{0}'", SelectedItem.Text.Replace("'", "''")))
                UpdateList()
            End If
        ElseIf SelectedItem.Text = "ADMINISTRADOR" Then
            Info("El usuario ADMINISTRADOR no puede ser borrado.")
        End If
    End Sub
End Class
