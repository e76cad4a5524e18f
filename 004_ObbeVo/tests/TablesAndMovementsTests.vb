Imports System.IO
Imports System.Reflection
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Data.SQLite
Imports ObbeVo

''' <summary>
''' Tables (list, delete, activate), Period movements (assign/remove salary, copy), ClsPeriod's
''' period and salary checks, and a web button's address up to the navigation, on company files
''' made from the template.
''' </summary>
Public Class TablesAndMovementsTests

#Region " Helpers "

    ''' <summary>
    ''' A period row: type (0 month, 1 fortnight, 2 week), start and end dates.
    ''' </summary>
    Private Shared Sub AddPeriod(ByVal c As SQLiteConnection, ByVal Id As Integer, ByVal Type As Integer, ByVal Start As Date, ByVal [End] As Date)
        Exec(c, "INSERT INTO twnom_periodos (id_periodo, tipo_calculo, dia_ingreso, mes_ingreso, ano_ingreso, dia_baja, mes_baja, ano_baja) VALUES (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7)",
             Id, Type, Start.Day, Start.Month, Start.Year, [End].Day, [End].Month, [End].Year)
    End Sub

    Private Shared Sub AddEmployee(ByVal c As SQLiteConnection, ByVal Id As Integer, ByVal Name As String, ByVal Type As Integer, ByVal Salary As Double, Optional ByVal Entry As Date = #1/1/2020#)
        Exec(c, "INSERT INTO twnom_empleados (id, numero, nombre, tipo_calculo, activo, sueldo_base, dia_ingreso, mes_entrada, ano_ingreso) VALUES (@p0,@p0,@p1,@p2,1,@p3,@p4,@p5,@p6)",
             Id, Name, Type, Salary, Entry.ToString("dd"), Entry.ToString("MM"), Entry.Year)
    End Sub

    Private Shared Sub AddSalaryRow(ByVal c As SQLiteConnection, ByVal Employee As Integer, ByVal Period As Integer, ByVal Amount As Double)
        Exec(c, "INSERT INTO twnom_pyd_empleado (id_percepcion, id_empleado, concepto, cantidad, id_periodo, clave) VALUES (1,@p0,'Sueldo',@p1,@p2,'P001')", Employee, Amount, Period)
    End Sub

    ''' <summary>
    ''' Makes a company file from the template, fills it, opens it in a new main window (logging in
    ''' as ADMINISTRADOR), adds the employees (after the open: active employees without a licence
    ''' are refused at the gate), runs Body on the UI thread, then closes everything and deletes
    ''' the file.
    ''' </summary>
    Private Shared Sub WithOpenFile(ByVal Fill As Action(Of SQLiteConnection), ByVal Body As Action(Of frmMain), Optional ByVal Employees As Action(Of SQLiteConnection) = Nothing)
        Dim File As String = TemplateCopy("company.twn")
        Using c As New SQLiteConnection("Data Source=" & File & ";Version=3;")
            c.Open()
            Fill(c)
        End Using
        Try
            RunSta(Sub()
                       Dim Main As New frmMain
                       Main.Show()
                       Dim Login = LoggingIn(Sub(f)
                                                 If IsMessageBox(f) Then f.Close()
                                             End Sub)
                       Dim Opened = ClsDatabase.OpenDatabase(File)
                       Login.Stop()
                       Assert.True(Opened)
                       If Employees IsNot Nothing Then
                           Using c As New SQLiteConnection("Data Source=" & File & ";Version=3;")
                               c.Open()
                               Employees(c)
                           End Using
                       End If
                       Try
                           Body(Main)
                       Finally
                           ClsDatabase.CloseDatabase()
                           Main.Close()
                       End Try
                   End Sub)
        Finally
            SQLiteConnection.ClearAllPools()
            Directory.Delete(Path.GetDirectoryName(File), True)
        End Try
    End Sub

    ''' <summary>
    ''' Answers every message box with Yes (logging its text) and hands the first form of type T
    ''' that shows to Script, run from the message loop (not the timer tick) so the timer can still
    ''' answer the boxes the script raises. Script must close the form.
    ''' </summary>
    Private Shared Function Script(Of T As Form)(ByVal Messages As List(Of String), ByVal Act As Action(Of T)) As System.Windows.Forms.Timer
        Dim Started As Boolean
        Return Answering(Sub(f)
                             If IsMessageBox(f) Then
                                 If f.Visible AndAlso f.Tag Is Nothing Then
                                     f.Tag = "answered"
                                     Messages.Add(MessageText(f))
                                     f.DialogResult = DialogResult.Yes
                                 End If
                             ElseIf TypeOf f Is T AndAlso Not Started Then
                                 Started = True
                                 f.BeginInvoke(New Action(Sub() Act(DirectCast(f, T))))
                             End If
                         End Sub)
    End Function

    Private Shared Function Names(ByVal List As ListView) As String()
        Return List.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    Private Shared Sub SelectTag(ByVal List As ListView, ByVal Tag As String)
        List.SelectedItems.Clear()
        List.Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = Tag).Selected = True
    End Sub

    Private Shared Function Scalar(ByVal Sql As String) As Object
        Return ClsDatabase.ExecuteScalar(Sql, Nothing)
    End Function

    ''' <summary>
    ''' Records the addresses a WebBrowser is asked to open: Mono's engine-less browser keeps none, so
    ''' its host is wrapped and every Navigation.Go(url) is noted before being passed on.
    ''' </summary>
    Private Class NavigationRecorder
        Inherits RealProxy
        Private ReadOnly Target As Object
        Private ReadOnly Urls As List(Of String)

        Public Sub New(ByVal Type As Type, ByVal Target As Object, ByVal Urls As List(Of String))
            MyBase.New(Type)
            Me.Target = Target
            Me.Urls = Urls
        End Sub

        Public Overrides Function Invoke(ByVal Msg As IMessage) As IMessage
            Dim C = DirectCast(Msg, IMethodCallMessage)
            Dim M = DirectCast(C.MethodBase, MethodInfo)
            If M.Name = "Go" AndAlso C.ArgCount = 1 AndAlso TypeOf C.Args(0) Is String Then Urls.Add(CStr(C.Args(0)))
            ' Without an engine there is no navigation object to pass the call on to.
            Dim Result = If(Target Is Nothing, Nothing, M.Invoke(Target, C.Args))
            If M.Name = "get_Navigation" Then Result = New NavigationRecorder(M.ReturnType, Result, Urls).GetTransparentProxy()
            Return New ReturnMessage(Result, Nothing, 0, C.LogicalCallContext, C)
        End Function

        Public Shared Function Attach(ByVal Browser As WebBrowser) As List(Of String)
            Dim Host = GetType(WebBrowserBase).GetField("webHost", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim Urls As New List(Of String)
            Host.SetValue(Browser, New NavigationRecorder(Host.FieldType, Host.GetValue(Browser), Urls).GetTransparentProxy())
            Return Urls
        End Function
    End Class

    Private Shared Function AnswerMessages(ByVal Messages As List(Of String)) As System.Windows.Forms.Timer
        Return Script(Of frmModalWeb)(Messages, Sub(f) f.Close())
    End Function

    ''' <summary>
    ''' Runs SQL on the open company file through a connection of its own.
    ''' </summary>
    Private Shared Sub ExecOnOpenFile(ByVal Sql As String, ParamArray Values() As Object)
        Using c As New SQLiteConnection("Data Source=" & ClsDatabase.FilePath & ";Version=3;")
            c.Open()
            Exec(c, Sql, Values)
        End Using
    End Sub

#End Region

#Region " Tables "

    ''' <summary>
    ''' Each Tables menu item opens its list (ISR and subsidy for the fortnight button Load clicks).
    ''' </summary>
    <Theory>
    <InlineData("mnuTableISR", "twnom_tabla_quincenal_113", "Tablas de ISR")>
    <InlineData("mnuTableSubsidy", "twnom_subsidio_empleado_quincenal_114", "Tablas de subsidio")>
    <InlineData("mnuTableVacations", "twnom_vacaciones", "Tablas de vacaciones")>
    Public Sub TablesMenuListsTheTablesOfItsKind(ByVal Item As String, ByVal Table As String, ByVal Title As String)
        Dim Seen As String = Nothing, Messages As New List(Of String)
        WithOpenFile(Sub(c)
                         For Each Row In {New Object() {1, "Tabla 2025"}, New Object() {1, "Tabla 2025"}, New Object() {2, "Propia"}}
                             Exec(c, "INSERT INTO " & Table & " (id_tabla, nombre) VALUES (@p0,@p1)", Row)
                         Next
                     End Sub,
                     Sub(Main)
                         Dim T = Script(Of frmTables)(Messages, Sub(f)
                                                                    Seen = f.lblWindowTitle.Text & "|" & String.Join(",", Names(f.lvwMain))
                                                                    f.Close()
                                                                End Sub)
                         DirectCast(Main.mnuTables.DropDownItems(Item), ToolStripMenuItem).PerformClick()
                         T.Stop()
                     End Sub)
        Assert.Equal(Title & "|Propia,Tabla 2025", Seen)
        Assert.Empty(Messages)
    End Sub

    ''' <summary>
    ''' The default table (id 1) can't be deleted; another one is deleted, all its rows, after the
    ''' confirmation.
    ''' </summary>
    <Fact>
    Public Sub DeletingAnISRTableKeepsTheDefaultOne()
        Dim DefaultDeletable As Boolean = True, Before As String() = Nothing, After As String() = Nothing, Rows As Object = Nothing
        Dim Messages As New List(Of String)
        WithOpenFile(Sub(c)
                         Exec(c, "INSERT INTO twnom_tabla_quincenal_113 (id_tabla, nombre) VALUES (1,'Tabla 2025'),(1,'Tabla 2025'),(2,'Propia'),(2,'Propia')")
                     End Sub,
                     Sub(Main)
                         Dim T = Script(Of frmTables)(Messages, Sub(f)
                                                                    Before = Names(f.lvwMain)
                                                                    SelectTag(f.lvwMain, "1")
                                                                    DefaultDeletable = Button(f, "Borrar tabla").Enabled
                                                                    SelectTag(f.lvwMain, "2")
                                                                    Button(f, "Borrar tabla").PerformClick()
                                                                    After = Names(f.lvwMain)
                                                                    Rows = Scalar("SELECT COUNT(*) FROM twnom_tabla_quincenal_113 WHERE id_tabla=2")
                                                                    f.Close()
                                                                End Sub)
                         Main.mnuTableISR.PerformClick()
                         T.Stop()
                     End Sub)
        Assert.False(DefaultDeletable)
        Assert.Equal(New String() {"Propia", "Tabla 2025"}, Before)
        Assert.Equal(New String() {"¿Confirma que desea borrar la tabla Propia?"}, Messages)
        Assert.Equal(New String() {"Tabla 2025"}, After)
        Assert.Equal(0L, CLng(Rows))
    End Sub

    ''' <summary>
    ''' Activating a yearly setting moves the active flag and the period panel shows its year; the
    ''' active setting is refused for deletion, an inactive one is deleted.
    ''' </summary>
    <Fact>
    Public Sub AnnualSettingsActivateAndDelete()
        Dim Panel As String = Nothing, Active As Object = Nothing, Listed As String() = Nothing, Left As Object = Nothing
        Dim Messages As New List(Of String)
        WithOpenFile(Sub(c)
                         Exec(c, "INSERT INTO twnom_configuracion (id, activo, ano_fiscal) VALUES (2,0,@p0),(3,0,@p1)", 2026, 2024)
                     End Sub,
                     Sub(Main)
                         Dim T = Script(Of frmTables)(Messages, Sub(f)
                                                                    SelectTag(f.lvwMain, "2")
                                                                    Button(f, "Activar").PerformClick()
                                                                    Panel = Main.CtrSelectedPeriod.lblSettings.Text
                                                                    Active = Scalar("SELECT GROUP_CONCAT(ano_fiscal) FROM twnom_configuracion WHERE activo")
                                                                    Listed = f.lvwMain.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & i.SubItems(1).Text).ToArray()
                                                                    Button(f, "Borrar tabla").PerformClick()
                                                                    SelectTag(f.lvwMain, "3")
                                                                    Button(f, "Borrar tabla").PerformClick()
                                                                    Left = Scalar("SELECT GROUP_CONCAT(ano_fiscal) FROM twnom_configuracion")
                                                                    f.Close()
                                                                End Sub)
                         Main.mnuSettings.PerformClick()
                         T.Stop()
                     End Sub)
        Assert.Equal("Año activo: 2026", Panel)
        Assert.Equal("2026", CStr(Active))
        Assert.Equal(New String() {"2024", "2025", "Activo2026"}, Listed)
        Assert.Equal(New String() {"¿Confirma que desea cambiar la configuración anual activa?",
                                   "No se puede borrar la configuración anual activa.",
                                   "¿Confirma que desea borrar la configuración anual para el año 2024?"}, Messages)
        Assert.Equal("2025,2026", CStr(Left))
    End Sub

#End Region

#Region " Period movements "

    ''' <summary>
    ''' Opens Period movements from the left menu while no period is selected (so its Load shows the
    ''' no-periods page and waits for nothing), then selects fortnight period 1 and lists the
    ''' employees through the list's own query path, as the movements page would list them.
    ''' </summary>
    Private Shared Sub WithMovements(ByVal Body As Action(Of frmPeriodMovements, List(Of String)))
        WithOpenFile(Sub(c)
                         AddPeriod(c, 1, 1, #1/1/2025#, #1/15/2025#)
                     End Sub,
                     Sub(Main)
                         Main.lvwLeftMenu.Items(5).Selected = True
                         Dim Child = DirectCast(Main.LastChild, frmPeriodMovements)
                         ExecOnOpenFile("UPDATE twnom_configuracion SET id_periodo_quincenal=@p0 WHERE activo", 1)
                         Child.UpdateSource = "SELECT id, nombre AS Nombre, sueldo_base AS Sueldo FROM twnom_empleados ORDER BY id"
                         Child.UpdateList()
                         Dim Messages As New List(Of String)
                         Dim T = AnswerMessages(Messages)
                         Try
                             Body(Child, Messages)
                         Finally
                             T.Stop()
                         End Try
                     End Sub,
                     Sub(c)
                         AddEmployee(c, 1, "Ana", 1, 1500)
                         AddEmployee(c, 2, "Beto", 2, 700)
                         AddEmployee(c, 3, "Carla", 1, 2000)
                         AddSalaryRow(c, 3, 1, 1)
                     End Sub)
    End Sub

    Private Shared Function SalaryRows() As String
        Return CStr(Scalar("SELECT GROUP_CONCAT(id_empleado || ':' || id_periodo || ':' || cantidad || ':' || clave_sat, ' ') FROM (SELECT * FROM twnom_pyd_empleado WHERE clave='P001' ORDER BY id_empleado)"))
    End Function

    ''' <summary>
    ''' Every listed employee with a selected period of their pay type gets their base salary
    ''' (inserted or updated); the weekly one is skipped with the code's warning.
    ''' </summary>
    <Fact>
    Public Sub AssignSalaryGivesListedEmployeesTheirBaseSalary()
        Dim Rows As String = Nothing, Shown As List(Of String) = Nothing
        WithMovements(Sub(Child, Messages)
                          Button(Child, "Asignar sueldos").PerformClick()
                          Rows = SalaryRows()
                          Shown = Messages
                      End Sub)
        Assert.Equal("1:1:1500.0:001 3:1:2000.0:", Rows)
        Assert.Equal(New String() {"No hay periodo semanal seleccionado. No se asignará sueldo a los empleados de tipo de pago semanal.", "Proceso completado."}, Shown)
    End Sub

    ''' <summary>
    ''' Removing the salary sets it to the token 0.001 (inserting the row when missing); an employee
    ''' whose pay type has no selected period is refused.
    ''' </summary>
    <Fact>
    Public Sub RemoveSalaryLeavesTheTokenAmountOrRefuses()
        Dim Rows As String = Nothing, Shown As List(Of String) = Nothing
        WithMovements(Sub(Child, Messages)
                          For Each Tag In {"1", "2", "3"}
                              SelectTag(Child.lvwMain, Tag)
                              Button(Child, "Remover sueldo").PerformClick()
                          Next
                          Rows = SalaryRows()
                          Shown = Messages
                      End Sub)
        Assert.Equal("1:1:0.001: 3:1:0.001:", Rows)
        Assert.Equal(New String() {"Salario removido del empleado", "No hay periodo asignado para el empleado.", "Salario removido del empleado"}, Shown)
    End Sub

    <Fact>
    Public Sub CopyPutsTheListOnTheClipboard()
        Dim Text As String = Nothing
        WithMovements(Sub(Child, Messages)
                          Clipboard.Clear()
                          Button(Child, "Copiar").PerformClick()
                          Text = Clipboard.GetText()
                      End Sub)
        Assert.Equal("Nombre" & vbTab & "Sueldo" & vbTab & vbCrLf & "Ana" & vbTab & "1500" & vbCrLf & "Beto" & vbTab & "700" & vbCrLf & "Carla" & vbTab & "2000" & vbCrLf, Text)
    End Sub

#End Region

#Region " ClsPeriod "

    ''' <summary>
    ''' A period counts only in the active fiscal year (a week may straddle it); the selected period
    ''' follows the employee's pay type; salaries count as assigned only when non-zero, for active
    ''' employees who had entered by the period's end (entry day and month are two-digit text, so
    ''' one hired in an earlier month of the period's year is counted); a pay type without active
    ''' employees does not count as some kind with all salaries assigned.
    ''' </summary>
    <Fact>
    Public Sub PeriodAndSalaryChecks()
        Dim Got As New List(Of Object)
        WithOpenFile(Sub(c)
                         AddPeriod(c, 1, 1, #12/16/2024#, #12/31/2024#)
                         AddPeriod(c, 2, 2, #12/28/2024#, #1/3/2025#)
                         AddPeriod(c, 3, 0, #1/1/2025#, #1/31/2025#)
                         Exec(c, "UPDATE twnom_configuracion SET id_periodo_quincenal=@p0, id_periodo_semanal=@p1, id_periodo_mensual=@p2 WHERE activo", 1, 2, 3)
                     End Sub,
                     Sub(Main)
                         Got.AddRange({ClsPeriod.ThereAreFortnightPeriods, ClsPeriod.ThereAreWeekPeriods, ClsPeriod.ThereAreMonthPeriods, ClsPeriod.ThereArePeriodsOfSomeKind})
                         Got.AddRange({ClsPeriod.GetCurrentSelectedPeriodIDForEmploye(1), ClsPeriod.GetCurrentSelectedPeriodIDForEmploye(3), ClsPeriod.GetCurrentSelectedPeriodIDForEmploye(4)})
                         Got.AddRange({ClsPeriod.AllMonthActiveEmployeesHaveAssingnedSalary, ClsPeriod.AllWeekActiveEmployeesHaveAssingnedSalary, ClsPeriod.AllFortnightActiveEmployeesHaveAssingnedSalary})
                         ClsPeriod.AssingSalary(3, 2)
                         Got.AddRange({ClsPeriod.AllWeekActiveEmployeesHaveAssingnedSalary, Scalar("SELECT cantidad FROM twnom_pyd_empleado WHERE id_empleado=3")})
                         ExecOnOpenFile("DELETE FROM twnom_pyd_empleado; UPDATE twnom_empleados SET activo=0 WHERE id=5")
                         Got.Add(ClsPeriod.ActiveEmployeesOfSomeKindHaveAssignedSalary)
                     End Sub,
                     Sub(c)
                         AddEmployee(c, 1, "Ana", 0, 1500)
                         AddEmployee(c, 2, "Beto", 0, 900, #2/1/2025#)
                         AddEmployee(c, 3, "Carla", 2, 700)
                         AddEmployee(c, 4, "Dora", 7, 100)
                         AddEmployee(c, 5, "Eva", 1, 800, #2/5/2024#)
                         AddSalaryRow(c, 1, 3, 1500)
                         AddSalaryRow(c, 3, 2, 0)
                         AddSalaryRow(c, 5, 1, 800)
                     End Sub)
        Assert.Equal(New Object() {False, True, True, True, 3, 2, 0, True, False, True, True, 700.0, False}, Got.ToArray())
    End Sub

#End Region

#Region " Web pages "

    ''' <summary>
    ''' Screens whose content is a page of the local web site open it in the child's WebBrowser at
    ''' the ClsPath address (server from config.ini) for the chosen period type and buttons, clicked
    ''' in turn ("" is the fortnight button). In Reports the report clicked last, even one already
    ''' shown (at the start, the current one), is the one a period-type change shows.
    ''' </summary>
    <Theory>
    <InlineData(7, "", "http://localhost/Program/RprtQncnl.ptw")>
    <InlineData(7, "Nómina actual|", "http://localhost/Program/RprtQncnl.ptw|http://localhost/Program/RprtQncnl.ptw")>
    <InlineData(7, "Reporte anual|Reporte anual|", "http://localhost/Program/RprtAnlQncnl.ptw|http://localhost/Program/RprtAnlQncnl.ptw|http://localhost/Program/RprtAnlQncnl.ptw")>
    Public Sub WebScreensNavigateToTheirPage(ByVal Entry As Integer, ByVal ButtonTexts As String, ByVal Url As String)
        Dim Urls As List(Of String) = Nothing, Messages As New List(Of String)
        WithOpenFile(Sub(c)
                         AddPeriod(c, 1, 1, #1/1/2025#, #1/15/2025#)
                         Exec(c, "UPDATE twnom_configuracion SET id_periodo_quincenal=@p0 WHERE activo", 1)
                     End Sub,
                     Sub(Main)
                         Dim T = AnswerMessages(Messages)
                         Main.lvwLeftMenu.Items(Entry).Selected = True
                         Dim Child = DirectCast(Main.LastChild, frmChildWithWebBrowser)
                         Urls = NavigationRecorder.Attach(Child.webMain)
                         For Each ButtonText In ButtonTexts.Split("|"c)
                             If ButtonText = String.Empty Then Child.tsbFortnight.PerformClick() Else Button(Child, ButtonText).PerformClick()
                         Next
                         T.Stop()
                     End Sub,
                     Sub(c)
                         AddEmployee(c, 1, "Ana", 1, 1500)
                         AddSalaryRow(c, 1, 1, 1500)
                     End Sub)
        Assert.Empty(Messages)
        Assert.Equal(Url.Split("|"c), Urls)
    End Sub

    ''' <summary>Stands in for the browser's Internet Explorer: keeps the post data of Navigate2.</summary>
    Private Class PostRecorder
        Implements SHDocVw.InternetExplorer
        Public Posted As Byte()

        Public ReadOnly Property ReadyState As Integer Implements SHDocVw.InternetExplorer.ReadyState
            Get
                Return 4
            End Get
        End Property

        Public Sub Navigate2(ByVal URL As Object, ByVal Flags As Object, ByVal TargetFrameName As Object, ByVal PostData As Object, ByVal Headers As Object) Implements SHDocVw.InternetExplorer.Navigate2
            Posted = DirectCast(PostData, Byte())
        End Sub

        Public Event BeforeNavigate2 As SHDocVw.BeforeNavigate2EventHandler Implements SHDocVw.InternetExplorer.BeforeNavigate2
        Public Event DocumentComplete As SHDocVw.DocumentCompleteEventHandler Implements SHDocVw.InternetExplorer.DocumentComplete
    End Class

    ''' <summary>
    ''' A page request of a screen or a dialog is sent again with the company file's name as the
    ''' form field path: a name with accents and an ampersand arrives whole.
    ''' </summary>
    <Fact>
    Public Sub PageRequestsCarryTheCompanyFileNameWhole()
        Dim Paths As New List(Of String)
        Dim FilePath = GetType(ClsDatabase).GetField("_Path", BindingFlags.NonPublic Or BindingFlags.Static)
        RunSta(Sub()
                   Dim Before = FilePath.GetValue(Nothing)
                   FilePath.SetValue(Nothing, Path.Combine(Path.GetTempPath(), "Nómina Pérez & Hijos.twn"))
                   Try
                       For Each Target As Form In {New frmChild, New frmModalWeb}
                           Dim IE As New PostRecorder
                           Target.GetType().GetField("IE", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Target, IE)
                           Dim Args As Object() = {Nothing, "http://localhost/Program/x.ptw", 0, Nothing, System.Text.Encoding.ASCII.GetBytes("a=1" & Chr(0)), Nothing, False}
                           Target.GetType().GetMethod("IE_BeforeNavigate2", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, Args)
                           Dim Fields = System.Text.Encoding.ASCII.GetString(IE.Posted).TrimEnd(Chr(0)).Split("&"c)
                           Paths.Add(Uri.UnescapeDataString(Fields.Single(Function(f) f.StartsWith("path=")).Substring(5)) & "|" & Args(6).ToString)
                           Target.Dispose()
                       Next
                   Finally
                       FilePath.SetValue(Nothing, Before)
                   End Try
               End Sub)
        Assert.Equal({"Nómina Pérez & Hijos.twn|True", "Nómina Pérez & Hijos.twn|True"}, Paths)
    End Sub

    ''' <summary>
    ''' The screens' and dialogs' message filters drop the browser keys' key-down and key-up only:
    ''' a typed character with the same code (ª is BrowserSearch's 170) goes through.
    ''' </summary>
    <Fact>
    Public Sub MessageFiltersDropBrowserKeysButNotTypedCharacters()
        Dim Dropped As New List(Of String)
        RunSta(Sub()
                   For Each Filter As IMessageFilter In {New frmChild, New frmModalWeb}
                       For Each Msg In {&H100, &H102}
                           Dim m = Message.Create(IntPtr.Zero, Msg, New IntPtr(AscW("ª"c)), IntPtr.Zero)
                           Dropped.Add(Hex(Msg) & "=" & Filter.PreFilterMessage(m))
                       Next
                       DirectCast(Filter, Form).Dispose()
                   Next
               End Sub)
        Assert.Equal({"100=True", "102=False", "100=True", "102=False"}, Dropped)
    End Sub

#End Region

End Class
