''' <summary>
''' Dialog for creating or editing a row in the User table. An empty EditName means create;
''' otherwise it holds the upper-cased original name, which is used as the UPDATE key. Each text
''' change re-checks that the name is non-empty and not taken by another user and that both password
''' boxes match before OK is enabled. OK writes the row and closes the dialog with DialogResult.OK.
''' </summary>
Public Class frmUser
    Protected EditName As String

    Public Shared Function NewUser() As DialogResult
        Using frmNew As New frmUser
            Return frmNew.ShowDialog
        End Using
    End Function

    ''' <summary>
    ''' Loads the named user's password and comment into a new dialog and shows it; if no row
    ''' matches, it returns Cancel without showing anything. The reader stays open while the dialog
    ''' is modal, and the connection is closed only after the dialog returns. The ADMINISTRADOR
    ''' account's name box is disabled so that account cannot be renamed.
    ''' </summary>
    Public Shared Function EditUser(ByVal Name As String) As DialogResult
        Dim frmEdit As New frmUser
        Dim SQLiteDataReader As SQLite.SQLiteDataReader
        Dim DialogResult As DialogResult

        frmEdit.EditName = Name.ToUpper
        ClsDatabase.ConnectionOpen()
        Dim SQLiteCommand As New SQLite.SQLiteCommand("SELECT * FROM USER WHERE Name = @Name", ClsDatabase.Connection)
        SQLiteCommand.Parameters.AddWithValue("@Name", frmEdit.EditName)
        SQLiteDataReader = SQLiteCommand.ExecuteReader()
        If SQLiteDataReader.Read Then
            frmEdit.txtName.Text = Name
            frmEdit.txtPassword.Text = SQLiteDataReader("Password").ToString
            frmEdit.txtPassword2.Text = frmEdit.txtPassword.Text
            frmEdit.txtComment.Text = SQLiteDataReader("Comment").ToString
            frmEdit.txtName.Enabled = (Name <> "ADMINISTRADOR")
            DialogResult = frmEdit.ShowDialog
        Else
            DialogResult = DialogResult.Cancel
        End If
        SQLiteDataReader.Close()
        ClsDatabase.ConnectionClose()
        frmEdit.Dispose()

        Return DialogResult
    End Function

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        EditName = String.Empty
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim Answer As DialogResult

        ' An empty password is saved only after explicit confirmation, with No as the default
        ' button.
        If txtPassword.Text = String.Empty Then
            Answer = YesNo("¿Confirma que desea dejar la contraseña de este usuario vacía?", True)
            If Answer <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
        End If

        If EditName = String.Empty Then
            ClsDatabase.ExecuteNonQuery(String.Format("INSERT INTO User (Name, Password, Comment) VALUES ('{0}','{1}','{2}')", _
                                          txtName.Text.Trim.ToUpper.Replace("'", "''"), _
                                          txtPassword.Text.Replace("'", "''"), _
                                          txtComment.Text.Replace("'", "''")))
        Else
            ClsDatabase.ExecuteNonQuery(String.Format("UPDATE User SET Name='{0}', Password='{1}', Comment='{2}' WHERE Name = '{3}'", _
                                          txtName.Text.Trim.ToUpper.Replace("'", "''"), _
                                          txtPassword.Text.Replace("'", "''"), _
                                          txtComment.Text.Replace("'", "''"), _
                                          EditName.Replace("'", "''")))
        End If
        ' Setting DialogResult closes the modal form, and this value is what NewUser and EditUser
        ' return.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        ' Spaces are swallowed and letters are upper-cased as they are typed, keeping names in the
        ' form that is stored. Pasted text skips KeyPress, so saving also trims and upper-cases
        ' the name.
        If e.KeyChar = " "c Then
            e.Handled = True
        Else
            e.KeyChar = Char.ToUpper(e.KeyChar)
        End If
    End Sub

    Private Sub TxtChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged, txtPassword2.TextChanged, txtPassword.TextChanged
        Dim Valid As Boolean = True

        ' The duplicate check is skipped while the name still equals the one being edited, so the
        ' user's own row does not count as a clash; for a new user, EditName is empty and every
        ' non-empty name is checked.
        If txtName.Text.Trim <> EditName Then
            If CBool(ClsDatabase.ExecuteScalar("SELECT COUNT(*) FROM User WHERE upper(Name) = '" & txtName.Text.Trim.ToUpper.Replace("'", "''") & "'", 0)) Then
                Valid = False
            End If
        End If
        btnOK.Enabled = (txtName.Text.Trim <> String.Empty AndAlso txtPassword.Text = txtPassword2.Text) AndAlso Valid
    End Sub
End Class
