''' <summary>
''' Selector del tipo de periodo de pago (semanal, quincenal o mensual).
''' </summary>
Public Class frmPeriodType

    ''' <summary>
    ''' Pide el tipo de periodo a crear; se ofrecen los tres tipos.
    ''' </summary>
    ''' <returns>El tipo elegido, o None si se canceló.</returns>
    Public Function GetCreatePeriodType(ByVal Prompt As String) As ClsPeriod.EPeriodType
        Return GetPeriodType(Prompt, ClsPeriod.EPeriodType.None, True, True, True)
    End Function

    ''' <summary>
    ''' Pide un tipo de periodo ya creado; sólo se ofrecen los tipos que tienen periodos.
    ''' </summary>
    ''' <param name="Selected">Tipo elegido de inicio, si está disponible.</param>
    ''' <returns>El tipo elegido, o None si se canceló.</returns>
    Public Function GetEditPeriodType(ByVal Prompt As String, Optional ByVal Selected As ClsPeriod.EPeriodType = ClsPeriod.EPeriodType.None) As ClsPeriod.EPeriodType
        Return GetPeriodType(Prompt, Selected, ClsPeriod.ThereAreWeekPeriods, ClsPeriod.ThereAreFortnightPeriods, ClsPeriod.ThereAreMonthPeriods)
    End Function

    Private Function GetPeriodType(ByVal Prompt As String, ByVal Selected As ClsPeriod.EPeriodType, ByVal Week As Boolean, ByVal Fortnight As Boolean, ByVal Month As Boolean) As ClsPeriod.EPeriodType
        lblNotice.Text = Prompt
        radWeek.Enabled = Week
        radFortnight.Enabled = Fortnight
        radMonth.Enabled = Month

        radWeek.Checked = Week AndAlso Selected = ClsPeriod.EPeriodType.Week
        radFortnight.Checked = Fortnight AndAlso Selected = ClsPeriod.EPeriodType.Fortnight
        radMonth.Checked = Month AndAlso Selected = ClsPeriod.EPeriodType.Month
        If Not (radWeek.Checked OrElse radFortnight.Checked OrElse radMonth.Checked) Then
            If Fortnight Then
                radFortnight.Checked = True
            ElseIf Week Then
                radWeek.Checked = True
            ElseIf Month Then
                radMonth.Checked = True
            End If
        End If
        btnOK.Enabled = Week OrElse Fortnight OrElse Month

        If ShowDialog() <> DialogResult.OK Then Return ClsPeriod.EPeriodType.None
        If radWeek.Checked Then Return ClsPeriod.EPeriodType.Week
        If radFortnight.Checked Then Return ClsPeriod.EPeriodType.Fortnight
        If radMonth.Checked Then Return ClsPeriod.EPeriodType.Month
        Return ClsPeriod.EPeriodType.None
    End Function

End Class
