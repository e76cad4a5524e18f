''' <summary>
''' Answers payroll-period questions from the active configuration row: which weekly, fortnightly
''' and monthly period IDs are current, their start and end dates, and whether each falls in the
''' active fiscal year. Employee calculation types map as 0 monthly, 1 fortnightly and 2 weekly,
''' both in the SQL filters and in GetCurrentSelectedPeriodIDForEmploye. ExtractDatesFromPeriods is
''' the shared step that turns a period row into two dates, and the GetCurrent* methods pair it with
''' the matching year check. The salary part writes the P001 perception for an employee and checks,
''' per period type, that every eligible active employee has one.
''' </summary>
Public Class ClsPeriod
    Public Enum EPeriodType
        None
        Week
        Fortnight
        Month
    End Enum

    ''' <summary>
    ''' The year checks read this on every call, so a change to the active configuration takes
    ''' effect at once.
    ''' </summary>
    Public Shared Function ActiveConfigYear() As Integer

        Return ClsDatabase.ExecuteScalar("SELECT ano_fiscal FROM twnom_configuracion WHERE activo", 0)

    End Function

    Public Shared Function ThereAreMonthPeriods() As Boolean

        ' A monthly period counts as current only when its start year (ano_ingreso) equals the
        ' active fiscal year. Its end year is not consulted.
        Dim IDMonthlyPeriod As Integer = ClsDatabase.ExecuteScalar("SELECT id_periodo_mensual FROM twnom_configuracion WHERE activo", 0)
        Dim YeartoCheck As Integer = ClsDatabase.ExecuteScalar("SELECT ano_ingreso FROM twnom_periodos WHERE id_periodo = " & IDMonthlyPeriod.ToString, -1)

        Return YeartoCheck = ActiveConfigYear()

    End Function

    Public Shared Function ThereAreWeekPeriods() As Boolean

        Dim IDWeeklyPeriod As Integer = ClsDatabase.ExecuteScalar("SELECT id_periodo_semanal FROM twnom_configuracion WHERE activo", 0)
        Dim StartWeekDate As Date
        Dim EndWeekDate As Date
        ExtractDatesFromPeriods(IDWeeklyPeriod, StartWeekDate, EndWeekDate)

        ' A week counts if either its start year or its end year matches, so a week that spans the
        ' turn of the year belongs to both years. When the dates could not be built, both are
        ' Date.MinValue, so year 1 is compared.
        Return StartWeekDate.Year = ActiveConfigYear() OrElse EndWeekDate.Year = ActiveConfigYear()

    End Function

    Public Shared Function ThereAreFortnightPeriods() As Boolean

        Dim IDFortnightlyPeriod As Integer = ClsDatabase.ExecuteScalar("SELECT id_periodo_quincenal FROM twnom_configuracion WHERE activo", 0)
        Dim YeartoCheck As Integer = ClsDatabase.ExecuteScalar("SELECT ano_ingreso FROM twnom_periodos WHERE id_periodo = " & IDFortnightlyPeriod.ToString, -1)

        Return YeartoCheck = ActiveConfigYear()

    End Function

    Public Shared Function ThereArePeriodsOfSomeKind() As Boolean

        ' Short-circuits in the order fortnight, week, month, so later checks and their queries
        ' run only when the earlier ones are false.
        Return ThereAreFortnightPeriods() OrElse ThereAreWeekPeriods() OrElse ThereAreMonthPeriods()

    End Function

    ''' <summary>
    ''' Reads the six day, month and year columns with one query each and builds the start (ingreso)
    ''' and end (baja) dates.
    ''' </summary>
    Public Shared Sub ExtractDatesFromPeriods(ByVal ID As Integer, ByRef OutStart As Date, ByRef OutEnd As Date)

        Dim D1 As Integer = ClsDatabase.ExecuteScalar("SELECT dia_ingreso FROM twnom_periodos WHERE id_periodo = " & ID.ToString, 0)
        Dim M1 As Integer = ClsDatabase.ExecuteScalar("SELECT mes_ingreso FROM twnom_periodos WHERE id_periodo = " & ID.ToString, 0)
        Dim Y1 As Integer = ClsDatabase.ExecuteScalar("SELECT ano_ingreso FROM twnom_periodos WHERE id_periodo = " & ID.ToString, 0)

        Dim D2 As Integer = ClsDatabase.ExecuteScalar("SELECT dia_baja FROM twnom_periodos WHERE id_periodo = " & ID.ToString, 0)
        Dim M2 As Integer = ClsDatabase.ExecuteScalar("SELECT mes_baja FROM twnom_periodos WHERE id_periodo = " & ID.ToString, 0)
        Dim Y2 As Integer = ClsDatabase.ExecuteScalar("SELECT ano_baja FROM twnom_periodos WHERE id_periodo = " & ID.ToString, 0)

        ' New Date throws for impossible parts, such as month 0 or 31 February. Both outputs are
        ' then reset to Nothing, which is Date.MinValue, so a caller never gets one valid date
        ' paired with one reset date.
        Try
            OutStart = New Date(Y1, M1, D1)
            OutEnd = New Date(Y2, M2, D2)
        Catch ex As Exception
            OutStart = Nothing
            OutEnd = Nothing
        End Try

    End Sub

    Public Shared Function GetCurrentWeekID() As Integer

        Return ClsDatabase.ExecuteScalar("SELECT id_periodo_semanal FROM twnom_configuracion WHERE activo", 0)

    End Function

    Public Shared Function GetCurrentFortnightID() As Integer

        Return ClsDatabase.ExecuteScalar("SELECT id_periodo_quincenal FROM twnom_configuracion WHERE activo", 0)

    End Function

    Public Shared Function GetCurrentMonthID() As Integer

        Return ClsDatabase.ExecuteScalar("SELECT id_periodo_mensual FROM twnom_configuracion WHERE activo", 0)

    End Function

    ''' <summary>
    ''' The output dates are filled even when the result is False, so callers must check the return
    ''' value before using them.
    ''' </summary>
    Public Shared Function GetCurrentWeek(ByRef OutStart As Date, ByRef OutEnd As Date) As Boolean

        ExtractDatesFromPeriods(GetCurrentWeekID(), OutStart, OutEnd)
        Return ThereAreWeekPeriods()

    End Function

    Public Shared Function GetCurrentFortnight(ByRef OutStart As Date, ByRef OutEnd As Date) As Boolean

        ExtractDatesFromPeriods(GetCurrentFortnightID(), OutStart, OutEnd)
        Return ThereAreFortnightPeriods()

    End Function

    Public Shared Function GetCurrentMonth(ByRef OutStart As Date, ByRef OutEnd As Date) As Boolean

        ExtractDatesFromPeriods(GetCurrentMonthID(), OutStart, OutEnd)
        Return ThereAreMonthPeriods()

    End Function

    ''' <summary>
    ''' The count is converted implicitly to Boolean: zero gives False and any other count gives
    ''' True. The same holds for the three methods below.
    ''' </summary>
    Public Shared Function ThereAreWeekActiveEmployees() As Boolean

        Return ClsDatabase.ExecuteScalar("SELECT COUNT(*) FROM twnom_empleados WHERE tipo_calculo = 2 AND activo", 0)

    End Function

    Public Shared Function ThereAreFortnightActiveEmployees() As Boolean

        Return ClsDatabase.ExecuteScalar("SELECT COUNT(*) FROM twnom_empleados WHERE tipo_calculo = 1 AND activo", 0)

    End Function

    Public Shared Function ThereAreMonthActiveEmployees() As Boolean

        Return ClsDatabase.ExecuteScalar("SELECT COUNT(*) FROM twnom_empleados WHERE tipo_calculo = 0 AND activo", 0)

    End Function

    Public Shared Function ThereAreActiveEmployeesOfSomeKind() As Boolean

        Return ClsDatabase.ExecuteScalar("SELECT COUNT(*) FROM twnom_empleados WHERE activo", 0)

    End Function

    ''' <summary>
    ''' Inserts or refreshes the P001 salary perception row for one employee and period, copying the
    ''' employee's base salary into cantidad.
    ''' </summary>
    Public Shared Sub AssingSalary(ByVal EmployeeID As Integer, ByVal PeriodID As Integer)

        Dim IDSalaryPerception As Integer = ClsDatabase.ExecuteScalar("SELECT id_percepcion FROM twnom_pyd WHERE clave='P001'", 0)
        ' The salary is later formatted with the invariant culture so the SQL literal always uses
        ' a dot. For example, 1500.75 stays 1500.75 rather than becoming 1500,75 under a
        ' comma-decimal locale.
        Dim Salary As Double = ClsDatabase.ExecuteScalar("SELECT sueldo_base FROM twnom_empleados WHERE id=" & EmployeeID.ToString, 0)

        ' An existing row for the same employee, period and key is updated rather than duplicated,
        ' so repeated calls keep a single row per employee and period.
        If ClsDatabase.ExecuteScalar("SELECT COUNT(*) FROM twnom_pyd_empleado WHERE id_empleado=" & EmployeeID.ToString & " AND id_periodo=" & PeriodID.ToString & " AND clave='P001'", -1) = 0 Then
            'Insert
            ClsDatabase.ExecuteNonQuery(String.Format("INSERT INTO twnom_pyd_empleado (id_percepcion,id_empresa,id_empleado,concepto,tipo,cantidad,gravable,habilitado,id_periodo,clave,clave_sat) VALUES ({0},1,{1},'Sueldo','P',{2},1,1,{3},'P001','001')", IDSalaryPerception, EmployeeID, Salary.ToString(Globalization.CultureInfo.InvariantCulture), PeriodID))
        Else
            'Update
            ClsDatabase.ExecuteNonQuery("UPDATE twnom_pyd_empleado SET cantidad=" & Salary.ToString(Globalization.CultureInfo.InvariantCulture) & " WHERE id_empleado=" & EmployeeID.ToString & " AND clave='P001' AND id_periodo=" & PeriodID.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the number of active employees of the given type who entered by the period
    ''' end equals the number of salary rows for that period whose employee passes the same tests.
    ''' </summary>
    Public Shared Function AllActiveEmployeesHaveAssignedSalary(ByVal PeriodType As EPeriodType) As Boolean

        Dim CountActives As Integer
        Dim TotalActives As Integer
        Dim EmployeesWithSalaryAssignedTable As DataTable
        Dim EmployeeFoundsInSalaryAssigned As DataRow()
        Dim CurrePeriodtID As Integer
        Dim CurrentPeriodTypeValue As Integer

        ' EPeriodType.None matches no branch, which leaves the period ID at 0 and the type value
        ' at 0.
        If PeriodType = EPeriodType.Fortnight Then
            CurrePeriodtID = GetCurrentFortnightID()
            CurrentPeriodTypeValue = 1
        ElseIf PeriodType = EPeriodType.Month Then
            CurrePeriodtID = GetCurrentMonthID()
            CurrentPeriodTypeValue = 0
        ElseIf PeriodType = EPeriodType.Week Then
            CurrePeriodtID = GetCurrentWeekID()
            CurrentPeriodTypeValue = 2
        End If

        Dim StartDate As Date
        Dim EndDate As Date
        ExtractDatesFromPeriods(CurrePeriodtID, StartDate, EndDate)
        Dim StartDateStr As String = StartDate.ToString("yyyyMMdd")
        Dim EndDateStr As String = EndDate.ToString("yyyyMMdd")

        Dim EmployeeFoundsEmployeeTable As DataTable = ClsDatabase.GetDataTable("SELECT * FROM twnom_empleados")
        Dim EmployeeEntryDate As Date

        ' Counts active employees of this calculation type whose entry date, built from three
        ' columns, is not after the period end written as yyyyMMdd text.
        TotalActives = ClsDatabase.ExecuteScalar("SELECT COUNT(*) FROM twnom_empleados WHERE tipo_calculo = " & CurrentPeriodTypeValue & " AND activo AND DATECAT(ano_ingreso,mes_entrada,dia_ingreso) <= '" & EndDateStr & "'", 99999)
        EmployeesWithSalaryAssignedTable = ClsDatabase.GetDataTable("SELECT id_empleado FROM twnom_pyd_empleado WHERE id_periodo=" & CurrePeriodtID.ToString & " AND cantidad AND clave='P001'")

        ' Each salary row is matched against the full employee table, which is loaded once above,
        ' instead of querying the database per row.
        For Each R As DataRow In EmployeesWithSalaryAssignedTable.Rows

            EmployeeFoundsInSalaryAssigned = EmployeeFoundsEmployeeTable.Select("id=" & R.Item("id_empleado").ToString)
            If EmployeeFoundsInSalaryAssigned Is Nothing OrElse EmployeeFoundsInSalaryAssigned.Length = 0 Then
                ' A salary row whose employee no longer exists gets a far-future entry date, so it
                ' fails the period-end test and is not counted.
                EmployeeEntryDate = DateSerial(2100, 1, 1)
            Else
                With EmployeeFoundsInSalaryAssigned(0)
                    EmployeeEntryDate = DateSerial(.Item("ano_ingreso"), .Item("mes_entrada"), .Item("dia_ingreso"))
                End With
            End If

            If EmployeeEntryDate <= EndDate Then
                'Here is an entry from our analyzed employee, but we still need to know if is it active
                If EmployeeFoundsInSalaryAssigned Is Nothing OrElse EmployeeFoundsInSalaryAssigned.Length = 0 Then
                Else
                    ' A row adds to the count only when its employee still has this calculation
                    ' type and is active. Each row adds one, so the tally is per salary row, not
                    ' per distinct employee.
                    If EmployeeFoundsInSalaryAssigned(0).Item("tipo_calculo") = CurrentPeriodTypeValue AndAlso EmployeeFoundsInSalaryAssigned(0).Item("activo") Then
                        CountActives += 1
                    End If
                End If
            End If
        Next

        ' For example, 4 eligible employees with 4 qualifying rows gives True, and 3 rows gives
        ' False. With no eligible employees and no rows, 0 = 0 also gives True.
        Return TotalActives = CountActives

    End Function

    Public Shared Function AllFortnightActiveEmployeesHaveAssingnedSalary() As Boolean

        Return AllActiveEmployeesHaveAssignedSalary(EPeriodType.Fortnight)

    End Function

    Public Shared Function AllMonthActiveEmployeesHaveAssingnedSalary() As Boolean

        Return AllActiveEmployeesHaveAssignedSalary(EPeriodType.Month)

    End Function

    Public Shared Function AllWeekActiveEmployeesHaveAssingnedSalary() As Boolean

        Return AllActiveEmployeesHaveAssignedSalary(EPeriodType.Week)

    End Function

    Public Shared Function ActiveEmployeesOfSomeKindHaveAssignedSalary() As Boolean

        ' True as soon as any one period type that has active employees is fully covered.
        Return (ThereAreFortnightActiveEmployees() AndAlso AllFortnightActiveEmployeesHaveAssingnedSalary()) OrElse (ThereAreMonthActiveEmployees() AndAlso AllMonthActiveEmployeesHaveAssingnedSalary()) OrElse (ThereAreWeekActiveEmployees() AndAlso AllWeekActiveEmployeesHaveAssingnedSalary())

    End Function

    ''' <summary>
    ''' Maps the employee's calculation type to the matching current period ID from the active
    ''' configuration. Any type value other than 0, 1 or 2 returns 0.
    ''' </summary>
    Public Shared Function GetCurrentSelectedPeriodIDForEmploye(ByVal IDEmployee As Integer) As Integer

        Dim TipoCalc As Integer = ClsDatabase.ExecuteScalar("SELECT tipo_calculo FROM twnom_empleados WHERE id=" & IDEmployee.ToString, 0)
        Select Case TipoCalc
            Case 0
                'Monthly mode is selected
                Return ClsDatabase.ExecuteScalar("SELECT id_periodo_mensual FROM twnom_configuracion WHERE activo", 0)
            Case 1
                'Fortnightly mode is selected
                Return ClsDatabase.ExecuteScalar("SELECT id_periodo_quincenal FROM twnom_configuracion WHERE activo", 0)
            Case 2
                'Weekly mode is selected
                Return ClsDatabase.ExecuteScalar("SELECT id_periodo_semanal FROM twnom_configuracion WHERE activo", 0)
        End Select
        Return 0

    End Function

End Class
