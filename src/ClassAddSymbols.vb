Imports FirebirdSql.Data.FirebirdClient
Public Class ClassAddSymbols
    Private sValue As StockAttributes
    Private sKey As StockKeyAttributes
    Private m_ClientApp As Form
    Private m_CallClient As CallClient
    Private m_Symbol As String
    Private m_Index As Integer
    Private m_TableName As String
    Private main_StockList As Collection
    Private sLog As String
    Private Sub SetDefaultValues()
        With sValue
            .DateTime = "N/A"
            .StockSymbol = "N/A"
        End With
    End Sub
    Private Sub SetDefaultKeys()
        With sKey
            .DateTime = "Date/Time"
            .StockSymbol = "Symbol"
        End With
    End Sub
    Public Property StockList() As Collection
        Get
            Return main_StockList
        End Get
        Set(ByVal value As Collection)
            main_StockList = value
        End Set
    End Property
    Public Sub New(ByVal ClientApp As Form, ByVal TableName As String, ByVal CallClient As CallClient)
        m_ClientApp = ClientApp
        m_TableName = TableName
        m_CallClient = CallClient
    End Sub
    Public Delegate Sub CallClient(DT As String, ThreadName As String, Symbol As String, Index As Integer, Status As String, Note As String)
    Public Sub CallMainClient(DT As String, ThreadName As String, m_Symbol As String, m_Index As Integer, Status As String, Note As String)
        ' Any status other than these three is dropped without reaching the main window.
        Select Case Status
            Case "EXISTED"
                'the stock is already there on the table
                m_ClientApp.Invoke(m_CallClient, DT, ThreadName, m_Symbol, m_Index, Status, Note)
            Case "COMPLETED"
                'completed
                m_ClientApp.Invoke(m_CallClient, DT, ThreadName, m_Symbol, m_Index, Status, Note)
            Case "FAILED"
                'failed
                m_ClientApp.Invoke(m_CallClient, DT, ThreadName, m_Symbol, m_Index, Status, Note)
        End Select
    End Sub
    Public Sub GetData()
        Dim i = 0
        Try
            ' VB Collection indexes start at 1, so the loop runs from 1 to Count inclusive; an
            ' empty list reports nothing.
            For i = 1 To main_StockList.Count
                m_Index = i
                m_Symbol = main_StockList(i)
                ' Only "ADVANCETABLE" and "BASICTABLE" are acted on; any other table name records
                ' and reports nothing.
                Select Case m_TableName
                    Case "ADVANCETABLE"
                        Select Case RecordMainTableSymbols(m_Symbol, m_Index)
                            Case 0
                                'failed to record
                                CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "FAILED", "None")
                            Case 1
                                'the stock is already existing in the table
                                CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "EXISTED", "None")
                            Case 2
                                'completed
                                CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "COMPLETED", "None")
                            Case Else
                                'Failed unexpectedly
                                CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "FAILED", "None")
                        End Select
                    Case "BASICTABLE"
                        Select Case RecordQuickTableSymbols(m_Symbol, m_Index)
                            Case 0
                                'failed to record
                                CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "FAILED", "None")
                            Case 1
                                'the stock is already existing in the table
                                CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "EXISTED", "None")
                            Case 2
                                'completed
                                CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "COMPLETED", "None")
                            Case Else
                                'Failed unexpectedly
                                CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "FAILED", "None")
                        End Select
                End Select
            Next
        Catch ex As Exception
            ' One Try covers the whole loop, so an exception here ends the run at the current
            ' symbol.
            Logger(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns 0 when any step throws, 1 when the symbol is already in the table, and 2 after a new
    ''' row is inserted.
    ''' </summary>
    Public Function RecordMainTableSymbols(m_Symbol As String, m_Index As Integer) As Integer
        Dim Ret As Integer = 0
        Dim xCom As FbCommand
        Dim CntCom As FbCommand
        Dim SQLConnection As New FbConnection(SQLConnectionString)
        Try
            SetDefaultKeys()
            SetDefaultValues()
            With sValue
                ' The timestamp is stored as text in the current culture's date format.
                .DateTime = Now.ToString
                .StockSymbol = UCase(m_Symbol)
            End With
            ' Double quotes make Firebird treat the table and column names as case-sensitive and
            ' allow the slash in "Date/Time".
            CntCom = New FbCommand("SELECT COUNT(*) FROM ""ADVANCETABLE"" WHERE ""Symbol"" = @Symbol", SQLConnection)
            CntCom.Parameters.AddWithValue("@Symbol", sValue.StockSymbol)
            SQLConnection.Open()
            Ret = CntCom.ExecuteScalar
            ' A count of 1 or more means the symbol is present; the insert is skipped.
            If Not Ret < 1 Then
                SQLConnection.Close()
                Return 1
            End If
            xCom = New FbCommand("INSERT INTO ""ADVANCETABLE"" (""Date/Time"",""Symbol"")VALUES (@DateTime,@Symbol)", SQLConnection)
            xCom.Parameters.AddWithValue("@DateTime", sValue.DateTime)
            xCom.Parameters.AddWithValue("@Symbol", sValue.StockSymbol)
            xCom.ExecuteNonQuery()
            SQLConnection.Close()
            Return 2
        Catch ex As Exception
            SQLConnection.Close()
            Logger(ex.Message)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Same steps and return codes as RecordMainTableSymbols, against BASICTABLE.
    ''' </summary>
    Public Function RecordQuickTableSymbols(m_Symbol As String, m_Index As Integer) As Integer
        Dim Ret As Integer = 0
        Dim xCom As FbCommand
        Dim CntCom As FbCommand
        Dim SQLConnection As New FbConnection(SQLConnectionString)
        Try
            SetDefaultKeys()
            SetDefaultValues()
            With sValue
                .DateTime = Now.ToString
                .StockSymbol = UCase(m_Symbol)
            End With
            CntCom = New FbCommand("SELECT COUNT(*) FROM ""BASICTABLE"" WHERE ""Symbol"" = @Symbol", SQLConnection)
            CntCom.Parameters.AddWithValue("@Symbol", sValue.StockSymbol)
            SQLConnection.Open()
            Ret = CntCom.ExecuteScalar
            If Not Ret < 1 Then
                SQLConnection.Close()
                Return 1
            End If
            xCom = New FbCommand("INSERT INTO ""BASICTABLE"" (""Date/Time"",""Symbol"")VALUES (@DateTime,@Symbol)", SQLConnection)
            xCom.Parameters.AddWithValue("@DateTime", sValue.DateTime)
            xCom.Parameters.AddWithValue("@Symbol", sValue.StockSymbol)
            xCom.ExecuteNonQuery()
            SQLConnection.Close()
            Return 2
        Catch ex As Exception
            SQLConnection.Close()
            Logger(ex.Message)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Holds the values written for one row.
    ''' </summary>
    Private Structure StockAttributes
        Dim DateTime As String
        Dim StockSymbol As String
    End Structure
    ''' <summary>
    ''' Holds the column labels matching the quoted column names in the SQL.
    ''' </summary>
    Private Structure StockKeyAttributes
        Dim DateTime As String
        Dim StockSymbol As String
    End Structure
End Class
