Imports System.IO
Imports System.Threading
Imports System.Data.SQLite
Imports ObbeVo

''' <summary>
''' The command-line modes /IE and /IPM, started through the program's own start
''' (My.Application.Run with the arguments), on a company file in Data and an input file in
''' Program/Temp that each test makes and deletes.
''' </summary>
Public Class CommandLineTests

    Private Shared ReadOnly ExeFolder As String = Path.GetDirectoryName(GetType(frmMain).Assembly.Location)
    Private Shared ReadOnly DataFolder As String = Path.Combine(ExeFolder, "Data")
    Private Shared ReadOnly TempFolder As String = Path.Combine(ExeFolder, "Program", "Temp")

    ' Two inactive fortnightly employees (inactive: the file opens behind the licence gate with
    ' no licence), one inactive monthly employee, and two fortnights of the active year 2025.
    Private Const CompanySql As String =
        "INSERT INTO twnom_empleados (numero, nombre, tipo_calculo, activo, sueldo_base) VALUES (10, 'Ana', 1, 0, 1500), (11, 'Luis', 1, 0, 2500), (12, 'Eva', 0, 0, 9000);" &
        "INSERT INTO twnom_periodos (id_periodo, tipo_calculo, dia_ingreso, mes_ingreso, ano_ingreso, dia_baja, mes_baja, ano_baja) VALUES (1, 1, 1, 1, 2025, 15, 1, 2025), (2, 1, 16, 1, 2025, 31, 1, 2025);" &
        "UPDATE twnom_configuracion SET id_periodo_quincenal=1;"

    ''' <summary>
    ''' Writes the company file and the input file, runs ObbeVo.exe's start with Args on an STA
    ''' thread with Answer handed every open form (or, given Outside, as its own mono process on
    ''' the test's display, handed to Outside with the company file and killed after), and
    ''' deletes both files and their backups after.
    ''' </summary>
    Private Shared Sub RunProgram(ByVal Args As String(), ByVal InputLines As String, ByVal Answer As Action(Of Form), Optional ByVal Outside As Action(Of Process, String) = Nothing)
        For Each Folder In {DataFolder, TempFolder, Path.Combine(ExeFolder, "Backup")}
            Directory.CreateDirectory(Folder)
        Next
        Dim Company = Path.Combine(DataFolder, Args(1))
        Dim Input = Path.Combine(TempFolder, Args(4))
        File.WriteAllBytes(Company, Global.ObbeVo.My.Resources._Default)
        Using c As New SQLiteConnection("Data Source=" & Company & ";Version=3;")
            c.Open()
            Call New SQLiteCommand(CompanySql, c).ExecuteNonQuery()
        End Using
        File.WriteAllText(Input, InputLines)
        Dim P As Process = Nothing
        Try
            If Outside IsNot Nothing Then
                P = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(ExeFolder, "ObbeVo.exe") & """ " & String.Join(" ", Args)) With {.UseShellExecute = False})
                Outside(P, Company)
            Else
                RunSta(Sub()
                           ' As at a fresh start: no connection or main window left by an earlier test.
                           Dim Before = {ClsDatabase.Connection, ModCommon.MainForm}
                           ClsDatabase.Connection = Nothing
                           Dim Timer = Answering(Answer)
                           Try
                               ' The thread's My.Application (the one GetArgument reads) runs the program.
                               Global.ObbeVo.My.MyProject.Application.Run(Args)
                           Finally
                               Timer.Stop()
                               ClsDatabase.Connection = Before(0)
                               ModCommon.MainForm = Before(1)
                           End Try
                       End Sub)
            End If
        Finally
            If P IsNot Nothing AndAlso Not P.HasExited Then P.Kill()
            If P IsNot Nothing Then P.WaitForExit()
            SQLiteConnection.ClearAllPools()
            File.Delete(Company)
            File.Delete(Input)
            For Each Backup In Directory.GetFiles(Path.Combine(ExeFolder, "Backup"), Path.GetFileNameWithoutExtension(Args(1)) & " *")
                File.Delete(Backup)
            Next
        End Try
    End Sub

    Private Shared Function Scalar(ByVal Company As String, ByVal Sql As String) As String
        Using c As New SQLiteConnection("Data Source=" & Company & ";Version=3;")
            c.Open()
            Return String.Join(",", From r In New SQLiteCommand(Sql, c).ExecuteReader().Cast(Of Common.DbDataRecord)() Select CStr(r(0)))
        End Using
    End Function

    ''' <summary>
    ''' Answers Yes to the question, closes every other message box, and once Done says so closes
    ''' the main window; Seen logs each message's first words and each other form shown.
    ''' </summary>
    Private Shared Function Answerer(ByVal Seen As List(Of String), ByVal Other As Func(Of Form, Boolean)) As Action(Of Form)
        Return Sub(f)
                   If IsMessageBox(f) Then
                       Seen.Add(String.Join(" ", MessageText(f).Split(" "c).Take(8)))
                       f.DialogResult = DialogResult.Yes
                   ElseIf TypeOf f Is frmMain Then
                       If Seen.Contains("done") Then f.Close()
                   ElseIf Other(f) Then
                       Seen.Add("done")
                   End If
               End Sub
    End Function

    <Fact>
    Public Sub ImportEmployeesChecksConfirmsCountsLicencesAndOpensTheImportPage()
        Dim Seen As New List(Of String)
        ' Both employees of the file are already in the company file: no new licence needed.
        RunProgram({"/ie", "cmdline-ie.twn", "administrador", "~~~~~~", "empleados.txt"},
                   "Numero" & vbTab & "Nombre" & vbLf & "10" & vbTab & "Ana" & vbLf & "11" & vbTab & "Luis" & vbLf,
                   Answerer(Seen, Function(f)
                                      If TypeOf f IsNot frmModalWeb Then Return False
                                      Seen.Add(f.Text)
                                      f.Close()
                                      Return True
                                  End Function))
        Assert.Equal({"Está a punto de importar información de empleados", "Importación de empleados desde ZalleRex Reloj Checador", "done"}, Seen.Distinct().ToArray())
    End Sub

    <Fact>
    Public Sub ImportEmployeesRefusesMoreNewEmployeesThanLicences()
        Dim Seen As New List(Of String)
        ' Employee 13 is new and this machine has no licence: it does not fit.
        RunProgram({"/IE", "cmdline-lic.twn", "ADMINISTRADOR", "~~~~~~", "empleados.txt"},
                   "Numero" & vbTab & "Nombre" & vbLf & "10" & vbTab & "Ana" & vbLf & "13" & vbTab & "Nuevo" & vbLf,
                   Sub(f)
                       If IsMessageBox(f) Then
                           Seen.Add(String.Join(" ", MessageText(f).Split(" "c).Take(8)))
                           f.DialogResult = DialogResult.Yes
                       ElseIf TypeOf f Is frmMain AndAlso Seen.Distinct().Count = 2 Then
                           f.Close()
                       ElseIf TypeOf f Is frmModalWeb Then
                           Seen.Add("import page")
                           f.Close()
                       End If
                   End Sub)
        Assert.Equal({"Está a punto de importar información de empleados", "No hay licencias suficientes para importar a los"}, Seen.Distinct().ToArray())
    End Sub

    <Fact>
    Public Sub ImportPeriodMovementsFillsThePeriodChoiceFromTheOpenFile()
        Dim Seen As New List(Of String)
        ' OK would wait for the web page without end under Mono: the test stops before it.
        RunProgram({"/IPM", "cmdline-ipm.twn", "ADMINISTRADOR", "~~~~~~", "incidencias.txt"},
                   "Numero" & vbTab & "Faltas" & vbLf & "10" & vbTab & "1" & vbLf & "11" & vbTab & "0" & vbLf,
                   Sub(f)
                       If IsMessageBox(f) Then
                           Seen.Add(MessageText(f))
                           f.Close()
                       ElseIf TypeOf f Is frmMain AndAlso Seen.Count > 0 Then
                           f.Close()
                       ElseIf TypeOf f Is frmImporterPeriodMovements Then
                           Dim d = DirectCast(f, frmImporterPeriodMovements)
                           Seen.Add(d.cbxFortnight.Enabled & "," & d.cbxMonth.Enabled & "," & d.cbxWeek.Enabled & "|" & d.cbxFortnight.Items.Count & "|" & d.cbxFortnight.Text)
                           f.Close()
                       End If
                   End Sub)
        Assert.Equal({"True,False,False|2|" & #1/1/2025#.ToString("d MMMM yyyy") & "   al   " & #1/15/2025#.ToString("d MMMM yyyy")}, Seen.Distinct().ToArray())
    End Sub

    <Fact>
    Public Sub ImportPeriodMovementsSkipsALineWithoutAnEmployeeNumber()
        Dim Seen As New List(Of String), Numbers As List(Of Integer) = Nothing
        RunProgram({"/IPM", "cmdline-nonum.twn", "ADMINISTRADOR", "~~~~~~", "incidencias.txt"},
                   "Numero" & vbTab & "Faltas" & vbLf & "x" & vbTab & "1" & vbLf & "10" & vbTab & "1" & vbLf & vbTab & "0" & vbLf,
                   Sub(f)
                       If IsMessageBox(f) Then
                           Seen.Add(MessageText(f))
                           f.Close()
                       ElseIf TypeOf f Is frmMain AndAlso Numbers IsNot Nothing Then
                           f.Close()
                       ElseIf TypeOf f Is frmImporterPeriodMovements Then
                           Numbers = DirectCast(GetType(frmImporterPeriodMovements).GetField("EmployeesNumbers", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), List(Of Integer))
                           f.Close()
                       End If
                   End Sub)
        Assert.Equal({"Formato de número de empleado incorrecto."}, Seen.Distinct().ToArray())
        Assert.Equal({10}, Numbers)
    End Sub

    <Fact>
    Public Sub ImportPeriodMovementsRefusesAFileMixingPayTypes()
        Dim Seen As New List(Of String)
        ' Employee 10 is paid by fortnight, employee 12 by month.
        RunProgram({"/IPM", "cmdline-mix.twn", "ADMINISTRADOR", "~~~~~~", "incidencias.txt"},
                   "Numero" & vbTab & "Faltas" & vbLf & "10" & vbTab & "1" & vbLf & "12" & vbTab & "0" & vbLf,
                   Sub(f)
                       If IsMessageBox(f) Then
                           Seen.Add(String.Join(" ", MessageText(f).Split(" "c).Take(8)))
                           f.Close()
                       ElseIf TypeOf f Is frmMain AndAlso Seen.Count > 0 Then
                           f.Close()
                       ElseIf TypeOf f Is frmImporterPeriodMovements Then
                           Seen.Add("period choice")
                           f.Close()
                       End If
                   End Sub)
        Assert.Equal({"No es posible insertar incidencias, todos los empleados"}, Seen.Distinct().ToArray())
    End Sub

    <Fact>
    Public Sub ImportPeriodMovementsOkSetsThePeriodAndAssignsTheSalaries()
        ' After its work OK waits for the web page without end under Mono: the program runs as its
        ' own process, and is killed once the file shows that work (or after 30 s).
        Dim Got As String = Nothing
        RunProgram({"/IPM", "cmdline-ok.twn", "ADMINISTRADOR", "~~~~~~", "incidencias.txt"},
                   "Numero" & vbTab & "Faltas" & vbLf & "10" & vbTab & "1" & vbLf & "11" & vbTab & "0" & vbLf, Nothing,
                   Sub(P, Company)
                       XDo("search --sync --onlyvisible --name ""^Importar incidencias"" windowfocus --sync")
                       ' The focus starts on OK: back to the fortnight choice, its next period, OK.
                       XDo("key shift+Tab Down Tab Return")
                       Dim Limit = Now.AddSeconds(30)
                       Do Until Got = "2|1 2 1500.0,2 2 2500.0" OrElse Now > Limit
                           Thread.Sleep(500)
                           Try
                               Got = Scalar(Company, "SELECT id_periodo_quincenal FROM twnom_configuracion") & "|" & Scalar(Company, "SELECT id_empleado || ' ' || id_periodo || ' ' || cantidad FROM twnom_pyd_empleado")
                           Catch ' busy while the program writes
                           End Try
                       Loop
                   End Sub)
        Assert.Equal("2|1 2 1500.0,2 2 2500.0", Got)
    End Sub

    <Fact>
    Public Sub WrongPasswordShowsTheAlertAndEndsTheProgramBeforeTheFileIsUsed()
        ' OpenDatabase ends the process after this alert (End): the program runs as its own process.
        RunProgram({"/IE", "cmdline-pw.twn", "ADMINISTRADOR", "WRONG", "empleados.txt"}, "", Nothing,
                   Sub(P, Company)
                       ' The alert's OK button (only a message box has one), clicked.
                       Dim OkButton = Assert.Single(XDo("search --sync --onlyvisible --name ^OK$"))
                       Dim Titled = XDo("search --onlyvisible --name ""^ZalleRex N.*mina$""")
                       XDo("mousemove --window " & OkButton & " 10 10 click 1")
                       Assert.True(P.WaitForExit(20000), "still running after the alert")
                       ' Gone with the program: its main window and the alert, both titled with the product name.
                       Assert.Equal(2, Titled.Except(XDo("search --onlyvisible --name ""^ZalleRex N.*mina$""")).Count())
                       ' The backup that follows a good login is never made.
                       Assert.Empty(Directory.GetFiles(Path.Combine(ExeFolder, "Backup"), "cmdline-pw *"))
                   End Sub)
    End Sub

    ''' <summary>
    ''' Runs xdotool on the test's display (killed after 30 s) and returns its output lines.
    ''' </summary>
    Private Shared Function XDo(ByVal Args As String) As String()
        Using X = Process.Start(New ProcessStartInfo("xdotool", Args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim Output = X.StandardOutput.ReadToEndAsync()
            If Not X.WaitForExit(30000) Then X.Kill()
            X.WaitForExit()
            Return Output.Result.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

End Class
