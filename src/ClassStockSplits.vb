' Fetches a monthly stock-split listing page over HTTP for the Year and Month set on the instance,
' then pulls every non-empty table cell out of the parsed HTML. Each split row is rebuilt from the
' cells around its ratio cell and written to the Firebird SPLITTABLE table, updating the row for
' the same symbol or inserting a new one. Progress and outcome go back through a delegate that
' runs on the owning form's thread. Callers set Month and Year, then call GetData, which resets
' the shared SplitValues and calls GetSplitData, which in turn calls RecordSplitData for each
' split.
Imports FirebirdSql.Data.FirebirdClient
Imports System.Data.SqlClient
Imports mshtml
Imports System.IO
Imports System.Net

Public Class ClassStockSplits


    'Client Form Handle Variables
    Private m_ClientApp As Form
    Private m_CallClient As CallClient
    ''' <summary>
    ''' Signature the form supplies: a position and a running total, the split just handled, a
    ''' status word (COMPLETED, PROCESSING or FAILED), and a free-text note.
    ''' </summary>
    Public Delegate Sub CallClient(ByVal currentcount As Integer, ByVal totalcount As Integer, ByVal Split As StockSplitsAttributes, ByVal Message As String, ByVal Note As String)


    'Stock Split Class Variables
    Private m_Symbol As String
    Private m_Index As Integer
    Private main_StockList As Collection
    Private sLog As String
    Private mm As String
    Private yy As String
    ''' <summary>
    ''' Position and total passed to the client. GetSplitData resets them to 0 and 12 on each run,
    ''' and GetData's exception report reads them too.
    ''' </summary>
    Private currentcount As Integer
    Private totalcount As Integer

    ''' <summary>
    ''' Both the form and its delegate are kept so that CallMainClient can marshal each callback
    ''' onto the form's thread.
    ''' </summary>
    Public Sub New(ByVal ClientApp As Form, ByVal CallClient As CallClient)
        m_ClientApp = ClientApp
        m_CallClient = CallClient
    End Sub

    Public Property StockList() As Collection
        Get
            Return main_StockList
        End Get
        Set(value As Collection)
            main_StockList = value
        End Set
    End Property

    ''' <summary>
    ''' Placed after the "s" in the requested page name, so it must be set before GetData runs.
    ''' </summary>
    Public Property Month() As String
        Get
            Return mm
        End Get
        Set(ByVal value As String)
            mm = value
        End Set
    End Property

    ''' <summary>
    ''' Used as the folder segment of the requested page and copied into YearSplit of every recorded
    ''' row.
    ''' </summary>
    Public Property Year() As String
        Get
            Return yy
        End Get
        Set(ByVal value As String)
            yy = value
        End Set
    End Property

    ''' <summary>
    ''' One split row. Every member is text, including the dates, so values reach the database as
    ''' the strings scraped from the page.
    ''' </summary>
    Structure StockSplitsAttributes
        Dim DateTime As String
        Dim Symbol As String
        Dim CompanyName As String
        Dim Ratio As String
        Dim AnnouncedDate As String
        Dim PayableDate As String
        Dim ExDate As String
        Dim Optionable As String
        Dim YearSplit As String
    End Structure
    ''' <summary>
    ''' Shared working row. GetSplitData overwrites all nine fields for each split it finds, so the
    ''' "N/A" defaults reach the client only in reports sent before the first split.
    ''' </summary>
    Private SplitValues As StockSplitsAttributes
    ''' <summary>
    ''' Captions that match the quoted SPLITTABLE column names used by RecordSplitData.
    ''' </summary>
    Private SplitKeys As StockSplitsAttributes

    'Set default values 
    Public Sub SetDefaultStockSplitValues()
        SplitValues.DateTime = "N/A"
        SplitValues.Symbol = "N/A"
        SplitValues.CompanyName = "N/A"
        SplitValues.Ratio = "N/A"
        SplitValues.AnnouncedDate = "N/A"
        SplitValues.PayableDate = "N/A"
        SplitValues.ExDate = "N/A"
        SplitValues.Optionable = "N/A"
        SplitValues.YearSplit = "N/A"
    End Sub

    Public Sub SetDefautlStockSplitKeys()
        SplitKeys.DateTime = "Date/Time"
        SplitKeys.Symbol = "Symbol"
        SplitKeys.CompanyName = "Company Name"
        SplitKeys.Ratio = "Ratio"
        SplitKeys.AnnouncedDate = "Announced Date"
        SplitKeys.PayableDate = "Payable Date"
        SplitKeys.ExDate = "Ex-Date"
        SplitKeys.Optionable = "Optionable"
        SplitKeys.YearSplit = "Year Split"

    End Sub

    ''' <summary>
    ''' Control.Invoke runs the delegate on the thread that owns the form's handle and waits for it
    ''' to return, so the delegate can touch form controls even when this code runs on another
    ''' thread. Any Message other than the three listed is dropped without a callback.
    ''' </summary>
    Public Sub CallMainClient(ByVal currentcount As Integer, ByVal totalcount As Integer, _
                              ByVal Split As StockSplitsAttributes, ByVal Message As String, ByVal Note As String)

        Select Case Message
            Case "COMPLETED"
                Me.m_ClientApp.Invoke(Me.m_CallClient, New Object() {currentcount, totalcount, Split, Message, Note})
            Case "PROCESSING"
                Me.m_ClientApp.Invoke(Me.m_CallClient, New Object() {currentcount, totalcount, Split, Message, Note})
            Case "FAILED"
                Me.m_ClientApp.Invoke(Me.m_CallClient, New Object() {currentcount, totalcount, Split, Message, Note})
            Case Else


        End Select

    End Sub

    ''' <summary>
    ''' Entry point. Keys and values are reset first, so a FAILED report sent before any split is
    ''' parsed carries "N/A" fields. An exception escaping GetSplitData is reported as FAILED with
    ''' its message and then logged.
    ''' </summary>
    Public Sub GetData()
        Try

            'Set default keys and values
            SetDefautlStockSplitKeys()
            SetDefaultStockSplitValues()

            'Get Split Details
            GetSplitData()

        Catch ex As Exception
            CallMainClient(currentcount, totalcount, SplitValues, "FAILED", "Exception Error Message=" & ex.Message)
            Logger(ex.Message)
        End Try

    End Sub
    Public Sub GetSplitData()

        Dim html As String = Nothing
        Dim parseSplits() As String = Nothing
        Dim dataFound As Boolean = False
        Dim sData As String = Nothing
        Dim SplitDataList As New ArrayList
        Dim doc As mshtml.IHTMLDocument2 = New mshtml.HTMLDocumentClass
        Dim request As HttpWebRequest = Nothing
        Dim response As HttpWebResponse = Nothing
        Dim respStream As Stream = Nothing
        Dim readStream As StreamReader = Nothing

        Try

            ' The whole response is read into memory as one string before parsing. The response is
            ' closed only after the HTML has been written into the document.
            request = WebRequest.Create("http://biz.yahoo.com/c/" & yy & "/s" & mm & ".html")
            response = request.GetResponse()
            respStream = response.GetResponseStream()
            readStream = New StreamReader(respStream)
            html = readStream.ReadToEnd()
            ' Writing the text into an mshtml document lets its parser build the element tree, so
            ' doc.all exposes every element in source order.
            doc.write(html)
            response.Close()

            ' Only td elements with non-empty inner text are kept, in document order. The list is
            ' therefore a flat run of table cells whose positions stand for the columns.
            For i As Integer = 0 To doc.all.length - 1
                Dim el As mshtml.IHTMLElement = doc.all.item(i)

                Select Case el.tagName.ToLower
                    Case "td"

                        If Not (el.innerText = "") Then
                            sData = el.innerText
                            SplitDataList.Add(sData)
                            dataFound = True
                        End If

                End Select
            Next

            ' Progress starts from a base of 12 and grows by 8 for each recorded split. For
            ' example, after three splits totalcount is 36.
            currentcount = 0
            totalcount = 12

            If (dataFound = True) Then

                For i As Integer = 0 To SplitDataList.Count - 1

                    sData = SplitDataList.Item(i).ToString

                    ' A ratio cell is recognised by a dash whose left part is numeric. "3-2"
                    ' splits into "3" and "2" and is taken, while a cell like "Mar-15" gives "Mar"
                    ' and is skipped.
                    If (sData.Contains("-")) Then
                        Dim chStockSplit As Char() = {"-"}

                        parseSplits = sData.Split(chStockSplit)

                        ' Neighbouring cells are read by offset from the ratio cell at i: payable
                        ' date at i-5, ex-date at i-4, company at i-3, symbol at i-2, optionable
                        ' at i-1, and announced date at i+1.
                        If (IsNumeric(parseSplits(0))) Then

                            'Get List Date
                            SplitValues.DateTime = Now()

                            'Get Ratio 
                            SplitValues.Ratio = sData

                            'Get Announced Date
                            SplitValues.AnnouncedDate = SplitDataList.Item(i + 1).ToString()

                            'Get Optionable status
                            SplitValues.Optionable = SplitDataList.Item(i - 1).ToString()

                            'Get Stock Symbol
                            SplitValues.Symbol = SplitDataList.Item(i - 2).ToString().ToUpper()

                            'Get Company Name
                            SplitValues.CompanyName = SplitDataList.Item(i - 3).ToString().ToUpper()

                            'Get Ex-Date
                            SplitValues.ExDate = SplitDataList.Item(i - 4).ToString()

                            'Get Payable Date
                            SplitValues.PayableDate = SplitDataList.Item(i - 5).ToString()

                            'Get Split Year
                            SplitValues.YearSplit = yy


                            'Record the Stock Split Data
                            currentcount = i
                            ' currentcount carries the ratio cell's index in the cell list rather
                            ' than a count of splits found.
                            totalcount = totalcount + 8
                            ' Status True makes RecordSplitData write the row, and the note "None"
                            ' is passed on to the client's COMPLETED callback.
                            RecordSplitData(currentcount, totalcount, SplitValues, "None", True)


                        End If

                    ElseIf i = SplitDataList.Count - 1 Then

                        ' The last cell ends the page; the form puts its caption back on it.
                        CallMainClient(totalcount, totalcount, SplitValues, "COMPLETED", "None")

                    End If

                Next

            Else
                ' No non-empty td cells were found, so the FAILED callback carries the default
                ' "N/A" values.
                CallMainClient(currentcount, totalcount, SplitValues, "FAILED", False)

            End If

        Catch ex As Exception

            ' Any error in fetching or parsing stops the loop. Splits already recorded stay in the
            ' table.
            CallMainClient(currentcount, totalcount, SplitValues, "FAILED", False)
            Logger(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Upsert keyed on Symbol alone. A later split for a symbol already in the table replaces the
    ''' earlier row instead of adding another.
    ''' </summary>
    Public Sub RecordSplitData(ByVal currentcount As Integer, ByVal totalcount As Integer, ByVal Split As StockSplitsAttributes, _
                                   ByVal Note As String, ByVal Status As Boolean)
        Dim connection As New FbConnection(SQLConnectionString)
        Try

            Dim testcount As Integer = 0

            Dim command As New FbCommand

            If (Status = True) Then

                ' Parameterised count of existing rows for the symbol. The connection opened here
                ' stays open for the update or insert that follows.
                command = New FbCommand("SELECT COUNT(*) FROM ""SPLITTABLE"" WHERE ""Symbol"" = @Symbol", connection)
                command.Parameters.AddWithValue("@Symbol", Split.Symbol)
                connection.Open()
                testcount = command.ExecuteScalar
                If (testcount >= 1) Then

                    ' @OldSymbol receives the same value as @Symbol, so the WHERE clause matches
                    ' the rows just counted and the symbol itself is unchanged.
                    command = New FbCommand("UPDATE ""SPLITTABLE"" SET ""Date/Time""=@DateTime,""Company Name""=@CompanyName,""Symbol""=@Symbol" _
                                            & ",""Ratio""=@Ratio,""Announced Date""=@AnnouncedDate" _
                                            & ",""Payable Date""=@PayableDate,""Ex-Date""=@ExDate" _
                                            & ",""Optionable""=@Optionable" _
                                            & ",""Year Split""=@YearSplit" _
                                            & " WHERE ""Symbol""=@OldSymbol", connection)
                    command.Parameters.AddWithValue("@DateTime", Split.DateTime.ToString)
                    command.Parameters.AddWithValue("@CompanyName", Split.CompanyName.ToString)
                    command.Parameters.AddWithValue("@Symbol", Split.Symbol.ToString)
                    command.Parameters.AddWithValue("@Ratio", Split.Ratio.ToString)
                    command.Parameters.AddWithValue("@AnnouncedDate", Split.AnnouncedDate.ToString)
                    command.Parameters.AddWithValue("@PayableDate", Split.PayableDate.ToString)
                    command.Parameters.AddWithValue("@ExDate", Split.ExDate.ToString)
                    command.Parameters.AddWithValue("@Optionable", Split.Optionable.ToString)
                    command.Parameters.AddWithValue("@YearSplit", Split.YearSplit.ToString)
                    command.Parameters.AddWithValue("@OldSymbol", Split.Symbol.ToString)

                    command.ExecuteNonQuery()
                    command.Connection.Close()
                Else
                    command = New FbCommand("INSERT INTO ""SPLITTABLE"" (""Date/Time"",""Company Name"",""Symbol"",""Ratio"",""Announced Date"",""Payable Date"",""Ex-Date"",""Optionable"",""Year Split"")VALUES (@DateTime,@CompanyName,@Symbol,@Ratio,@AnnouncedDate,@PayableDate,@ExDate,@Optionable,@YearSplit)", connection)
                    'Store the parameters into the splits table
                    command.Parameters.AddWithValue("@DateTime", Split.DateTime)
                    command.Parameters.AddWithValue("@CompanyName", Split.CompanyName)
                    command.Parameters.AddWithValue("@Symbol", Split.Symbol)
                    command.Parameters.AddWithValue("@Ratio", Split.Ratio)
                    command.Parameters.AddWithValue("@AnnouncedDate", Split.AnnouncedDate)
                    command.Parameters.AddWithValue("@PayableDate", Split.PayableDate)
                    command.Parameters.AddWithValue("@ExDate", Split.ExDate)
                    command.Parameters.AddWithValue("@Optionable", Split.Optionable)
                    command.Parameters.AddWithValue("@YearSplit", Split.YearSplit)

                    command.ExecuteNonQuery()
                    command.Connection.Close()

                End If

                ' Reached only after a successful write, and reports COMPLETED with the caller's
                ' counters.
                CallMainClient(currentcount, totalcount, Split, "COMPLETED", Note)

            Else
                ' Status False skips the database entirely and reports FAILED.
                CallMainClient(currentcount, totalcount, Split, "FAILED", "No Data available to SQL Database.")
            End If
        Catch ex As Exception
            ' On any database error the connection is closed here, because the success paths close
            ' it only after their ExecuteNonQuery.
            connection.Close()
            CallMainClient(currentcount, totalcount, Split, "FAILED", ex.Message)
            Logger(ex.Message)
        End Try

    End Sub

End Class
