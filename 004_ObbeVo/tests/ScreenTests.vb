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
    Private Reply As Action(Of Form)

    ''' <summary>
    ''' A company file from the template, Before run on it, opened in a main window (logged in as
    ''' ADMINISTRADOR); Body runs with the file open. Message boxes not answered by Reply are closed.
    ''' </summary>
    Private Sub WithCompany(ByVal Before As Action(Of String), ByVal Body As Action(Of frmMain, String))
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Folder)
        Dim File As String = Path.Combine(Folder, "screens.twn")
        IO.File.WriteAllBytes(File, Global.ObbeVo.My.Resources._Default)
        If Before IsNot Nothing Then Before(File)
        Try
            RunSta(Sub()
                       Dim Main As New frmMain
                       Main.Show()
                       Dim Answer = Answering(Sub(f)
                                                  If TypeOf f Is frmAccess Then
                                                      DirectCast(f, frmAccess).txtName.Text = "ADMINISTRADOR"
                                                      DirectCast(f, frmAccess).btnOK.PerformClick()
                                                  ElseIf Reply IsNot Nothing Then
                                                      Reply(f)
                                                  ElseIf IsMessageBox(f) Then
                                                      Shown.Add(MessageText(f))
                                                      f.Close()
                                                  End If
                                              End Sub)
                       Try
                           Assert.True(ClsDatabase.OpenDatabase(File))
                           Shown.Clear()
                           Body(Main, File)
                       Finally
                           Answer.Stop()
                           ClsDatabase.CloseDatabase()
                           Main.Close()
                           ModCommon.MainForm = Nothing
                       End Try
                   End Sub)
        Finally
            SQLiteConnection.ClearAllPools()
            Directory.Delete(Folder, True)
        End Try
    End Sub

    Private Shared Sub Sql(ByVal File As String, ByVal Text As String, ParamArray Values() As Object)
        Using c As New SQLiteConnection("Data Source=" & File & ";Version=3;")
            c.Open()
            Using Cmd As New SQLiteCommand(Text, c)
                For i As Integer = 0 To Values.Length - 1
                    Cmd.Parameters.AddWithValue("@p" & i, Values(i))
                Next
                Cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Shared Sub AddEmployee(ByVal File As String, ByVal Number As Integer, ByVal Name As String, ByVal Shift As Integer, ByVal PayType As Integer, ByVal Active As Integer)
        Sql(File, "INSERT INTO twnom_empleados (numero, nombre, turno, tipo_calculo, activo) VALUES (@p0, @p1, @p2, @p3, @p4)", Number, Name, Shift, PayType, Active)
    End Sub

    ''' <summary>The text of a Mono MessageBoxForm.</summary>
    Private Shared Function MessageText(ByVal f As Form) As String
        Return CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
    End Function

    ''' <summary>Opens the left-menu entry Index (0, 1 or 3), leaving a list screen first so it is built anew.</summary>
    Private Shared Function OpenScreen(ByVal Main As frmMain, ByVal Index As Integer) As frmChild
        Main.lvwLeftMenu.Items(If(Index = 3, 0, 3)).Selected = True
        Main.lvwLeftMenu.Items(Index).Selected = True
        Return Main.LastChild
    End Function

    Private Shared Function Button(ByVal Child As frmChild, ByVal Text As String) As ToolStripItem
        Return Child.tlsRightButtons.Items.Cast(Of ToolStripItem).Single(Function(b) b.Text.Trim = Text)
    End Function

    Private Shared Function Rows(ByVal Child As frmChildWithListView) As String()
        Return Child.lvwMain.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    <Fact>
    Public Sub EmployeesListsShiftPayTypeAndStateAndCopiesTheList()
        Dim Columns As String = Nothing, Listed As String() = Nothing, Buttons As String = Nothing, Copied As String = Nothing
        WithCompany(Nothing,
                    Sub(Main, File)
                        AddEmployee(File, 12, "Luis", 99, 0, 0)
                        AddEmployee(File, 7, "Ana", 2, 2, 1)
                        AddEmployee(File, 30, "Eva", 8, 1, 1)
                        Dim Child = DirectCast(OpenScreen(Main, 0), frmEmployees)
                        Columns = String.Join("|", Child.lvwMain.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
                        Listed = Rows(Child)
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

    <Fact>
    Public Sub DemoFileLocksNewTerminateAndGroupButtons()
        Dim Loaded As String = Nothing, Selected As String = Nothing
        WithCompany(Sub(File)
                        For n As Integer = 1 To 5
                            AddEmployee(File, n, "Empleado " & n, 1, 1, 1)
                        Next
                    End Sub,
                    Sub(Main, File)
                        Dim Child = DirectCast(OpenScreen(Main, 0), frmEmployees)
                        Dim State = Function() String.Join("|", Child.tlsRightButtons.Items.Cast(Of ToolStripItem).Select(Function(b) b.Text.Trim & If(b.Enabled, "", "(off)")))
                        Loaded = State()
                        Child.lvwMain.Items(0).Selected = True
                        Selected = State()
                        Button(Child, "&Cambios en grupo").PerformClick()
                    End Sub)
        ' The five "Empleado n" of the demo file open without a licence. The lock is set at load;
        ' a selection enables the buttons that need one again, and the group edit refuses itself.
        Assert.Equal("&Nuevo empleado(off)|&Editar empleado(off)|&Baja de empleado(off)|&Cambios en grupo(off)|&Copiar", Loaded)
        Assert.Equal("&Nuevo empleado(off)|&Editar empleado|&Baja de empleado|&Cambios en grupo|&Copiar", Selected)
        Assert.Equal({"No es posible editar un grupo de empleados en la versión de demostración."}, Shown)
    End Sub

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
        Assert.Equal("Clave|Clave SAT|Concepto|Tipo|Gravable|" & vbCrLf & String.Join(vbCrLf, Expected) & vbCrLf, Copied.Replace(vbTab, "|"))
    End Sub

End Class
