' Imports employee incidents from a tab-separated file in the temp folder into a pay period that
' the user picks. InitializeData reads the file, records each employee number and works out which
' pay period kinds those employees use. It then fills one combo box per kind and refuses the
' import unless exactly one kind applies and it has periods. On OK, the chosen period is saved as
' the active one, each listed employee gets that period's salary, and the file is passed through a
' web dialog that runs the import. InitializeData must succeed before the form is shown, because
' btnOK relies on EmployeesNumbers and on which combo box is enabled.
Partial Public Class frmImporterPeriodMovements
    ''' <summary>
    ''' Combo box item: the box displays the ToString text, and btnOK reads ID to get the period
    ''' key.
    ''' </summary>
    Private Class ClsPeriodDates
        Private StartDate As Date
        Private EndDate As Date
        Public ID As Integer

        Public Overrides Function ToString() As String
            Return StartDate.ToString("d MMMM yyyy") & "   al   " & EndDate.ToString("d MMMM yyyy")
        End Function
        Public Sub New(ByVal ID As Integer, ByVal StartDate As Date, ByVal EndDate As Date)
            Me.StartDate = StartDate
            Me.EndDate = EndDate
            Me.ID = ID
        End Sub
    End Class

    ''' <summary>
    ''' Filled by InitializeData, one entry per line that parsed, and read by btnOK to assign
    ''' salaries.
    ''' </summary>
    Private EmployeesNumbers As New List(Of Integer)

    Public Shared Sub ImportByArguments()
        Dim Dialog As New frmImporterPeriodMovements
        ' A False result has already shown its alert, so the form opens only when the data is
        ' usable.
        If Dialog.InitializeData() Then Dialog.ShowDialog()
    End Sub

    Public Function InitializeData() As Boolean
        Dim FortnightEnabled, WeekEnabled, MonthEnabled As Boolean
        Dim EmployeeNumber As Integer
        Dim FileLines As String()
        Dim LineFields As String()
        Dim CalculationType As Integer
        Dim CurrentPeriodType As ClsPeriod.EPeriodType
        Dim ItemsWithoutData As Integer
        Dim PeriodKindsCount As Integer

        Try
            ' A missing or unreadable file ends here, and ImportByArguments then never shows the
            ' form.
            FileLines = System.IO.File.ReadAllLines(ClsPath.Temp & "\" & GetArgument(EArgument.File1))
        Catch ex As Exception
            Alert("Error al leer los datos de importación." & vbNewLine & vbNewLine & ex.Message)
            Return False
        End Try

        'Valida el número de empleados al leer el archivo tabular
        For I As Integer = 1 To FileLines.Length - 1
            ' Index 0 is treated as a header row, so only the lines after it are counted as blank
            ' or as data.
            If FileLines(I) = String.Empty Then
                ItemsWithoutData += 1
            End If
        Next
        ' Needs at least one non-blank line after the header. For example, a header plus two blank
        ' lines gives 3 - 2 = 1, which is not > 1, so the no-data alert is shown.
        If FileLines.Length > 1 AndAlso _
           (FileLines.Length - ItemsWithoutData) > 1 Then
            'Lee las incidencias de todos los empleados
            For I As Integer = 1 To FileLines.Length - 1
                Try
                    LineFields = FileLines(I).Split(vbTab)
                    ' The employee number is the first tab-separated field.
                    EmployeeNumber = Integer.Parse(LineFields(0))
                Catch ex As Exception
                    Alert("Formato de número de empleado incorrecto.")
                    ' The line is skipped, so no earlier or zero number stands in for it.
                    Continue For
                End Try

                ' The 0, 1 and 2 cases match the tipo_calculo filters in PopulateComboboxes. Any
                ' other value matches no case below, so that employee turns on no period kind.
                CalculationType = CInt(ExecuteScalar("SELECT tipo_calculo FROM twnom_empleados WHERE Numero=" & EmployeeNumber, -1))

                ' The number is kept even when no case matches, so it still takes part in salary
                ' assignment.
                EmployeesNumbers.Add(EmployeeNumber)
                Select Case CalculationType

                    Case 0 'MES
                        CurrentPeriodType = ClsPeriod.EPeriodType.Month
                        MonthEnabled = True

                    Case 1 'QUINCENA
                        CurrentPeriodType = ClsPeriod.EPeriodType.Fortnight
                        FortnightEnabled = True

                    Case 2 'SEMANA
                        CurrentPeriodType = ClsPeriod.EPeriodType.Week
                        WeekEnabled = True

                End Select
            Next

            PopulateComboboxes()
            ' Items.Count converts to True when it is non-zero, so a box is enabled only if some
            ' employee uses that kind and periods exist for it.
            cbxFortnight.Enabled = FortnightEnabled AndAlso cbxFortnight.Items.Count
            cbxMonth.Enabled = MonthEnabled AndAlso cbxMonth.Items.Count
            cbxWeek.Enabled = WeekEnabled AndAlso cbxWeek.Items.Count
            ' Counts distinct kinds, not employees. For example, two monthly employees and one
            ' weekly employee give 2, which leads to the mixed-period alert.
            PeriodKindsCount += If(FortnightEnabled, 1, 0)
            PeriodKindsCount += If(MonthEnabled, 1, 0)
            PeriodKindsCount += If(WeekEnabled, 1, 0)
            If PeriodKindsCount = 0 Then
                Alert("No es posible insertar incidencias, los datos de empleados en " & My.Application.Info.ProductName & " y ZalleRex Reloj Checador son diferentes.")
                Return False
            ElseIf PeriodKindsCount > 1 Then
                Alert("No es posible insertar incidencias, todos los empleados que se exporten desde ZalleRex Reloj Checador deben pertenecer a un mismo tipo de periodo de pago.")
                Return False
            ElseIf Not (cbxFortnight.Enabled Or cbxMonth.Enabled Or cbxWeek.Enabled) Then
                Alert("No es posible insertar incidencias, no existen periodos creados en el año fiscal activo.")
                Return False
            End If
        Else
            Alert("No se encontraron datos de incidencias a importar.")
            Return False
        End If

        Return True
    End Function

    Private Sub PopulateComboboxes()

        'POBLANDO PERIODOS MENSUALES
        Dim dt As DataTable = GetDataTable("SELECT id_periodo, dia_ingreso, mes_ingreso, ano_ingreso, dia_baja, mes_baja, ano_baja FROM twnom_periodos WHERE tipo_calculo=0 AND ano_ingreso=" & ClsPeriod.ActiveConfigYear() & " ORDER BY ano_ingreso, mes_ingreso, dia_ingreso")
        ' Each of the three blocks loads one kind's periods for the active configuration year,
        ' ordered by start date, and preselects the period stored as active in
        ' twnom_configuracion.
        Dim StartDate, EndDate As Date
        Dim ActiveMonthlyPeriodID As Integer = CInt(ExecuteScalar("SELECT id_periodo_mensual FROM twnom_configuracion", -1))
        For Each Row As DataRow In dt.Rows
            ' Dates come from separate day, month and year columns. A combination that is not a
            ' real date makes the Date constructor throw.
            StartDate = New Date(CInt(Row.Item("ano_ingreso")), CInt(Row.Item("mes_ingreso")), CInt(Row.Item("dia_ingreso")))
            EndDate = New Date(CInt(Row.Item("ano_baja")), CInt(Row.Item("mes_baja")), CInt(Row.Item("dia_baja")))
            cbxMonth.Items.Add(New ClsPeriodDates(CInt(Row.Item("id_periodo")), StartDate, EndDate))

            'SELECCIONA EL PERIODO MENSUAL ACTIVO
            If Row.Item("id_periodo") = ActiveMonthlyPeriodID Then
                ' Items.Count - 1 is the item just added. If no row matches, SelectedIndex stays
                ' -1 and the empty text makes ValidateData refuse OK.
                cbxMonth.SelectedIndex = cbxMonth.Items.Count - 1
            End If
        Next

        'POBLANDO PERIODOS QUINCENALES
        dt = GetDataTable("SELECT id_periodo, dia_ingreso, mes_ingreso, ano_ingreso, dia_baja, mes_baja, ano_baja FROM twnom_periodos WHERE tipo_calculo=1 AND ano_ingreso=" & ClsPeriod.ActiveConfigYear() & " ORDER BY ano_ingreso, mes_ingreso, dia_ingreso")
        Dim ActiveFortnightlyID As Integer = CInt(ExecuteScalar("SELECT id_periodo_quincenal FROM twnom_configuracion", -1))
        For Each Row As DataRow In dt.Rows
            StartDate = New Date(CInt(Row.Item("ano_ingreso")), CInt(Row.Item("mes_ingreso")), CInt(Row.Item("dia_ingreso")))
            EndDate = New Date(CInt(Row.Item("ano_baja")), CInt(Row.Item("mes_baja")), CInt(Row.Item("dia_baja")))
            cbxFortnight.Items.Add(New ClsPeriodDates(CInt(Row.Item("id_periodo")), StartDate, EndDate))

            'SELECCIONA EL PERIODO QUINCENAL ACTIVO
            If Row.Item("id_periodo") = ActiveFortnightlyID Then
                cbxFortnight.SelectedIndex = cbxFortnight.Items.Count - 1
            End If
        Next

        'POBLANDO PERIODOS SEMANALES
        dt = GetDataTable("SELECT id_periodo, dia_ingreso, mes_ingreso, ano_ingreso, dia_baja, mes_baja, ano_baja FROM twnom_periodos WHERE tipo_calculo=2 AND ano_ingreso=" & ClsPeriod.ActiveConfigYear() & " ORDER BY ano_ingreso, mes_ingreso, dia_ingreso")
        Dim ActiveWeeklyID As Integer = CInt(ExecuteScalar("SELECT id_periodo_semanal FROM twnom_configuracion", -1))
        For Each Row As DataRow In dt.Rows
            StartDate = New Date(CInt(Row.Item("ano_ingreso")), CInt(Row.Item("mes_ingreso")), CInt(Row.Item("dia_ingreso")))
            EndDate = New Date(CInt(Row.Item("ano_baja")), CInt(Row.Item("mes_baja")), CInt(Row.Item("dia_baja")))
            cbxWeek.Items.Add(New ClsPeriodDates(CInt(Row.Item("id_periodo")), StartDate, EndDate))

            'SELECCIONA EL PERIODO SEMANAL ACTIVO
            If Row.Item("id_periodo") = ActiveWeeklyID Then
                cbxWeek.SelectedIndex = cbxWeek.Items.Count - 1
            End If
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Created before validation but used only when ValidateData passes.
        Dim Dialog As New frmModalWeb
        If ValidateData() Then

            'Detecta y asigna el periodo activo (mensual, quincenal, semanal)
            Dim PeriodID As Integer
            Dim PersonID As Integer
            ' InitializeData leaves at most one box enabled, so this chain picks that kind and
            ' stores its period as the active one for all rows matching Activo.
            If cbxFortnight.Enabled Then
                PeriodID = DirectCast(cbxFortnight.SelectedItem, ClsPeriodDates).ID
                ExecuteNonQuery("UPDATE twnom_configuracion SET id_periodo_quincenal=" & PeriodID & " WHERE Activo")
            ElseIf cbxMonth.Enabled Then
                PeriodID = DirectCast(cbxMonth.SelectedItem, ClsPeriodDates).ID
                ExecuteNonQuery("UPDATE twnom_configuracion SET id_periodo_mensual=" & PeriodID & " WHERE Activo")
            ElseIf cbxWeek.Enabled Then
                PeriodID = DirectCast(cbxWeek.SelectedItem, ClsPeriodDates).ID
                ExecuteNonQuery("UPDATE twnom_configuracion SET id_periodo_semanal=" & PeriodID & " WHERE Activo")
            End If

            'Antes de importar el archivo se asigna el salario del periodo a los empleados del archivo
            For Each PersonNumber As Integer In EmployeesNumbers
                ' Turns the employee number into the row id, then assigns that employee the salary
                ' for the chosen period.
                PersonID = CInt(ExecuteScalar("SELECT id FROM twnom_empleados WHERE numero=" & PersonNumber, -1))
                ClsPeriod.AssingSalary(PersonID, PeriodID)
            Next

            Cursor = Cursors.WaitCursor
            Dialog.AttachWebBrowser(Dialog.webMain)
            Dialog.webMain.Navigate(ClsPath.ImportPeriodMovementsSelectFile)
            ' Pumping messages lets the browser keep loading on the UI thread. Without DoEvents,
            ' ReadyState would not advance and this loop would never end.
            While Dialog.webMain.ReadyState <> WebBrowserReadyState.Complete
                My.Application.DoEvents()
            End While
            Dialog.IsPeriodMovementsImport = True
            Dialog.SelectedFileElementID = "SelectedFile"
            Dialog.SelectedFileInTempElementID = "SelectedFileInTemp"
            Dialog.SelectedFile = ClsPath.Temp & "\" & GetArgument(EArgument.File1)
            Dialog.tmrSelectedFileChange.Enabled = True
            ' Calls the timer handler directly, with no sender or args, so it runs once now
            ' instead of after the first interval.
            Dialog.tmrSelectedFileChange_Tick(Nothing, Nothing)
            ' Reads what the page element holds after that tick, then passes it to the import page
            ' in the query string.
            Dim SelectedFileInTempValue As String = Dialog.webMain.Document.GetElementById("SelectedFileInTemp").GetAttribute("value")
            Dialog.webMain.Navigate(ClsPath.ImportPeriodMovements & "?SelectedFileInTemp=" & SelectedFileInTempValue)
            While Dialog.webMain.ReadyState <> WebBrowserReadyState.Complete
                My.Application.DoEvents()
                ' Each pass of this second wait also sleeps one second, so the UI is pumped only
                ' once per second.
                System.Threading.Thread.Sleep(1000)
            End While
            System.Threading.Thread.Sleep(1000) 'WebBrowserReadyState.Complete se acciona un poco antes,
            Cursor = Cursors.Arrow              'esperamos un segundo para asegurarnos de que la descarga a terminado
            Dialog.ShowDialog("Importación de incidencias desde ZalleRex Reloj Checador", String.Empty, 0, 530, 472)
            MainForm.lvwLeftMenu.Items(5).Selected = True 'Ir al menú de incidencias
        End If
    End Sub

    Private Function ValidateData() As Boolean
        ' Only enabled boxes are checked, and empty text means that box has no selected period.
        Dim NoPeriodSelected As Boolean = (cbxFortnight.Enabled AndAlso cbxFortnight.Text = String.Empty) OrElse _
                                          (cbxMonth.Enabled AndAlso cbxMonth.Text = String.Empty) OrElse _
                                          (cbxWeek.Enabled AndAlso cbxWeek.Text = String.Empty)

        If NoPeriodSelected Then
            Alert("Debe seleccionar el periodo al que desea importar las incidencias.")
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub frmImporterPeriodMovements_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Puts the database file name in place of the %0 placeholder in the label's designer text.
        lblInfo.Text = lblInfo.Text.Replace("%0", ClsDatabase.FileName)
    End Sub
End Class
