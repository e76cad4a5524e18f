''' <summary>
''' Refreshes three labels with the current weekly, fortnightly and monthly periods from ClsPeriod,
''' plus the active configuration year, and reports whether any period label changed. It also finds
''' the latest period end date and compares it with the temporary key expiration date from
''' ClsDatabase to set frmMain's AllowPeriodsOnly flag. The two fields keep the dates from the
''' previous call, so the flag is only reassigned when either date changes.
''' </summary>
Public Class CtrlSelectedPeriod
    Dim mdtLastTempDateExp As Date
    Dim mdtLastPeriodDateSelection As Date

    Public Function UpdateData() As Boolean
        Dim dtPeriodStart As Date
        Dim dtPeriodEnd As Date
        Dim strWeek As String
        Dim strMonth As String
        Dim strFornight As String
        ' Starts at Nothing, the minimum Date, so the first available period end always replaces
        ' it; if no period is available it stays at Nothing.
        Dim dtLastPeriodDateSel As Date = Nothing
        Dim dtPeriodExp As Date

        ' Label texts are captured before the refresh so the return value can tell whether any
        ' period display changed.
        strFornight = Me.lblFortnight.Text
        strMonth = Me.lblMonth.Text
        strWeek = Me.lblWeek.Text

        'Semana nomina
        If ClsPeriod.GetCurrentWeek(dtPeriodStart, dtPeriodEnd) = True Then
            Me.lblWeek.ForeColor = Color.Black
            Me.lblWeek.Text = "Del " & dtPeriodStart.ToString("d MMMM yyyy") & vbNewLine & "al " & dtPeriodEnd.ToString("d MMMM yyyy")
            ' Keeps the latest end date among the three periods; a week ending 7 March and a month
            ' ending 31 March leave 31 March.
            If dtLastPeriodDateSel < dtPeriodEnd Then dtLastPeriodDateSel = dtPeriodEnd
        Else
            Me.lblWeek.ForeColor = Color.Gray
            Me.lblWeek.Text = "No hay periodo semanal seleccionado"
        End If

        'Quincena nomina
        If ClsPeriod.GetCurrentFortnight(dtPeriodStart, dtPeriodEnd) = True Then
            Me.lblFortnight.ForeColor = Color.Black
            Me.lblFortnight.Text = "Del " & dtPeriodStart.ToString("d MMMM yyyy") & vbNewLine & "al " & dtPeriodEnd.ToString("d MMMM yyyy")
            If dtLastPeriodDateSel < dtPeriodEnd Then dtLastPeriodDateSel = dtPeriodEnd
        Else
            Me.lblFortnight.ForeColor = Color.Gray
            Me.lblFortnight.Text = "No hay periodo quincenal seleccionado"
        End If

        'Mes nomina
        If ClsPeriod.GetCurrentMonth(dtPeriodStart, dtPeriodEnd) = True Then
            Me.lblMonth.ForeColor = Color.Black
            Me.lblMonth.Text = "Del " & dtPeriodStart.ToString("d MMMM yyyy") & vbNewLine & "al " & dtPeriodEnd.ToString("d MMMM yyyy")
            If dtLastPeriodDateSel < dtPeriodEnd Then dtLastPeriodDateSel = dtPeriodEnd
        Else
            Me.lblMonth.ForeColor = Color.Gray
            Me.lblMonth.Text = "No hay periodo mensual seleccionado"
        End If

        'mostrar periodo activo
        Me.lblSettings.Text = "Año activo: " & ClsPeriod.ActiveConfigYear()

        'fecha vencimiento 
        dtPeriodExp = ClsDatabase.GetTemporaryKeyExpirationDate()
        If dtPeriodExp <> mdtLastTempDateExp OrElse dtLastPeriodDateSel <> mdtLastPeriodDateSelection Then
            ' The restriction applies only when an expiration date exists and falls before the
            ' latest period end, with no registry license and neither a demo nor an academic
            ' database.
            If dtPeriodExp <> Nothing AndAlso dtPeriodExp < dtLastPeriodDateSel AndAlso Not (frmProductKey.IsThereValidLicenseInRegistry()) _
            AndAlso Not ClsDatabase.IsCurrentDatabaseADemo() AndAlso Not ClsDatabase.IsAcademic() Then
                CType(My.Application.OpenForms(GetType(frmMain).Name), frmMain).AllowPeriodsOnly = True
            Else
                CType(Me.ParentForm, frmMain).AllowPeriodsOnly = False
            End If
        End If
        ' Stored whether or not the flag was reassigned, so the next call compares against these
        ' values.
        mdtLastTempDateExp = dtPeriodExp
        mdtLastPeriodDateSelection = dtLastPeriodDateSel

        ' The year label is not part of this comparison.
        Return (strFornight <> Me.lblFortnight.Text OrElse strMonth <> Me.lblMonth.Text OrElse strWeek <> Me.lblWeek.Text)

    End Function

End Class
