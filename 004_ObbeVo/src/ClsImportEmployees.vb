Imports System.IO

Imports ObbeVo.ClsDatabase.SQLiteNormalizeStringForSorting
Imports ObbeVo.ClsDatabase.SQliteIF
Imports ObbeVo.ClsDatabase.SQLiteSWITCH
Imports ObbeVo.ClsDatabase.SQLiteSTRCAT
Imports ObbeVo.ClsDatabase.SQliteDateCat


Public Class ClsImportEmployees

    ''' <summary>
    ''' Verifica si hay suficientes licencias disponibles antes de importar como trabajadores activos.
    ''' </summary>
    ''' <returns>Regresa verdadero si, dado el archivo, hay suficientes licencias para dar de alta a los trabajadores</returns>
    Public Shared Function EnoughLicensesToDoImport(ByVal File As String) As Boolean

        Dim EmployeesToImport As Integer

        'Obtenemos las líneas que serán importadas a twnom_empleados
        Dim FileLines() As String
        Try
            FileLines = System.IO.File.ReadAllLines(File)
        Catch ex As Exception
            Alert("Error al leer los datos de importación." & vbNewLine & vbNewLine & ex.Message)
            Return Nothing
        End Try

        'Contamos los empleados del archivo que aún no están registrados.
        For count As Integer = 1 To FileLines.Length - 1
            Dim CurrentLine() As String = FileLines(count).Split(vbTab)
            Dim EmployeeNumber As String = CurrentLine(0)
            If IsNumeric(EmployeeNumber) Then
                'El ID del empleado debe ser numérico, para evitar conflictos
                If CInt(ClsDatabase.ExecuteScalar("SELECT Count(*) FROM twnom_empleados WHERE numero=" & EmployeeNumber, 0)) = 0 Then
                    'Si el ID del empleado no está registrado, entonces aumentamos la lista
                    EmployeesToImport += 1
                End If
            End If
        Next

        'Si el número de empleados activos registrados más los nuevos empleados del archivo es menor al número de empleados permitidos,
        'entonces se puede importar.
        Return (ClsDatabase.ActiveEmployees() + EmployeesToImport <= frmProductKey.GetAllowedEmployees())

    End Function

    ''' <summary>
    ''' Hace el proceso de importación de empleados en base a los argumentos de este programa
    ''' </summary>
    Public Shared Sub ImportByArguments()

        Dim frmWeb = New frmModalWeb()
        Dim EmployeesFile As String = ClsPath.Temp & "\" & GetArgument(EArgument.File1)

        'Comprobamos si el archivo existe
        If Not System.IO.File.Exists(EmployeesFile) Then
            Alert("No se encontró el archivo '" & EmployeesFile & "'.")
            Return
        End If

        'Pedimos una confirmación para realizar la importación
        Dim Response = YesNo("Está a punto de importar información de empleados desde ZalleRex Reloj Checador. " &
                             "Tenga en cuenta que si importa empleados cuyo número ya existe en " &
                             My.Application.Info.ProductName & " sus datos serán actualizados con la nueva " &
                             "información. ¿Desea continuar?")

        'Si el usuario rechaza los cambios entonces cancelamos la operación
        If Response <> DialogResult.Yes Then Return

        'Verificamos si hay suficientes licencias disponibles antes de importar como trabajadores activos.
        If Not EnoughLicensesToDoImport(EmployeesFile) AndAlso
            Not frmProductKey.IsThereValidDemoLicense() Then
            Alert("No hay licencias suficientes para importar a los empleados solicitados.")
            Return
        End If

        'Invocamos el formulario de importación de empleados
        frmWeb.ShowDialog("Importación de empleados desde ZalleRex Reloj Checador",
                          ClsPath.ImportEmployees & "?SelectedFileInTemp=" & GetArgument(EArgument.File1), MBConfigOption.Default, 530, 472)

    End Sub

End Class
