Imports System.IO
Imports System.Threading
Imports ObbeVo

''' <summary>
''' Runs WinForms code of the program on its own STA thread, and answers the dialogs that the
''' code shows from a timer on that thread, so no modal dialog stays open.
''' </summary>
Public Module Ui

    Public Sub RunSta(ByVal Body As Action)
        Dim Failure As Exception = Nothing
        Dim T As New Thread(Sub()
                                Try
                                    Body()
                                Catch ex As Exception
                                    Failure = ex
                                End Try
                            End Sub)
        T.SetApartmentState(ApartmentState.STA)
        T.Start()
        Assert.True(T.Join(TimeSpan.FromSeconds(90)), "timed out")
        If Failure IsNot Nothing Then Throw New Exception("Failed on the UI thread", Failure)
    End Sub

    ''' <summary>
    ''' Starts a timer that hands each open form to Answer every 300 ms; stop it when done.
    ''' </summary>
    Public Function Answering(ByVal Answer As Action(Of Form)) As System.Windows.Forms.Timer
        Dim Timer As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler Timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       Answer(f)
                                   Next
                               End Sub
        Timer.Start()
        Return Timer
    End Function

    ''' <summary>
    ''' Answers the access form as ADMINISTRADOR (empty password) and hands every other open form
    ''' to Other; stop it when done.
    ''' </summary>
    Public Function LoggingIn(ByVal Other As Action(Of Form)) As System.Windows.Forms.Timer
        Return Answering(Sub(f)
                             If TypeOf f Is frmAccess Then
                                 DirectCast(f, frmAccess).txtName.Text = "ADMINISTRADOR"
                                 DirectCast(f, frmAccess).btnOK.PerformClick()
                             Else
                                 Other(f)
                             End If
                         End Sub)
    End Function

    ''' <summary>
    ''' A company file called Name made from the template, alone in a new temporary folder (delete
    ''' the folder when done).
    ''' </summary>
    Public Function TemplateCopy(ByVal Name As String) As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Folder)
        Dim File As String = Path.Combine(Folder, Name)
        IO.File.WriteAllBytes(File, Global.ObbeVo.My.Resources._Default)
        Return File
    End Function

    ''' <summary>The one button of Child's right tool bar whose text, without access-key marks, is Text's.</summary>
    Public Function Button(ByVal Child As frmChild, ByVal Text As String) As ToolStripItem
        Return Child.tlsRightButtons.Items.Cast(Of ToolStripItem).Single(Function(b) b.Text.Replace("&", "").Trim() = Text.Replace("&", ""))
    End Function

    Public Function IsMessageBox(ByVal f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    ''' <summary>The text of a Mono MessageBoxForm.</summary>
    Public Function MessageText(ByVal f As Form) As String
        Return CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
    End Function

    ''' <summary>Runs Sql on c with Values as the parameters @p0, @p1, ...</summary>
    Public Sub Exec(ByVal c As System.Data.SQLite.SQLiteConnection, ByVal Sql As String, ParamArray Values() As Object)
        Using Cmd As New System.Data.SQLite.SQLiteCommand(Sql, c)
            For i As Integer = 0 To Values.Length - 1
                Cmd.Parameters.AddWithValue("@p" & i, Values(i))
            Next
            Cmd.ExecuteNonQuery()
        End Using
    End Sub

End Module
