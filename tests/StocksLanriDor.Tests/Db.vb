Imports FirebirdSql.Data.FirebirdClient

''' <summary>
''' Direct SQL on the program's database through its current connection string, to set up rows
''' before a job and to read what the job left.
''' </summary>
Public Module Db

    ''' <summary>
    ''' Opens a connection with the string the started program chose.
    ''' </summary>
    Private Function OpenConnection() As FbConnection
        Dim connection As New FbConnection(OnUi(Function() SQLConnectionString) & "Pooling=false;")
        connection.Open()
        Return connection
    End Function

    Public Sub Exec(sql As String, ParamArray values As Object())
        Using connection As FbConnection = OpenConnection(), command As New FbCommand(sql, connection)
            For i = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            command.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using connection As FbConnection = OpenConnection(), command As New FbCommand(sql, connection)
            For i = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return command.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Empties BASICTABLE and writes one row a symbol, with its company name.
    ''' </summary>
    Public Sub SeedBasicTable(ParamArray symbolsAndNames As String())
        Exec("DELETE FROM ""BASICTABLE""")
        For i = 0 To symbolsAndNames.Length - 1 Step 2
            Exec("INSERT INTO ""BASICTABLE"" (""Symbol"", ""Company Name"", ""Last Trade"") VALUES (@p0, @p1, @p2)", symbolsAndNames(i), symbolsAndNames(i + 1), 10 * (i + 1))
        Next
    End Sub

End Module
