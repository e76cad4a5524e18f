''' <summary>
''' Child window with a web browser for choosing, creating and editing payroll periods. Load wires
''' two toolbar buttons to New_Click and Edit_Click and shows the period-type toolstrip. Checking
''' week, fortnight or month raises a selection event whose handler navigates the browser to that
''' type's ClsPath selection page, or to the not-found page when none is selected. Each completed
''' page load refreshes the main form's selected-period control. Creating and editing both first ask
''' frmPeriodType for a period type, then open a frmModalWeb dialog on the matching ClsPath page,
''' and finally call UpdatePeriodTypeButtonsEnabled.
''' </summary>
Public Class frmPeriods
    Inherits ObbeVo.frmChildWithWebBrowser

    Private Sub frmCompanies_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddButton("&Crear periodos", "Crear los periodos de pago del ejercicio fiscal actual", Img32("New"), New ClickHandler(AddressOf New_Click))
        AddButton("&Editar periodos", "Editar los periodos de pago del ejercicio fiscal actual", Img32("Edit"), New ClickHandler(AddressOf Edit_Click))

        QuickInfo = "Seleccione, cree o edite los periodos de pago. Un periodo de pago es el intervalo de fechas que comprende una nómina. Para poder elaborar y calcular la nómina es necesario primero seleccionar el periodo de pago con el que se desea trabajar en esta ventana."

        tsbWeek.Text = "Seleccionar periodo &semanal" : tsbWeek.ToolTipText = "Seleccionar el periodo de pago de trabajo semanal"
        tsbFortnight.Text = "Seleccionar periodo &quincenal" : tsbFortnight.ToolTipText = "Seleccionar el periodo de pago de trabajo quincenal"
        tsbMonth.Text = "Seleccionar periodo &mensual" : tsbMonth.ToolTipText = "Seleccionar el periodo de pago de trabajo mensual"
        tlsPeriodType.Visible = True

        ' The second right-toolbar item is enabled only when ClsPeriod reports that at least one
        ' kind of period exists, and this is evaluated only when the form loads.
        tlsRightButtons.Items(1).Enabled = ClsPeriod.ThereArePeriodsOfSomeKind
    End Sub

    Private Sub webmain_documentcomplete() Handles Me.DocumentCompleted
        ' Runs after each page the browser finishes loading, including the pages reached through
        ' the selection handlers below.
        MainForm.CtrSelectedPeriod.UpdateData()
    End Sub

    ''' <summary>
    ''' The type chosen in frmPeriodType decides which create page the modal dialog shows, and the
    ''' toolstrip is refreshed only when a type was chosen and the dialog returned OK.
    ''' </summary>
    Private Sub New_Click()
        Dim eTipoPeriodo As ClsPeriod.EPeriodType
        ' The modal dialog is created before the type is known and is disposed after the Select,
        ' whether or not it was shown.
        Dim frmWeb As frmModalWeb = New frmModalWeb
        Dim bolCancel As Boolean
        'Obtiene el tipo de periodo a crear
        Using frmPeriodType As frmPeriodType = New frmPeriodType
            If tsbFortnight.Checked Then
                eTipoPeriodo = frmPeriodType.GetCreatePeriodType("Seleccione el tipo de periodo de pago a crear:")
            ElseIf tsbMonth.Checked Then
                eTipoPeriodo = frmPeriodType.GetCreatePeriodType("Seleccione el tipo de periodo de pago a crear:")
            ElseIf tsbWeek.Checked Then
                eTipoPeriodo = frmPeriodType.GetCreatePeriodType("Seleccione el tipo de periodo de pago a crear:")
            Else
                eTipoPeriodo = frmPeriodType.GetCreatePeriodType("Seleccione el tipo de periodo de pago a crear:")
            End If
        End Using

        ' With no Case Else, any other picked value opens no dialog and bolCancel stays False.
        Select Case eTipoPeriodo
            Case ClsPeriod.EPeriodType.Week
                ' bolCancel is True when the dialog closes with anything but OK.
                bolCancel = frmWeb.ShowDialog("Crear periodo de pago semanal", ClsPath.PeriodCreateWeek, 2, 524, 468) <> Windows.Forms.DialogResult.OK
            Case ClsPeriod.EPeriodType.Fortnight
                bolCancel = frmWeb.ShowDialog("Crear periodo de pago quincenal", ClsPath.PeriodCreateFortnight, 2, 535, 298) <> Windows.Forms.DialogResult.OK
            Case ClsPeriod.EPeriodType.Month
                bolCancel = frmWeb.ShowDialog("Crear periodo de pago mensual", ClsPath.PeriodCreateMonth, 2, 530, 208) <> Windows.Forms.DialogResult.OK
        End Select
        frmWeb.Dispose()
        'Si se eligió un tipo de periodo y el resultado fue sin error, actualiza la interfaz
        If eTipoPeriodo <> ClsPeriod.EPeriodType.None AndAlso Not bolCancel Then UpdatePeriodTypeButtonsEnabled()
    End Sub

    ''' <summary>
    ''' Refuses with an alert when no period of any kind exists. Otherwise it passes the currently
    ''' checked toolstrip type to GetEditPeriodType, or calls it without one when none is checked.
    ''' </summary>
    Private Sub Edit_Click()
        Dim eTipoPeriodo As ClsPeriod.EPeriodType
        Dim frmWeb As frmModalWeb = New frmModalWeb
        Dim bolCancel As Boolean
        'Obtiene el tipo de periodo a editar
        If Not ClsPeriod.ThereArePeriodsOfSomeKind Then
            Alert("Es necesario crear al menos un tipo de periodo de pago para poder editarlo.") : Exit Sub
        End If
        Using frmPeriodType As frmPeriodType = New frmPeriodType
            If tsbFortnight.Checked Then
                eTipoPeriodo = frmPeriodType.GetEditPeriodType("Seleccione el tipo de periodo de pago a editar:", ClsPeriod.EPeriodType.Fortnight)
            ElseIf tsbMonth.Checked Then
                eTipoPeriodo = frmPeriodType.GetEditPeriodType("Seleccione el tipo de periodo de pago a editar:", ClsPeriod.EPeriodType.Month)
            ElseIf tsbWeek.Checked Then
                eTipoPeriodo = frmPeriodType.GetEditPeriodType("Seleccione el tipo de periodo de pago a editar:", ClsPeriod.EPeriodType.Week)
            Else
                eTipoPeriodo = frmPeriodType.GetEditPeriodType("Seleccione el tipo de periodo de pago a editar:")
            End If
        End Using

        ' Unlike New_Click, the dialog result does not gate the refresh below: any chosen type
        ' other than None triggers UpdatePeriodTypeButtonsEnabled, even after a cancelled dialog.
        Select Case eTipoPeriodo
            Case ClsPeriod.EPeriodType.Week
                bolCancel = frmWeb.ShowDialog("Editar periodo de pago semanal", ClsPath.PeriodEditWeek, 2, 500, 497) <> Windows.Forms.DialogResult.OK
            Case ClsPeriod.EPeriodType.Fortnight
                bolCancel = frmWeb.ShowDialog("Editar periodo de pago quincenal", ClsPath.PeriodEditFortnight, 2, 500, 497) <> Windows.Forms.DialogResult.OK
            Case ClsPeriod.EPeriodType.Month
                bolCancel = frmWeb.ShowDialog("Editar periodo de pago mensual", ClsPath.PeriodEditMonth, 2, 500, 444) <> Windows.Forms.DialogResult.OK
        End Select
        frmWeb.Dispose()
        'Si se eligió un tipo de periodo, actualiza la interfaz
        If eTipoPeriodo <> ClsPeriod.EPeriodType.None Then UpdatePeriodTypeButtonsEnabled()
    End Sub

    Private Sub frmPeriods_SelectedFortnight() Handles Me.SelectedFortnight
        webMain.Navigate(ClsPath.PeriodSelectFornight)
    End Sub

    Private Sub frmPeriods_SelectedMonth() Handles Me.SelectedMonth
        webMain.Navigate(ClsPath.PeriodSelectMonth)
    End Sub

    ''' <summary>
    ''' With no period type selected, the browser shows the periods-not-found page instead of a
    ''' selection page.
    ''' </summary>
    Private Sub frmPeriods_SelectedNone() Handles Me.SelectedNone
        webMain.Navigate(ClsPath.PeriodsNotFound)
    End Sub

    Private Sub frmPeriods_SelectedWeek() Handles Me.SelectedWeek
        webMain.Navigate(ClsPath.PeriodSelectWeek)
    End Sub

End Class
