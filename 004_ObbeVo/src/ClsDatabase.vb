' Provides shared SQLite access for a company file, using one static connection that is opened and
' closed around each operation. ExecuteScalar builds on GetDataTable, and ActiveEmployees and
' Version build on ExecuteScalar. ExecuteNonQuery leaves an already open connection open. Because
' of this, commands run between BeginTransaction and CommitTransaction all use the same open
' connection. NewDatabase and OpenDatabase show file dialogs and pass the chosen path to the
' OpenDatabase overload that takes a file name.
Imports System.Data
Imports System.Data.SQLite
Imports System.IO
Imports System.Windows.Forms

Partial Public Class ClsDatabase
    Public Shared Connection As SQLite.SQLiteConnection

#Region "Metodos Nativos"
    Private Shared Transaction As SQLiteTransaction
    Private Shared WithEvents Opener As OpenFileDialog
    Private Shared WithEvents Saver As SaveFileDialog

    Private Shared _Path As String
    Private Shared Initialized As Boolean

    Public Shared Function ActiveEmployees() As Integer
        ' COUNT(*) always returns one row when the query succeeds. The default 0 covers the case
        ' where GetDataTable returns Nothing after a failure.
        Return CInt(ExecuteScalar("SELECT COUNT(*) FROM twnom_empleados WHERE Activo", 0))
    End Function
    Public Shared Sub BeginTransaction()
        ' The connection must be open before BeginTransaction. It stays open until
        ' CommitTransaction closes it, so commands run in between do not close it themselves.
        ConnectionOpen()
        Transaction = Connection.BeginTransaction
    End Sub
    Public Shared Sub CommitTransaction()
        ' BeginTransaction must have run first, because Transaction is only assigned there.
        Transaction.Commit()
        ConnectionClose()
    End Sub
    Public Shared ReadOnly Property FileName() As String
        Get
            Return IO.Path.GetFileName(_Path)
        End Get
    End Property
    Public Shared ReadOnly Property FilePath() As String
        Get
            Return _Path
        End Get
    End Property
    Private Shared Sub RegisterUserFunctions()
        ' The Initialized flag ensures that the four functions are registered only once per
        ' process, however many times this is called.
        If Not Initialized Then
            Data.SQLite.SQLiteFunction.RegisterFunction(GetType(SQliteIF))
            Data.SQLite.SQLiteFunction.RegisterFunction(GetType(SQLiteSWITCH))
            Data.SQLite.SQLiteFunction.RegisterFunction(GetType(SQLiteSTRCAT))
            Data.SQLite.SQLiteFunction.RegisterFunction(GetType(SQliteDateCat))
            Initialized = True
        End If
    End Sub
#End Region

    '''<summary>
    ''' Crea un archivo de empresa vacío y ofrece abrirlo en la aplicación.
    '''</summary>
    Public Shared Sub NewDatabase()
        If YesNo("¿Confirma que desea crear un archivo de empresa nuevo?") = DialogResult.Yes Then
            If Saver Is Nothing Then Saver = New SaveFileDialog
            Saver.InitialDirectory = ClsPath.Data
            Saver.ValidateNames = True
            Saver.ShowHelp = False
            Saver.Filter = My.Application.Info.ProductName & " (*.TWN)|*.twn|Todos los archivos (*.*)|*.*"
            If Saver.ShowDialog = DialogResult.OK Then
                ' The new file is a byte copy of an embedded resource, and passing False
                ' overwrites any existing file at that path.
                My.Computer.FileSystem.WriteAllBytes(Saver.FileName, My.Resources._Default, False)
                If YesNo("¿Desea abrir el archivo de empresa '" & Saver.FileName & "' ahora?") = DialogResult.Yes Then OpenDatabase(Saver.FileName)
            End If
        End If
    End Sub
    Public Shared Sub ExecuteNonQuery(ByVal Cmd As String)
        ' The starting state is recorded so the method only closes a connection that it opened
        ' itself. This keeps an open transaction's connection alive.
        Dim AlreadyOpen As Boolean = Connection.State = ConnectionState.Open
        Dim Sql As New SQLiteCommand(Connection)
        Sql.CommandText = Cmd
        If Not AlreadyOpen Then ConnectionOpen()
        Try
            Sql.ExecuteNonQuery()
        Finally
            If Not AlreadyOpen Then ConnectionClose()
        End Try
    End Sub
    Public Shared Sub ConnectionOpen()
        If Not Connection Is Nothing AndAlso Connection.State <> ConnectionState.Open Then Connection.Open()
    End Sub
    Public Shared Sub ConnectionClose()
        If Not Connection Is Nothing AndAlso Connection.State <> ConnectionState.Closed Then Connection.Close()
    End Sub
    Public Shared Function GetDataTable(ByVal Query As String) As DataTable
        Dim ret As DataTable = Nothing
        Try
            ret = New DataTable
            Dim da As New SQLiteDataAdapter(New SQLiteCommand(Query, Connection))
            da.Fill(ret)
        Catch ex As Exception
            ' Only syntax errors reach the caller. Any other failure returns Nothing, which
            ' ExecuteScalar turns into its default value.
            If ex.Message.ToLower.Contains("syntax error") Then
                Throw ex
            Else
                ret = Nothing
            End If
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Ejecuta una consulta y devuelve el valor del primer campo.
    ''' </summary>
    ''' <returns>Devuelve el valor encontrado. Si no ha encontrado nada, devolverá el valor pasado en el parámetro ResultIfDBNull.</returns>
    Public Shared Function ExecuteScalar(ByVal Query As String, ByVal ResultIfDBNull As Object) As Object
        Dim dt As DataTable = GetDataTable(Query)
        ' A failed query, an empty result or a NULL in the first column all produce
        ' ResultIfDBNull.
        If dt Is Nothing OrElse dt.Rows.Count = 0 OrElse TypeOf dt.Rows(0).Item(0) Is DBNull Then
            Return ResultIfDBNull
        Else
            Return dt.Rows(0).Item(0)
        End If
    End Function
    ''' <summary>
    ''' Muestra el diálogo para seleccionar un archivo de empresa a abrir
    ''' </summary>
    Public Shared Sub OpenDatabase()
        If Opener Is Nothing Then Opener = New OpenFileDialog
        Opener.Multiselect = False
        Opener.CheckFileExists = True
        Opener.CheckPathExists = True
        Opener.InitialDirectory = ClsPath.Data
        Opener.ShowHelp = False
        Opener.ShowReadOnly = False
        Opener.Filter = My.Application.Info.ProductName & " (*.TWN)|*.twn|Todos los archivos (*.*)|*.*"
        If Opener.ShowDialog = DialogResult.OK Then OpenDatabase(Opener.FileName)
    End Sub
    Private Shared ReadOnly Property Version() As Double
        Get
            ' If the query fails or returns nothing, the result is Double.MaxValue. Otherwise the
            ' value is rounded to two decimals, so 1.237 becomes 1.24.
            Return Math.Round(CDbl(ExecuteScalar("SELECT Version FROM Version", Double.MaxValue)), 2)
        End Get
    End Property
    Public Shared Function IsThereTemporaryLicenseFile() As Boolean
        Try
            ' Any exception while checking the path, such as an invalid path, is treated as the
            ' file not being there.
            Return My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\key.bin")
        Catch
            Return False
        End Try
    End Function

End Class
