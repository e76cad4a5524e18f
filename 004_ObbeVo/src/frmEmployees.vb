''' <summary>
''' Lists employees from twnom_empleados and handles hiring, editing, deactivating, reactivating and
''' group edits, mostly through modal web dialogs. Load registers the buttons, sets UpdateSource to
''' a query that turns the shift, pay-type and status codes into Spanish labels, and calls
''' UpdateList. The list is refreshed after changes. The handlers treat SelectedItem.Tag as the
''' employee ID, SubItems(1) as the name and SubItems(4) as the "Activo"/"Baja" text. New and group
''' edits are limited by the licensed employee count, and demo databases disable some buttons.
''' </summary>
Public Class frmEmployees

    Private Sub frmCompanies_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AddButton("&Nuevo empleado", "Dar de alta un nuevo empleado", ModCommon.Img32("New"), New ClickHandler(AddressOf New_Click), False)
        Me.AddButton("&Editar empleado", "Editar la información del empleado seleccionado", ModCommon.Img32("Edit"), New ClickHandler(AddressOf Edit_Click), True, True)
        Me.AddButton("&Baja de empleado", "Dar de baja al empleado seleccionado sin eliminar su información del sistema", ModCommon.Img32("Remove"), New ClickHandler(AddressOf Delete_Click), True)
        ' The reactivation button is added only when the allowed employee count equals
        ' Integer.MaxValue.
        If frmProductKey.GetAllowedEmployees() = Integer.MaxValue Then
            Me.AddButton("&Reingreso", "Volver a activar al empleado seleccionado que fue dado de baja", ModCommon.Img32("Back"), New ClickHandler(AddressOf Reingreso_Click), True)
        End If
        Me.AddButton("&Cambios en grupo", "Asigna varios valores a un grupo de empleados", ModCommon.Img32("Group"), New ClickHandler(AddressOf Group_Click), True)
        Me.AddCopyButton()
        Me.QuickInfo = "Cree y edite la información de los empleados de la empresa."
        ' Example: turno=3 shows "Mixta" and tipo_calculo=1 shows "Quincenal". After ID, the
        ' column order gives Nombre at subitem 1 and the status label at subitem 4, which the
        ' handlers below read.
        Me.UpdateSource = "SELECT ID, Numero AS [Número], Nombre as [Nombre], " & _
                            "SWITCH(turno=1, 'Diurna',turno=2, 'Nocturna', turno=3, 'Mixta', turno=4, 'Por hora', turno=5, 'Reducida', turno=6, 'Continuada', turno=7, 'Partida', turno=8, 'Por turnos', turno=99, 'Otra Jornada') AS [Jornada], " & _
                            "SWITCH(tipo_calculo=0, 'Mensual',tipo_calculo=1, 'Quincenal', tipo_calculo=2, 'Semanal') AS [Tipo de pago], " & _
                            "IF(activo, 'Activo', 'Baja') AS [Activo] FROM twnom_empleados ORDER BY Numero"
        Me.UpdateList()

        If ClsDatabase.IsCurrentDatabaseADemo Then
            ' Buttons are addressed by position, so which ones get disabled depends on the strip's
            ' item order.
            Me.tlsRightButtons.Items(0).Enabled = False
            Me.tlsRightButtons.Items(2).Enabled = False
            Me.tlsRightButtons.Items(3).Enabled = False
        End If

    End Sub

