Imports System.IO
Imports System.Threading
Imports System.Data.SQLite
Imports ObbeVo

''' <summary>
''' The program under Xvfb: start to the main window, and an older company file upgraded on open.
''' </summary>
Public Class ProgramTests

    ''' <summary>
    ''' Starts the whole application on an STA thread and records how its main window looks when
    ''' first shown. A watcher thread hooks that window, records the state and closes it, which lets
    ''' Run return and the test finish.
    ''' </summary>
    <Fact>
    Public Sub StartsToTheMainWindowWithMenusAndLeftMenu()
        Dim Seen As String = Nothing
        RunSta(Sub()
                   ' Cleared so the watcher waits for the window this Run creates, not one that a
                   ' previous test left behind.
                   ModCommon.MainForm = Nothing
                   ' Once frmMain exists, closes it shortly after it is shown; Run returns when it closes.
                   Dim Watcher As New Thread(Sub()
                                                 ' Polls every 20 ms, for at most 30 seconds, for the
                                                 ' program to register its main window.
                                                 Dim Until = DateTime.Now.AddSeconds(30)
                                                 Do While ModCommon.MainForm Is Nothing AndAlso DateTime.Now < Until
                                                     Thread.Sleep(20)
                                                 Loop
                                                 Dim Main = ModCommon.MainForm
                                                 AddHandler Main.Shown, Sub()
                                                                            ' Built as the title, the top menu item names joined
                                                                            ' by commas, the left menu entry count, then the
                                                                            ' pnlMenu and pnlBottom visibility with no
                                                                            ' separator, so two visible panels read TrueTrue.
                                                                            Seen = Main.Text & "|" & String.Join(",", Main.mnuMain.Items.Cast(Of ToolStripItem).Select(Function(i) i.Name)) &
                                                                                   "|" & Main.lvwLeftMenu.Items.Count & "|" & Main.pnlMenu.Visible & Main.pnlBottom.Visible
                                                                            ' Queued rather than called, so the window closes
                                                                            ' only after its Shown handling has returned.
                                                                            Main.BeginInvoke(New Action(AddressOf Main.Close))
                                                                        End Sub
                                             End Sub)
                   Watcher.IsBackground = True
                   Watcher.Start()
                   ' Run blocks in the application's message loop until the main window closes, so
                   ' the Shown handler has filled Seen by then.
                   Call New Global.ObbeVo.My.MyApplication().Run(New String() {})
               End Sub)
        Assert.Equal("ZalleRex Nómina|mnuFile,mnuView,mnuTools,mnuTables,mnuHelp|8|TrueTrue", Seen)
    End Sub

    <Fact>
    Public Sub OpenDatabaseUpgradesAnOlderFileTo52AndOpensIt()
        ' The copy sits in a directory of its own, which is removed whole at the end.
        Dim File As String = TemplateCopy("old.twn")
        Using c As New SQLiteConnection("Data Source=" & File & ";Version=3;")
            c.Open()
            ' Rolls the copy back to version 4.6 without the twnom_vacaciones table, so opening it
            ' has to upgrade the schema and create that table again.
            Call New SQLiteCommand("UPDATE Version SET Version=4.6; DROP TABLE twnom_vacaciones;", c).ExecuteNonQuery()
        End Using

        Dim Opened As Boolean, Version As Object = Nothing, Vacations As Object = Nothing, Shown As New List(Of String)
        RunSta(Sub()
                   Dim Main As New frmMain
                   Main.Show()
                   ' Logs in as ADMINISTRADOR (empty password) and closes any message box, such as the
                   ' question whether to open this file at every start.
                   Dim Answer = Answering(Sub(f)
                                              If TypeOf f Is frmAccess Then
                                                  Shown.Add("access")
                                                  DirectCast(f, frmAccess).txtName.Text = "ADMINISTRADOR"
                                                  DirectCast(f, frmAccess).btnOK.PerformClick()
                                              ElseIf IsMessageBox(f) Then
                                                  Shown.Add("message")
                                                  f.Close()
                                              End If
                                          End Sub)
                   ' The open runs while Answer's timer fills the login and closes each message
                   ' box the open raises; Shown records which kinds appeared.
                   Opened = ClsDatabase.OpenDatabase(File)
                   Answer.Stop()
                   Version = ClsDatabase.ExecuteScalar("SELECT Version FROM Version", 0)
                   ' Gives 1 when the upgrade recreated twnom_vacaciones and 0 otherwise.
                   Vacations = ClsDatabase.ExecuteScalar("SELECT COUNT(*) FROM sqlite_master WHERE name='twnom_vacaciones'", 0)
                   If Opened Then ClsDatabase.CloseDatabase()
                   Main.Close()
               End Sub)
        ' Pooled connections keep the copy open; releasing them lets its directory be deleted.
        SQLiteConnection.ClearAllPools()
        Directory.Delete(Path.GetDirectoryName(File), True)

        ' The login, then only the question whether to open this file at every start: no alert.
        Assert.Equal(New String() {"access", "message"}, Shown.Distinct().ToArray())
        Assert.True(Opened)
        Assert.Equal(5.2, CDbl(Version))
        Assert.Equal(1L, CLng(Vacations))
    End Sub

End Class
