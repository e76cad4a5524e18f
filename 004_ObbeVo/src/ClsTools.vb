' Static helpers behind menu and tool commands, most of which open a modal frmModalWeb page chosen
' from ClsPath. Import picks the dialog from the clicked menu item and first checks, through
' ClsPeriod, that active employees and periods exist and, for period movements, that salaries are
' assigned. It then refreshes the open list form that matches the menu item. The other methods
' start the external updater and write a compressed, timestamped copy of the database file to the
' backup folder while pruning old files there.
Imports System.IO

Public Class ClsTools

    ''' <summary>
    ''' The dialog is disposed after the Select. The matching open list form is refreshed whether
    ''' the dialog was shown or an alert was raised instead.
    ''' </summary>
    Public Shared Sub Import(ByVal MenuButton As ToolStripMenuItem)

        Dim f As New frmModalWeb
        f.SelectedFileElementID = "SelectedFile"
        f.SelectedFileInTempElementID = "SelectedFileInTemp"

        ' Menu items are compared by Name, so an item that matches none of the three cases shows
        ' nothing and refreshes no form.
        Select Case MenuButton.Name

            Case MainForm.mnuImportEmployees.Name

                f.IsEmployeeImport = True
                f.ShowDialog("Importar empleados", ClsPath.ImportEmployeesSelectFile, 0, 530, 435)

            Case MainForm.mnuImportPerceptionsDeductions.Name

                If ClsPeriod.ThereAreActiveEmployeesOfSomeKind AndAlso ClsPeriod.ThereArePeriodsOfSomeKind Then
                    f.ShowDialog("Importar percepciones y deducciones", ClsPath.ImportPerceptionsDeductionsSelectFile, 0, 530, 510)
                Else
                    Alert("No se encontraron empleados activos, o no hay periodos de pago seleccionados. No es posible hacer la importación.")
                End If

            Case MainForm.mnuImportPeriodMovements.Name

                f.IsPeriodMovementsImport = True

                If Not ClsPeriod.ThereAreActiveEmployeesOfSomeKind OrElse Not ClsPeriod.ThereArePeriodsOfSomeKind Then
                    Alert("No se encontraron empleados activos, o no hay periodos de pago seleccionados. No es posible hacer la importación.")
                Else
                    ' The alert appears unless month, fortnight and week all pass. A type with no
                    ' eligible active employees and no salary rows passes, because both of its
                    ' counts are zero.
                    If Not (ClsPeriod.AllActiveEmployeesHaveAssignedSalary(ClsPeriod.EPeriodType.Month) AndAlso ClsPeriod.AllActiveEmployeesHaveAssignedSalary(ClsPeriod.EPeriodType.Fortnight)) OrElse Not ClsPeriod.AllActiveEmployeesHaveAssignedSalary(ClsPeriod.EPeriodType.Week) Then
                        Alert("No se encontró sueldo asignado para todos los empleados. Ingrese al módulo Movimientos del periodo y haga clic en el botón Asignar sueldos antes de utilizar esta opción.")
                    Else
                        f.ShowDialog("Importar movimientos del periodo", ClsPath.ImportPeriodMovementsSelectFile, 0, 530, 472)
                    End If
                End If

        End Select
        f.Dispose()

        'Update screens
        For Each Frm As Form In My.Application.OpenForms
            If (TypeOf Frm Is frmEmployees AndAlso MenuButton.Name = MainForm.mnuImportEmployees.Name) OrElse (TypeOf Frm Is frmPerceptionsDeductions AndAlso MenuButton.Name = MainForm.mnuImportPerceptionsDeductions.Name) OrElse (TypeOf Frm Is frmPeriodMovements AndAlso MenuButton.Name = MainForm.mnuImportPeriodMovements.Name) Then
                ' Each of the three list forms must derive from frmChildWithListView, or
                ' DirectCast throws InvalidCastException.
                DirectCast(Frm, frmChildWithListView).UpdateList()
            End If
        Next

    End Sub

    Public Shared Sub InverseCalculus()

        Using f As New frmModalWeb
            f.ShowDialog("Cálculo inverso", ClsPath.InverseCalculus, 0, 462, 240)
        End Using

    End Sub

    Public Shared Sub InverseCalculusFortnight()

        Using f As New frmModalWeb
            f.ShowDialog("Cálculo inverso quincenal", ClsPath.InverseCalculusFortnight, 0, 462, 240)
        End Using

    End Sub

    Public Shared Sub InverseCalculusWeek()

        Using f As New frmModalWeb
            f.ShowDialog("Cálculo inverso semanal", ClsPath.InverseCalculusWeek, 0, 462, 240)
        End Using

    End Sub

    Public Shared Sub BackupXML()

        Using f As New frmModalWeb
            f.ShowDialog("Respaldos", ClsPath.BackupXML, 0, 500, 500)
        End Using

    End Sub

    Public Shared Sub CheckUpdates()

        Try
            ' The product name is quoted because it may contain spaces. A failure to launch is
            ' ignored.
            ' The version file's address may be set in config.ini (UpdateUrl).
            Dim UpdateUrl As String = ReadPrivateProfileString("UpdateUrl")
            If UpdateUrl = PRIVATE_PROFILES_STRING_NOT_FOUND Then UpdateUrl = "http://updates.example/update/lastversion2.php"
            ' The updater receives three space-separated arguments: the quoted product name, the
            ' application version string and the version-file address.
            Process.Start(ClsPath.Data & "\..\Chupdater.exe", """" & My.Application.Info.ProductName & """ " & My.Application.Info.Version.ToString & " " & UpdateUrl)
        Catch ex As Exception

        End Try

    End Sub

    Public Shared Sub BackupCurrentDB()

        Dim Files As New List(Of FileInfo)
        ' The backup name is the database file's base name plus a yyyyMMdd HHmmss timestamp, and
        ' the written file ends in .twn.gz.
        Dim FileName As String = Path.GetFileNameWithoutExtension(ClsDatabase.FileName) & " " & Date.Now.ToString("yyyyMMdd HHmmss") & ".twn"

        Try

            'Create zip from current db
            ClsGZip.Compress(ClsDatabase.FilePath, ClsPath.Backup & "\" & FileName & ".gz")

            'Delete files older than 180 days
            For Each File As FileInfo In New DirectoryInfo(ClsPath.Backup).GetFiles
                ' TimeSpan.Days counts whole days, so a file is removed only after 181 full days
                ' since creation. Every file in the folder is checked, not only backups.
                If Now.Subtract(File.CreationTime).Days > 180 Then
                    ' A file that cannot be deleted is skipped, so the rest of the folder is still
                    ' pruned.
                    Try
                        File.Delete()
                    Catch ex As Exception

                    End Try
                End If
            Next

        Catch ex As Exception
            ' A compression failure lands here before the pruning loop runs, so no old files are
            ' removed in that case.
            Alert("No fue posible respaldar el archivo de empresa en '" & ClsPath.Backup & "'." & vbNewLine & vbNewLine & ex.Message)
        End Try

    End Sub

End Class