#Region " CRUD "
    Private Sub New_Click()
        Dim frm As New frmModalWeb

        ' Example: with 5 active employees and 5 allowed, 5+1=6 exceeds the allowance and the hire
        ' is refused. When AllowPeriodsOnly is False, the license test is bypassed.
        If ClsDatabase.ExecuteScalar("SELECT COUNT(*) FROM twnom_empleados WHERE Activo", 0) + 1 <= frmProductKey.GetAllowedEmployees() OrElse Not frmMain.AllowPeriodsOnly Then
            If frm.ShowDialog("Nuevo empleado", ClsPath.NewEmployee, 2, 525, 705) = Windows.Forms.DialogResult.OK Then Me.UpdateList()
        Else
            Alert("No se encontraron licencias suficientes para crear un nuevo empleado.")
        End If

    End Sub

    Private Sub Edit_Click()
        Dim frm As New frmModalWeb
        If Not (SelectedItem Is Nothing) Then
            Dim isDemo As Boolean = ClsDatabase.IsCurrentDatabaseADemo
            ' The employee ID is passed to the edit page as the id_empleado query parameter.
            If frm.ShowDialog("Editar Empleado ", ClsPath.EditEmployee & "?id_empleado=" & SelectedItem.Tag.ToString, 2, 525, 725) = Windows.Forms.DialogResult.OK Then
                If isDemo Then
                    ' On a demo database, a successful edit is followed by renaming IDs 1 to 10
                    ' back to "Empleado 1" through "Empleado 10", which overwrites any name just
                    ' entered for them.
                    For i As Integer = 1 To 10
                        ClsDatabase.ExecuteNonQuery("UPDATE twnom_empleados Set nombre = 'Empleado " & i & "' WHERE ID=" & i)
                    Next
                End If
                Me.UpdateList()
            End If
        End If
    End Sub

    Private Sub Delete_Click()
        Dim frm As New frmModalWeb
        If Not (SelectedItem Is Nothing) Then
            ' Only employees whose trimmed, lower-cased status reads "activo" reach the
            ' deactivation dialog. The list is refreshed whatever that dialog returns.
            If SelectedItem.SubItems(4).Text.Trim.ToLower = "activo" Then
                frm.ShowDialog("Baja del empleado " & Me.SelectedSubitemText(1), ClsPath.DeleteEmployee & "?id_empleado=" & SelectedItem.Tag.ToString, 2, 446, 304)
                Me.UpdateList()
            Else
                Info("El empleado " & SelectedItem.SubItems(1).Text & " ya está dado de baja.")
            End If
        End If
    End Sub

    Private Sub Reingreso_Click()
        If Not (SelectedItem Is Nothing) Then
            If SelectedItem.SubItems(4).Text.Trim.ToLower = "baja" Then
                If YesNo("¿Está seguro que desea reingresar al empleado " & SelectedItem.SubItems(1).Text & "?") = Windows.Forms.DialogResult.Yes Then
                    ' Reactivation writes the database directly with no dialog: it sets activo to
                    ' '1' and clears fecha_baja to a zero date. The hire date stays unchanged,
                    ' which is why the message suggests updating it.
                    ClsDatabase.ExecuteNonQuery("UPDATE twnom_empleados SET activo='1', fecha_baja='0000-00-00' WHERE id=" & SelectedItem.Tag.ToString)
                    Info("El empleado " & SelectedItem.SubItems(1).Text & " fue reingresado. Se sugiere actualizar su fecha de ingreso.")
                    Me.UpdateList()
                End If
            Else
                Info("El empleado " & SelectedItem.SubItems(1).Text & " no está dado de baja.")
            End If
        End If
    End Sub

    Private Sub Group_Click()
        Dim frm As New frmModalWeb
        Dim isDemo As Boolean = ClsDatabase.IsCurrentDatabaseADemo
        ' The demo check comes before the license test, so a demo database never reaches it.
        If isDemo Then
            Alert("No es posible editar un grupo de empleados en la versión de demostración.")
            Return
        End If
        ' Uses the same active-count-plus-one test as New_Click, so group edits are refused once
        ' the active count reaches the allowance, unless AllowPeriodsOnly is False.
        If ClsDatabase.ExecuteScalar("SELECT COUNT(*) FROM twnom_empleados WHERE Activo", 0) + 1 <= frmProductKey.GetAllowedEmployees() OrElse Not frmMain.AllowPeriodsOnly Then
            If frm.ShowDialog("Cambios en grupo", ClsPath.EditGroupEmployee, 2, 525, 720) = Windows.Forms.DialogResult.OK Then Me.UpdateList()
        Else
            Alert("No se encontraron licencias suficientes para editar un grupo de empleados.")
        End If
    End Sub


#End Region
End Class
