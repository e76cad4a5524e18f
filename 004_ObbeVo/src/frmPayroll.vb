''' <summary>
''' Shows the pre-payroll for the pay period type checked on the toolbar and launches two modal web
''' views from it: printable receipts and XML file generation. Picking a week, fortnight or month
''' period points the embedded browser at that type's receipt page and enables the right-hand
''' buttons. Picking none shows a page naming the first missing prerequisite and disables them. Both
''' action handlers read which of tsbWeek, tsbFortnight or tsbMonth is checked, build a URL from the
''' matching ClsPath entry plus query parameters, and open it in a new frmModalWeb.
''' </summary>
Public Class frmPayroll

    Private Sub frmPayroll_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The handlers passed as delegates take no arguments, which is why PrintAllReceipts_Click
        ' and GenerateAllXML_Click are declared without sender and event arguments.
        AddButton("&Generar recibos", "Visualizar todos los recibos de pago de nómina", Img32("Receipt"), AddressOf PrintAllReceipts_Click)
        AddButton("&Sellar recibos", "Generar archivos XML sellados y listos para ser timbrados por un PAC", Img32("XML"), AddressOf GenerateAllXML_Click)
        AddPrintButton()

        ' The three period-type buttons are relabelled for this form, and the ampersand before a
        ' letter makes it the button's access key.
        tsbWeek.Text = "Empleados de nómina &semanal"
        tsbWeek.ToolTipText = "Ver empleados de nómina semanal"

        tsbFortnight.Text = "Empleados de nómina &quincenal"
        tsbFortnight.ToolTipText = "Ver empleados de nómina quincenal"

        tsbMonth.Text = "Empleados de nómina &mensual"
        tsbMonth.ToolTipText = "Ver empleados de nómina mensual"

        Me.QuickInfo = "Visualice la prenómina para el periodo de pago actualmente seleccionado e imprima los recibos de pago. " & _
                       "La información aquí mostrada depende de los Movimientos del periodo previamente ingresados."

        Me.PeriodButtonEnabledsRequireAssignedSalary = True
        Me.PeriodButtonEnabledsRequireEmployees = True

        Me.tlsPeriodType.Visible = True

        ' The buttons are addressed by position, so reordering or inserting items ahead of them
        ' changes which ones this touches. Both stay disabled when no period of any type exists.
        Me.tlsRightButtons.Items(0).Enabled = ClsPeriod.ThereArePeriodsOfSomeKind
        Me.tlsRightButtons.Items(1).Enabled = ClsPeriod.ThereArePeriodsOfSomeKind
    End Sub

    ''' <summary>
    ''' Asks how many receipts go on each sheet, then opens the receipt page of the checked period
    ''' type with that count as the recibos_por_pagina query parameter. For example, fortnight
    ''' checked and 2 per sheet gives PayrollPrintReceiptsFortnight followed by
    ''' "?recibos_por_pagina=2".
    ''' </summary>
    Private Sub PrintAllReceipts_Click()
        Dim strPath As String = String.Empty
        Dim frmReceipts As frmModalWeb

        Dim intReceiptsPerSheet As Integer = frmReceiptsPerSheets.GetReceiptsPerSheets()

        ' Comparing the Integer with False converts False to 0, so any nonzero count proceeds and
        ' a result of 0 ends the method with no message.
        If intReceiptsPerSheet <> False Then

            If tsbWeek.Checked Then
                strPath = ClsPath.PayrollPrintReceiptsWeek & "?recibos_por_pagina=" & intReceiptsPerSheet
            ElseIf tsbFortnight.Checked Then
                strPath = ClsPath.PayrollPrintReceiptsFortnight & "?recibos_por_pagina=" & intReceiptsPerSheet
            ElseIf tsbMonth.Checked Then
                strPath = ClsPath.PayrollPrintReceiptsMonth & "?recibos_por_pagina=" & intReceiptsPerSheet
            Else
                ' With no period type checked, strPath keeps its initial String.Empty, and the
                ' test below then skips opening the dialog.
                Alert("Es necesario seleccionar un periodo de pago con empleados asignados a él.")
            End If

            If strPath <> String.Empty Then

                frmReceipts = New frmModalWeb()
                frmReceipts.TopToolbar = True
                frmReceipts.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
                frmReceipts.ShowDialog("Recibos", strPath, 0, 810, 600)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the XML generation URL for the checked period type, asks for a payment date and opens
    ''' the generator with that date as the fechaPago parameter. Cancelling the date prompt returns
    ''' without opening anything.
    ''' </summary>
    Private Sub GenerateAllXML_Click()
        Dim strPath As String = String.Empty

        If tsbWeek.Checked Then
            strPath = ClsPath.PayrollGenerateXMLWeek
        ElseIf tsbFortnight.Checked Then
            strPath = ClsPath.PayrollGenerateXMLFortnight
        ElseIf tsbMonth.Checked Then
            strPath = ClsPath.PayrollGenerateXMLMonth
        Else
            Alert("Es necesario seleccionar un periodo de pago con empleados asignados a él.")
        End If

        If strPath <> String.Empty Then

            ' The date is appended after a literal "?", so a base path that already holds a query
            ' string would end up with two separators. This throws rather than open such a URL.
            If strPath.Contains("?") Then Throw New Exception("Path contains ?")

            Dim frmXMLGenerator As frmModalWeb

            ' The selector returns a nullable Date, and Nothing is treated as the user backing
            ' out.
            Dim dtePaymentDate As Date? = frmDateSelector.Ask(Me, "Ingrese la fecha de pago")
            If dtePaymentDate IsNot Nothing Then
                ' The custom format writes a four-digit year, two-digit month and two-digit day
                ' joined by hyphens.
                strPath &= "?fechaPago=" & dtePaymentDate.Value.ToString("yyyy-MM-dd")
            Else
                Exit Sub
            End If

            frmXMLGenerator = New frmModalWeb()
            frmXMLGenerator.TopToolbar = True
            frmXMLGenerator.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            frmXMLGenerator.ShowDialog("Generador de archivos XML", strPath, 0, 810, 600)
        End If
    End Sub

    ''' <summary>
    ''' Each period-type handler points the browser at that type's receipt listing and re-enables
    ''' the right-hand toolbar, which SelectedNone disables.
    ''' </summary>
    Private Sub frmPeriods_SelectedFortnight() Handles Me.SelectedFortnight
        Me.webMain.Navigate(ClsPath.PayrollReceiptsFortnight)
        tlsRightButtons.Enabled = True
    End Sub

    Private Sub webMain_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles webMain.DocumentCompleted

    End Sub

    Private Sub frmPeriods_SelectedMonth() Handles Me.SelectedMonth
        Me.webMain.Navigate(ClsPath.PayrollReceiptsMonth)
        tlsRightButtons.Enabled = True
    End Sub

    ''' <summary>
    ''' Checks the prerequisites in order (no periods, then no active employees, then no assigned
    ''' salary) and shows the page for the first one missing. When all exist, it falls back to the
    ''' employees-not-found page. Every branch disables the right-hand toolbar, so the receipt and
    ''' XML actions can't run while no period is selected.
    ''' </summary>
    Private Sub frmPeriods_SelectedNone() Handles Me.SelectedNone
        If Not ClsPeriod.ThereArePeriodsOfSomeKind Then
            Me.webMain.Navigate(ClsPath.PeriodsNotFound)
        ElseIf Not ClsPeriod.ThereAreActiveEmployeesOfSomeKind Then
            Me.webMain.Navigate(ClsPath.EmployeesNotFound)
        ElseIf Not ClsPeriod.ActiveEmployeesOfSomeKindHaveAssignedSalary Then
            Me.webMain.Navigate(ClsPath.NoAssignedSalary)
        Else
            Me.webMain.Navigate(ClsPath.EmployeesNotFound)
        End If
        tlsRightButtons.Enabled = False
    End Sub

    Private Sub frmPeriods_SelectedWeek() Handles Me.SelectedWeek
        Me.webMain.Navigate(ClsPath.PayrollReceiptsWeek)
        tlsRightButtons.Enabled = True
    End Sub
End Class
