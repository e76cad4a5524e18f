''' <summary>
''' Child window with a web browser that shows payroll reports, either for the currently selected
''' pay period or across several periods. Two right-toolbar buttons act as a pair, and the checked
''' one picks the report kind. The week, fortnight or month toolstrip button picks the payroll type.
''' ChangedPeriod combines the two and navigates to the matching ClsPath report page whenever the
''' type changes. When no period type is selected, the browser instead shows a page explaining what
''' is missing, and the right toolbar is disabled.
''' </summary>
Public Class frmReports
    Inherits ObbeVo.frmChildWithWebBrowser

    Private Sub frmReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddButton("Nómina &actual", "Generar el reporte de nómina del periodo de pago seleccionado actualmente", Img32("CurrentReport"), New ClickHandler(AddressOf PayrollByPeriods_Click))
        AddButton("Reporte anual", "Generar el reporte de nómina de varios periodos de pago", Img32("HistoryReport"), New ClickHandler(AddressOf PayrollByYear_Click))

        tsbWeek.Text = "Empleados de nómina &semanal" : tsbWeek.ToolTipText = "Ver reporte de empleados de nómina semanal"
        tsbFortnight.Text = "Empleados de nómina &quincenal" : tsbFortnight.ToolTipText = "Ver reporte de empleados de nómina quincenal"
        tsbMonth.Text = "Empleados de nómina &mensual" : tsbMonth.ToolTipText = "Ver reporte de empleados de nómina mensual"

        QuickInfo = "Genere reportes de nómina del periodo de pago actual así como de periodos pasados; a través de esta ventana se puede obtener por elemplo, el reporte anual para el pago de impuestos."

        tlsPeriodType.Visible = True
        ' Checking the first button before ChangedPeriod runs makes the initial page the
        ' current-period report.
        CType(tlsRightButtons.Items(0), ToolStripButton).Checked = True

        ChangedPeriod()

        PeriodButtonEnabledsRequireAssignedSalary = True
        PeriodButtonEnabledsRequireEmployees = True

        ' Both report buttons stay disabled unless at least one kind of period exists, and this
        ' check runs only at load.
        tlsRightButtons.Items(0).Enabled = ClsPeriod.ThereArePeriodsOfSomeKind
        tlsRightButtons.Items(1).Enabled = ClsPeriod.ThereArePeriodsOfSomeKind
    End Sub

    Private Sub PayrollByPeriods_Click()
        NavigateToPayrollByPeriods()

        ' The clicked button is checked and the second is set to the opposite of the first, so
        ' exactly one of them is checked; ChangedPeriod reads the first to pick the report.
        CType(tlsRightButtons.Items(0), ToolStripButton).Checked = True
        CType(tlsRightButtons.Items(1), ToolStripButton).Checked = Not CType(tlsRightButtons.Items(0), ToolStripButton).Checked
    End Sub

    Private Sub PayrollByYear_Click()
        NavigatePayrollByYear()

        CType(tlsRightButtons.Items(1), ToolStripButton).Checked = True
        CType(tlsRightButtons.Items(0), ToolStripButton).Checked = Not CType(tlsRightButtons.Items(1), ToolStripButton).Checked
    End Sub

    ''' <summary>
    ''' If none of the three type buttons is checked, no navigation happens and the browser keeps
    ''' its current page.
    ''' </summary>
    Private Sub NavigateToPayrollByPeriods()
        If tsbFortnight.Checked Then
            webMain.Navigate(ClsPath.ReportsByPeriodFortnight)
        ElseIf tsbMonth.Checked Then
            webMain.Navigate(ClsPath.ReportsByPeriodMonth)
        ElseIf tsbWeek.Checked Then
            webMain.Navigate(ClsPath.ReportsByPeriodWeek)
        End If
    End Sub

    Private Sub NavigatePayrollByYear()
        If tsbFortnight.Checked Then
            webMain.Navigate(ClsPath.ReportsByYearFortnight)
        ElseIf tsbMonth.Checked Then
            webMain.Navigate(ClsPath.ReportsByYearMonth)
        ElseIf tsbWeek.Checked Then
            webMain.Navigate(ClsPath.ReportsByYearWeek)
        End If
    End Sub

    ''' <summary>
    ''' Handles all three type-selection events and is also called from Load. Any exception while
    ''' reading the toolbar or navigating is swallowed, which leaves the previous page shown.
    ''' </summary>
    Private Sub ChangedPeriod() Handles Me.SelectedWeek, Me.SelectedMonth, Me.SelectedFortnight
        Try
            If CType(tlsRightButtons.Items(0), ToolStripButton).Checked Then
                NavigateToPayrollByPeriods()
            Else
                NavigatePayrollByYear()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the first unmet requirement in order: no periods, then no active employees, then no
    ''' assigned salary. When all three hold, it still shows the employees-not-found page.
    ''' </summary>
    Private Sub frmPeriods_SelectedNone() Handles Me.SelectedNone
        If Not ClsPeriod.ThereArePeriodsOfSomeKind Then
            webMain.Navigate(ClsPath.PeriodsNotFound)
        ElseIf Not ClsPeriod.ThereAreActiveEmployeesOfSomeKind Then
            webMain.Navigate(ClsPath.EmployeesNotFound)
        ElseIf Not ClsPeriod.ActiveEmployeesOfSomeKindHaveAssignedSalary Then
            webMain.Navigate(ClsPath.NoAssignedSalary)
        Else
            webMain.Navigate(ClsPath.EmployeesNotFound)
        End If
        Try
            CType(tlsRightButtons.Items(0), ToolStripButton).Checked = False
        Catch ex As Exception
        End Try
        ' Because the first button was unchecked above, a later type selection takes the by-year
        ' branch of ChangedPeriod until that button is checked again.
        tlsRightButtons.Enabled = False
    End Sub
End Class
