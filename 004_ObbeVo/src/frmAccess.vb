''' <summary>
''' Pide el usuario y la contraseña del archivo de empresa abierto y los compara con la tabla User.
''' </summary>
Public Class frmAccess

    ''' <summary>
    ''' Muestra el acceso hasta que se den un usuario y una contraseña válidos o se cancele.
    ''' </summary>
    ''' <returns>El nombre del usuario, o String.Empty si se canceló.</returns>
    Public Shared Function ValidateUser() As String
        Using Access As New frmAccess
            If Access.ShowDialog() = DialogResult.OK Then
                Return Access.txtName.Text.Trim.ToUpper
            Else
                Return String.Empty
            End If
        End Using
    End Function

    ''' <summary>
    ''' Igual que la entrada por argumentos de OpenDatabase: el nombre en mayúsculas y la contraseña sin
    ''' distinguir mayúsculas.
    ''' </summary>
    Private Function IsValidUser() As Boolean
        ClsDatabase.ConnectionOpen()
        Dim SQLiteCommand As New SQLite.SQLiteCommand("SELECT COUNT(*) FROM User WHERE Name = @Name AND upper(Password) = @Password", ClsDatabase.Connection)
        SQLiteCommand.Parameters.AddWithValue("@Name", txtName.Text.Trim.ToUpper)
        SQLiteCommand.Parameters.AddWithValue("@Password", txtPassword.Text.ToUpper)
        Dim Count As Long = CLng(SQLiteCommand.ExecuteScalar())
        ClsDatabase.ConnectionClose()
        Return Count > 0
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If IsValidUser() Then
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            Alert("Nombre de usuario o contraseña incorrecto(s).")
            txtPassword.Clear()
            txtPassword.Focus()
        End If
    End Sub

End Class
