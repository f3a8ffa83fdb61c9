' Deletes rows from a named Firebird table by ID, running one parameterized DELETE for each item
' in the collection. The constructor performs the deletion immediately, so creating an instance is
' the whole operation. SourceFunction is stored but never used in the SQL.
Imports FirebirdSql.Data.FirebirdClient
Public Class ClassDeleteTableSelection
    Dim m_sourceFunction As String
    Dim m_tableName As String
    Dim m_deleteCollection As New Collection

    Public Sub New(ByVal SourceFunction As String, ByVal TableName As String, ByVal DeleteCollection As Collection)

        m_sourceFunction = SourceFunction
        m_tableName = TableName
        m_deleteCollection = DeleteCollection


        Call DeleteSelectedData(m_sourceFunction, m_tableName, m_deleteCollection)

    End Sub

    Public Sub DeleteSelectedData(ByVal SourceFunction As String, ByVal TableName As String, ByVal DeleteCollection As Collection)

        Dim SQLQueryString As String = Nothing
        Dim SQLCmd = New FbCommand


        Try


            ' A new connection is opened and closed for every ID, and an empty collection sends no
            ' statements.
            For q = 1 To DeleteCollection.Count

                ' Wrapping the table name in double quotes makes it a quoted Firebird identifier,
                ' so its case must match exactly.
                SQLQueryString = "DELETE FROM " & Chr(34) & TableName & Chr(34) + " WHERE " + "ID=@ID"

                SQLCmd.Connection = New FbConnection(SQLConnectionString)
                SQLCmd.Connection.Open()
                SQLCmd.CommandText = SQLQueryString
                SQLCmd.Parameters.Clear()
                SQLCmd.Parameters.AddWithValue("@ID", DeleteCollection(q))
                SQLCmd.ExecuteNonQuery()
                SQLCmd.Connection.Close()

            Next

        Catch ex As Exception
            ' The first failing delete stops the loop: earlier deletes remain done and later IDs
            ' are skipped.
            If SQLCmd.Connection IsNot Nothing Then SQLCmd.Connection.Close()
            Logger("DeleteStockData()_Exception Error=" + ex.Message)
        End Try

    End Sub

End Class
