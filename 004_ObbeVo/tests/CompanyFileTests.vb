Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports System.Data.SQLite
Imports ObbeVo

''' <summary>
''' The company-file jobs as a user runs them: File > New, opening (version, licence gate, login,
''' default file, backup) and File > Close, with every dialog answered from a timer.
''' </summary>
Public Class CompanyFileTests
    Implements IDisposable

    ''' <summary>
    ''' Log of what the dialogs showed, in order: "access" for each first login try, "productkey"
    ''' for the key form, and the full text of each message box. Tests assert on its order and its
    ''' count.
    ''' </summary>
    Private ReadOnly Seen As New List(Of String)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so Seen, Tried and Made start empty every time.
    ''' CreateDirectory leaves an existing folder as it is.
    ''' </summary>
    Public Sub New()
        ' The folders the build makes beside the program's own ObbeVo.exe.
        For Each Folder In {"Data", "Backup"}
            Directory.CreateDirectory(Path.Combine(Path.GetDirectoryName(GetType(ClsDatabase).Assembly.Location), Folder))
        Next
    End Sub
    ''' <summary>
    ''' Login forms already filled in. A later tick that finds the same form still shown gets False
    ''' from Add and cancels it, so a refused login ends instead of asking again.
    ''' </summary>
    Private ReadOnly Tried As New HashSet(Of Form)
    ''' <summary>Deletes the company files the test made and their backups.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Pooled SQLite connections are released first, so none of them keeps a file open while it
        ' is deleted.
        SQLiteConnection.ClearAllPools()
        For Each File In Made
            IO.File.Delete(File)
            ' Backups are matched by the file name without extension, then a space. For example,
            ' "Empresa abc123.twn" matches "Empresa abc123 *.twn.gz".
            For Each Backup In Directory.GetFiles(ClsPath.Backup, Path.GetFileNameWithoutExtension(File) & " *.twn.gz")
                IO.File.Delete(Backup)
            Next
        Next
    End Sub

    Private ReadOnly Made As New List(Of String)

    ''' <summary>A company file in the Data folder beside ObbeVo.exe, made from the template.</summary>
    Private Function MakeFile(ByVal Sql As String) As String
        ' The dot is removed from the random name. For example, "x3f2k1qz.abc" becomes
        ' "x3f2k1qzabc", which gives each test its own file with a single ".twn" extension.
        Dim File As String = Path.Combine(ClsPath.Data, "Empresa " & Path.GetRandomFileName().Replace(".", "") & ".twn")
        ' Listed before the write, so Dispose deletes the file even if the write or the SQL fails.
        Made.Add(File)
        IO.File.WriteAllBytes(File, Global.ObbeVo.My.Resources._Default)
        ' An empty Sql leaves the template bytes untouched.
        If Sql <> "" Then
            Using c As New SQLiteConnection("Data Source=" & File & ";Version=3;")
                c.Open()
                Call New SQLiteCommand(Sql, c).ExecuteNonQuery()
            End Using
            ' The test's pooled connection is dropped, so the program opens the file with no
            ' connection of the test left on it.
            SQLiteConnection.ClearAllPools()
        End If
        Return File
    End Function

    ''' <summary>
    ''' Answers what the code shows: logs in with Password (a refused login is then cancelled),
    ''' closes the product key form, and answers each message box with Reply(its text).
    ''' </summary>
    Private Sub Answer(ByVal f As Form, ByVal Password As String, ByVal Reply As Func(Of String, DialogResult))
        If TypeOf f Is frmAccess Then
            Dim Access = DirectCast(f, frmAccess)
            If Tried.Add(f) Then
                Seen.Add("access")
                Access.txtName.Text = "administrador"
                Access.txtPassword.Text = Password
                ' Clicked after this tick: Mono runs no tick of a timer while its last tick runs.
                Access.BeginInvoke(New Action(AddressOf Access.btnOK.PerformClick))
            Else
                ' Reached on a later showing of a form already tried, for example after a wrong
                ' password. It is not logged again.
                Access.DialogResult = DialogResult.Cancel
            End If
        ElseIf f.GetType().Name = "frmProductKey" Then
            Seen.Add("productkey")
            f.Close()
        ElseIf IsMessageBox(f) Then
            Dim Text = MessageText(f)
            Seen.Add(Text)
            ' Setting DialogResult closes the modal box with the answer Reply chose for its text.
            f.DialogResult = Reply(Text)
        End If
    End Sub

    ''' <summary>Runs Body with a shown main window on an STA thread, answering dialogs as Answer does.</summary>
    Private Sub WithMain(ByVal Password As String, ByVal Reply As Func(Of String, DialogResult), ByVal Body As Action(Of frmMain))
        ' Read before the thread runs, so the value can be put back once the window and database
        ' are closed.
        Dim Before = ModCommon.MainForm
        RunSta(Sub()
                   Dim Main As New frmMain
                   ' Started before Show, so dialogs raised while the window is shown, such as the
                   ' default file's login, are answered too.
                   Dim Timer = Answering(Sub(f) Answer(f, Password, Reply))
                   Main.Show()
                   ' Lets the window's show handling run before Body starts.
                   Application.DoEvents()
                   Body(Main)
                   Timer.Stop()
                   ' The database is closed before the window, so the next test starts with no
                   ' open file.
                   ClsDatabase.CloseDatabase()
                   Main.Close()
               End Sub)
        ' The program's main form as it was (the start test waits for a new one).
        ModCommon.MainForm = Before
        SQLiteConnection.ClearAllPools()
    End Sub

    ''' <summary>Yes to the questions, No to "open at every start", OK to alerts.</summary>
    Private Shared Function Usual(ByVal Text As String) As DialogResult
        ' The question about opening at every start gets No, so config.ini stays as it is. It is
        ' checked before the "¿" rule below.
        If Text.Contains("automáticamente") Then Return DialogResult.No
        ' For example, "¿Confirma que desea crear…" gets Yes and "El archivo debe guardarse…" gets
        ' OK.
        Return If(Text.StartsWith("¿"), DialogResult.Yes, DialogResult.OK)
    End Function

    <Fact>
    Public Sub NewSavesTheTemplateOnlyInDataAndOpensIt()
        ' A name in the system temp folder, outside Data. The save dialog must refuse it.
        Dim Outside As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".twn")
        ' Listed in Made, so Dispose removes the file and the backup made when it opens.
        Dim File As String = Path.Combine(ClsPath.Data, "Nueva " & Path.GetRandomFileName().Replace(".", "") & ".twn")
        Made.Add(File)
        Dim Status As String = Nothing, Child As String = Nothing, MenusOn As Boolean
        Try
            WithMain("", AddressOf Usual,
                     Sub(Main)
                         ' The save dialog gets a name outside Data first (refused by its FileOk check), then one in Data.
                         Dim Names As New Queue(Of String)({Outside, File})
                         ' A second timer for the save dialog. It types each queued name into the
                         ' dialog's private name box and clicks its private save button, both
                         ' reached by reflection on FileDialog and the non-public Saver property.
                         ' Once the queue is empty it does nothing.
                         Dim Typer = Answering(Sub(f)
                                                   If f.GetType().Name <> "DialogForm" OrElse Names.Count = 0 Then Exit Sub
                                                   Dim Saver = GetType(ClsDatabase).GetProperty("Saver", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
                                                   Dim Field = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Saver)
                                                   DirectCast(Field("fileNameComboBox"), ComboBox).Text = Names.Dequeue()
                                                   DirectCast(Field("openSaveButton"), Button).PerformClick()
                                               End Sub)
                         ' Blocks while its questions, the save dialog and the login run; the two
                         ' timers answer them.
                         ClsDatabase.NewDatabase()
                         Typer.Stop()
                         Status = Main.stlServeName.Text & "|" & Main.stlDatabasePath.Text
                         Child = If(Main.LastChild Is Nothing, "", Main.LastChild.GetType().Name)
                         MenusOn = Main.mnuTables.Enabled AndAlso Main.pnlMenu.Visible
                     End Sub)
            Assert.Equal(ClsPath.Data, Path.GetDirectoryName(File))
            ' Same length as the template resource, so the template is saved as it is.
            Assert.Equal(Global.ObbeVo.My.Resources._Default.Length, New FileInfo(File).Length)
            Assert.False(IO.File.Exists(Outside))
            ' Only the first four entries are checked: the confirmation, the refusal of the
            ' outside name, the offer to open the file, and the login.
            Assert.Equal({"¿Confirma que desea crear un archivo de empresa nuevo?",
                          "El archivo debe guardarse en la carpeta '" & ClsPath.Data & "'",
                          "¿Desea abrir el archivo de empresa '" & File & "' ahora?", "access"}, Seen.Take(4).ToArray())
            ' The status bar shows the path in upper case.
            Assert.Equal("LOCALHOST|BASE DE DATOS: " & File.ToUpper, Status)
            Assert.Equal("frmEmployees", Child)
            Assert.True(MenusOn)
        Finally
            ' Removes the outside file even if the dialog wrongly wrote it.
            IO.File.Delete(Outside)
        End Try
    End Sub

    <Theory>
    <InlineData("UPDATE Version SET Version=6")>
    <InlineData("DROP TABLE Version")>
    Public Sub NewerVersionOrNoVersionTableIsRefused(ByVal Sql As String)
        Dim File = MakeFile(Sql)
        Dim Opened As Boolean = True
        ' Opened starts as True, so the assertion shows that OpenDatabase really returned False.
        WithMain("", AddressOf Usual, Sub() Opened = ClsDatabase.OpenDatabase(File))
        Assert.False(Opened)
        ' One message only: no login is shown for a refused version.
        Assert.Equal(1, Seen.Count)
        Assert.StartsWith("La base de datos que intenta abrir tiene una versión mayor", Seen(0))
        Assert.Equal("", ClsDatabase.FilePath)
    End Sub

    <Fact>
    Public Sub ActiveEmployeesWithoutLicenceAskForAKeyUntilCancel()
        ' No activo value is given, and the expected message counts this employee as 1 active
        ' employee.
        Dim File = MakeFile("INSERT INTO twnom_empleados (numero, nombre) VALUES (1, 'Uno')")
        Dim Opened As Boolean = True, Asked As Integer
        WithMain("", Function(Text)
                         If Not Text.EndsWith("Por favor ingrese una llave de licencia válida.") Then Return DialogResult.OK
                         Asked += 1
                         ' The first Retry opens the key form, which Answer closes. The repeated
                         ' message then gets Cancel.
                         Return If(Asked = 1, DialogResult.Retry, DialogResult.Cancel)
                     End Function, Sub() Opened = ClsDatabase.OpenDatabase(File))
        Assert.False(Opened)
        ' Three entries: the licence message, the key form, and the same message again.
        Assert.Equal(3, Seen.Count)
        Assert.StartsWith("No es posible abrir la base de datos '" & File & "' porque contiene 1 empleado(s) activo(s) y este equipo sólo cuenta con licencias para 0 empleado(s) activo(s).", Seen(0))
        Assert.Equal({"productkey", Seen(0)}, Seen.Skip(1).ToArray())
        ' Cancelling writes no key file beside the program.
        Assert.False(IO.File.Exists(Path.Combine(Path.GetDirectoryName(GetType(ClsDatabase).Assembly.Location), "key.bin")))
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Dim File = MakeFile("")
        Dim Opened As Boolean = True
        ' "secreto" does not match the template's login. The form shown again afterwards is
        ' cancelled, so "access" appears once.
        WithMain("secreto", AddressOf Usual, Sub() Opened = ClsDatabase.OpenDatabase(File))
        Assert.False(Opened)
        Assert.Equal({"access", "Nombre de usuario o contraseña incorrecto(s)."}, Seen.ToArray())
        Assert.Equal("", ClsDatabase.FilePath)
    End Sub

    <Fact>
    Public Sub DefaultFileIsWrittenToConfigIniAndOpenedAtTheNextStart()
        Dim Ini As String = Path.Combine(Path.GetDirectoryName(GetType(ClsDatabase).Assembly.Location), "config.ini")
        ' Restored in Finally, so later starts do not open this test's file.
        Dim Saved = IO.File.ReadAllBytes(Ini)
        Dim File = MakeFile("")
        Dim Written As String = Nothing, Reopened As String = Nothing
        Try
            ' Yes to every question, including the one about opening at every start, makes the
            ' file the default.
            WithMain("", Function(Text) If(Text.StartsWith("¿"), DialogResult.Yes, DialogResult.OK),
                     Sub() ClsDatabase.OpenDatabase(File))
            Written = IO.File.ReadAllText(Ini)
            ' The next start: the main window opens the default file when it is shown.
            WithMain("", AddressOf Usual, Sub() Reopened = ClsDatabase.FilePath)
        Finally
            IO.File.WriteAllBytes(Ini, Saved)
        End Try
        ' The stored path is relative to the %data% placeholder.
        Assert.Contains("DefaultDatabase=%data%\" & Path.GetFileName(File), Written)
        Assert.Equal(File, Reopened)
        ' Logged in at both starts; asked only the first time whether to open the file at every start.
        Assert.Equal(2, Seen.Where(Function(s) s = "access").Count)
        Assert.Single(Seen.Where(Function(s) s.Contains("automáticamente")))
    End Sub

    <Fact>
    Public Sub OpeningWritesAGzBackupIntoBackup()
        Dim File = MakeFile("")
        Dim Name = Path.GetFileNameWithoutExtension(File)
        WithMain("", AddressOf Usual, Sub() ClsDatabase.OpenDatabase(File))
        ' One backup is expected, named after the file plus a space, for example "Empresa abc123
        ' <stamp>.twn.gz".
        Dim Backups = Directory.GetFiles(ClsPath.Backup, Name & " *.twn.gz")
        Dim Header As New MemoryStream
        ' Every match is decompressed into one stream; the header check below reads only its first
        ' 15 bytes.
        For Each b In Backups
            Using g As New GZipStream(IO.File.OpenRead(b), CompressionMode.Decompress)
                g.CopyTo(Header)
            End Using
        Next
        Assert.Single(Backups)
        ' A SQLite database file begins with the ASCII text "SQLite format 3".
        Assert.Equal("SQLite format 3", Text.Encoding.ASCII.GetString(Header.ToArray(), 0, 15))
    End Sub

    <Fact>
    Public Sub OpeningWithoutTheBackupFolderSaysNoBackupWasMade()
        Dim File = MakeFile("")
        Dim Away As String = ClsPath.Backup & " " & Path.GetRandomFileName()
        ' Moving the folder aside makes the backup fail; the Finally block puts it back even if
        ' the run throws.
        Directory.Move(ClsPath.Backup, Away)
        Try
            WithMain("", AddressOf Usual, Sub() ClsDatabase.OpenDatabase(File))
        Finally
            Directory.Move(Away, ClsPath.Backup)
        End Try
        Assert.Single(Seen.Where(Function(s) s.StartsWith("No fue posible respaldar el archivo de empresa en '" & ClsPath.Backup & "'.")))
    End Sub

    <Fact>
    Public Sub CloseClearsTheWindow()
        Dim File = MakeFile("")
        Dim Before As String = Nothing, After As String = Nothing
        WithMain("", AddressOf Usual,
                 Sub(Main)
                     ClsDatabase.OpenDatabase(File)
                     ' Gathers the status bar, the file name, how many frmChild panels are open,
                     ' and the menu states into one string, so the state before and after the
                     ' close can be compared as text.
                     Dim State = Function() Main.stlServeName.Text & "|" & (Main.stlDatabasePath.Text <> "") & "|" & ClsDatabase.FileName & "|" &
                                            Main.pnlChild.Controls.OfType(Of frmChild).Count & "|" & Main.mnuTables.Enabled & Main.mnuView.Enabled & Main.pnlMenu.Visible
                     Before = State()
                     Main.mnuClose.PerformClick()
                     After = State()
                 End Sub)
        Assert.Equal("LOCALHOST|True|" & Path.GetFileName(File) & "|1|TrueTrueTrue", Before)
        ' After the close, the server label, path, file name, child panels and menus are all
        ' cleared.
        Assert.Equal("|False||0|FalseFalseFalse", After)
    End Sub

End Class
