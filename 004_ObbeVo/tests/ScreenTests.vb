Imports System.IO
Imports System.Data.SQLite
Imports ObbeVo

''' <summary>
''' The child screens of the left menu (Employees, Perceptions/deductions, Users), the period-type
''' buttons, the pickers and the product key dialog, on company files made from the template.
''' </summary>
Public Class ScreenTests

    ' What the dialogs said, and who answers the forms the current step shows (after the login).
    Private Shown As New List(Of String)
    ''' <summary>
    ''' When a test's Body sets Reply, every form the answering timer sees goes to it instead of the
    ''' default message-box handling. Each test runs on a fresh instance, so Reply starts as
    ''' Nothing.
    ''' </summary>
    Private Reply As Action(Of Form)

    ''' <summary>
    ''' A company file from the template, Before run on it, opened in a main window (logged in as
    ''' ADMINISTRADOR); Body runs with the file open. Message boxes not answered by Reply are closed.
    ''' </summary>
    Private Sub WithCompany(ByVal Before As Action(Of String), ByVal Body As Action(Of frmMain, String))
        ' The copy's directory is deleted in the outer Finally, even when the open or the body
        ' fails.
        Dim File As String = TemplateCopy("screens.twn")
        ' Runs on the copy while it is still closed, so the rows it adds are present when the
        ' program opens the file.
        If Before IsNot Nothing Then Before(File)
        Try
            RunSta(Sub()
                       Dim Main As New frmMain
                       Main.Show()
                       ' Forms go to Reply when a test has set one. Otherwise a message box has
                       ' its text recorded in Shown and is closed, and other forms are left alone.
                       Dim Answer = LoggingIn(Sub(f)
                                                  If Reply IsNot Nothing Then
                                                      Reply(f)
                                                  ElseIf IsMessageBox(f) Then
                                                      Shown.Add(MessageText(f))
                                                      f.Close()
                                                  End If
                                              End Sub)
                       Try
                           ' Asserted inside the Try, so a failed open still stops the timer and
                           ' closes the database and the window.
                           Assert.True(ClsDatabase.OpenDatabase(File))
                           ' Drops what the open itself showed, so Shown holds only the messages
                           ' of the test's own steps.
                           Shown.Clear()
                           Body(Main, File)
                       Finally
                           Answer.Stop()
                           ClsDatabase.CloseDatabase()
                           Main.Close()
                           ' Cleared so that the next test's main window is not mistaken for this
                           ' closed one.
                           ModCommon.MainForm = Nothing
                       End Try
                   End Sub)
        Finally
            ' Pooled connections keep the file open; clearing them first lets the directory be
            ' deleted.
            SQLiteConnection.ClearAllPools()
            Directory.Delete(Path.GetDirectoryName(File), True)
        End Try
    End Sub

    Private Shared Sub Sql(ByVal File As String, ByVal Text As String, ParamArray Values() As Object)
        Using c As New SQLiteConnection("Data Source=" & File & ";Version=3;")
            c.Open()
            Exec(c, Text, Values)
        End Using
    End Sub

    ''' <summary>
    ''' Shift, pay type and active are codes that the Employees screen turns into text. In the
    ''' listing test, shift 2 shows Nocturna, 8 shows Por turnos and 99 shows Otra Jornada. Pay type
    ''' 0 is Mensual, 1 is Quincenal and 2 is Semanal. Active 1 is Activo and 0 is Baja.
    ''' </summary>
    Private Shared Sub AddEmployee(ByVal File As String, ByVal Number As Integer, ByVal Name As String, ByVal Shift As Integer, ByVal PayType As Integer, ByVal Active As Integer)
        Sql(File, "INSERT INTO twnom_empleados (numero, nombre, turno, tipo_calculo, activo) VALUES (@p0, @p1, @p2, @p3, @p4)", Number, Name, Shift, PayType, Active)
    End Sub


    ''' <summary>Opens the left-menu entry Index (0, 1 or 3), leaving a list screen first so it is built anew.</summary>
    Private Shared Function OpenScreen(ByVal Main As frmMain, ByVal Index As Integer) As frmChild
        ' A screen is built when its entry becomes selected, so another entry is selected first:
        ' entry 3 before entry 0 or 1, and entry 0 before entry 3. LastChild then holds the screen
        ' just opened.
        Main.lvwLeftMenu.Items(If(Index = 3, 0, 3)).Selected = True
        Main.lvwLeftMenu.Items(Index).Selected = True
        Return Main.LastChild
    End Function

    ''' <summary>
    ''' Gives one string per row. SubItems begin with the item's own text, so an employee row reads
    ''' number|name|shift|pay type|state.
    ''' </summary>
    Private Shared Function Rows(ByVal Child As frmChildWithListView) As String()
        Return Child.lvwMain.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>
    ''' Three employees are inserted out of number order and listed by number (7, 12, 30), with
    ''' their codes turned into text. Copiar puts a tab-separated copy on the clipboard, whose
    ''' header line ends with a tab while the rows do not.
    ''' </summary>
    <Fact>
    Public Sub EmployeesListsShiftPayTypeAndStateAndCopiesTheList()
        Dim Columns As String = Nothing, Listed As String() = Nothing, Buttons As String = Nothing, Copied As String = Nothing
        WithCompany(Nothing,
                    Sub(Main, File)
                        ' Added through a separate connection after the open; the screen opened
                        ' next reads them.
                        AddEmployee(File, 12, "Luis", 99, 0, 0)
                        AddEmployee(File, 7, "Ana", 2, 2, 1)
                        AddEmployee(File, 30, "Eva", 8, 1, 1)
                        Dim Child = DirectCast(OpenScreen(Main, 0), frmEmployees)
                        Columns = String.Join("|", Child.lvwMain.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
                        Listed = Rows(Child)
                        ' Gives each button as its trimmed text, followed by (off) when it is
                        ' disabled.
                        Buttons = String.Join("|", Child.tlsRightButtons.Items.Cast(Of ToolStripItem).Select(Function(b) b.Text.Trim & If(b.Enabled, "", "(off)")))
                        Button(Child, "&Copiar").PerformClick()
                        Copied = Clipboard.GetText()
                    End Sub)
        Assert.Equal("Número|Nombre|Jornada|Tipo de pago|Activo", Columns)
        Assert.Equal({"7|Ana|Nocturna|Semanal|Activo", "12|Luis|Otra Jornada|Mensual|Baja", "30|Eva|Por turnos|Quincenal|Activo"}, Listed)
        ' No licence here: no Reingreso button; the buttons that need a row wait for one.
        Assert.Equal("&Nuevo empleado|&Editar empleado(off)|&Baja de empleado(off)|&Cambios en grupo(off)|&Copiar", Buttons)
        Assert.Equal("Número" & vbTab & "Nombre" & vbTab & "Jornada" & vbTab & "Tipo de pago" & vbTab & "Activo" & vbTab & vbCrLf &
                     "7" & vbTab & "Ana" & vbTab & "Nocturna" & vbTab & "Semanal" & vbTab & "Activo" & vbCrLf &
                     "12" & vbTab & "Luis" & vbTab & "Otra Jornada" & vbTab & "Mensual" & vbTab & "Baja" & vbCrLf &
                     "30" & vbTab & "Eva" & vbTab & "Por turnos" & vbTab & "Quincenal" & vbTab & "Activo" & vbCrLf, Copied)
    End Sub

    ''' <summary>
    ''' Page text may give a row an id that is no number, or fewer fields than the header: the list
    ''' is refilled with that row selected, and copied with empty cells for the missing fields.
    ''' </summary>
    <Fact>
    Public Sub ListFromPageTextWithOddRowsRefillsAndCopies()
        Dim Listed As String() = Nothing, Copied As String = Nothing
        WithCompany(Nothing,
                    Sub(Main, File)
                        Dim Child = DirectCast(OpenScreen(Main, 0), frmEmployees)
                        ' A header line, then rows split by <BR> and fields by ~, with the first
                        ' field an id. Row A1 has an id that is no number, and row 2 lacks the
                        ' Sueldo field.
                        Dim Page = "id~Nombre~Sueldo<BR>A1~Ana~100<BR>2~Beto<BR>"
                        Child.FillListView(Page)
                        ' Selecting a row before refilling makes the second fill run with a
                        ' selection to keep.
                        Child.lvwMain.Items(0).Selected = True
                        Child.FillListView(Page)
                        Listed = Rows(Child)
                        Button(Child, "&Copiar").PerformClick()
                        Copied = Clipboard.GetText()
                    End Sub)
        ' The id column is not shown: each row keeps only Nombre and Sueldo, and the short row has
        ' a single cell.
        Assert.Equal({"Ana|100", "Beto"}, Listed)
        ' With tabs read as '|', the header and the short row end with a separator and the full
        ' row does not.
        Assert.Equal("Nombre|Sueldo|" & vbCrLf & "Ana|100" & vbCrLf & "Beto|" & vbCrLf, Copied.Replace(vbTab, "|"))
    End Sub

    <Fact>
    Public Sub DemoFileLocksNewTerminateAndGroupButtons()
        Dim Loaded As String = Nothing, Selected As String = Nothing
        ' Five active employees are added before the open, all named 'Empleado n' with shift 1 and
        ' pay type 1, as the demo file holds them.
        WithCompany(Sub(File)
                        For n As Integer = 1 To 5
                            AddEmployee(File, n, "Empleado " & n, 1, 1, 1)
                        Next
                    End Sub,
                    Sub(Main, File)
                        Dim Child = DirectCast(OpenScreen(Main, 0), frmEmployees)
                        ' Re-reads the buttons each time it is called, so the two snapshots show
                        ' the state at load and after the selection.
                        Dim State = Function() String.Join("|", Child.tlsRightButtons.Items.Cast(Of ToolStripItem).Select(Function(b) b.Text.Trim & If(b.Enabled, "", "(off)")))
                        Loaded = State()
                        Child.lvwMain.Items(0).Selected = True
                        Selected = State()
                        ' With Reply unset, the refusal goes through WithCompany's default handler
                        ' into Shown.
                        Button(Child, "&Cambios en grupo").PerformClick()
                    End Sub)
        ' The five "Empleado n" of the demo file open without a licence. The lock is set at load;
        ' a selection enables the buttons that need one again, and the group edit refuses itself.
        Assert.Equal("&Nuevo empleado(off)|&Editar empleado(off)|&Baja de empleado(off)|&Cambios en grupo(off)|&Copiar", Loaded)
        Assert.Equal("&Nuevo empleado(off)|&Editar empleado|&Baja de empleado|&Cambios en grupo|&Copiar", Selected)
        Assert.Equal({"No es posible editar un grupo de empleados en la versión de demostración."}, Shown)
    End Sub

    ''' <summary>
    ''' The file already holds P001 Sueldo; P100 and D002 are added. The list comes ordered by key,
    ''' with type P/D shown as Percepción/Deducción and gravable 1/0 as Gravable/No Gravable. P100
    ''' is deleted on Yes and kept on No, and the copy matches the rows that are left.
    ''' </summary>
    <Theory>
    <InlineData(DialogResult.Yes, "D002|002|Préstamo|Deducción|No Gravable", "P001|001|Sueldo|Percepción|Gravable")>
    <InlineData(DialogResult.No, "D002|002|Préstamo|Deducción|No Gravable", "P001|001|Sueldo|Percepción|Gravable", "P100|038|Bono|Percepción|Gravable")>
    Public Sub PerceptionsDeductionsListDeleteAsAnsweredAndCopy(ByVal Answer As DialogResult, ParamArray Expected() As String)
        Dim Before As String() = Nothing, After As String() = Nothing, Copied As String = Nothing
        WithCompany(Sub(File)
                        Sql(File, "INSERT INTO twnom_pyd (clave, clave_sat, concepto, tipo, gravable) VALUES (@p0, @p1, @p2, @p3, @p4)", "P100", "038", "Bono", "P", "1")
                        Sql(File, "INSERT INTO twnom_pyd (clave, clave_sat, concepto, tipo, gravable) VALUES (@p0, @p1, @p2, @p3, @p4)", "D002", "002", "Préstamo", "D", "0")
                    End Sub,
                    Sub(Main, File)
                        Dim Child = DirectCast(OpenScreen(Main, 1), frmPerceptionsDeductions)
                        Before = Rows(Child)
                        Child.lvwMain.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "P100").Selected = True
                        ' Setting DialogResult closes the modal confirmation with the theory's
                        ' answer, after its text is recorded.
                        Reply = Sub(f)
                                    If IsMessageBox(f) Then Shown.Add(MessageText(f)) : f.DialogResult = Answer
                                End Sub
                        Button(Child, "&Borrar P/D").PerformClick()
                        After = Rows(Child)
                        Button(Child, "&Copiar").PerformClick()
                        Copied = Clipboard.GetText()
                    End Sub)
        Assert.Equal({"D002|002|Préstamo|Deducción|No Gravable", "P001|001|Sueldo|Percepción|Gravable", "P100|038|Bono|Percepción|Gravable"}, Before)
        Assert.Equal({"¿Está seguro que desea borrar la percepción/deducción con clave P100?"}, Shown)
        Assert.Equal(Expected, After)
        ' The column names with a trailing separator, then the expected rows, each ended by a line
        ' break.
        Assert.Equal("Clave|Clave SAT|Concepto|Tipo|Gravable|" & vbCrLf & String.Join(vbCrLf, Expected) & vbCrLf, Copied.Replace(vbTab, "|"))
    End Sub

    ''' <summary>Clicks after the timer's tick has returned, so a dialog it opens is answered too.</summary>
    Private Shared Sub ClickLater(ByVal b As Control)
        ' b must implement IButtonControl; the click runs on b's thread through its message queue.
        b.BeginInvoke(New Action(Sub() DirectCast(b, IButtonControl).PerformClick()))
    End Sub

    Private Shared Function Scalar(ByVal Query As String) As String
        Return ClsDatabase.ExecuteScalar(Query, "").ToString
    End Function

    ''' <summary>
    ''' Adds a user through the frmUser dialog, checking when Aceptar is enabled, then edits that
    ''' user with empty passwords. The list, the stored row and the copy are checked after the
    ''' steps.
    ''' </summary>
    <Fact>
    Public Sub UsersNewAndEditThroughTheUserDialogAndCopy()
        Dim States As New List(Of String), Prefilled As String = Nothing, Added As String() = Nothing, Stored As String = Nothing
        Dim Edited As String() = Nothing, Copied As String = Nothing
        WithCompany(Nothing,
                    Sub(Main, File)
                        Dim Child = DirectCast(OpenScreen(Main, 3), frmUsers)
                        ' The timer calls Reply on every tick while a dialog is open. Done lets
                        ' each form be scripted once, so the fields are not retyped and Aceptar is
                        ' not clicked again.
                        Dim Done As New HashSet(Of Form)
                        ' New: a taken name and differing passwords keep Aceptar off.
                        Reply = Sub(f)
                                    If TypeOf f Is frmUser AndAlso Done.Add(f) Then
                                        Dim u = DirectCast(f, frmUser)
                                        ' Tries an existing name, then differing passwords, then a
                                        ' usable pair. btnOK.Enabled is recorded after each,
                                        ' giving False, False, True.
                                        For Each Entry In {"ADMINISTRADOR|x1|x1", "Ana|x1|x2", "Ana|x1|x1"}
                                            Dim v = Entry.Split("|"c)
                                            u.txtName.Text = v(0) : u.txtPassword.Text = v(1) : u.txtPassword2.Text = v(2)
                                            States.Add(Entry & "=" & u.btnOK.Enabled)
                                        Next
                                        u.txtComment.Text = "Caja"
                                        ClickLater(u.btnOK)
                                    End If
                                End Sub
                        Button(Child, "&Nuevo usuario").PerformClick()
                        Added = Rows(Child)
                        ' The name typed in mixed case is stored upper-cased as ANA, with password
                        ' x1 and comment Caja.
                        Stored = Scalar("SELECT Name || '|' || Password || '|' || Comment FROM User WHERE Name = 'ANA'")
                        ' Edit: the dialog comes filled; an empty password is confirmed first.
                        Child.lvwMain.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "ANA").Selected = True
                        Reply = Sub(f)
                                    If TypeOf f Is frmUser AndAlso Done.Add(f) Then
                                        Dim u = DirectCast(f, frmUser)
                                        Prefilled = u.txtName.Text & "|" & u.txtPassword.Text & "|" & u.txtPassword2.Text & "|" & u.txtComment.Text
                                        ' Emptying both passwords makes saving ask for
                                        ' confirmation, which the branch below answers Yes.
                                        u.txtPassword.Text = "" : u.txtPassword2.Text = "" : u.txtComment.Text = "Nómina"
                                        ClickLater(u.btnOK)
                                    ElseIf IsMessageBox(f) AndAlso Done.Add(f) Then
                                        Shown.Add(MessageText(f))
                                        f.DialogResult = DialogResult.Yes
                                    End If
                                End Sub
                        Button(Child, "&Editar usuario").PerformClick()
                        Edited = Rows(Child)
                        Button(Child, "&Copiar").PerformClick()
                        Copied = Clipboard.GetText()
                    End Sub)
        Assert.Equal({"ADMINISTRADOR|x1|x1=False", "Ana|x1|x2=False", "Ana|x1|x1=True"}, States)
        Assert.Equal({"ADMINISTRADOR|Administrador del sistema", "ANA|Caja"}, Added)
        Assert.Equal("ANA|x1|Caja", Stored)
        Assert.Equal("ANA|x1|x1|Caja", Prefilled)
        Assert.Equal({"¿Confirma que desea dejar la contraseña de este usuario vacía?"}, Shown)
        Assert.Equal({"ADMINISTRADOR|Administrador del sistema", "ANA|Nómina"}, Edited)
        Assert.Equal("Nombre de usuario|Comentario|" & vbCrLf & "ADMINISTRADOR|Administrador del sistema" & vbCrLf & "ANA|Nómina" & vbCrLf, Copied.Replace(vbTab, "|"))
    End Sub

    ''' <summary>
    ''' ANA is inserted before the open with an empty password and comment. Deleting ADMINISTRADOR
    ''' is refused with a message and the list keeps both users, while deleting ANA is confirmed and
    ''' removes ANA from the list.
    ''' </summary>
    <Theory>
    <InlineData("ADMINISTRADOR", "El usuario ADMINISTRADOR no puede ser borrado.", "ADMINISTRADOR|ANA")>
    <InlineData("ANA", "¿Está seguro que desea borrar al usuario ANA?", "ADMINISTRADOR")>
    Public Sub UsersDeleteAllButAdministrador(ByVal Name As String, ByVal Message As String, ByVal Left As String)
        Dim Listed As String = Nothing
        WithCompany(Sub(File) Sql(File, "INSERT INTO User (Name, Password, Comment) VALUES (@p0, @p1, @p2)", "ANA", "", ""),
                    Sub(Main, File)
                        Dim Child = DirectCast(OpenScreen(Main, 3), frmUsers)
                        Child.lvwMain.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = Name).Selected = True
                        Reply = Sub(f)
                                    ' Yes answers both the confirmation and the refusal; each
                                    ' box's text is recorded first.
                                    If IsMessageBox(f) Then Shown.Add(MessageText(f)) : f.DialogResult = DialogResult.Yes
                                End Sub
                        Button(Child, "&Borrar usuario").PerformClick()
                        Listed = String.Join("|", Child.lvwMain.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                    End Sub)
        Assert.Equal({Message}, Shown)
        Assert.Equal(Left, Listed)
    End Sub

    ''' <summary>
    ''' Per period type: the letter, the tipo_calculo code, the suffix of the id_periodo_ column in
    ''' twnom_configuracion, and the first and last day of a January period. W is 2 with days 1–7, F
    ''' is 1 with days 1–15, and M is 0 with days 1–31.
    ''' </summary>
    Private Shared ReadOnly Kinds As String() = {"W|2|semanal|1|7", "F|1|quincenal|1|15", "M|0|mensual|1|31"}

    ''' <summary>Periods of the letters in Types (W, F, M), made the current ones of 2025, the active year.</summary>
    Private Shared Sub AddPeriods(ByVal File As String, ByVal Types As String)
        ' For Types 'WM', inserts a weekly period for 1–7 January 2025 and a monthly one for 1–31
        ' January. Each is made current by pointing the active configuration at the newest
        ' id_periodo.
        For Each k In Kinds.Select(Function(x) x.Split("|"c)).Where(Function(x) Types.Contains(x(0)))
            Sql(File, "INSERT INTO twnom_periodos (tipo_calculo, dia_ingreso, mes_ingreso, ano_ingreso, dia_baja, mes_baja, ano_baja) VALUES (@p0, @p1, 1, 2025, @p2, 1, 2025)", CInt(k(1)), CInt(k(3)), CInt(k(4)))
            ' The suffix from Kinds is pasted into the column name, since a column name cannot be
            ' a parameter.
            Sql(File, "UPDATE twnom_configuracion SET id_periodo_" & k(2) & " = (SELECT MAX(id_periodo) FROM twnom_periodos) WHERE activo")
        Next
    End Sub

    ''' <summary>An active employee of each type in Types (once the file is open: no licence here).</summary>
    Private Shared Sub AddActive(ByVal File As String, ByVal Types As String)
        ' The employee number is the pay type code plus one (W 3, F 2, M 1), so the numbers
        ' differ. Each employee is named after its type, with shift 1, and is active.
        For Each k In Kinds.Select(Function(x) x.Split("|"c)).Where(Function(x) Types.Contains(x(0)))
            AddEmployee(File, CInt(k(1)) + 1, k(2), 1, CInt(k(1)), 1)
        Next
    End Sub

    ''' <summary>
    ''' 'tsbWeek' loses its first three letters to give 'Week', then gets * if checked, + if enabled
    ''' but unchecked, or - if disabled, for example 'Week- Fortnight- Month*'.
    ''' </summary>
    Private Shared Function PeriodButtons(ByVal Child As frmChild) As String
        Return String.Join(" ", {Child.tsbWeek, Child.tsbFortnight, Child.tsbMonth}.Select(Function(b) b.Name.Substring(3) & If(b.Enabled, If(b.Checked, "*", "+"), "-")))
    End Function

    ' A screen enables the types with a current period of the active year; with the employees
    ' requirement (as Payroll and Reports set it) only those with active employees too.
    <Theory>
    <InlineData("", "", False, "Week- Fortnight- Month-")>
    <InlineData("M", "", False, "Week- Fortnight- Month*")>
    <InlineData("WM", "", True, "Week- Fortnight- Month-")>
    <InlineData("WM", "WF", True, "Week* Fortnight- Month-")>
    <InlineData("WFM", "M", True, "Week- Fortnight- Month*")>
    Public Sub PeriodTypeButtonsEnableFromPeriodsAndEmployees(ByVal Types As String, ByVal Active As String, ByVal RequireEmployees As Boolean, ByVal Expected As String)
        ' Take periods 'WM' and employees 'WF' under the requirement. Week has both and is
        ' checked; Fortnight has employees but no period and Month has a period but no employees,
        ' so both are off. In every case shown, a lone enabled type comes checked.
        Dim Seen As String = Nothing
        WithCompany(Sub(File) AddPeriods(File, Types),
                    Sub(Main, File)
                        AddActive(File, Active)
                        Dim Child = OpenScreen(Main, 0)
                        ' Set after the screen opened; the buttons read right after already
                        ' reflect it.
                        Child.PeriodButtonEnabledsRequireEmployees = RequireEmployees
                        Seen = PeriodButtons(Child)
                    End Sub)
        Assert.Equal(Expected, Seen)
    End Sub

    <Fact>
    Public Sub PeriodTypeChoiceStaysOneAndCarriesToTheNextScreen()
        Dim Seen As New List(Of String)
        WithCompany(Sub(File) AddPeriods(File, "WFM"),
                    Sub(Main, File)
                        Dim Child = OpenScreen(Main, 0)
                        Child.tsbWeek.PerformClick()
                        ' The current type is read off the screen right after the first click,
                        ' next to the buttons.
                        Seen.Add(PeriodButtons(Child) & " " & Child.CurrentSelectedPeriodType.ToString)
                        Child.tsbWeek.PerformClick()
                        Seen.Add(PeriodButtons(Child))
                        ' Opening screen 1 builds a new child, and its buttons are read before any
                        ' click on it.
                        Seen.Add(PeriodButtons(OpenScreen(Main, 1)))
                        Main.LastChild.tsbFortnight.PerformClick()
                    End Sub)
        ' A click checks one type only; clicking it again keeps it; the next screen starts on it.
        Assert.Equal({"Week* Fortnight+ Month+ Week", "Week* Fortnight+ Month+", "Week* Fortnight+ Month+"}, Seen)
    End Sub

    ''' <summary>
    ''' The picker offers only types that have a period. With 'WM', the preselected Fortnight has
    ''' none, so it is disabled, and Week, the first enabled one, is checked and returned. With only
    ''' F, the single type comes checked and Cancel returns None.
    ''' </summary>
    <Theory>
    <InlineData("WM", ClsPeriod.EPeriodType.Fortnight, DialogResult.OK, "Week* Fortnight- Month+", ClsPeriod.EPeriodType.Week)>
    <InlineData("WFM", ClsPeriod.EPeriodType.Month, DialogResult.OK, "Week+ Fortnight+ Month*", ClsPeriod.EPeriodType.Month)>
    <InlineData("F", ClsPeriod.EPeriodType.None, DialogResult.Cancel, "Week- Fortnight* Month-", ClsPeriod.EPeriodType.None)>
    Public Sub PeriodTypePickerOffersTheTypesWithPeriods(ByVal Types As String, ByVal Selected As ClsPeriod.EPeriodType, ByVal Answer As DialogResult, ByVal Offered As String, ByVal Expected As ClsPeriod.EPeriodType)
        Dim Seen As String = Nothing, Chosen As ClsPeriod.EPeriodType
        WithCompany(Sub(File) AddPeriods(File, Types),
                    Sub(Main, File)
                        Reply = Sub(f)
                                    ' Seen Is Nothing limits the script to the first tick that
                                    ' finds the picker.
                                    If TypeOf f Is frmPeriodType AndAlso Seen Is Nothing Then
                                        Dim p = DirectCast(f, frmPeriodType)
                                        Seen = String.Join(" ", {p.radWeek, p.radFortnight, p.radMonth}.Select(Function(r) r.Name.Substring(3) & If(r.Enabled, If(r.Checked, "*", "+"), "-")))
                                        ClickLater(If(Answer = DialogResult.OK, p.btnOK, p.btnCancel))
                                    End If
                                End Sub
                        Using Picker As New frmPeriodType
                            ' Shows the picker modally and returns only after the queued click has
                            ' closed it.
                            Chosen = Picker.GetEditPeriodType("Tipo:", Selected)
                        End Using
                    End Sub)
        Assert.Equal(Offered, Seen)
        Assert.Equal(Expected, Chosen)
    End Sub

    ''' <summary>
    ''' No company file is needed: both dialogs are shown through their shared methods and scripted
    ''' by the timer. OK gives 3 receipts and the picked day at 00:00, with the 10:30 time dropped.
    ''' Cancel gives 0 and no date.
    ''' </summary>
    <Theory>
    <InlineData(DialogResult.OK, 3, "2025-03-04 00:00")>
    <InlineData(DialogResult.Cancel, 0, "")>
    Public Sub ReceiptsAndDatePickersGiveTheChoiceOrNothingOnCancel(ByVal Answer As DialogResult, ByVal Receipts As Integer, ByVal Day As String)
        Dim Count As Integer = -1, Picked As Date? = Nothing, Prompt As String = Nothing
        RunSta(Sub()
                   Dim Timer = Answering(Sub(f)
                                             If TypeOf f Is frmReceiptsPerSheets Then
                                                 DirectCast(f, frmReceiptsPerSheets).nudReceipts.Value = 3
                                                 ' Setting DialogResult closes the modal dialog with
                                                 ' that answer, after the value has been set.
                                                 f.DialogResult = Answer
                                             ElseIf TypeOf f Is frmDateSelector Then
                                                 Prompt = DirectCast(f, frmDateSelector).lblNotice.Text
                                                 DirectCast(f, frmDateSelector).dateTimePickerValue.Value = New Date(2025, 3, 4, 10, 30, 0)
                                                 f.DialogResult = Answer
                                             End If
                                         End Sub)
                   Count = frmReceiptsPerSheets.GetReceiptsPerSheets()
                   ' Has no owner window; the prompt text appears in lblNotice, which the timer
                   ' records.
                   Picked = frmDateSelector.Ask(Nothing, "Ingrese la fecha de pago")
                   Timer.Stop()
               End Sub)
        Assert.Equal(Receipts, Count)
        Assert.Equal("Ingrese la fecha de pago", Prompt)
        Assert.Equal(Day, If(Picked.HasValue, Picked.Value.ToString("yyyy-MM-dd HH:mm"), ""))
    End Sub

    ' Malformed keys: wrong kind letter, a zero where a digit goes, 4th and 10th characters
    ' differing, a check part the rule never makes (it has no zeros), and a short key.
    <Theory>
    <InlineData("AXCDE1FGHD12345", True, "Licencia incorrecta.")>
    <InlineData("ALCDE0FGHD12345", True, "Licencia incorrecta.")>
    <InlineData("ALCDE1FGHZ12345", True, "Licencia incorrecta.")>
    <InlineData("AQCDE1FGHD00000", True, "Licencia incorrecta.")>
    <InlineData("ALCDE1FGH", False, Nothing)>
    Public Sub ProductKeyRefusesMalformedKeys(ByVal Key As String, ByVal CanAdd As Boolean, ByVal Message As String)
        ' Addable stays Nothing unless the key dialog was scripted, so the assertion fails if the
        ' dialog never showed. Licences starts at -1 for the same reason.
        Dim Addable As Boolean?, Licences As Integer = -1
        RunSta(Sub()
                   Dim Main As New frmMain
                   Main.Show()
                   ' The key is typed only into the first key dialog the timer sees.
                   Dim Done As Boolean
                   Dim Timer = Answering(Sub(f)
                                             If IsMessageBox(f) Then
                                                 Shown.Add(MessageText(f))
                                                 f.Close()
                                             ElseIf TypeOf f Is frmProductKey AndAlso Not Done Then
                                                 Done = True
                                                 Dim k = DirectCast(f, frmProductKey)
                                                 k.radInputByHand.Checked = True
                                                 ' Splits the key into parts of 5, 4 and the rest. A
                                                 ' 15-character key fills all three, while
                                                 ' 'ALCDE1FGH' leaves the third part empty and
                                                 ' Aceptar off.
                                                 k.txtLicensePart1.Text = Key.Substring(0, 5)
                                                 k.txtLicensePart2.Text = Key.Substring(5, 4)
                                                 k.txtLicensePart3.Text = Key.Substring(9)
                                                 Addable = k.btnOK.Enabled
                                                 ' Clicked later, so the refusal box the click raises
                                                 ' is seen, recorded and closed by a later tick.
                                                 If Addable Then ClickLater(k.btnOK)
                                             ElseIf TypeOf f Is frmProductKey AndAlso Not Application.OpenForms.Cast(Of Form).Any(AddressOf IsMessageBox) Then
                                                 f.Close()
                                             End If
                                         End Sub)
                   ' The menu click shows the key dialog modally and returns once a later tick has
                   ' closed it through the last branch, with or without a refusal first.
                   Main.mnuProductKey.PerformClick()
                   Timer.Stop()
                   ' Zero in every case: none of the keys tried here ends up among the stored
                   ' licences.
                   Licences = frmProductKey.GetLicensesFromRegistry().Count
                   Main.Close()
                   ' Cleared so that later tests do not find this window.
                   ModCommon.MainForm = Nothing
               End Sub)
        Assert.Equal(CanAdd, Addable)
        Assert.Equal(If(Message Is Nothing, New String() {}, {Message}), Shown)
        Assert.Equal(0, Licences)
    End Sub

End Class
