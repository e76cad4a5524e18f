''' <summary>
''' Lists and maintains the ISR, subsidy and vacation tables and the yearly settings in a modal
''' window built on the shared list-view child form. A public Show method records the kind of table
''' in TableType. It also sets the title, toolbars and SQL in UpdateSource, then opens the window
''' through ShowModal. TableType must be set first, because the Load handler and every button
''' handler branch on it. For ISR and subsidy, the checked pay-period button picks both the list
''' query and the create or edit page. Creating and editing run in a modal web dialog, while
''' deleting and activating run SQL directly, and each path ends with UpdateList.
''' </summary>
Public Class frmTables
    Inherits ObbeVo.frmChildWithListView

    ''' <summary>
    ''' The family of tables the window shows; every click handler below branches on it.
    ''' </summary>
    Private Enum ETableType
        ISR = 1
        Subsidy = 2
        Vacations = 3
        AnnualSettings = 4
    End Enum

    ''' <summary>
    ''' Set by ShowISR, ShowSubsidy, ShowVacations or ShowSettings before ShowModal, since Load
    ''' reads it while the dialog opens.
    ''' </summary>
    Private TableType As ETableType
    ''' <summary>
    ''' When True, Load lets the base form decide which period buttons are enabled. No Show method
    ''' here sets it True, so Load always enables all three and clicks the second.
    ''' </summary>
    Private NeedsPeriodsCreated As Boolean

    ''' <summary>
    ''' Dispatches on the menu item's Name, matched against the main form's menu items; a name
    ''' matching none of the four opens nothing. Each branch returns only after the window closes.
    ''' </summary>
    Public Sub ShowForm(ByVal MenuButton As ToolStripMenuItem)
        Dim frmModal As New frmModalWeb
        Select Case MenuButton.Name
            Case ModCommon.MainForm.mnuTableISR.Name
                ShowISR()
            Case ModCommon.MainForm.mnuTableSubsidy.Name
                ShowSubsidy()
            Case ModCommon.MainForm.mnuTableVacations.Name
                ShowVacations()
            Case ModCommon.MainForm.mnuSettings.Name
                ShowSettings()
        End Select
        frmModal.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the web form with the given title, page and size, and reloads the list only when it
    ''' returns OK, so a cancelled dialog leaves the list unchanged. The four element IDs are set on
    ''' the form before it is shown.
    ''' </summary>
    Private Sub ShowWebDialog(ByVal Title As String, ByVal URL As String, ByVal BackCountsIfError As Integer, ByVal Width As Integer, ByVal Height As Integer)
        Using frmModal As New frmModalWeb
            frmModal.SelectedFileElementID = "SelectedFile"
            frmModal.SelectedFileInTempElementID = "SelectedFileInTemp"
            frmModal.SelectedFileElementID2 = "SelectedFile2"
            frmModal.SelectedFileInTempElementID2 = "SelectedFileInTemp2"
            If frmModal.ShowDialog(Title, URL, BackCountsIfError, Width, Height) = Windows.Forms.DialogResult.OK Then
                UpdateList()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Picks the create page from TableType and, for ISR and subsidy, from the checked period
    ''' button, tested as fortnight, month, then week. If none is checked, nothing opens. Sizes are
    ''' fixed per kind, e.g. 512 by 456 for every ISR page.
    ''' </summary>
    Private Sub New_Click()
        Select Case TableType
            Case ETableType.ISR
                If tsbFortnight.Checked = True Then
                    ShowWebDialog("Crear tabla de ISR quincenal", ClsPath.TableISRNewFortnight, 2, 512, 456)
                ElseIf tsbMonth.Checked = True Then
                    ShowWebDialog("Crear tabla de ISR mensual", ClsPath.TableISRNewMonth, 2, 512, 456)
                ElseIf tsbWeek.Checked = True Then
                    ShowWebDialog("Crear tabla de ISR semanal", ClsPath.TableISRNewWeek, 2, 512, 456)
                End If
            Case ETableType.Subsidy
                If tsbFortnight.Checked = True Then
                    ShowWebDialog("Crear tabla de subsidio quincenal", ClsPath.TableSubsidyNewFortnight, 2, 426, 460)
                ElseIf tsbMonth.Checked = True Then
                    ShowWebDialog("Crear tabla de subsidio mensual", ClsPath.TableSubsidyNewMonth, 2, 426, 460)
                ElseIf tsbWeek.Checked = True Then
                    ShowWebDialog("Crear tabla de subsidio semanal", ClsPath.TableSubsidyNewWeek, 2, 426, 460)
                End If
            Case ETableType.Vacations
                ShowWebDialog("Crear tabla de vacaciones", ClsPath.TableVacationsNew, 2, 519, 582)
            Case ETableType.AnnualSettings
                ShowWebDialog("Crear configuración anual", ClsPath.AnnualSettingsNew, 2, 490, 652)
        End Select
    End Sub

    ''' <summary>
    ''' Appends the selected row's Tag to the edit page as a query value: id_tabla for period and
    ''' vacation tables, id for yearly settings. SelectedItem is read without a check, so a row must
    ''' be selected.
    ''' </summary>
    Private Sub Edit_Click()
        Select Case TableType
            Case ETableType.ISR
                If tsbFortnight.Checked = True Then
                    ShowWebDialog("Editar tabla de ISR quincenal", ClsPath.TableISREditFortnight & "?id_tabla=" & SelectedItem.Tag.ToString, 2, 512, 456)
                ElseIf tsbMonth.Checked = True Then
                    ShowWebDialog("Editar tabla de ISR mensual", ClsPath.TableISREditMonth & "?id_tabla=" & SelectedItem.Tag.ToString, 2, 512, 456)
                ElseIf tsbWeek.Checked = True Then
                    ShowWebDialog("Editar tabla de ISR semanal", ClsPath.TableISREditWeek & "?id_tabla=" & SelectedItem.Tag.ToString, 2, 512, 456)
                End If
            Case ETableType.Subsidy
                If tsbFortnight.Checked = True Then
                    ShowWebDialog("Editar tabla de subsidio quincenal", ClsPath.TableSubsidyEditFortnight & "?id_tabla=" & SelectedItem.Tag.ToString, 2, 426, 460)
                ElseIf tsbMonth.Checked = True Then
                    ShowWebDialog("Editar tabla de subsidio mensual", ClsPath.TableSubsidyEditMonth & "?id_tabla=" & SelectedItem.Tag.ToString, 2, 426, 460)
                ElseIf tsbWeek.Checked = True Then
                    ShowWebDialog("Editar tabla de subsidio semanal", ClsPath.TableSubsidyEditWeek & "?id_tabla=" & SelectedItem.Tag.ToString, 2, 426, 460)
                End If
            Case ETableType.Vacations
                ShowWebDialog("Editar tabla de vacaciones", ClsPath.TableVacationsEdit & "?id_tabla=" & SelectedItem.Tag.ToString, 2, 519, 582)
            Case ETableType.AnnualSettings
                ShowWebDialog("Editar configuración anual", ClsPath.AnnualSettingsEdit & "?id=" & SelectedItem.Tag.ToString, 2, 490, 652)
        End Select
    End Sub

    ''' <summary>
    ''' Loads the page in the webSource browser and calls WaitForWeb before UpdateList, so the list
    ''' is read only after that wait returns.
    ''' </summary>
    Private Sub NavigateWaitAndUpdate(ByVal URL As String)
        webSource.Navigate(URL)
        WaitForWeb()
        UpdateList()
    End Sub

    ''' <summary>
    ''' For period and vacation tables, it asks for confirmation quoting the first selected row's
    ''' text. It then deletes every row whose id_tabla equals the selected Tag, in the table chosen
    ''' by kind and period, so all rows of one table go together.
    ''' </summary>
    Private Sub Delete_Click()
        If TableType <> ETableType.AnnualSettings Then
            If ModCommon.YesNo("¿Confirma que desea borrar la tabla " & lvwMain.SelectedItems(0).Text & "?", True) = Windows.Forms.DialogResult.Yes Then
                Select Case TableType
                    Case ETableType.ISR
                        If tsbFortnight.Checked = True Then
                            ClsDatabase.ExecuteNonQuery("DELETE FROM twnom_tabla_quincenal_113 WHERE id_tabla='" & SelectedItem.Tag.ToString & "'")
                            UpdateList()
                        ElseIf tsbMonth.Checked = True Then
                            ClsDatabase.ExecuteNonQuery("DELETE FROM twnom_tabla_mensual_113 WHERE id_tabla='" & SelectedItem.Tag.ToString & "'")
                            UpdateList()
                        ElseIf tsbWeek.Checked = True Then
                            ClsDatabase.ExecuteNonQuery("DELETE FROM twnom_tabla_semanal_113 WHERE id_tabla='" & SelectedItem.Tag.ToString & "'")
                            UpdateList()
                        End If
                    Case ETableType.Subsidy
                        If tsbFortnight.Checked = True Then
                            ClsDatabase.ExecuteNonQuery("DELETE FROM twnom_subsidio_empleado_quincenal_114 WHERE id_tabla='" & SelectedItem.Tag.ToString & "'")
                            UpdateList()
                        ElseIf tsbMonth.Checked = True Then
                            ClsDatabase.ExecuteNonQuery("DELETE FROM twnom_subsidio_empleado_114 WHERE id_tabla='" & SelectedItem.Tag.ToString & "'")
                            UpdateList()
                        ElseIf tsbWeek.Checked = True Then
                            ClsDatabase.ExecuteNonQuery("DELETE FROM twnom_subsidio_empleado_semanal_114 WHERE id_tabla='" & SelectedItem.Tag.ToString & "'")
                            UpdateList()
                        End If
                    Case ETableType.Vacations
                        ClsDatabase.ExecuteNonQuery("DELETE FROM twnom_vacaciones WHERE id_tabla='" & SelectedItem.Tag.ToString & "'")
                        UpdateList()
                End Select
            End If
        ElseIf TableType = ETableType.AnnualSettings Then
            ' The active yearly setting cannot be deleted; its activo flag is read first and, if
            ' true, only an alert is shown.
            If CBool(ClsDatabase.ExecuteScalar("SELECT activo FROM twnom_configuracion WHERE id=" & SelectedItem.Tag.ToString, False)) Then
                ModCommon.Alert("No se puede borrar la configuración anual activa.")
            Else
                ' The confirmation quotes the row's SubItems(1) text as the year.
                If ModCommon.YesNo("¿Confirma que desea borrar la configuración anual para el año " & SelectedItem.SubItems(1).Text & "?", True) = Windows.Forms.DialogResult.Yes Then
                    ClsDatabase.ExecuteNonQuery("DELETE FROM twnom_configuracion WHERE id='" & SelectedItem.Tag.ToString & "'")
                    UpdateList()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds New, Edit and Delete in that order. DisableDeleteIfDefaultSelected reaches Delete as
    ''' tlsRightButtons.Items(2), so inserting a button before or between these shifts that index.
    ''' </summary>
    Private Sub CreateRightButtons()
        AddButton("&Nueva tabla", "Crear una tabla nueva", ModCommon.Img32("New"), AddressOf New_Click, False)
        AddButton("&Editar tabla", "Editar la tabla seleccionada", ModCommon.Img32("Edit"), AddressOf Edit_Click, True, True)
        AddButton("&Borrar tabla", "Borrar la tabla seleccionada", ModCommon.Img32("Delete"), AddressOf Delete_Click, True)
    End Sub

    ''' <summary>
    ''' Sets captions and tooltips for the three period buttons; each ampersand marks the following
    ''' letter as the Alt access key (q, m, s).
    ''' </summary>
    Private Sub NameTopButtons()
        With tsbFortnight
            .Text = "Tipo de pago &quincenal"
            .ToolTipText = "Ver tablas para tipo de pago quincenal"
        End With

        With tsbMonth
            .Text = "Tipo de pago &mensual"
            .ToolTipText = "Ver tablas para tipo de pago mensual"
        End With

        With tsbWeek
            .Text = "Tipo de pago &semanal"
            .ToolTipText = "Ver tablas para tipo de pago semanal"
        End With
    End Sub

    ''' <summary>
    ''' Shows ISR tables with the period toolbar visible. No query is set here; UpdateSource comes
    ''' from the Selected period handlers below once a period button is chosen.
    ''' </summary>
    Public Sub ShowISR()
        Me.Text = "Tablas de ISR"
        TableType = ETableType.ISR

        tlsPeriodType.Visible = True
        NameTopButtons()
        CreateRightButtons()

        NeedsPeriodsCreated = False
        ShowModal()
    End Sub


    ''' <summary>
    ''' Same setup as ShowISR, with the subsidy tables chosen by the period handlers.
    ''' </summary>
    Public Sub ShowSubsidy()
        Me.Text = "Tablas de subsidio"
        TableType = ETableType.Subsidy

        tlsPeriodType.Visible = True
        NameTopButtons()
        CreateRightButtons()

        NeedsPeriodsCreated = False
        ShowModal()
    End Sub

    ''' <summary>
    ''' Vacation tables have no pay period, so the period toolbar is hidden, the query is fixed
    ''' here, and the list is filled before the window opens.
    ''' </summary>
    Public Sub ShowVacations()
        Me.Text = "Tablas de vacaciones"
        TableType = ETableType.Vacations
        UpdateSource = "SELECT DISTINCT id_tabla, nombre as Nombre FROM twnom_vacaciones ORDER BY nombre"

        tlsPeriodType.Visible = False

        CreateRightButtons()
        UpdateList()
        ShowModal()
    End Sub

    ''' <summary>
    ''' Clears activo on every setting, then sets it on the selected one, so a single row ends
    ''' active. For example, with row 3 active and row 5 selected, the first update leaves both at 0
    ''' and the second sets 5 to 1. The main form's UpdatePeriods is called afterwards.
    ''' </summary>
    Private Sub ActivateSetting_Click()
        If ModCommon.YesNo("¿Confirma que desea cambiar la configuración anual activa?") = Windows.Forms.DialogResult.Yes Then
            ClsDatabase.ExecuteNonQuery("UPDATE twnom_configuracion SET activo = 0")
            ClsDatabase.ExecuteNonQuery("UPDATE twnom_configuracion SET activo = 1 WHERE id=" & SelectedItem.Tag.ToString)
            UpdateList()
            ModCommon.MainForm.UpdatePeriods()
        End If
    End Sub

    Public Sub ShowSettings()
        Me.Text = "Configuración anual"
        TableType = ETableType.AnnualSettings
        ' Every column after id gets a display alias; IF and STRCAT turn the active flag,
        ' percentages and money amounts into display text.
        UpdateSource = "SELECT id, IF(activo=1,'Activo','') as [Activo], ano_fiscal as [Año], horas_extra as [Horas extra dobles], STRCAT(prima_vacacional, '%') as [Prima vacacional], STRCAT(prima_dominical, '%') as [Prima dominical], dias_aguinaldo as [Dias de aguinaldo], STRCAT('$ ', smg_zona_a) as [SM General], STRCAT('$ ', smg_zona_b) as [ZL Frontera Norte], STRCAT('$ ', smg_zona_c) as [Reservado], STRCAT('$ ', uma) as [UMA], reservado_hed as [Horas extra dobles], reservado_het as [Horas extra triples], reservado_pv as [Prima vacacional], reservado_falta as [Falta], reservado_hnl as [Horas no laboradas], reservado_pd as [Prima dominical], reservado_fincapacidad as [Incapacidad] FROM twnom_configuracion ORDER BY ano_fiscal"

        tlsPeriodType.Visible = False

        picIcon.Image = ModCommon.MainForm.imlIcon48.Images("Settings")
        CreateRightButtons()
        ' Added after CreateRightButtons, so Delete stays at index 2 of the right toolbar.
        AddButton("Activar", "Activar la configuración seleccionada", ModCommon.Img32("Settings"), AddressOf ActivateSetting_Click, True)
        UpdateList()
        ShowModal()
    End Sub

    ''' <summary>
    ''' Sizes the window to 70% of the primary screen's working area and offsets it 15% from the
    ''' left and top, which centres it. For example, a 1920 by 1040 area gives 1344 by 728 at (288,
    ''' 156).
    ''' </summary>
    Private Sub ShowModal()
        Me.Size = New Size(CInt(Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width * 0.7), CInt(Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height * 0.7))
        Me.Location = New Point(CInt(Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width * 0.15), CInt(Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height * 0.15))
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' The period buttons are enabled and the second one is clicked, so a period is selected on
    ''' open. For vacations and settings, the Selected handlers have no branch for their TableType,
    ''' so they only reload the list with the query set by the Show method.
    ''' </summary>
    Private Sub frmTables_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If NeedsPeriodsCreated = True Then
            UpdatePeriodTypeButtonsEnabled()
        Else
            For i As Integer = 0 To 2
                tlsPeriodType.Items(i).Enabled = True
            Next
            tlsPeriodType.Items(1).PerformClick()
        End If
        ' The yearly settings keep the icon ShowSettings gave them.
        If TableType <> ETableType.AnnualSettings Then picIcon.Image = ModCommon.MainForm.imlIcon48.Images("Tables")
    End Sub

    ''' <summary>
    ''' Both selection events of the base form run the same Delete check.
    ''' </summary>
    Private Sub frmTables_SelectedChanged() Handles Me.SelectedChanged
        DisableDeleteIfDefaultSelected()
    End Sub

    ''' <summary>
    ''' A row whose Tag equals the string "1" cannot be deleted from the toolbar, because its Delete
    ''' button is disabled. Nothing in this method enables the button again.
    ''' </summary>
    Private Sub DisableDeleteIfDefaultSelected()
        If Not SelectedItem Is Nothing Then
            If SelectedItem.Tag = 1.ToString Then
                tlsRightButtons.Items(2).Enabled = False
            End If
        End If
    End Sub

    Private Sub frmTables_SelectedIndexChanged() Handles MyBase.SelectedIndexChanged
        DisableDeleteIfDefaultSelected()
    End Sub

    ''' <summary>
    ''' For the month period, points UpdateSource at the monthly ISR or subsidy table and reloads;
    ''' other table kinds keep their query and only reload.
    ''' </summary>
    Private Sub frmTables_SelectedMonth() Handles MyBase.SelectedMonth
        Select Case TableType
            Case ETableType.ISR
                UpdateSource = "SELECT DISTINCT id_tabla, nombre as Nombre FROM twnom_tabla_mensual_113 ORDER BY nombre"
            Case ETableType.Subsidy
                UpdateSource = "SELECT DISTINCT id_tabla, nombre as Nombre FROM twnom_subsidio_empleado_114 ORDER BY nombre"
        End Select
        UpdateList()
    End Sub

    ''' <summary>
    ''' Fortnight counterpart of the month handler, using the fortnightly tables.
    ''' </summary>
    Private Sub frmTables_SelectedFortnight() Handles MyBase.SelectedFortnight
        Select Case TableType
            Case ETableType.ISR
                UpdateSource = "SELECT DISTINCT id_tabla, nombre as Nombre FROM twnom_tabla_quincenal_113 ORDER BY nombre"
            Case ETableType.Subsidy
                UpdateSource = "SELECT DISTINCT id_tabla, nombre as Nombre FROM twnom_subsidio_empleado_quincenal_114 ORDER BY nombre"
        End Select
        UpdateList()
    End Sub

    ''' <summary>
    ''' Week counterpart of the month handler, using the weekly tables.
    ''' </summary>
    Private Sub frmTables_SelectedWeek() Handles MyBase.SelectedWeek
        Select Case TableType
            Case ETableType.ISR
                UpdateSource = "SELECT DISTINCT id_tabla, nombre as Nombre FROM twnom_tabla_semanal_113 ORDER BY nombre"
            Case ETableType.Subsidy
                UpdateSource = "SELECT DISTINCT id_tabla, nombre as Nombre FROM twnom_subsidio_empleado_semanal_114 ORDER BY nombre"
        End Select
        UpdateList()
    End Sub

    ''' <summary>
    ''' Mirrors the form's Text, which each Show method sets, into the custom title label.
    ''' </summary>
    Private Sub frmTables_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        lblWindowTitle.Text = Me.Text
    End Sub
End Class
