' Stand-in for the finance web site that the program reads, which can't be reached from here. It
' listens on loopback (the program reaches it through the http_proxy setting) and builds each page
' per request from its data files: Data/Symbols.txt (quote, cash-flow and key-statistics figures
' of a few symbols) and Data/Splits.txt (split calendars by year and month).
Module Program

    ''' <summary>
    ''' Each symbol's figures by page ("quote", "cashflow", "stats"), as label and value pairs.
    ''' </summary>
    Private ReadOnly Symbols As New Dictionary(Of String, Dictionary(Of String, List(Of KeyValuePair(Of String, String))))(StringComparer.Ordinal)
    Private ReadOnly Names As New Dictionary(Of String, String)

    Sub Main(args As String())
        LoadSymbols(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "Symbols.txt"))
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:" & If(args.Length > 0, args(0), "8931") & "/")
        listener.Start()
        Console.WriteLine("Finance web server listening")
        Do
            Dim context = listener.GetContext()
            Try
                Dim page As String = Nothing
                Dim status = 200
                Try
                    page = BuildPage(context.Request.Url)
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
                If page Is Nothing Then
                    status = 404
                    page = "<html><body><h1>Not Found</h1></body></html>"
                End If
                Dim body = Encoding.UTF8.GetBytes(page)
                context.Response.StatusCode = status
                context.Response.ContentType = "text/html; charset=utf-8"
                context.Response.ContentLength64 = body.Length
                context.Response.OutputStream.Write(body, 0, body.Length)
                context.Response.Close()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Reads "[SYMBOL] Company name" headings followed by "page | label | value" lines.
    ''' </summary>
    Private Sub LoadSymbols(dataFile As String)
        Dim current As String = Nothing
        For Each line In File.ReadAllLines(dataFile).Select(Function(l) l.Trim()).Where(Function(l) l <> "" AndAlso Not l.StartsWith("#"))
            If line.StartsWith("[") Then
                current = line.Substring(1, line.IndexOf("]") - 1)
                Names(current) = line.Substring(line.IndexOf("]") + 1).Trim()
                Symbols(current) = New Dictionary(Of String, List(Of KeyValuePair(Of String, String)))
            Else
                Dim parts = line.Split("|"c).Select(Function(p) p.Trim()).ToArray()
                If Not Symbols(current).ContainsKey(parts(0)) Then Symbols(current)(parts(0)) = New List(Of KeyValuePair(Of String, String))
                Symbols(current)(parts(0)).Add(New KeyValuePair(Of String, String)(parts(1), parts(2)))
            End If
        Next
    End Sub

    Private Function BuildPage(url As Uri) As String
        ' The site takes a symbol in any case and shows it in upper case.
        Dim symbol = Web.HttpUtility.ParseQueryString(url.Query)("s")?.ToUpperInvariant()
        Select Case url.AbsolutePath
            Case "/q"
                Return QuotePage(symbol)
            Case "/q/cf"
                Return TablePage(symbol, "cashflow", "Cash Flow", "", "")
            Case "/q/ks"
                Return TablePage(symbol, "stats", "Key Statistics", "<tr><td>Valuation Measures</td></tr>", ":")
        End Select
        Dim calendar = Text.RegularExpressions.Regex.Match(url.AbsolutePath, "^/c/(\d+)/s(\d+)\.html$")
        If calendar.Success Then Return SplitsPage(calendar.Groups(1).Value, calendar.Groups(2).Value)
        Return Nothing
    End Function

    Private Function Html(title As String, body As String) As String
        Return "<html><head><title>" & title & "</title></head><body>" & body & "</body></html>"
    End Function

    ''' <summary>
    ''' A page for a symbol the site doesn't know: no heading with the symbol in it.
    ''' </summary>
    Private Function UnknownSymbolPage(symbol As String) As String
        Return Html("Symbol Lookup", "<h2>Symbol Lookup</h2><p>There are no results for the given search term: " & WebUtility.HtmlEncode(symbol) & "</p>")
    End Function

    Private Function Rows(symbol As String, page As String, separator As String) As String
        Return String.Concat(Symbols(symbol)(page).Select(Function(r) "<tr><td>" & WebUtility.HtmlEncode(r.Key & separator) & "</td><td>" & WebUtility.HtmlEncode(r.Value) & "</td></tr>"))
    End Function

    ''' <summary>
    ''' The quote page: the company heading, the last trade and trade time paragraphs marked by the
    ''' lower-case symbol, and a table of "Label:" rows. A symbol with a "New Symbol" gets the
    ''' changed-ticker notice instead.
    ''' </summary>
    Private Function QuotePage(symbol As String) As String
        If symbol Is Nothing OrElse Not Symbols.ContainsKey(symbol) Then Return UnknownSymbolPage(symbol)
        Dim figures = Symbols(symbol)("quote")
        Dim newSymbol = figures.FirstOrDefault(Function(r) r.Key = "New Symbol").Value
        If newSymbol IsNot Nothing Then Return Html(symbol, "<h3>Changed Ticker Symbol</h3><p>" & symbol & " is now " & WebUtility.HtmlEncode(newSymbol) & ".</p>")
        Dim last = figures.First(Function(r) r.Key = "Last Trade").Value
        Dim time = figures.First(Function(r) r.Key = "Trade Time").Value
        Dim marker = symbol.ToLowerInvariant()
        Return Html(symbol, "<h2>" & WebUtility.HtmlEncode(Names(symbol)) & " (" & symbol & ")</h2>" &
                    "<p><span id=""yfs_l84_" & marker & """>" & last & "</span></p>" &
                    "<p><span id=""yfs_t53_" & marker & """>" & WebUtility.HtmlEncode(time) & "</span></p>" &
                    "<table>" & String.Concat(figures.Where(Function(r) r.Key <> "Last Trade" AndAlso r.Key <> "Trade Time").
                        Select(Function(r) "<tr><th>" & WebUtility.HtmlEncode(r.Key) & ":</th><td>" & WebUtility.HtmlEncode(r.Value) & "</td></tr>")) & "</table>")
    End Function

    Private Function TablePage(symbol As String, page As String, title As String, heading As String, separator As String) As String
        If symbol Is Nothing OrElse Not Symbols.ContainsKey(symbol) Then Return UnknownSymbolPage(symbol)
        Return Html(title, "<h2>" & WebUtility.HtmlEncode(Names(symbol)) & " (" & symbol & ")</h2><table>" & heading & Rows(symbol, page, separator) & "</table>")
    End Function

    ''' <summary>
    ''' The split calendar of one month: a header row, then one row of seven cells a split
    ''' (payable date, ex-date, company, symbol, optionable, ratio, announced date).
    ''' </summary>
    Private Function SplitsPage(year As String, month As String) As String
        Dim splits = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "Splits.txt")).
            Select(Function(l) l.Split("|"c).Select(Function(p) p.Trim()).ToArray()).
            Where(Function(p) p.Length = 9 AndAlso p(0) = year AndAlso p(1) = month).ToList()
        If splits.Count = 0 Then Return Nothing
        Return Html("Stock Splits Calendar", "<table><tr><th>Payable</th><th>Ex-Date</th><th>Company</th><th>Symbol</th><th>Optionable?</th><th>Ratio</th><th>Announced</th></tr>" &
                    String.Concat(splits.Select(Function(p) "<tr>" & String.Concat(p.Skip(2).Select(Function(c) "<td>" & WebUtility.HtmlEncode(c) & "</td>")) & "</tr>")) & "</table>")
    End Function

End Module
