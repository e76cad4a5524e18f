''' <summary>
''' Edits the per-employee payroll incidences for the selected pay periods: a list loaded from
''' ClsPath.PeriodMovements, plus buttons that open a modal web form for each kind of movement. Each
''' per-employee handler first calls AreActionsAvailableForTheSelectedItem, which checks that a
''' period exists for that employee's pay type. It then passes the item's Tag as id_empleado and
''' reloads the list afterwards. Salary assignment and removal write to the database directly inside
''' a transaction. The import, delete and apply actions ask for a period type, open that type's
''' page, then refresh the list and the period-type buttons.
''' </summary>
Public Class frmPeriodMovements

    Private Sub frmPeriodMovements_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The last AddButton argument is False for the actions that work on all employees or on a
        ' whole period type, and True for those that read SelectedItem.
        AddButton("Asignar &sueldos", "Extrae el sueldo base actual de cada empleado y lo asigna al periodo actualmente seleccionado. Es necesario hacer este proceso antes de poder calcular la nómina", Img32("AssignSalary"), AddressOf AssignSalary_Click, False)
        AddButton("&Percep. / deduc.", "Asignar o modificar las percepciones del empleado seleccionado", Img32("PerceptionsDeductions"), AddressOf PerceptionsDeductions_Click, True)
        AddButton("S&DI", "Asignar o modificar el Salario Diario Integrado del empleado seleccionado", Img32("VariablePerceptions"), AddressOf VariablePerceptions_Click, True)
        AddButton("&Inasistencias", "Asignar o modificar las inasistencias del empleado seleccionado", Img32("Absences"), AddressOf Absences_Click, True)
        AddButton("I&ncapacidades", "Agregar o cambiar incapacidades del empleado seleccionado", Img32("Inability"), AddressOf Inability_Click, True)
        AddButton("&Horas extra", "Asignar o modificar el tiempo extra del empleado seleccionado", Img32("Overtime"), AddressOf Overtime_Click, True)
        AddButton("&Tiempo no laborado", "Asignar o modificar el tiempo no laborado del empleado seleccionado", Img32("NotWorkedTime"), AddressOf NotWorkedTime_Click, True)
        AddButton("Prima &vacacional", "Asignar o modificar la prima vacacional del empleado seleccionado", Img32("Vacations"), AddressOf Vacations_Click, True)
        AddButton("&Otros pagos", "Aplique ingresos no acumulables para el trabajador y de manera informativa", Img32("Payment"), AddressOf Others_Click, True)
        AddButton("In&demnizaciones", "Asignar o modificar pagos por separación o indemnizaciones del empleado seleccionado", Img32("Compensation"), AddressOf Compensation_Click, True)
        AddButton("&Jubilación / retiro", "Asignar o modificar pagos por jubilación, pensión o retiro del empleado seleccionado", Img32("Retirement"), AddressOf Retirement_Click, True)
        AddButton("&Acciones / títulos", "Agregue pagos por acciones o títulos a cada empleado", Img32("Stock"), AddressOf Stock_Click, True)
        AddButton("&Remover sueldo", "Asigna el valor de cero al sueldo base del empleado seleccionado. Util en caso de cálculos relacionados con incapacidades o ausencias en periodos completos.", Img32("RemoveSalary"), AddressOf RemoveSalary_Click, True)
        AddButton("Ap&licar incidencias", "Asigna el valor de una percepción o deducción a todos los empleados", Img32("ApplyIncidences"), AddressOf ApplyIncidences_Click, False)
        AddButton("I&mportar incidencias", "Copia las incidencias de un periodo anterior al periodo actual", Img32("ImportIncidences"), AddressOf ImportIncidences_Click, False)
        AddButton("&Eliminar incidencias", "Elimina selectivamente las incidencias del periodo actual", Img32("Remove"), AddressOf DeleteIncidences_Click, False)
        AddCopyButton()

        Me.QuickInfo = "Edite las incidencias de pago de cada empleado para el periodo de pago actualmente seleccionado. " & _
                       "En esta ventana se asignan las diferentes percepciones y deducciones (tiempos extras, inasistencias, bonos, descuentos, etc.) que cada empleado haya tenido en la nómina actual."

        ' When no period of any type exists, the list is never loaded. The browser is docked to
        ' fill the form with the periods-not-found page, and the list and the action toolbar are
        ' hidden.
        If ClsPeriod.ThereArePeriodsOfSomeKind Then
            UpdateSource = ClsPath.PeriodMovements
            UpdateList()
        Else
            Me.webSource.Dock = DockStyle.Fill
            Me.webSource.Navigate(ClsPath.PeriodsNotFound)
            Me.lvwMain.Visible = False
            Me.webSource.Visible = True
            Me.tlsRightButtons.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Copies each listed employee's current base salary into the period selected for that
    ''' employee's pay type. The three checks first warn, per pay type, when active employees of
    ''' that type exist but no such period is selected. The warnings don't stop the process, and the
    ''' loop then skips any employee whose period lookup returns 0.
    ''' </summary>
    Private Sub AssignSalary_Click()
        Dim strSalary As String = String.Empty, intPeriodID As Integer
        If ClsPeriod.ThereArePeriodsOfSomeKind Then
            Me.Cursor = Cursors.WaitCursor
            If ClsPeriod.ThereAreWeekPeriods = False Then
                If ClsPeriod.ThereAreWeekActiveEmployees Then Alert("No hay periodo semanal seleccionado. No se asignará sueldo a los empleados de tipo de pago semanal.")
            End If
            If ClsPeriod.ThereAreFortnightPeriods = False Then
                If ClsPeriod.ThereAreFortnightActiveEmployees Then Alert("No hay periodo quincenal seleccionado. No se asignará sueldo a los empleados de tipo de pago quincenal.")
            End If
            If ClsPeriod.ThereAreMonthPeriods = False Then
                If ClsPeriod.ThereAreMonthActiveEmployees Then Alert("No hay periodo mensual seleccionado. No se asignará sueldo a los empleados de tipo de pago mensual.")
            End If

            ' Every per-employee write in the loop shares one transaction, which is committed
            ' before the list is reloaded. The wait cursor is restored only after the reload.
            ClsDatabase.BeginTransaction()
            For Each item As ListViewItem In lvwMain.Items
                ' item.Tag holds the employee id, as everywhere in this form. The comparison with
                ' False converts it to 0, so only a nonzero period id gets a salary.
                intPeriodID = ClsPeriod.GetCurrentSelectedPeriodIDForEmploye(CInt(item.Tag))
                If intPeriodID <> False Then ClsPeriod.AssingSalary(CInt(item.Tag), intPeriodID)
            Next
            ClsDatabase.CommitTransaction()
            UpdateList()
            Me.Cursor = Cursors.Arrow
            Info("Proceso completado.")
        Else
            Alert("No hay ningún periodo seleccionado actualmente. No es posible asignar sueldos.")
        End If
    End Sub

    ''' <summary>
    ''' Reads the pay type from column SubItems(10), trimmed and upper-cased. Text starting with S,
    ''' Q or M maps to week, fortnight or month, and the result is whether a period of that type
    ''' exists. For example, " quincenal " becomes "QUINCENAL", which is checked against
    ''' ThereAreFortnightPeriods. Any other text gives False. With no selection, no message is shown
    ''' and the function returns its default, False.
    ''' </summary>
    Private Function AreActionsAvailableForTheSelectedItem() As Boolean
        If SelectedItem IsNot Nothing Then
            If SelectedItem.SubItems(10).Text.ToUpper.Trim.StartsWith("S") Then
                AreActionsAvailableForTheSelectedItem = ClsPeriod.ThereAreWeekPeriods
            ElseIf SelectedItem.SubItems(10).Text.ToUpper.Trim.StartsWith("Q") Then
                AreActionsAvailableForTheSelectedItem = ClsPeriod.ThereAreFortnightPeriods
            ElseIf SelectedItem.SubItems(10).Text.ToUpper.Trim.StartsWith("M") Then
                AreActionsAvailableForTheSelectedItem = ClsPeriod.ThereAreMonthPeriods
            Else
                AreActionsAvailableForTheSelectedItem = False
            End If

            If Not AreActionsAvailableForTheSelectedItem Then
                ' The message reuses the column's own text in lower case, so it names whatever pay
                ' type the row shows, even one that matched no branch.
                Alert("No hay ningún periodo " & SelectedItem.SubItems(10).Text.ToLower & " seleccionado. No es posible hacer edición de movimientos para este empleado.")
            End If
        End If
    End Function

    ''' <summary>
    ''' The movement handlers below share one shape: check availability, open the movement's web
    ''' form with id_empleado set to the selected item's Tag, then reload the list. Unlike the
    ''' catalog form, the reload runs whatever the dialog result.
    ''' </summary>
    Private Sub PerceptionsDeductions_Click()
        Dim frmModal As New frmModalWeb

        If AreActionsAvailableForTheSelectedItem() Then
            frmModal.ShowDialog("Percepciones y deducciones para " & Me(1), ClsPath.PeriodMovementsPerceptionsDeductions & "?id_empleado=" & SelectedItem.Tag.ToString, 2, 530, 402)
            UpdateList()
        End If
    End Sub

    ''' <summary>
    ''' Shares or titles payments, through PeriodMovementsStock.
    ''' </summary>
    Private Sub Stock_Click()
        Dim frmModal As New frmModalWeb

        If AreActionsAvailableForTheSelectedItem() Then
            frmModal.ShowDialog("Acciones o títulos para " & Me(1), ClsPath.PeriodMovementsStock & "?id_empleado=" & SelectedItem.Tag.ToString, 2, 538, 236)
            UpdateList()
        End If
    End Sub

    ''' <summary>
    ''' Retirement, pension or withdrawal payments, through PeriodMovementsRetirement.
    ''' </summary>
    Private Sub Retirement_Click()
        Dim frmModal As New frmModalWeb

        If AreActionsAvailableForTheSelectedItem() Then
            frmModal.ShowDialog("Jubilación, pensión o retiro para " & Me(1), ClsPath.PeriodMovementsRetirement & "?id_empleado=" & SelectedItem.Tag.ToString, 2, 538, 238)
            UpdateList()
        End If
    End Sub

    ''' <summary>
    ''' Separation or indemnity payments, through PeriodMovementsCompensation.
    ''' </summary>
    Private Sub Compensation_Click()
        Dim frmModal As New frmModalWeb

        If AreActionsAvailableForTheSelectedItem() Then
            frmModal.ShowDialog("Pagos por separación o indemnización para " & Me(1), ClsPath.PeriodMovementsCompensation & "?id_empleado=" & SelectedItem.Tag.ToString, 2, 538, 315)
            UpdateList()
        End If
    End Sub

    ''' <summary>
    ''' Other payments, through PeriodMovementsOthers.
    ''' </summary>
    Private Sub Others_Click()
        Dim frmModal As New frmModalWeb

        If AreActionsAvailableForTheSelectedItem() Then
            frmModal.ShowDialog("Otros pagos para " & Me(1), ClsPath.PeriodMovementsOthers & "?id_empleado=" & SelectedItem.Tag.ToString, 2, 538, 228)
            UpdateList()
        End If
    End Sub

    ''' <summary>
    ''' Overtime, through PeriodMovementsOvertime.
    ''' </summary>
    Private Sub Overtime_Click()
        Dim frmModal As New frmModalWeb

        If AreActionsAvailableForTheSelectedItem() Then
            frmModal.ShowDialog("Tiempo extra para " & Me(1), ClsPath.PeriodMovementsOvertime & "?id_empleado=" & SelectedItem.Tag.ToString, 2, 546, 333)
            UpdateList()
        End If
    End Sub

    ''' <summary>
    ''' Absences, through PeriodMovementsAbsences.
    ''' </summary>
    Private Sub Absences_Click()
        Dim frmModal As New frmModalWeb

        If AreActionsAvailableForTheSelectedItem() Then
            frmModal.ShowDialog("Inasistencias para " & Me(1), ClsPath.PeriodMovementsAbsences & "?id_empleado=" & SelectedItem.Tag.ToString, 2, 540, 251)
            UpdateList()
        End If
    End Sub

    ''' <summary>
    ''' Disabilities, through PeriodMovementsInabilities.
    ''' </summary>
    Private Sub Inability_Click()
        Dim frmModal As New frmModalWeb

        If AreActionsAvailableForTheSelectedItem() Then
            frmModal.ShowDialog("Incapacidades para " & Me(1), ClsPath.PeriodMovementsInabilities & "?id_empleado=" & SelectedItem.Tag.ToString, 2, 542, 288)
            UpdateList()
        End If
    End Sub

    ''' <summary>
    ''' This dialog is titled for the integrated daily salary (SDI), matching the S&amp;DI button it
    ''' is wired to, and it opens PeriodMovementsVariablePerceptions.
    ''' </summary>
    Private Sub VariablePerceptions_Click()
        Dim frmModal As New frmModalWeb

        If AreActionsAvailableForTheSelectedItem() Then
            frmModal.ShowDialog("Salario Diario Integrado para " & Me(1), ClsPath.PeriodMovementsVariablePerceptions & "?id_empleado=" & SelectedItem.Tag.ToString, 2, 533, 472)
            UpdateList()
        End If
    End Sub

    ''' <summary>
    ''' Vacation bonus, through PeriodMovementsVacations.
    ''' </summary>
    Private Sub Vacations_Click()
        Dim frmModal As New frmModalWeb

        If AreActionsAvailableForTheSelectedItem() Then
            frmModal.ShowDialog("Prima vacacional para " & Me(1), ClsPath.PeriodMovementsVacations & "?id_empleado=" & SelectedItem.Tag.ToString, 2, 540, 310)
            UpdateList()
        End If
    End Sub

    ''' <summary>
    ''' Time not worked, through PeriodMovementsNotWorkedTime.
    ''' </summary>
    Private Sub NotWorkedTime_Click()
        Dim frmModal As New frmModalWeb

        If AreActionsAvailableForTheSelectedItem() Then
            frmModal.ShowDialog("Tiempo no laborado para " & Me(1), ClsPath.PeriodMovementsNotWorkedTime & "?id_empleado=" & SelectedItem.Tag.ToString, 2, 539, 294)
            UpdateList()
        End If
    End Sub

    ''' <summary>
    ''' Sets the selected employee's base salary row for the period to the stored amount '0.001'.
    ''' This is the row with clave 'P001' in twnom_pyd_empleado. The row is inserted when the count
    ''' finds none and updated otherwise, so repeating the action rewrites the same amount instead
    ''' of adding rows. The employee and period ids go into the SQL as numbers via String.Format
    ''' placeholders {0} and {1}.
    ''' </summary>
    Private Sub RemoveSalary_Click()
        Dim intPeriod As Integer, intEmploye As Integer, strEmploye As String

        intPeriod = ClsPeriod.GetCurrentSelectedPeriodIDForEmploye(CInt(SelectedItem.Tag))
        intEmploye = CInt(SelectedItem.Tag)
        strEmploye = SelectedItem.Name

        ' Comparing with False tests for a period id of 0, meaning no period is selected for this
        ' employee's pay type. The method stops before the cursor changes or any transaction
        ' opens.
        If intPeriod = False Then
            Alert("No hay periodo asignado para el empleado.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ClsDatabase.BeginTransaction()
        ' The count runs inside the same transaction as the write that follows, and both are
        ' committed together before the list is reloaded. Only a result of exactly zero leads to
        ' the insert.
        Dim Match As Double = CDbl(ClsDatabase.ExecuteScalar("SELECT COUNT(*) FROM twnom_pyd_empleado WHERE id_empleado=" & intEmploye & " AND clave='P001' AND id_periodo=" & intPeriod, 0))

        If Match = 0 Then
            ' The insert supplies fixed values besides the two ids: id_percepcion 1, id_empresa 1,
            ' concepto 'Sueldo', tipo 'P', and gravable and habilitado '1'.
            ClsDatabase.ExecuteNonQuery(String.Format("INSERT INTO twnom_pyd_empleado (id_percepcion, id_empresa, id_empleado, concepto, tipo, cantidad, gravable, habilitado, id_periodo, clave) VALUES (1,1,{0},'Sueldo','P','0.001','1','1',{1},'P001')", intEmploye, intPeriod))
        Else
            ClsDatabase.ExecuteNonQuery(String.Format("UPDATE twnom_pyd_empleado SET cantidad='0.001' WHERE id_empleado={0} AND clave='P001' AND id_periodo={1}", intEmploye, intPeriod))
        End If
        ClsDatabase.CommitTransaction()
        UpdateList()
        Me.Cursor = Cursors.Arrow
        Info("Salario removido del empleado")

    End Sub

    ''' <summary>
    ''' Asks for a period type, preselecting the one checked on the toolbar (fortnight, month and
    ''' week are tested in that order; with none checked, no default is passed). It then opens that
    ''' type's page for copying incidences from an earlier period. If the picker returns
    ''' EPeriodType.None, no case matches, nothing opens, and the period-type buttons are left as
    ''' they are.
    ''' </summary>
    Private Sub ImportIncidences_Click()
        Dim frmModal As New frmModalWeb, eTipoPeriodo As ClsPeriod.EPeriodType
        If Not ClsPeriod.ThereArePeriodsOfSomeKind Then
            Alert("Es necesario crear al menos un tipo de periodo de pago para poder importar incidencias.")
        Else
            ' Using disposes the picker as soon as the type has been read, before any web dialog
            ' opens.
            Using frmPerType As New frmPeriodType
                If tsbFortnight.Checked Then
                    eTipoPeriodo = frmPerType.GetEditPeriodType("Seleccione el tipo de periodo de pago:", ClsPeriod.EPeriodType.Fortnight)
                ElseIf tsbMonth.Checked Then
                    eTipoPeriodo = frmPerType.GetEditPeriodType("Seleccione el tipo de periodo de pago:", ClsPeriod.EPeriodType.Month)
                ElseIf tsbWeek.Checked Then
                    eTipoPeriodo = frmPerType.GetEditPeriodType("Seleccione el tipo de periodo de pago:", ClsPeriod.EPeriodType.Week)
                Else
                    eTipoPeriodo = frmPerType.GetEditPeriodType("Seleccione el tipo de periodo de pago:")
                End If
            End Using
            Dim bolCancel As Boolean
            Select Case eTipoPeriodo
                Case ClsPeriod.EPeriodType.Week
                    ' bolCancel records whether the dialog closed with something other than OK.
                    ' The list is reloaded in either case.
                    bolCancel = frmModal.ShowDialog("Importación de incidencias de tipo de pago semanal", ClsPath.PeriodMovementsImportIncidencesWeek, 2, 526, 518) <> DialogResult.OK
                    UpdateList()
                Case ClsPeriod.EPeriodType.Fortnight
                    bolCancel = frmModal.ShowDialog("Importación de incidencias de tipo de pago quincenal", ClsPath.PeriodMovementsImportIncidencesFortnight, 2, 526, 518) <> DialogResult.OK
                    UpdateList()
                Case ClsPeriod.EPeriodType.Month
                    bolCancel = frmModal.ShowDialog("Importación de incidencias de tipo de pago mensual", ClsPath.PeriodMovementsImportIncidencesMonth, 2, 526, 518) <> DialogResult.OK
                    UpdateList()
            End Select
            ' The buttons are refreshed for any chosen type, regardless of how the import dialog
            ' closed.
            If eTipoPeriodo <> ClsPeriod.EPeriodType.None Then UpdatePeriodTypeButtonsEnabled()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as ImportIncidences_Click, with the same order of preselection, but it opens the
    ''' page that selectively deletes incidences of the chosen type. The list is reloaded after the
    ''' dialog whatever its result.
    ''' </summary>
    Private Sub DeleteIncidences_Click()
        Dim frmModal As New frmModalWeb, eTipoPeriodo As ClsPeriod.EPeriodType
        If Not ClsPeriod.ThereArePeriodsOfSomeKind Then
            Alert("Es necesario crear al menos un tipo de periodo de pago para poder eliminar incidencias.")
        Else
            Using frmPerType As New frmPeriodType
                If tsbFortnight.Checked Then
                    eTipoPeriodo = frmPerType.GetEditPeriodType("Seleccione el tipo de periodo de pago:", ClsPeriod.EPeriodType.Fortnight)
                ElseIf tsbMonth.Checked Then
                    eTipoPeriodo = frmPerType.GetEditPeriodType("Seleccione el tipo de periodo de pago:", ClsPeriod.EPeriodType.Month)
                ElseIf tsbWeek.Checked Then
                    eTipoPeriodo = frmPerType.GetEditPeriodType("Seleccione el tipo de periodo de pago:", ClsPeriod.EPeriodType.Week)
                Else
                    eTipoPeriodo = frmPerType.GetEditPeriodType("Seleccione el tipo de periodo de pago:")
                End If
            End Using
            Dim bolCancel As Boolean
            Select Case eTipoPeriodo
                Case ClsPeriod.EPeriodType.Week
                    bolCancel = frmModal.ShowDialog("Eliminar incidencias de tipo de pago semanal", ClsPath.PeriodMovementsDeleteIncidencesWeek, 2, 446, 505) <> DialogResult.OK
                    UpdateList()
                Case ClsPeriod.EPeriodType.Fortnight
                    bolCancel = frmModal.ShowDialog("Eliminar incidencias de tipo de pago quincenal", ClsPath.PeriodMovementsDeleteIncidencesFortnight, 2, 446, 505) <> DialogResult.OK
                    UpdateList()
                Case ClsPeriod.EPeriodType.Month
                    bolCancel = frmModal.ShowDialog("Eliminar incidencias de tipo de pago mensual", ClsPath.PeriodMovementsDeleteIncidencesMonth, 2, 446, 505) <> DialogResult.OK
                    UpdateList()
            End Select
            If eTipoPeriodo <> ClsPeriod.EPeriodType.None Then UpdatePeriodTypeButtonsEnabled()
        End If
    End Sub

    ''' <summary>
    ''' Same flow again, opening the page that applies one perception or deduction value to the
    ''' employees of the chosen pay type. It is followed by the same list reload and the same
    ''' refresh of the period-type buttons.
    ''' </summary>
    Private Sub ApplyIncidences_Click()
        Dim frmModal As New frmModalWeb, eTipoPeriodo As ClsPeriod.EPeriodType
        If Not ClsPeriod.ThereArePeriodsOfSomeKind Then
            Alert("Es necesario crear al menos un tipo de periodo de pago para poder eliminar incidencias.")
        Else
            Using frmPerType As New frmPeriodType
                If tsbFortnight.Checked Then
                    eTipoPeriodo = frmPerType.GetEditPeriodType("Seleccione el tipo de periodo de pago:", ClsPeriod.EPeriodType.Fortnight)
                ElseIf tsbMonth.Checked Then
                    eTipoPeriodo = frmPerType.GetEditPeriodType("Seleccione el tipo de periodo de pago:", ClsPeriod.EPeriodType.Month)
                ElseIf tsbWeek.Checked Then
                    eTipoPeriodo = frmPerType.GetEditPeriodType("Seleccione el tipo de periodo de pago:", ClsPeriod.EPeriodType.Week)
                Else
                    eTipoPeriodo = frmPerType.GetEditPeriodType("Seleccione el tipo de periodo de pago:")
                End If
            End Using
            Dim bolCancel As Boolean
            Select Case eTipoPeriodo
                Case ClsPeriod.EPeriodType.Week
                    bolCancel = frmModal.ShowDialog("Aplicar incidencias de tipo de pago semanal", ClsPath.PeriodMovementsApplyIncidencesWeek, 2, 458, 478) <> DialogResult.OK
                    UpdateList()
                Case ClsPeriod.EPeriodType.Fortnight
                    bolCancel = frmModal.ShowDialog("Aplicar incidencias de tipo de pago quincenal", ClsPath.PeriodMovementsApplyIncidencesFortnight, 2, 458, 478) <> DialogResult.OK
                    UpdateList()
                Case ClsPeriod.EPeriodType.Month
                    bolCancel = frmModal.ShowDialog("Apicar incidencias de tipo de pago mensual", ClsPath.PeriodMovementsApplyIncidencesMonth, 2, 458, 478) <> DialogResult.OK
                    UpdateList()
            End Select
            If eTipoPeriodo <> ClsPeriod.EPeriodType.None Then UpdatePeriodTypeButtonsEnabled()
        End If
    End Sub

End Class
