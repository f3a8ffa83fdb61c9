' Downloads a Yahoo Finance quote page for each symbol in a list, parses it with the MSHTML
' document model, and reports each quote back to a Windows Forms client through a delegate.
' GetData walks StockList, resets the shared m_Quote to its "N/A" defaults, records the current
' position and symbol in fields, and then calls GetCurrentTradingData. That method loads the page,
' confirms the symbol from an h2 heading, and fills m_Quote from p and tr elements. Results go out
' through CallMainClient, which runs the callback on the form's thread with Control.Invoke, tagged
' COMPLETED or FAILED.
Imports mshtml
Imports System.IO
Imports Microsoft.Win32
Imports System.Net
Imports Stocks_LanriDor.ModuleMainStocksModule


Public Class ClassStockQuote

    ''' <summary>
    ''' The quote being built. One instance is reused for every symbol, so it holds only defaults at
    ''' the start of a fetch only if SetDefaultStockQuote runs first, as GetData does.
    ''' </summary>
    Private m_Quote As StockQuoteAttributes
    'Declare a local variable for our client (main app form)
    Private m_ClientApp As Form
    'Declare a delegate to be called to get the text back to the client
    Public Delegate Sub CallClient(ByVal Index As Integer, ByVal sQuote As StockQuoteAttributes, ByVal Message As String, ByVal Note As String)
    ''' <summary>
    ''' Callback supplied by the client. It is only run through m_ClientApp.Invoke, so it executes
    ''' on the form's thread.
    ''' </summary>
    Private m_CallClient As CallClient
    ''' <summary>
    ''' Symbol of the item currently being fetched, set by GetData.
    ''' </summary>
    Private m_Symbol As String
    ''' <summary>
    ''' 1-based position in StockList of the current symbol. CallMainClient sends this value rather
    ''' than its own Index argument, so it must be set before any report.
    ''' </summary>
    Private m_Index As Integer

    ''' <summary>
    ''' Both arguments are needed before any report, because CallMainClient invokes the delegate on
    ''' this form.
    ''' </summary>
    Public Sub New(ByVal ClientApp As Form, ByVal CallClient As CallClient)
        m_ClientApp = ClientApp
        m_CallClient = CallClient
    End Sub

    Private main_StockList As Collection
    ''' <summary>
    ''' Symbols to fetch, held as a VB Collection indexed from 1. It must be set before GetData,
    ''' which reads its Count.
    ''' </summary>
    Public Property StockList() As Collection
        Get
            Return main_StockList
        End Get
        Set(ByVal value As Collection)
            main_StockList = value
        End Set
    End Property

    ''' <summary>
    ''' Holds one quote. Most fields keep the page text that follows its label. Only LastTrade and
    ''' PreviousClose are parsed to numbers, and "N/A" or 0 marks a value the page did not supply.
    ''' GraphImage is only ever set to Nothing in this class.
    ''' </summary>
    Public Structure StockQuoteAttributes
        Public DateTime As String
        Public StockSymbol As String
        Public StockName As String
        Public LastTrade As Double
        Public TradeTime As String
        Public Change As String
        Public PreviousClose As Double
        Public Open As String
        Public Bid As String
        Public Ask As String
        Public OneYearTargetEst As String
        Public DayRange As String
        Public FiftyTwoWeekRange As String
        Public Volume As String
        Public AvgVol As String
        Public MarketCapital As String
        Public PE As String
        Public EPS As String
        Public DivYield As String
        Public GraphImage As System.Drawing.Image
    End Structure

    ''' <summary>
    ''' Forwards a report for the three known messages using Control.Invoke, which runs the delegate
    ''' on the form's thread and waits until it returns. The Index argument is not forwarded: the
    ''' client receives m_Index, the position GetData last set.
    ''' </summary>
    Public Sub CallMainClient(ByVal Index As Integer, ByVal sQuote As StockQuoteAttributes, ByVal Message As String, ByVal Note As String)
        Select Case Message
            Case "COMPLETED"
                m_ClientApp.Invoke(m_CallClient, New Object() {m_Index, sQuote, Message, Note})
            Case "PROCESSING"
                m_ClientApp.Invoke(m_CallClient, New Object() {m_Index, sQuote, Message, Note})
            Case "FAILED"
                m_ClientApp.Invoke(m_CallClient, New Object() {m_Index, sQuote, Message, Note})
            ' Any other message is dropped without reaching the client.
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Resets every field so nothing carries over from the previous symbol. Because StockSymbol
    ''' also becomes "N/A", a FAILED report sent before the symbol is confirmed carries "N/A" as its
    ''' symbol.
    ''' </summary>
    Public Sub SetDefaultStockQuote()
        m_Quote.Ask = "N/A"
        m_Quote.AvgVol = "N/A"
        m_Quote.Bid = "N/A"
        m_Quote.Change = "N/A"
        m_Quote.DateTime = "N/A"
        m_Quote.DayRange = "N/A"
        m_Quote.FiftyTwoWeekRange = "N/A"
        m_Quote.GraphImage = Nothing
        m_Quote.LastTrade = 0.0
        m_Quote.MarketCapital = "N/A"
        m_Quote.OneYearTargetEst = "N/A"
        m_Quote.Open = "N/A"
        m_Quote.PreviousClose = 0.0
        m_Quote.StockSymbol = "N/A"
        m_Quote.TradeTime = "N/A"
        m_Quote.Volume = "N/A"
        m_Quote.PE = "N/A"
        m_Quote.EPS = "N/A"
        m_Quote.DivYield = "N/A"
        m_Quote.StockName = "N/A"
    End Sub

    Public Sub GetData()
        ' One Try wraps the whole loop. An exception that escapes GetCurrentTradingData ends the
        ' run, and later symbols are not fetched; that method's own Catch covers only the download
        ' and the heading search.
        Try
            ' Collection indexes start at 1, so this covers every item. An empty list makes no
            ' calls and sends no report.
            For index As Integer = 1 To main_StockList.Count
                SetDefaultStockQuote()
                m_Index = index
                ' Collection items are Objects, and this assignment converts each one to String.
                m_Symbol = main_StockList(index)
                GetCurrentTradingData(m_Symbol, m_Index)
            Next index
        Catch ex As Exception
            ' m_Index still holds the position of the symbol that failed, so the report matches
            ' its list entry.
            CallMainClient(m_Index, m_Quote, "FAILED", "GetData()_Exception Error Message=" & ex.Message)
            Logger(ex.Message)
        End Try
    End Sub

   

    ''' <summary>
    ''' Fills m_Quote in two passes over doclite.all: the first confirms the symbol, the second
    ''' reads the values. It expects the caller to have reset m_Quote. It reports once, COMPLETED or
    ''' FAILED, unless an exception escapes the second pass, in which case the caller's handler
    ''' reports.
    ''' </summary>
    Public Sub GetCurrentTradingData(ByVal Symbol As String, ByVal Index As Integer)
        Dim sHTML As String = Nothing
        Dim sLines As String = Nothing
        Dim sCheckLines() As String
        Dim sArray() As String = Nothing
        Dim ValidStockSymbol As Boolean = False

        ' The MSHTML document serves only as a parser: the downloaded text is written into it, and
        ' its element collection is walked twice.
        Dim doclite As IHTMLDocument2 = New HTMLDocument
        Try

            Dim url As String = "http://finance.yahoo.com/q?s=" + Symbol
            Dim request As HttpWebRequest
            Dim response As HttpWebResponse = Nothing
            Dim reader As StreamReader
            Dim respStream As Stream

            request = WebRequest.Create(url)
            ' GetResponse throws for HTTP error statuses and network failures. Both land in the
            ' Catch below and are reported as FAILED with the exception's message.
            response = request.GetResponse()

            respStream = response.GetResponseStream()
            reader = New StreamReader(respStream)
            sHTML = reader.ReadToEnd()
            'Write Html to doclite
            doclite.write(New Object() {sHTML})

            ' The body is already in sHTML and doclite, so the response can be closed before
            ' parsing.
            response.Close()


            ' First pass: find the h2 heading that shows the symbol in parentheses. The match is
            ' case-sensitive, so "msft" does not match "(MSFT)" and the symbol is reported as
            ' invalid.
            For elementIndex As Integer = 0 To doclite.all.length - 1
                Dim element As IHTMLElement = doclite.all.item(elementIndex)
                Select Case element.tagName.ToLower
                    Case "h2" 'THIS LINE WILL CONTAINS The Stock Name and Stock Symbol
                        If element.innerText.ToString.Contains("(" & Symbol & ")") Then
                            ValidStockSymbol = True
                            If element.innerText <> "" Then
                                m_Quote.StockName = Trim(element.innerText.ToString)
                                ' Every apostrophe is stripped, and the parenthesised symbol stays
                                ' in the name. For example, "Main Street's Fund (MSF)" becomes
                                ' "Main Streets Fund (MSF)".
                                If m_Quote.StockName.Contains("'") Then
                                    m_Quote.StockName = m_Quote.StockName.Replace("'", "")
                                End If
                            Else
                                m_Quote.StockName = "(" & m_Quote.StockSymbol & ")"
                            End If
                            sLines = Nothing
                            ' Stopping at the first match keeps ValidStockSymbol True. A later
                            ' non-matching h2 would otherwise reset it to False.
                            Exit For
                        Else
                            ValidStockSymbol = False
                        End If
                End Select
            Next
        Catch ex As Exception
            ' Exit Sub skips the second pass, so a failed download or heading search produces only
            ' this report.
            CallMainClient(Index, m_Quote, "FAILED", ex.Message)
            Exit Sub
        End Try

        ' Second pass, run only for a confirmed symbol. Values are taken in document order, and a
        ' field whose label never appears keeps its default.
        If ValidStockSymbol = True Then
            m_Quote.StockSymbol = UCase(Symbol)
            ' Now is stored through an implicit conversion to String, in the current culture's
            ' date format.
            m_Quote.DateTime = Now
            For elementIndex As Integer = 0 To doclite.all.length - 1
                Dim element As IHTMLElement = doclite.all.item(elementIndex)
                Select Case element.tagName.ToLower
                    Case "p" ' These elements will contains the value that we want.
                        ' The price paragraph is found by a marker in its inner HTML built from
                        ' the lower-cased symbol. Thousands separators are removed before Val, so
                        ' "1,234.56" gives 1234.56. Val reads only a leading number, so text such
                        ' as "N/A" yields 0.
                        If element.innerHTML.Contains("yfs_l84_" & Symbol.ToLower) Then
                            If element.innerText <> "" Then
                                sLines = Trim(element.innerText)
                                m_Quote.LastTrade = Val(sLines.Replace(",", ""))
                                sLines = Nothing
                            End If
                        End If
                        ' Found by the same kind of lower-cased marker. The nested loops below
                        ' assign the same value on every pass, so the result depends only on
                        ' sArray(0).
                        If element.innerHTML.Contains("yfs_t53_" & Symbol.ToLower) Then
                            If element.innerText <> "" Then
                                sLines = Trim(element.innerText)
                                sArray = sLines.Split("|")
                                For Index1 As Integer = 0 To UBound(sArray)
                                    ' Takes the text after the last comma of the part before the
                                    ' first "|". For "a, b | c" this gives "b", and for "b | c"
                                    ' also "b".
                                    sCheckLines = sArray(0).Split(",")
                                    For Index2 As Integer = 0 To UBound(sCheckLines)
                                        sLines = sCheckLines(UBound(sCheckLines))
                                        m_Quote.TradeTime = Trim(sLines).ToString
                                        sLines = Nothing
                                    Next
                                Next
                            End If
                        End If
                    ' Each non-empty row is tested against every label below. For a matching row,
                    ' the loop assigns each colon-separated part in turn, so the text after the
                    ' last colon is kept. For "Open:45.10", the field ends as "45.10".
                    Case "tr" ' These elements will contains the value that we want on the right side of the quote page.
                        If element.innerText <> "" Then
                            sLines = element.innerText
                            If sLines.StartsWith("Prev Close:") Then
                                sArray = sLines.Split(":")
                                For Index1 As Integer = 0 To UBound(sArray)
                                    ' For "Prev Close:101.50", the first part, "Prev Close", goes
                                    ' through Val as 0, and the second gives 101.5, which is kept.
                                    ' A missing value in the second part forces 0 on every pass.
                                    If sArray(1) = "N/A" Or sArray(1) = "NA" Or sArray(1) = "Na" Or sArray(1) = "" Then
                                        m_Quote.PreviousClose = 0.0
                                        sLines = Nothing
                                    Else
                                        sLines = Trim(sArray(Index1))
                                        sLines = sLines.Replace(",", "") 'Remove the "," from number greater than 1000.00
                                        m_Quote.PreviousClose = Val(sLines)
                                        sLines = Nothing
                                    End If
                                Next
                            End If
                            ' This runs for every non-empty row, not only the Prev Close row.
                            ' Change therefore ends as LastTrade minus PreviousClose as they stand
                            ' at the last such row, so LastTrade must come from a p element
                            ' earlier in the page. Example: 102.25 minus 101.50 becomes "0.750"
                            ' and is stored as "0.75".
                            Dim nTemp As Double = FormatNumber((m_Quote.LastTrade - m_Quote.PreviousClose), 3)
                            m_Quote.Change = nTemp.ToString
                        End If
                        If element.innerText <> "" Then
                            sLines = element.innerText
                            If sLines.StartsWith("Open:") Then
                                sArray = sLines.Split(":")
                                ' Index here is the method's parameter reused as the loop counter,
                                ' so its value changes. The final report is unaffected because
                                ' CallMainClient sends m_Index.
                                For Index = 0 To UBound(sArray)
                                    m_Quote.Open = Trim(sArray(Index))
                                    sLines = Nothing
                                Next
                            End If
                        End If
                        If element.innerText <> "" Then
                            sLines = element.innerText
                            If sLines.StartsWith("Bid:") Then
                                sArray = sLines.Split(":")
                                For Index = 0 To UBound(sArray)
                                    m_Quote.Bid = Trim(sArray(Index))
                                    sLines = Nothing
                                Next
                            End If
                        End If
                        If element.innerText <> "" Then
                            sLines = element.innerText
                            If sLines.StartsWith("Ask:") Then
                                sArray = sLines.Split(":")
                                For Index = 0 To UBound(sArray)
                                    m_Quote.Ask = Trim(sArray(Index))
                                    sLines = Nothing
                                Next
                            End If
                        End If
                        If element.innerText <> "" Then
                            sLines = element.innerText
                            If sLines.StartsWith("1y Target Est:") Then
                                sArray = sLines.Split(":")
                                For Index = 0 To UBound(sArray)
                                    m_Quote.OneYearTargetEst = Trim(sArray(Index))
                                    sLines = Nothing
                                Next
                            End If
                        End If
                        If element.innerText <> "" Then
                            sLines = element.innerText
                            If sLines.StartsWith("Day's Range:") Then
                                sArray = sLines.Split(":")
                                For Index = 0 To UBound(sArray)
                                    m_Quote.DayRange = Trim(sArray(Index))
                                    sLines = Nothing
                                Next
                            End If
                        End If
                        If element.innerText <> "" Then
                            sLines = element.innerText
                            If sLines.StartsWith("52wk Range:") Then
                                sArray = sLines.Split(":")
                                For Index = 0 To UBound(sArray)
                                    m_Quote.FiftyTwoWeekRange = Trim(sArray(Index))
                                    sLines = Nothing
                                Next
                            End If
                        End If
                        If element.innerText <> "" Then
                            sLines = element.innerText
                            If sLines.StartsWith("Volume:") Then
                                sArray = sLines.Split(":")
                                For Index = 0 To UBound(sArray)
                                    m_Quote.Volume = Trim(sArray(Index))
                                    sLines = Nothing
                                Next
                            End If
                        End If
                        If element.innerText <> "" Then
                            sLines = element.innerText
                            ' Only the label prefix is matched because the bracketed part of the
                            ' label varies. Splitting on ":" still leaves the value as the last
                            ' part.
                            If sLines.StartsWith("Avg Vol (") Then
                                sArray = sLines.Split(":")
                                For Index = 0 To UBound(sArray)
                                    m_Quote.AvgVol = Trim(sArray(Index))
                                    sLines = Nothing
                                Next
                            End If
                        End If
                        If element.innerText <> "" Then
                            sLines = element.innerText
                            If sLines.StartsWith("Market Cap:") Then
                                sArray = sLines.Split(":")
                                For Index = 0 To UBound(sArray)
                                    m_Quote.MarketCapital = Trim(sArray(Index))
                                    sLines = Nothing
                                Next
                            End If
                        End If
                        If element.innerText <> "" Then
                            sLines = element.innerText
                            ' Matched by prefix like Avg Vol, so any bracketed qualifier in the
                            ' label is ignored.
                            If sLines.StartsWith("P/E (") Then
                                sArray = sLines.Split(":")
                                For Index = 0 To UBound(sArray)
                                    m_Quote.PE = Trim(sArray(Index))
                                    sLines = Nothing
                                Next
                            End If
                        End If
                        If element.innerText <> "" Then
                            sLines = element.innerText
                            If sLines.StartsWith("EPS (") Then
                                sArray = sLines.Split(":")
                                For Index = 0 To UBound(sArray)
                                    m_Quote.EPS = Trim(sArray(Index))
                                    sLines = Nothing
                                Next
                            End If
                        End If
                        If element.innerText <> "" Then
                            sLines = element.innerText
                            If sLines.StartsWith("Div & Yield:") Then
                                sArray = sLines.Split(":")
                                For Index = 0 To UBound(sArray)
                                    m_Quote.DivYield = Trim(sArray(Index))
                                    sLines = Nothing
                                Next
                            End If
                        End If
                End Select
            Next
            ' COMPLETED carries the filled quote, and its note is always "None".
            CallMainClient(Index, m_Quote, "COMPLETED", "None")
        Else
            ' No h2 named the symbol, so the quote still holds its defaults when it is reported as
            ' FAILED.
            CallMainClient(Index, m_Quote, "FAILED", "Invalid Stock Symbol")
        End If
    End Sub

End Class
