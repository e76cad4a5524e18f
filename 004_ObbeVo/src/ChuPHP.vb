' Edits the php.ini file in the Windows directory so PHP loads the mbstring extension and runs
' without an execution time limit. Each public routine reads the whole file, rewrites matching
' lines in memory, and writes the file back only when a line changed. Enabling mbstring then stops
' and starts the apache2 service; the time-limit change restarts nothing.
Imports System.Io
Imports System.Text.RegularExpressions
Imports System.Text
Public Class ChuPHP

    Public Shared Sub AddMbString()
        Dim dir As String, file As String
        ' GetDirectoryName of the system folder gives its parent, e.g. C:\Windows\System32 becomes
        ' C:\Windows.
        dir = System.IO.Path.GetDirectoryName(System.Environment.GetFolderPath(System.Environment.SpecialFolder.System))
        file = System.IO.Path.Combine(dir, "php.ini")
        Dim hasChanged As Boolean = False
        Try
            Dim lines = System.IO.File.ReadAllLines(file)
            Dim newlines As New List(Of String)
            For Each line As String In lines
                ' Matches the trimmed line case-insensitively, allowing spaces after ';' and
                ' around '='; the Replace below removes every semicolon in the line.
                If Regex.IsMatch(line.Trim(), "^; *extension *= *php_mbstring.dll$", RegexOptions.IgnoreCase) Then
                    newlines.Add(line.Replace(";", String.Empty))
                    hasChanged = True
                Else
                    newlines.Add(line)
                End If
            Next

            If hasChanged Then
                ' Written as UTF-8 without a byte order mark.
                System.IO.File.WriteAllLines(file, newlines.ToArray, New System.Text.UTF8Encoding(False))
                RestartApache()
            End If

        Catch ex As Exception
            ModCommon.Alert("No fue posible establecer la configuración del motor de procesamiento de scripts. El timbrado de comprobantes no podrá efectuarse. Por favor contacte a soporte técnico." & vbNewLine & vbNewLine & ex.Message)
        End Try
    End Sub

    Public Shared Sub FixMaxExecutionTime()

        Dim newcontent As New StringBuilder

        ' Any read or write failure is silently ignored here, unlike AddMbString, which shows an
        ' alert.
        Try
            ' Read all the lines of file.
            Dim env As String = Environ("windir")
            Dim path As String = System.IO.Path.Combine(env, "php.ini")
            Dim lines() As String = File.ReadAllLines(path)
            Dim hasReplaced As Boolean = False
            For Each line In lines
                ' Lines already ending in '= 0' are skipped, so an already-fixed file is not
                ' rewritten.
                If Regex.IsMatch(line.Trim(), "^max_execution_time *= *") AndAlso Not Regex.IsMatch(line.Trim(), "= *0$") Then
                    hasReplaced = True
                    line = "max_execution_time = 0"
                End If
                newcontent.AppendLine(line)
            Next
            If hasReplaced Then File.WriteAllText(path, newcontent.ToString)
        Catch exp As Exception
        End Try
    End Sub

    Private Shared Sub RestartApache()
        ' Each net.exe call is awaited, so START runs only after STOP finishes.
        System.Diagnostics.Process.Start("net.exe", "STOP apache2").WaitForExit()
        System.Diagnostics.Process.Start("net.exe", "START apache2").WaitForExit()
    End Sub
End Class
