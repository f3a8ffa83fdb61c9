''' <summary>
''' Walks a collection of stock symbols and hands each one to a table-specific loader, then reports
''' each outcome back to a Windows Form. The loader is chosen by the table name given to the
''' constructor: BASICTABLE uses the basic-table loader and ADVANCETABLE uses the advance-table
''' loader. The loader's status code becomes a message: 1 is EXISTED, 2 is COMPLETED, and 0 or any
''' other code is FAILED. Reports go through the form's Invoke with a CallClient delegate, so the
''' form's handler runs on its UI thread. StockList must be set before GetData runs, and the current
''' symbol and index are shared with CallMainClient through fields.
''' </summary>
Public Class ClassAddUpdateSymbolsData

    Dim m_ClientApp As Form
    Dim m_CallClient As CallClient
    Dim m_Symbol As String
    Dim m_Index As Integer
    Dim main_StockList As Collection
    Dim sLog As String
    Dim m_TableName As String

    Public Property StockList() As Collection
        Get
            Return main_StockList
        End Get
        Set(ByVal value As Collection)
            main_StockList = value
        End Set
    End Property


    ''' <summary>
    ''' Only EXISTED, COMPLETED and FAILED are forwarded; any other message is dropped without a
    ''' report. The symbol and index sent come from the m_Symbol and m_Index fields set by GetData,
    ''' not from the Symbol and Index arguments. Invoke waits until the form's handler returns, and
    ''' any exception is logged rather than raised.
    ''' </summary>
    Public Sub CallMainClient(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Message As String, ByVal Note As String)

        Try
            Select Case Message

                Case "EXISTED"
                    m_ClientApp.Invoke(m_CallClient, DT, ThreadName, m_Symbol, m_Index, Message, Note)

                Case "COMPLETED"

                    m_ClientApp.Invoke(m_CallClient, DT, ThreadName, m_Symbol, m_Index, Message, Note)

                Case "FAILED"

                    m_ClientApp.Invoke(m_CallClient, DT, ThreadName, m_Symbol, m_Index, Message, Note)


                Case Else

            End Select
        Catch ex As Exception
            sLog = ex.Message
            Logger(sLog)
        End Try

    End Sub

    Public Sub GetData()

        Dim iCode As Integer = 0
        Dim sError As String = "None"
        ' Both loaders are created whatever the table name is; the one that does not match
        ' m_TableName is never called.
        Dim oGetBTSymbolData = New ClassGetBTSymbolData(Nothing, 0, iCode, sError)
        Dim oGetATSymbolData = New ClassGetATSymbolData(Nothing, 0, iCode, sError)

        Try

            ' A table name other than BASICTABLE or ADVANCETABLE matches no case, so nothing is
            ' loaded and nothing is reported.
            Select Case m_TableName

                Case "BASICTABLE"

                    ' Collection indexes start at 1, so i runs from 1 to Count, and an empty list
                    ' skips the loop. If StockList was never set, reading Count throws, and the
                    ' outer Catch logs it.
                    For i = 1 To main_StockList.Count

                        ' These are stored in fields because CallMainClient reads the symbol and
                        ' index from them rather than from its arguments.
                        m_Index = i
                        m_Symbol = main_StockList(i)

                        oGetBTSymbolData.GetBasicTableSymbolBasicData(m_Symbol, m_Index)

                        sError = oGetBTSymbolData.m_ErrorMessage
                        iCode = oGetBTSymbolData.m_StatusCode

                        ' For example, status 2 reports COMPLETED, and status 5 reports FAILED
                        ' just as status 0 does.
                        Select Case iCode

                            Case 0
                                Me.CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "FAILED", sError)
                            Case 1
                                Me.CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "EXISTED", sError)
                            Case 2
                                Me.CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "COMPLETED", sError)
                            Case Else
                                Me.CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "FAILED", sError)
                        End Select

                    Next
                    oGetBTSymbolData = Nothing

                Case "ADVANCETABLE"

                    For i = 1 To main_StockList.Count

                        m_Index = i
                        m_Symbol = main_StockList(i)

                        'test check for create /add input data into table ADVANCE TABLE
                        oGetATSymbolData.GetAdvanceTableSymbolBasicData(m_Symbol, m_Index)

                        ' The status and error are read again after every call, so each report
                        ' reflects the symbol just processed.
                        iCode = oGetATSymbolData.m_StatusCode
                        sError = oGetATSymbolData.m_ErrorMessage

                        Select Case iCode

                            Case 0
                                Me.CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "FAILED", sError)
                            Case 1
                                Me.CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "EXISTED", sError)
                            Case 2
                                Me.CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "COMPLETED", sError)
                            Case Else
                                Me.CallMainClient(Now.ToString, Threading.Thread.CurrentThread.Name.ToString, m_Symbol, m_Index, "FAILED", sError)
                        End Select

                    Next
                    oGetATSymbolData = Nothing

            End Select

        Catch ex As Exception
            ' An exception ends the whole loop, so the remaining symbols are neither processed nor
            ' reported.
            Logger(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' ClientApp is the form whose Invoke delivers reports, and CallClient is the form method that
    ''' receives them.
    ''' </summary>
    Public Sub New(ByVal ClientApp As Form, ByVal TableName As String, ByVal CallClient As CallClient)
        m_ClientApp = ClientApp
        m_TableName = TableName
        m_CallClient = CallClient
    End Sub

    ''' <summary>
    ''' The form's method must take these six parameters in this order: date-time text, thread name,
    ''' symbol, 1-based index, message and note.
    ''' </summary>
    Public Delegate Sub CallClient(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Message As String, ByVal Note As String)
End Class
