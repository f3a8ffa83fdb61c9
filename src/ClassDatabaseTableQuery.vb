' Runs one SQL query, fixed at construction, against a Firebird database and returns the rows as a
' DataTable. QuerySuccess reports whether the most recent QueryTable call succeeded.
Imports FirebirdSql.Data.FirebirdClient
Public Class ClassDatabaseTableQuery
    Dim m_SQL As String
    Dim dt As New DataTable
    Dim bSuccess As Boolean = False

    Public Sub New(ByVal SQL As String)

        m_SQL = SQL

    End Sub

    Public Function QueryTable() As DataTable

        Dim SQLCmd = New FbCommand
        Dim da As FbDataAdapter

        Try
            SQLCmd.Connection = New FbConnection(SQLConnectionString)
            SQLCmd.Connection.Open()

            da = New FbDataAdapter(m_SQL, conn)
            ' The same DataTable instance is cleared and refilled on every call, so a later call
            ' replaces the rows an earlier caller still holds.
            dt.Clear()
            da.Fill(dt)

            SQLCmd.Connection.Close()
            bSuccess = True
            Return dt

        Catch ex As Exception
            If SQLCmd.Connection IsNot Nothing Then SQLCmd.Connection.Close()
            Logger(ex.Message)
            bSuccess = False
            ' On failure the result is Nothing, and QuerySuccess then returns False.
            Return Nothing
        End Try

    End Function

    Public Function QuerySuccess() As Boolean
        Return bSuccess
    End Function

End Class
