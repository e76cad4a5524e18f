Imports System.Data.SQLite

Partial Public Class ClsDatabase

    ''' <summary>
    ''' Lleva el archivo de empresa abierto a la versión indicada y la deja escrita en la tabla
    ''' Version. OpenDatabase la llama paso a paso dentro de su transacción; el último paso (5.2)
    ''' agrega, con sus renglones, cada tabla de la plantilla (My.Resources._Default) que le falte
    ''' al archivo.
    ''' </summary>
    Public Shared Sub UpgradeDatabase(ByVal ToVersion As Double)

        If ToVersion = 5.2 Then
            Dim Existing As New List(Of String)
            For Each Row As DataRow In GetDataTable("SELECT name FROM sqlite_master WHERE type='table'").Rows
                Existing.Add(Row.Item(0).ToString.ToLower)
            Next

            'La plantilla se lee desde una copia temporal, ya que no se puede adjuntar (ATTACH) dentro de la transacción.
            Dim TemplatePath As String = IO.Path.GetTempFileName()
            IO.File.WriteAllBytes(TemplatePath, My.Resources._Default)
            Try
                Using Template As New SQLiteConnection("Data Source=" & TemplatePath & ";Version=3;")
                    Template.Open()
                    Dim Tables As New DataTable
                    Using da As New SQLiteDataAdapter("SELECT name, sql FROM sqlite_master WHERE type='table' AND name NOT LIKE 'sqlite_%'", Template)
                        da.Fill(Tables)
                    End Using
                    For Each Table As DataRow In Tables.Rows
                        Dim Name As String = Table.Item("name").ToString
                        If Existing.Contains(Name.ToLower) Then Continue For

                        ExecuteNonQuery(Table.Item("sql").ToString)

                        Dim Rows As New DataTable
                        Using da As New SQLiteDataAdapter("SELECT * FROM [" & Name & "]", Template)
                            da.Fill(Rows)
                        End Using
                        For Each Row As DataRow In Rows.Rows
                            Dim Insert As New SQLiteCommand(Connection)
                            Dim Values As New List(Of String)
                            For c As Integer = 0 To Rows.Columns.Count - 1
                                Values.Add("@p" & c)
                                Insert.Parameters.AddWithValue("@p" & c, Row.Item(c))
                            Next
                            Insert.CommandText = "INSERT INTO [" & Name & "] VALUES (" & String.Join(",", Values) & ")"
                            Insert.ExecuteNonQuery()
                        Next
                    Next
                End Using
            Finally
                SQLiteConnection.ClearAllPools()
                IO.File.Delete(TemplatePath)
            End Try
        End If

        Dim SetVersion As New SQLiteCommand("UPDATE Version SET Version=@Version", Connection)
        SetVersion.Parameters.AddWithValue("@Version", ToVersion)
        SetVersion.ExecuteNonQuery()

    End Sub

End Class
