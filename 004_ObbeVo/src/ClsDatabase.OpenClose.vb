Imports System.Data.SQLite
Imports System.IO

Partial Public Class ClsDatabase


#Region "UserDefinedFunctions"

    '''<summary>
    ''' Permite ordenar una consulta por medio de dos columnas(String y Number), ascendente,
    ''' una de tipo texto y otra de tipo numérica.
    ''' </summary>
    ''' <remarks>
    ''' Este ordeamiento se hace de la siguiente forma:
    ''' -Todos los renglones que tengan un valor NUMÉRICO en la segunda columna aparecerán al inicio,
    ''' estarán ordenados por su valor numérico cada uno de ellos.
    ''' -Todos los renglones que tengan un valor de TEXTO en la primera columna aparecerán al último,
    ''' estarán ordenados por su valor de texto cada uno de ellos.
    ''' Uso: SELECT *, NORMALIZETEXTFORSORTING(col1 REGEXP '^[0-9]+$' AS BOOLEAN, col1, col2) AS orden FROM ... ORDER BY orden
    ''' </remarks>
    <SQLiteFunction(Name:="NormalizeTextForSorting", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Public Class SQLiteNormalizeStringForSorting
        Inherits SQLiteFunction

        ''' <summary>
        ''' Permite ordenar los datos obtenidos
        ''' </summary>
        ''' <param name="args">Argumentos de la función</param>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return If(CBool(args(0)), args(1), args(2))
        End Function

    End Class

    '''<summary>
    ''' Permite concatenar cadenas de texto.
    ''' </summary>
    ''' <remarks>
    ''' Uso: STRCAT(cadena1, cadena2) 
    ''' </remarks>
    <SQLiteFunction(Name:="STRCAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Public Class SQLiteSTRCAT
        Inherits SQLiteFunction

        '''<summary>
        ''' Concatena los argumentos recibidos
        ''' </summary>
        ''' <param name="args">Argumentos de la función</param>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return args(0) & args(1)
        End Function

    End Class

    '''<summary>
    ''' Permite concatenar cadenas de texto.
    ''' </summary>
    ''' <remarks>
    ''' Uso: DATECAT(cadena1, cadena2, cadena3) 
    ''' </remarks>
    <SQLiteFunction(Name:="DATECAT", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Public Class SQliteDateCat
        Inherits SQLiteFunction

        '''<summary>
        ''' Concatena los argumentos recibidos
        ''' </summary>
        ''' <param name="args">Argumentos de la función</param>
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return args(0) & args(1) & args(2)
        End Function

    End Class

    '''<summary>
    ''' La función condicional (idêntica a la de Microsoft Excel en Español)
    ''' </summary>
    ''' <remarks>
    ''' Uso: IF(condición, valor_si_verdadero, valor_si_falso) 
    ''' </remarks>
    <SQLiteFunction(Name:="IF", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Public Class SQliteIF
        Inherits SQLiteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return If(CBool(args(0)), args(1), args(2))
        End Function

    End Class

    ''' <summary>
    ''' La función condicional (idêntica a la de Microsoft Excel en Español)
    ''' </summary>
    ''' <remarks>
    ''' Uso: SWITCH(condición, valor_si_verdadero, condición, valor_si_verdadero, ...) 
    ''' </remarks>
    <SQLiteFunction(Name:="SWITCH", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Public Class SQLiteSWITCH
        Inherits SQLiteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object

            'Validamos que al menos se esté enviando dos parametros.
            If args.Length Mod 2 <> 0 OrElse args.Length < 2 Then Throw New Exception("Número de argumentos inválido.")

            For count As Integer = 0 To args.Length - 1 Step 2
                If CBool(args(count)) Then Return args(count + 1)
            Next

            Return DBNull.Value
        End Function

    End Class

#End Region

#Region "Fields and Properties"

#End Region

#Region "Methods"

    Public Shared Function OpenDatabase(Path As String) As Boolean

        ' Cerramos la base de datos abierta actualmente.
        CloseDatabase()

        Try
            'Abrimos la base de datos.
            If GetArgument(EArgument.Command) = "/IPM" Or GetArgument(EArgument.Command) = "/IE" Then
                Connection = New SQLiteConnection("Data Source=" & ClsPath.Data & "\" & GetArgument(EArgument.Database) & ";Version=3;")
                Path = ClsPath.Data & "\" & GetArgument(EArgument.Database)
            Else
                Connection = New SQLiteConnection("Data Source=" & Path & ";Version=3;")
            End If

            'La primera vez que se abre la conexión se crea el archivo de base de datos.
            Try
                Connection.Open()
                Connection.Close()

                'Registramos las funciones que daremos de alta en SQLite.
                'Esto ya que es la primera vez que se abre la base de datos.
                RegisterUserFunctions()

            Catch ex As Exception
                Alert("Error al intentar abrir la base de datos '" & Path & "'. Verifique que el archivo exista y que sea válido.")
                CloseDatabase()
                Return False
            End Try

            'Si hay problemas con los permisos de escritura sobre el archivo.
            Try
                ExecuteNonQuery("UPDATE twnom_estados SET estado=estado WHERE id=1")
            Catch ex As Exception
                Alert("Error al intentar abrir la base de datos '" & Path & "'. Verifique que tenga permisos de lectura/escritura sobre el archivo.")
                CloseDatabase()
                Return False
            End Try

            'Inicializamos las variables relacionadas con el archivo de base de datos.
            If Not ClsPath.InitializeServerName(Path) Then
                Alert("El servidor no fue encontrado o no pudo accederse a él.")
                CloseDatabase()
                Return False
            End If

            'Actualizamos la base de datos si su versión es mas antigua
            If Version < 5.2 Then

                'Mostramos el aviso de actualización
                Dim Message = New frmMessage("Actualizando su base de datos, por favor espere...")
                Message.Show()
                Application.DoEvents()

                'Actualizamos esta sección si su versión lo necesita
                BeginTransaction()
                Try
                    If Version < 1.01 Then UpgradeDatabase(1.01)
                    If Version < 1.02 Then UpgradeDatabase(1.02)
                    If Version < 1.03 Then UpgradeDatabase(1.03)
                    If Version < 1.04 Then UpgradeDatabase(1.04)
                    If Version < 1.05 Then UpgradeDatabase(1.05)
                    If Version < 1.06 Then UpgradeDatabase(1.06)
                    If Version < 1.07 Then UpgradeDatabase(1.07)
                    If Version < 1.08 Then UpgradeDataBase(1.08)
                    If Version < 1.09 Then UpgradeDataBase(1.09)
                    If Version < 1.1 Then UpgradeDataBase(1.1)
                    If Version < 1.11 Then UpgradeDataBase(1.11)
                    If Version < 1.12 Then UpgradeDataBase(1.12)
                    If Version < 1.13 Then UpgradeDataBase(1.13)
                    If Version < 1.14 Then UpgradeDataBase(1.14)
                    If Version < 1.15 Then UpgradeDataBase(1.15)
                    If Version < 1.16 Then UpgradeDataBase(1.16)
                    If Version < 1.17 Then UpgradeDataBase(1.17)
                    If Version < 1.18 Then UpgradeDataBase(1.18)
                    If Version < 1.19 Then UpgradeDataBase(1.19)
                    If Version < 1.2 Then UpgradeDataBase(1.2)
                    If Version < 1.21 Then UpgradeDataBase(1.21)
                    If Version < 1.22 Then UpgradeDataBase(1.22)
                    If Version < 1.3 Then UpgradeDataBase(1.3)
                    If Version < 1.4 Then UpgradeDataBase(1.4)
                    If Version < 2 Then UpgradeDataBase(2)
                    If Version < 2.1 Then UpgradeDataBase(2.1)
                    If Version < 2.2 Then UpgradeDataBase(2.2)
                    If Version < 2.3 Then UpgradeDataBase(2.3)
                    If Version < 2.4 Then UpgradeDataBase(2.4)
                    If Version < 2.5 Then UpgradeDataBase(2.5)
                    If Version < 3 Then UpgradeDataBase(3)
                    If Version < 3.1 Then UpgradeDataBase(3.1)
                    If Version < 3.2 Then UpgradeDataBase(3.2)
                    If Version < 3.3 Then UpgradeDataBase(3.3)
                    If Version < 3.4 Then UpgradeDataBase(3.4)
                    If Version < 3.5 Then UpgradeDataBase(3.5)
                    If Version < 3.6 Then UpgradeDataBase(3.6)
                    If Version < 4 Then UpgradeDataBase(4)
                    If Version < 4.1 Then UpgradeDataBase(4.1)
                    If Version < 4.2 Then UpgradeDataBase(4.2)
                    If Version < 4.3 Then UpgradeDataBase(4.3)
                    If Version < 4.4 Then UpgradeDataBase(4.4)
                    If Version < 4.5 Then UpgradeDataBase(4.5)
                    If Version < 4.6 Then UpgradeDataBase(4.6)
                    If Version < 5 Then UpgradeDatabase(5)
                    If Version < 5.1 Then UpgradeDatabase(5.1)
                    If Version < 5.2 Then UpgradeDatabase(5.2)
                    CommitTransaction()
                Catch
                    'Si un paso falla, se deshacen los cambios y se cierra el aviso.
                    Transaction.Rollback()
                    Message.Close()
                    Throw
                End Try

                ExecuteNonQuery("VACUUM")

                Message.Close()
            End If

            'No se puede abrir si su versión es mas grande que la versión soportada en este programa
            If Version > 5.2 Then
                Alert("La base de datos que intenta abrir tiene una versión mayor a la que este programa soporta. Ingrese a www.descargas-producto.example y descargue una versión actualizada de este programa.")
                CloseDatabase()
                Return False

                'No se puede abrir si su versión no es la soportada en este programa
            ElseIf Version <> 5.2 Then
                Alert("Versión de base de datos incorrecta.")
                CloseDatabase()
                Return False

            End If

            'Pedimos una llave de licencia al abrir el archivo de nómina
            'Si no hay ninguna información válida para el cálculo de la nómina en este equipo,
            'y no está ligada a esta base de datos
            If Not frmProductKey.IsThereValidLicenseInRegistry() AndAlso
            Not IsCurrentDatabaseADemo() AndAlso
            Not IsAcademic() AndAlso
            Not IsThereTemporaryLicenseFile() AndAlso
            Not frmProductKey.IsThereValidDemoLicense() Then

                Dim Message As String = String.Empty
                If ActiveEmployees() <> 0 Then
                    Message = "No es posible abrir la base de datos '" & Path & "' porque contiene " & ActiveEmployees() & " empleado(s) activo(s) y este equipo sólo cuenta con licencias para " & frmProductKey.GetAllowedEmployees & " empleado(s) activo(s)." & vbNewLine & vbNewLine
                End If
                Message &= "Por favor ingrese una llave de licencia válida."

                Do
                    If MessageBox.Show(Message, My.Application.Info.ProductName, MessageBoxButtons.RetryCancel, MessageBoxIcon.Information) =
                    Windows.Forms.DialogResult.Retry Then
                        frmProductKey.ShowModal()
                    Else
                        CloseDatabase()
                        Return False
                    End If
                Loop While Not frmProductKey.IsThereValidLicenseInRegistry() AndAlso Not frmProductKey.IsThereValidDemoLicense()
            End If

            _Path = Path
            MainForm.stlServeName.Text = ClsPath.ServerName.ToUpper
            MainForm.stlDatabasePath.Text = "BASE DE DATOS: " & Path.ToUpper

            'Pedir el usuario y contraseña del archivo de nomina
            Dim UserName As String

            ''Para las opciones abiertas desde el portal
            If GetArgument(EArgument.Command) = "/IPM" Or GetArgument(EArgument.Command) = "/IE" Then
                If ExecuteScalar("SELECT COUNT(*) FROM User WHERE Name='" & Replace(GetArgument(EArgument.User), "'", "''") & "' AND upper(Password)='" & Replace(GetArgument(EArgument.Password), "'", "''") & "'", 0) Then
                    UserName = GetArgument(EArgument.User)
                Else
                    Alert("Nombre de usuario o contraseña incorrecto(s).")
                    CloseDatabase()
                    End
                End If

                ''Para  las opciones habituales
            Else
                UserName = frmAccess.ValidateUser()
                If UserName = String.Empty Then
                    CloseDatabase()
                    Return False
                End If
                frmAdvertising.ShowModalIfRequired()
            End If

            'Para efectos de seleccionar el empleado
            For d As Integer = 0 To 1
                MainForm.lvwLeftMenu.Items(0).Selected = d
            Next

            'Espacio para respirar: por si el usuario quiere cerrar el programa también está en perfectas condiciones de hacerlo
            My.Application.DoEvents()

            'Solicita los datos del periodo de nómina, si la base de datos tiene periodos para revisar la cronología
            MainForm.CtrSelectedPeriod.UpdateData()

            'Preguntamos si desea abrir esta base de datos por default la próxima vez que se use este programa
            If Path.ToLower <> GetDefaultDatabase.ToLower AndAlso GetArgument(EArgument.Command) <> "/IPM" AndAlso GetArgument(EArgument.Command) <> "/IE" Then
                If YesNo("¿Desea que el archivo'" & Path & "' se abra automáticamente cada vez que inicie " & My.Application.Info.ProductName & "?") = Windows.Forms.DialogResult.Yes Then SetDefaultDatabase(Path)
            End If

            ClsTools.BackupCurrentDB()
            ClsTools.CheckUpdates()

            'Para que el MainForm se actualice (bug)
            Application.DoEvents()

            ActivateDeactivateFrmMainControls(True)

            Return True

        Catch ex As Exception
            Alert(ex.Message)
            CloseDatabase()
            Return False
        End Try

    End Function

    Public Shared Function GetTemporaryKeyExpirationDate() As Date
        Dim BinaryFile As Integer

        Try

            Dim TemporaryKeyFile As String = My.Application.Info.DirectoryPath & "\key.bin"
            Dim YearOfKey As Byte

            'Verificamos si existe el archivo que contiene la licencia temporal
            If Not IsThereTemporaryLicenseFile() Then Return Nothing

            BinaryFile = FreeFile()
            'Abrimos el archivo
            FileOpen(BinaryFile, TemporaryKeyFile, OpenMode.Binary)

            'Verificamos que el archivo k no haya sido modificado vía Hex Editor
            Dim TempByte As Byte
            Dim CheckSum As Integer
            Dim CheckSumMustBe As Integer
            Dim MistakesCount, Index As Integer
            For Index = 1 To 3 * 8192
                FileGet(BinaryFile, TempByte, Index)
                If Index Mod 4 = 0 Then
                    If TempByte <> CByte(255 And CheckSumMustBe) Then MistakesCount += 1
                    If MistakesCount > 9 Then Throw New Exception()
                    CheckSumMustBe = 0
                Else
                    CheckSumMustBe += TempByte
                End If
            Next

            'Obtenemos las ubicaciones de las llaves 0 y 1 dentro del archivo temporal
            Dim Key0Location, Key1Location As Short
            FileGet(BinaryFile, Key0Location, 1110)
            FileGet(BinaryFile, Key1Location, 11110)

            'Obtenemos el día y el mes de cada llave. Usamos variables temporales de 1 byte
            Dim DayOfKey0, DayOfKey1 As Byte
            Dim MonthTempByte As Byte

            FileGet(BinaryFile, DayOfKey0, Key0Location)
            FileGet(BinaryFile, MonthTempByte, Key0Location + 10)

            'Obtenemos el año
            FileGet(BinaryFile, YearOfKey, Key0Location + 110)

            'Formamos la fecha de expiración primaria
            Dim Key0Temp As Date
            Key0Temp = DateSerial(YearOfKey + 2000, CInt(MonthTempByte), CInt(DayOfKey0))


            FileGet(BinaryFile, DayOfKey1, Key1Location)
            FileGet(BinaryFile, MonthTempByte, Key1Location + 110)
            FileGet(BinaryFile, YearOfKey, Key1Location + 1110)
            'Formamos la fecha de expiración secundaria
            Dim Key1Temp As Date
            Key1Temp = DateSerial(YearOfKey + 2000, CInt(MonthTempByte), CInt(DayOfKey1))

            FileClose(BinaryFile)
            'Ambas fechas (en caso de alteración) serán distintas, pero en el encriptado original dichas 
            'fechas son iguales, por tanto, sabremos que el archivo temporal está intacto.
            If Key0Temp = Key1Temp Then Return Key0Temp Else Return Nothing

        Catch ex As Exception
            If BinaryFile <> 0 Then FileClose(BinaryFile)
            Return Nothing
        End Try

    End Function

    Public Shared Function IsAcademic() As Boolean
        Return ExecuteScalar("SELECT informacion_adicional FROM twnom_usuarios", String.Empty).ToString.StartsWith("EDUTWN")
    End Function

    Public Shared Function IsCurrentDatabaseADemo() As Boolean

        Dim Temp As Integer = ExecuteScalar("SELECT COUNT(*) FROM twnom_empleados", 0)
        If Temp = 5 Then
            For Index As Integer = 1 To 5
                Temp -= ExecuteScalar("SELECT COUNT(*) FROM twnom_empleados WHERE nombre = 'Empleado " & Index & "'", 0)
            Next
        Else
            Return False
        End If
        Return Temp = 0
    End Function
    ''' <summary>
    ''' Cierra la base de datos abierta actualmente.
    ''' </summary>
    ''' <remarks>
    ''' Cada vez que cerramos la base de datos se deben eliminar algunos formularios hijos que se han abierto, 
    ''' esto para evitar problemas con los datos mostrados en el programa.
    ''' </remarks>
    Public Shared Sub CloseDatabase()

        'Si ya existe una base de datos abierta la cerramos.
        If Connection IsNot Nothing Then
            ConnectionClose()
            Connection.Dispose()
            Connection = Nothing
        End If

        'Cerramos todos los formularios hijos.
        For count As Integer = 0 To My.Application.OpenForms.Count - 1
            If count < My.Application.OpenForms.Count Then
                If TypeOf My.Application.OpenForms(count) Is frmChild Then
                    My.Application.OpenForms(count).Close()
                    count -= 1
                End If
            End If
        Next count

        'Actualizamos la información en la barra de estado.
        MainForm.stlServeName.Text = String.Empty
        MainForm.stlDatabasePath.Text = String.Empty
        MainForm.LastChild = Nothing

        'Desactivamos los controles que son necesarios para el formulario padre,
        'los cuales sólo deben ser usados cuando se tiene una base de datos abierta.
        ActivateDeactivateFrmMainControls(False)

        'La ruta dentro de la clase es nula.
        _Path = String.Empty

    End Sub

    ''' <summary>
    ''' Activa o desactiva ciertos controles en el formulario principal.
    ''' </summary>
    ''' <remarks>
    ''' Todos estos controles sólo deben estar disponibles cuando se tenga una base de datos abierta.
    ''' </remarks>
    Private Shared Sub ActivateDeactivateFrmMainControls(Activate As Boolean)

        'Mostramos si tanto el formulario que contiene los botones del menú, como el que contiene los reportes y progreso, estan activados.
        MainForm.pnlBottom.Visible = Activate AndAlso MainForm.mnuBottomPanel.Checked
        MainForm.pnlMenu.Visible = Activate AndAlso MainForm.mnuLeftPanel.Checked

        'Permitimos acceso a los distintos menus para alterar la información de la base de datos.
        MainForm.mnuView.Enabled = Activate
        MainForm.mnuImportEmployees.Enabled = Activate
        MainForm.mnuImportPerceptionsDeductions.Enabled = Activate
        MainForm.mnuImportPeriodMovements.Enabled = Activate
        MainForm.mnuInverseCalculusWeek.Enabled = Activate
        MainForm.mnuInverseCalculusFortnight.Enabled = Activate
        MainForm.mnuInverseCalculus.Enabled = Activate
        MainForm.mnuWebRFC.Enabled = Activate
        MainForm.mnuSettings.Enabled = Activate
        MainForm.mnuTables.Enabled = Activate

        'En caso de cerrar el archivo de nómina, se limpian las etiquetas del servidor y de la ruta del archivo cargado
        If Not Activate Then
            MainForm.stlServeName.Text = String.Empty
            MainForm.stlDatabasePath.Text = String.Empty
        End If
    End Sub

#Region "Database selection related methods"

    Public Shared Sub OpenDefaultDatabase()

        Try
            Dim DefaultDatabase As String = GetDefaultDatabase()

            If DefaultDatabase <> String.Empty AndAlso _
               My.Computer.FileSystem.FileExists(DefaultDatabase) Then
                OpenDatabase(DefaultDatabase)
            End If
        Catch ex As Exception
            'Ignore errors obtaining or opening the default db.
        End Try

    End Sub

    Private Shared Function GetDefaultDatabase() As String

        Dim DefaultDatabase As String = ReadPrivateProfileString("DefaultDatabase")

        'Si la ruta contiene %data%, la sustituimos por la ruta de datos
        If DefaultDatabase.ToLower.Contains("%data%") Then
            DefaultDatabase = Replace(DefaultDatabase, "%data%\", ClsPath.Data & IO.Path.DirectorySeparatorChar, Compare:=CompareMethod.Text)
        End If

        'Revisamos si la base de datos de default existe antes de llamar a openfile.
        If My.Computer.FileSystem.FileExists(DefaultDatabase) Then
            Return DefaultDatabase
        Else
            Return String.Empty
        End If

    End Function

    Private Shared Sub SetDefaultDatabase(ByVal DefaultDatabase As String)
        If GetDefaultDatabase() <> DefaultDatabase Then
            WritePrivateProfileString("ZalleRexPayroll_1", "DefaultDatabase", "%data%\" & System.IO.Path.GetFileName(DefaultDatabase), My.Application.Info.DirectoryPath & "\config.ini")
        End If
    End Sub

    Private Shared Sub Opener_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Opener.FileOk
        If Not ClsPath.IsFileOnDataPath(Opener.FileName) Then
            Alert("El archivo debe estar ubicado en la carpeta '" & ClsPath.Data & "'")
            e.Cancel = True
        End If
    End Sub

    Private Shared Sub Saver_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Saver.FileOk
        If Not ClsPath.IsFileOnDataPath(Saver.FileName) Then
            Alert("El archivo debe guardarse en la carpeta '" & ClsPath.Data & "'")
            e.Cancel = True
        End If
    End Sub

#End Region

#End Region

End Class
