Imports System.Threading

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
