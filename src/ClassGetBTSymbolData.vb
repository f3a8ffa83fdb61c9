' Downloads the Yahoo Finance quote page for one stock symbol, parses it with the mshtml document
' model into a StockAttributes record, and saves that record as a row of the Firebird table
' BASICTABLE, keyed by the upper-cased symbol. GetBasicTableSymbolBasicData drives the whole path.
' It resets the record and fetches the page, then makes a first pass over every element to confirm
' that an h2 heading names the symbol or to spot a changed-ticker h3 notice. Only when the heading
' is found does it make a second pass, which reads p and tr elements into the numeric fields.
' RecordQuickTableSymbolData receives a copy of the record, counts existing rows for the symbol,
' and either updates or inserts. The outcome is reported through the public m_StatusCode and
' m_ErrorMessage fields, and exceptions are also passed to Logger.
Imports FirebirdSql.Data.FirebirdClient
Imports System.IO
Imports mshtml
Imports System.Net


''' <summary>
''' An instance keeps the quote being built in sValue between the parse and the database write, so
''' it handles one symbol at a time. Each call to GetBasicTableSymbolBasicData resets and refills
''' that state, and the status fields describe the most recent call.
''' </summary>
Public Class ClassGetBTSymbolData
    ''' <summary>
    ''' Parsed values for one symbol, laid out like one BASICTABLE row. Text fields start as "-" and
    ''' numbers as 0 through SetDefaultValues. Any field the page lacks, or marks as N/A, is stored
    ''' with that default.
    ''' </summary>
    Public Structure StockAttributes
        Dim DateTime As String                'Variable to store date and time value
        Dim StockSymbol As String             'Variable to store stock symbol value
        Dim CompanyName As String             'Variable to store company name value
        Dim LastTrade As Double               'Variable to store the last trade value
        Dim TradeTime As String               'Variable to store the last trade time value
        Dim ChangeDollar As Double            'Variable to store the dollar value of change in stock price
        Dim ChangePercent As Double           'Variable to store the percent value of change in stock price
        Dim PreviousClose As Double           'Variable to store previous close value
        Dim Open As Double                    'Variable to store the open value
        Dim Bid As Double                     'Variable to store the bid value
        Dim Ask As Double                     'Variable to store the ask value
        Dim OneYearTargetEst As Double        'Variable to store the one year target estimate value
        Dim DayLow As Double                  'Variable to store day's low value
        Dim DayHi As Double                   'Variable to store day's hi value
        Dim FiftyTwoWeekLow As Double         'Variable to store 52 Week low value
        Dim FiftyTwoWeekHi As Double          'Variable to store 52 Week hi value
        Dim Volume As Double                  'Variable to store volume value
        Dim AverageVolume3Months As Double    'Variable to store average volume (3 Month) value
        Dim AverageVolume10Days As Double     'Variable to store average volume (10 day) value
        Dim TrailingPE As Double              'Variable to store P/E ratio (ttm) value
        Dim DilutedEPS As Double              'Variable to store diluted EPS value
    End Structure


    ''' <summary>
    ''' Same fields as StockAttributes, but every one is text. SetDefaultKeys fills each with a
    ''' heading label that mostly matches the column names used in the SQL below.
    ''' </summary>
    Public Structure StockKeyAttributes
        Dim DateTime As String                'Variable to store date and time value
        Dim StockSymbol As String             'Variable to store stock symbol value
        Dim CompanyName As String             'Variable to store company name value
        Dim LastTrade As String               'Variable to store the last trade value
        Dim TradeTime As String               'Variable to store the last trade time value
        Dim ChangeDollar As String            'Variable to store the dollar value of change in stock price
        Dim ChangePercent As String           'Variable to store the percent value of change in stock price
        Dim PreviousClose As String           'Variable to store previous close value
        Dim Open As String                    'Variable to store the open value
        Dim Bid As String                     'Variable to store the bid value
        Dim Ask As String                     'Variable to store the ask value
        Dim OneYearTargetEst As String        'Variable to store the one year target estimate value
        Dim DayLow As String                  'Variable to store day's low value
        Dim DayHi As String                   'Variable to store day's hi value
        Dim FiftyTwoWeekLow As String         'Variable to store 52 Week low value
        Dim FiftyTwoWeekHi As String          'Variable to store 52 Week hi value
        Dim Volume As String                  'Variable to store volume value
        Dim AverageVolume3Months As String    'Variable to store average volume (3 Month) value
        Dim AverageVolume10Days As String     'Variable to store average volume (10 day) value
        Dim TrailingPE As String              'Variable to store P/E ratio (ttm) value
        Dim DilutedEPS As String              'Variable to store diluted EPS value
    End Structure


    ''' <summary>
    ''' The record filled by the current call. RecordQuickTableSymbolData takes it ByVal, and a
    ''' structure passed that way is copied, so the write sees the values as they were at the moment
    ''' of the call.
    ''' </summary>
    Private sValue As StockAttributes       'Declare a structure variable to access the elements of StockAttributes structure using sValue
    Private sKey As StockKeyAttributes      'Declare a structure variable to access the elements of StockKeyAttributes structure using sKey
    Private m_Symbol As String
    Private m_Index As Integer
    ''' <summary>
    ''' Outcome code written by the shown methods: 1 when an existing row was updated, 2 when a new
    ''' row was inserted, and 0 when the page had no usable data or any step threw.
    ''' </summary>
    Public m_StatusCode As Integer
    ''' <summary>
    ''' Only the failure paths write this field. After a successful call it still holds whatever the
    ''' constructor or an earlier failing call left in it.
    ''' </summary>
    Public m_ErrorMessage As String

    ''' <summary>
    ''' Called at the start of every fetch so that no field from a previous symbol carries into the
    ''' next row. The "-" and 0 values are what the table receives for anything the page does not
    ''' supply.
    ''' </summary>
    Public Sub SetDefaultValues()                   'Sub to set default values to the variables of structure StockAttributes
        sValue.DateTime = "-"
        sValue.StockSymbol = "-"
        sValue.CompanyName = "-"
        sValue.LastTrade = 0.0
        sValue.TradeTime = "-"
        sValue.ChangeDollar = 0.0
        sValue.ChangePercent = 0.0
        sValue.PreviousClose = 0.0
        sValue.Open = 0.0
        sValue.Bid = 0.0
        sValue.Ask = 0.0
        sValue.OneYearTargetEst = 0.0
        sValue.DayLow = 0.0
        sValue.DayHi = 0.0
        sValue.FiftyTwoWeekLow = 0.0
        sValue.FiftyTwoWeekHi = 0.0
        sValue.Volume = 0.0
        sValue.AverageVolume3Months = 0.0
        sValue.AverageVolume10Days = 0.0
        sValue.TrailingPE = 0.0
        sValue.DilutedEPS = 0.0
    End Sub

    ''' <summary>
    ''' Fills sKey with one heading label per field, in StockAttributes order. The parser matches
    ''' its own literal row prefixes, such as "Prev Close:", rather than these labels.
    ''' </summary>
    Public Sub SetDefaultKeys()                   'Sub to set default key values to the variables of structure StockKeyAttributes
        sKey.DateTime = "Date/Time"
        sKey.StockSymbol = "Symbol"
        sKey.CompanyName = "Company Name"
        sKey.LastTrade = "Last Trade"
        sKey.TradeTime = "Trade Time"
        sKey.ChangeDollar = "Change $"
        sKey.ChangePercent = "Change %"
        sKey.PreviousClose = "Previous Close"
        sKey.Open = "Open"
        sKey.Bid = "Bid"
        sKey.Ask = "Ask"
        sKey.OneYearTargetEst = "1y Target Est."
        sKey.DayLow = "Day's Low"
        sKey.DayHi = "Day's Hi"
        sKey.FiftyTwoWeekLow = "52WK Low"
        sKey.FiftyTwoWeekHi = "52WK Hi"
        sKey.Volume = "Volume"
        sKey.AverageVolume3Months = "Avg Volume (3m)"
        sKey.AverageVolume10Days = "Avg Volume (10d)"
        sKey.TrailingPE = "P/E (ttm)"
        sKey.DilutedEPS = "EPS (ttm)"
    End Sub

    ''' <summary>
    ''' Stores the caller's starting values. The fetch method takes its own Symbol and Index
    ''' arguments, and each fetch outcome overwrites m_StatusCode.
    ''' </summary>
    Public Sub New(ByVal Symbol As String, ByVal Index As Integer, ByVal StatusCode As Integer, ByVal ErrorMessage As String)
        m_Index = Index
        m_Symbol = Symbol
        m_StatusCode = StatusCode
        m_ErrorMessage = ErrorMessage
    End Sub

    ''' <summary>
    ''' Fetches and parses one symbol, then writes it through RecordQuickTableSymbolData. It makes
    ''' two passes over the same element list: the first decides whether the page belongs to the
    ''' symbol, and the second reads values only when it does. The method returns nothing, so
    ''' callers must read m_StatusCode and m_ErrorMessage afterwards.
    ''' </summary>
    Public Sub GetBasicTableSymbolBasicData(ByVal Symbol As String, ByVal Index As Integer)
        SetDefaultKeys()
        SetDefaultValues()
        Dim html As String = Nothing
        Dim strVal As String = Nothing
        Dim arrString() As String = Nothing
        Dim arrString2() As String = Nothing
        Dim i, j, k As Integer
        i = 0
        j = 0
        k = 0
        Dim bOk As Boolean = False
        Dim bSymbolInh2 As Boolean = False
        Dim bIsChangedSym As Boolean = False

        ' The mshtml document serves only as an HTML parser here. It is filled from the downloaded
        ' text by doc.write below, not by navigating to the page.
        Dim doc As mshtml.IHTMLDocument2 = New mshtml.HTMLDocument

        ' The upper-cased symbol is the key that RecordQuickTableSymbolData counts, updates and
        ' inserts by, and the page heading shows the symbol that way.
        sValue.StockSymbol = UCase(Symbol)
        ' Records the time of the fetch as text in the current culture's format, for the
        ' "Date/Time" column. The no-data path replaces it with "-".
        sValue.DateTime = Now.ToString

        Try
            Dim myHTTPWebRequest As HttpWebRequest
            ' The query string uses Symbol exactly as passed, while the stored key and the heading
            ' match use the upper-cased copy. GetResponse throws on a failed connection or on an
            ' HTTP error status, and the outer Catch turns that into status 0 plus a log entry.
            myHTTPWebRequest = CType(System.Net.WebRequest.Create("http://finance.yahoo.com/q?s=" & Symbol), System.Net.HttpWebRequest)
            ' Assign the response object of 'HttpWebRequest' to a 'HttpWebResponse' variable.
            Dim myHTTPWebResponse As HttpWebResponse = DirectCast(myHTTPWebRequest.GetResponse(), System.Net.HttpWebResponse)

            ' The whole body is read into one string before parsing. The response is closed once
            ' that text has been written into the document.
            Dim newStream As System.IO.Stream = myHTTPWebResponse.GetResponseStream
            Dim str As New StreamReader(newStream)
            html = str.ReadToEnd()
            doc.write(html)
            myHTTPWebResponse.Close()

            ' First pass. It looks for an h2 whose text holds "(SYMBOL)", or an h3 that announces
            ' a changed ticker. Either match ends the loop at once, so bSymbolInh2 is True
            ' afterwards only when the loop stopped on the matching heading, and a non-matching h2
            ' seen earlier cannot leave it True.
            For i = 0 To doc.all.length - 1
                Dim htmlElement As mshtml.IHTMLElement = CType(doc.all.item(i), mshtml.IHTMLElement)
                Select Case htmlElement.tagName.ToLower()
                    Case "h2"
                        ' Contains compares case-sensitively, so the upper-cased symbol is used.
                        If htmlElement.innerText.ToString().Contains("(" & sValue.StockSymbol & ")") Then
                            bSymbolInh2 = True
                            strVal = Nothing
                            If htmlElement.innerText <> "" Then
                                ' The whole heading text, including the symbol in parentheses,
                                ' becomes the company name with apostrophes removed. For example,
                                ' "Alpha's Co (AB)" is stored as "Alphas Co (AB)".
                                sValue.CompanyName = Trim(htmlElement.innerText.ToString())
                                If sValue.CompanyName.Contains("(" & sValue.StockSymbol & ")") Then
                                    If sValue.CompanyName.Contains("'") Then
                                        sValue.CompanyName = sValue.CompanyName.Replace("'", "")
                                    End If
                                End If
                                Exit For
                            Else
                                sValue.CompanyName = "(" & Symbol & ")"
                            End If
                        Else
                            bSymbolInh2 = False
                        End If
                    Case "h3"
                        ' This writes a row at once with the placeholder name and stops the first
                        ' pass. bSymbolInh2 is then False, so the not-found branch below runs but
                        ' leaves this row as it is.
                        If htmlElement.innerText.ToString().Contains("Changed Ticker Symbol") Then
                            bIsChangedSym = True
                            strVal = Nothing
                            sValue.CompanyName = "_Ticker Symbol Changed"
                            RecordQuickTableSymbolData(sValue, Symbol)
                            Exit For
                        Else
                            bIsChangedSym = False
                        End If
                    Case Else
                        ' Every element that is neither h2 nor h3 clears the changed-symbol flag.
                        ' The flag is therefore True at the end of the loop only when the loop
                        ' exited on the notice.
                        bIsChangedSym = False
                End Select
            Next i

            ' bOk ends up True only when the symbol heading was found and no changed-ticker notice
            ' stopped the pass. Every other combination leads to the not-found branch further
            ' down.
            If bSymbolInh2 And bIsChangedSym Then
                bOk = False
            ElseIf bSymbolInh2 = False Then
                bOk = False
            ElseIf bSymbolInh2 And Not bIsChangedSym Then
                bOk = True
            End If

            If bOk = True Then
                ' Second pass over the same elements. p elements supply the last trade and the
                ' trade time, and tr rows supply the labelled figures. Each tr is tested against
                ' every label in turn, and a field is written whenever a matching row appears, so
                ' the last matching row in the document wins.
                For j = 0 To doc.all.length - 1
                    Dim htmlElement As mshtml.IHTMLElement = CType(doc.all.item(j), mshtml.IHTMLElement)
                    Select Case htmlElement.tagName.ToLower()
                        Case "p"
                            If Not htmlElement.innerHTML = "" Then
                                ' The paragraph is found by an id fragment, built from the
                                ' lower-cased symbol, inside its inner HTML. The value itself
                                ' comes from the visible text, so "1,234.56" is stored as 1234.56.
                                If htmlElement.innerHTML.Contains("yfs_l84_" & Symbol.ToLower()) Then
                                    If Not htmlElement.innerText = "" Then
                                        strVal = Trim(htmlElement.innerText)
                                        ' Val stops at a thousands separator, so commas go first.
                                        sValue.LastTrade = Val(strVal.Replace(",", ""))
                                        strVal = Nothing
                                    End If
                                End If
                                ' A second id fragment marks the trade-time paragraph. Its text is
                                ' cut down to a single piece by the loops below.
                                If htmlElement.innerHTML.Contains("yfs_t53_" & Symbol.ToLower()) Then
                                    If Not htmlElement.innerText = "" Then
                                        strVal = Trim(htmlElement.innerText)
                                        arrString = strVal.Split("|")
                                        ' Every pass of both loops assigns the same piece, so the
                                        ' result is the trimmed text after the last comma of the
                                        ' part before the first "|", or that whole part when it has
                                        ' no comma. Example: "A, B | D" gives "B", "B | D" gives "B".
                                        For k = 0 To UBound(arrString)
                                            arrString2 = arrString(0).Split(",")
                                            For n As Integer = 0 To UBound(arrString2)
                                                strVal = arrString2(UBound(arrString2))
                                                sValue.TradeTime = Trim(strVal)
                                                strVal = Nothing
                                            Next n
                                        Next k
                                    End If
                                End If
                            End If
                        ' Each labelled row's innerText begins with its label and a colon, for
                        ' example "Prev Close:12.34". StartsWith picks out the row, and Split(":")
                        ' separates the label from the value. The eight blocks below share this
                        ' pattern, and the two range rows split the value again on "-".
                        Case "tr"
                            If Not htmlElement.innerText = "" Then
                                strVal = htmlElement.innerText
                                If strVal.StartsWith("Prev Close:") Then
                                    arrString = strVal.Split(":")
                                    ' The loop parses every piece, the label included, and keeps
                                    ' the last one. For "Prev Close:1,234.50", pass 0 gives
                                    ' Val("Prev Close") = 0 and pass 1 gives 1234.5. If the value
                                    ' itself held another colon, only the text after that colon
                                    ' would remain.
                                    For k = 0 To UBound(arrString)
                                        ' Because the matched prefix ends in a colon, Split yields
                                        ' at least two pieces, so arrString(1) always exists. The
                                        ' N/A spellings are compared exactly, without trimming. A
                                        ' row with nothing after the label, such as "Prev Close:",
                                        ' has an empty second piece and also gives 0.
                                        If arrString(1) = "N/A" Or arrString(1) = "NA" Or arrString(1) = "Na" Or arrString(1) = "" Then
                                            ' Assigning 0.0 to the String variable stores its text
                                            ' form, and Val reads that text back as 0.
                                            strVal = 0.0
                                            sValue.PreviousClose = Val(Trim(strVal))
                                            strVal = Nothing
                                        Else
                                            strVal = Trim(arrString(k))
                                            strVal = strVal.Replace(",", "")
                                            sValue.PreviousClose = Val(strVal)
                                            strVal = Nothing
                                        End If
                                    Next k
                                End If

                                ' This runs for every non-empty tr, not only the previous-close
                                ' row, so the change is recomputed from whatever LastTrade and
                                ' PreviousClose hold at each row, and the last non-empty row's
                                ' result stays. FormatNumber rounds to three places and returns
                                ' text that converts back to Double: LastTrade 10.1234 with
                                ' PreviousClose 10 gives 0.123.
                                Dim dblChangeDollar As Double = FormatNumber((sValue.LastTrade - sValue.PreviousClose), 3)
                                ' A change of zero writes 0 to both fields, replacing any value
                                ' computed at an earlier row.
                                If dblChangeDollar = 0 Then
                                    sValue.ChangeDollar = dblChangeDollar
                                    sValue.ChangePercent = dblChangeDollar
                                End If
                                If Not dblChangeDollar = 0 Then
                                    sValue.ChangeDollar = dblChangeDollar
                                    ' A previous close that is missing (0) or not yet read gives no
                                    ' percent.
                                    If sValue.PreviousClose <> 0 Then sValue.ChangePercent = (dblChangeDollar / sValue.PreviousClose) * 100
                                    ' Both values are rounded again to three places. With a change
                                    ' of 0.123 and a previous close of 10, the percent is 0.123 /
                                    ' 10 * 100 = 1.23.
                                    sValue.ChangeDollar = FormatNumber(sValue.ChangeDollar, 3)
                                    sValue.ChangePercent = FormatNumber(sValue.ChangePercent, 3)
                                End If
                            End If

                            If Not htmlElement.innerText = "" Then
                                strVal = htmlElement.innerText
                                ' Same last-piece pattern as the previous close, with commas
                                ' removed before Val, so "Open:1,050.00" is stored as 1050.
                                If strVal.StartsWith("Open:") Then
                                    arrString = strVal.Split(":")
                                    For k = 0 To UBound(arrString)
                                        If arrString(1) = "N/A" Or arrString(1) = "NA" Or arrString(1) = "Na" Or arrString(1) = "" Then
                                            strVal = 0.0
                                            sValue.Open = Val(Trim(strVal))
                                            strVal = Nothing
                                        Else
                                            strVal = Trim(arrString(k))
                                            strVal = strVal.Replace(",", "")
                                            sValue.Open = Val(strVal)
                                            strVal = Nothing
                                        End If
                                    Next k
                                End If
                            End If

                            If Not htmlElement.innerText = "" Then
                                strVal = htmlElement.innerText
                                ' Same pattern again, filling OneYearTargetEst. Note that the row
                                ' prefix matched here has no period before the colon.
                                If strVal.StartsWith("1y Target Est:") Then
                                    arrString = strVal.Split(":")
                                    For k = 0 To UBound(arrString)
                                        If arrString(1) = "N/A" Or arrString(1) = "NA" Or arrString(1) = "Na" Or arrString(1) = "" Then
                                            strVal = 0.0
                                            sValue.OneYearTargetEst = Val(Trim(strVal))
                                            strVal = Nothing
                                        Else
                                            strVal = Trim(arrString(k))
                                            strVal = strVal.Replace(",", "")
                                            sValue.OneYearTargetEst = Val(strVal)
                                            strVal = Nothing
                                        End If
                                    Next k
                                End If
                            End If

                            If Not htmlElement.innerText = "" Then
                                strVal = htmlElement.innerText
                                If strVal.StartsWith("Day's Range:") Then
                                    arrString = strVal.Split(":")
                                    For k = 0 To UBound(arrString)
                                        ' The range rows test with Contains instead of equality,
                                        ' so "N/A - N/A" zeroes both ends. Otherwise the value is
                                        ' split on "-": "10.00 - 11.50" gives Val("10.00 ") = 10
                                        ' for the low and Val(" 11.50") = 11.5 for the high,
                                        ' because Val skips blanks. A value without "-" makes
                                        ' arrString2(1) throw, which ends the whole method in the
                                        ' outer Catch with no row written.
                                        If arrString(1).Contains("N/A") Or arrString(1).Contains("NA") Or arrString(1).Contains("Na") Or arrString(1) = "" Then
                                            sValue.DayLow = 0.0
                                            sValue.DayHi = 0.0
                                            strVal = Nothing
                                        Else
                                            arrString2 = arrString(1).Split("-")
                                            sValue.DayLow = Val(arrString2(0).Replace(",", ""))
                                            sValue.DayHi = Val(arrString2(1).Replace(",", ""))
                                            strVal = Nothing
                                        End If
                                    Next k
                                End If
                            End If

                            If Not htmlElement.innerText = "" Then
                                strVal = htmlElement.innerText
                                If strVal.StartsWith("52wk Range:") Then
                                    arrString = strVal.Split(":")
                                    For k = 0 To UBound(arrString)
                                        ' Same handling as the day's range, filling the 52-week
                                        ' low and high.
                                        If arrString(1).Contains("N/A") Or arrString(1).Contains("NA") Or arrString(1).Contains("Na") Or arrString(1) = "" Then
                                            sValue.FiftyTwoWeekLow = 0.0
                                            sValue.FiftyTwoWeekHi = 0.0
                                            strVal = Nothing
                                        Else
                                            arrString2 = arrString(1).Split("-")
                                            sValue.FiftyTwoWeekLow = Val(arrString2(0).Replace(",", ""))
                                            sValue.FiftyTwoWeekHi = Val(arrString2(1).Replace(",", ""))
                                            strVal = Nothing
                                        End If
                                    Next k
                                End If
                            End If

                            If Not htmlElement.innerText = "" Then
                                strVal = htmlElement.innerText
                                ' Volume figures carry thousands separators, which are stripped
                                ' first, so "Volume:12,345,678" is stored as 12345678.
                                If strVal.StartsWith("Volume:") Then
                                    arrString = strVal.Split(":")
                                    For k = 0 To UBound(arrString)
                                        If arrString(1) = "N/A" Or arrString(1) = "NA" Or arrString(1) = "Na" Or arrString(1) = "" Then
                                            strVal = 0.0
                                            sValue.Volume = Val(Trim(strVal))
                                            strVal = Nothing
                                        Else
                                            strVal = Trim(arrString(k))
                                            strVal = strVal.Replace(",", "")
                                            sValue.Volume = Val(strVal)
                                            strVal = Nothing
                                        End If
                                    Next k
                                End If
                            End If

                            If Not htmlElement.innerText = "" Then
                                strVal = htmlElement.innerText
                                ' Only the 3-month average is read from the page, so
                                ' AverageVolume10Days always keeps its default of 0.
                                If strVal.StartsWith("Avg Vol (3m):") Then
                                    arrString = strVal.Split(":")
                                    For k = 0 To UBound(arrString)
                                        If arrString(1) = "N/A" Or arrString(1) = "NA" Or arrString(1) = "Na" Or arrString(1) = "" Then
                                            strVal = 0.0
                                            sValue.AverageVolume3Months = Val(Trim(strVal))
                                            strVal = Nothing
                                        Else
                                            strVal = Trim(arrString(k))
                                            strVal = strVal.Replace(",", "")
                                            sValue.AverageVolume3Months = Val(strVal)
                                            strVal = Nothing
                                        End If
                                    Next k
                                End If
                            End If

                            If Not htmlElement.innerText = "" Then
                                strVal = htmlElement.innerText
                                ' P/E and EPS follow the same last-piece pattern. A negative EPS
                                ' such as "-1.25" keeps its sign, because Val reads a leading
                                ' minus.
                                If strVal.StartsWith("P/E (ttm):") Then
                                    arrString = strVal.Split(":")
                                    For k = 0 To UBound(arrString)
                                        If arrString(1) = "N/A" Or arrString(1) = "NA" Or arrString(1) = "Na" Or arrString(1) = "" Then
                                            strVal = 0.0
                                            sValue.TrailingPE = Val(Trim(strVal))
                                            strVal = Nothing
                                        Else
                                            strVal = Trim(arrString(k))
                                            strVal = strVal.Replace(",", "")
                                            sValue.TrailingPE = Val(strVal)
                                            strVal = Nothing
                                        End If
                                    Next k
                                End If
                            End If

                            If Not htmlElement.innerText = "" Then
                                strVal = htmlElement.innerText
                                If strVal.StartsWith("EPS (ttm):") Then
                                    arrString = strVal.Split(":")
                                    For k = 0 To UBound(arrString)
                                        If arrString(1) = "N/A" Or arrString(1) = "NA" Or arrString(1) = "Na" Or arrString(1) = "" Then
                                            strVal = 0.0
                                            sValue.DilutedEPS = Val(Trim(strVal))
                                            strVal = Nothing
                                        Else
                                            strVal = Trim(arrString(k))
                                            strVal = strVal.Replace(",", "")
                                            sValue.DilutedEPS = Val(strVal)
                                            strVal = Nothing
                                        End If
                                    Next k
                                End If
                            End If
                    End Select
                Next j

                ' The row is written once, after the whole pass, so it holds the final state of
                ' every field. An exception anywhere above skips this write.
                RecordQuickTableSymbolData(sValue, Symbol)
            Else
                ' The record call below sets m_StatusCode to 1 or 2 when the write succeeds, so
                ' the status is set to 0 after it. A changed symbol keeps the row written above.
                m_ErrorMessage = "Symbol or Data Not Available."
                ' The timestamp and company name are blanked so that a not-found row shows "-".
                ' The upper-cased symbol and the zeroed figures from SetDefaultValues remain.
                sValue.DateTime = "-"
                sValue.CompanyName = "-"
                If Not bIsChangedSym Then RecordQuickTableSymbolData(sValue, Symbol)
                m_StatusCode = 0
            End If

        Catch ex As Exception
            ' Any failure in the fetch or the parse ends here with status 0, and the message is
            ' both stored and logged. A row already written for a changed symbol stays in the
            ' table.
            Dim eMsg As String = ex.Message
            m_StatusCode = 0
            m_ErrorMessage = eMsg
            Call Logger(eMsg)
        End Try

    End Sub

    ''' <summary>
    ''' Upserts one record into BASICTABLE over its own connection: it counts the rows with this
    ''' symbol, then updates or inserts. On success it sets m_StatusCode to 1 or 2, and on any error
    ''' to 0. The caller's no-data path then sets 0 again after it returns.
    ''' </summary>
    Private Sub RecordQuickTableSymbolData(ByVal sValue As StockAttributes, ByVal Symbol As String)
        Dim c As Integer = 0         'This counter variable is used to store the count number of the Symbol
        ' Each call uses a new connection, opened just before the count and closed after the write
        ' or in the Catch.
        Dim SQLConnection As New FbConnection(SQLConnectionString)
        Try
            ' Identifiers are wrapped in Chr(34) double quotes so Firebird treats them as exact
            ' names that may contain spaces and symbols, such as "Change $". Values go in as
            ' parameters, never as concatenated text.
            Dim SqlCommand0 As New FbCommand("SELECT COUNT(*) FROM " & Chr(34) & "BASICTABLE" & Chr(34) & " WHERE " & Chr(34) & "Symbol" & Chr(34) & " = @Symbol", SQLConnection)
            SqlCommand0.Parameters.AddWithValue("@Symbol", sValue.StockSymbol)

            SQLConnection.Open()

            ' ExecuteScalar returns the count as an object, which is converted to Integer
            ' implicitly. If one symbol has several rows, the update's WHERE clause matches all of
            ' them.
            c = SqlCommand0.ExecuteScalar()

            If c >= 1 Then              'If counter c value is 1 or more (which means symbol exists) then update the existing values.


                ' Every stored column except Symbol is overwritten, including text fields that may
                ' still hold "-" from the defaults. Neither this statement nor the insert has a
                ' column for the 10-day average.
                Dim SQLStr As String = "UPDATE " & Chr(34) & "BASICTABLE" & Chr(34) & "SET " & Chr(34) & "Date/Time" & Chr(34) & "=@DateTime," & _
                                        Chr(34) & "Company Name" & Chr(34) & "=@CompanyName," & _
                                        Chr(34) & "Last Trade" & Chr(34) & "=@LastTrade," & _
                                        Chr(34) & "Trade Time" & Chr(34) & "=@TradeTime," & _
                                        Chr(34) & "Change $" & Chr(34) & "=@ChangeDollar," & _
                                        Chr(34) & "Change %" & Chr(34) & "=@ChangePercent,"
                SQLStr += Chr(34) & "Previous Close" & Chr(34) & "=@PreviousClose," & _
                          Chr(34) & "Open" & Chr(34) & "=@Open," & _
                          Chr(34) & "1y Target Est." & Chr(34) & "=@OneYearTargetEst," & _
                          Chr(34) & "Day's Low" & Chr(34) & "=@DaysLow," & _
                          Chr(34) & "Day's Hi" & Chr(34) & "=@DaysHi," & _
                          Chr(34) & "52wk Low" & Chr(34) & "=@FiftyTwoWkLow," & _
                          Chr(34) & "52wk Hi" & Chr(34) & "=@FiftyTwoWkHi,"
                SQLStr += Chr(34) & "Volume" & Chr(34) & "=@Volume," & _
                          Chr(34) & "Avg Volume (3m)" & Chr(34) & "=@AvgVolume3M," & _
                          Chr(34) & "P/E (ttm)" & Chr(34) & "=@TrailingPE," & _
                          Chr(34) & "EPS (ttm)" & Chr(34) & "=@DilutedEPS " & _
                          "WHERE " & Chr(34) & "Symbol" & Chr(34) & "=@Symbol"

                ' Firebird binds these parameters by their @ names, so their order need not follow
                ' the SET list.
                Dim SqlCommand1 As New FbCommand(SQLStr, SQLConnection)
                ' The numeric fields are bound as Double values, as in the insert, so no culture's
                ' decimal comma reaches the database.
                SqlCommand1.Parameters.AddWithValue("@DateTime", sValue.DateTime.ToString())
                SqlCommand1.Parameters.AddWithValue("@CompanyName", sValue.CompanyName.ToString())
                SqlCommand1.Parameters.AddWithValue("@LastTrade", sValue.LastTrade)
                SqlCommand1.Parameters.AddWithValue("@TradeTime", sValue.TradeTime.ToString())
                SqlCommand1.Parameters.AddWithValue("@ChangeDollar", sValue.ChangeDollar)
                SqlCommand1.Parameters.AddWithValue("@ChangePercent", sValue.ChangePercent)
                SqlCommand1.Parameters.AddWithValue("@PreviousClose", sValue.PreviousClose)
                SqlCommand1.Parameters.AddWithValue("@Open", sValue.Open)
                SqlCommand1.Parameters.AddWithValue("@OneYearTargetEst", sValue.OneYearTargetEst)
                SqlCommand1.Parameters.AddWithValue("@DaysLow", sValue.DayLow)
                SqlCommand1.Parameters.AddWithValue("@DaysHi", sValue.DayHi)
                SqlCommand1.Parameters.AddWithValue("@FiftyTwoWkLow", sValue.FiftyTwoWeekLow)
                SqlCommand1.Parameters.AddWithValue("@FiftyTwoWkHi", sValue.FiftyTwoWeekHi)
                SqlCommand1.Parameters.AddWithValue("@Volume", sValue.Volume)
                SqlCommand1.Parameters.AddWithValue("@AvgVolume3M", sValue.AverageVolume3Months)
                SqlCommand1.Parameters.AddWithValue("@TrailingPE", sValue.TrailingPE)
                SqlCommand1.Parameters.AddWithValue("@DilutedEPS", sValue.DilutedEPS)
                ' This key is the upper-cased symbol, as in the count above.
                SqlCommand1.Parameters.AddWithValue("@Symbol", sValue.StockSymbol)

                ' Status 1 means the update ran without throwing. The affected-row count is not
                ' examined.
                SqlCommand1.ExecuteNonQuery()
                SQLConnection.Close()
                m_StatusCode = 1
            Else                        'Else condition to insert data if the symbol is not present already.

                ' The column list and the VALUES list are matched by position. Adding a column
                ' needs an entry in both lists plus a parameter below.
                Dim SqlCommand2 As New FbCommand("INSERT INTO " & Chr(34) & "BASICTABLE" & Chr(34) & " (" & Chr(34) & "Date/Time" & Chr(34) & "," & _
                                                 Chr(34) & "Company Name" & Chr(34) & "," & Chr(34) & "Symbol" & Chr(34) & "," & _
                                                 Chr(34) & "Last Trade" & Chr(34) & "," & Chr(34) & "Trade Time" & Chr(34) & "," & _
                                                 Chr(34) & "Change $" & Chr(34) & "," & Chr(34) & "Change %" & Chr(34) & "," & _
                                                 Chr(34) & "Previous Close" & Chr(34) & "," & Chr(34) & "Open" & Chr(34) & "," & _
                                                 Chr(34) & "1y Target Est." & Chr(34) & "," & Chr(34) & "Day's Low" & Chr(34) & "," & _
                                                 Chr(34) & "Day's Hi" & Chr(34) & "," & Chr(34) & "52wk Low" & Chr(34) & "," & _
                                                 Chr(34) & "52wk Hi" & Chr(34) & "," & Chr(34) & "Volume" & Chr(34) & "," & _
                                                 Chr(34) & "Avg Volume (3m)" & Chr(34) & "," & Chr(34) & "P/E (ttm)" & Chr(34) & "," & _
                                                  Chr(34) & "EPS (ttm)" & Chr(34) & ")VALUES (@DateTime,@CompanyName,@Symbol,@LastTrade," & _
                                                  "@TradeTime,@ChangeDollar,@ChangePercent,@PreviousClose,@Open,@OneYearTargetEst,@DaysLow,@DaysHi," & _
                                                  "@FiftyTwoWkLow,@FiftyTwoWkHi,@Volume,@AvgVolume3M,@TrailingPE,@DilutedEPS)", SQLConnection)

                ' The same bindings as the update, except that Symbol is a stored value here
                ' rather than the WHERE key.
                SqlCommand2.Parameters.AddWithValue("@DateTime", sValue.DateTime)
                SqlCommand2.Parameters.AddWithValue("@CompanyName", sValue.CompanyName)
                SqlCommand2.Parameters.AddWithValue("@Symbol", sValue.StockSymbol)
                SqlCommand2.Parameters.AddWithValue("@LastTrade", sValue.LastTrade)
                SqlCommand2.Parameters.AddWithValue("@TradeTime", sValue.TradeTime)
                SqlCommand2.Parameters.AddWithValue("@ChangeDollar", sValue.ChangeDollar)
                SqlCommand2.Parameters.AddWithValue("@ChangePercent", sValue.ChangePercent)
                SqlCommand2.Parameters.AddWithValue("@PreviousClose", sValue.PreviousClose)
                SqlCommand2.Parameters.AddWithValue("@Open", sValue.Open)
                SqlCommand2.Parameters.AddWithValue("@OneYearTargetEst", sValue.OneYearTargetEst)
                SqlCommand2.Parameters.AddWithValue("@DaysLow", sValue.DayLow)
                SqlCommand2.Parameters.AddWithValue("@DaysHi", sValue.DayHi)
                SqlCommand2.Parameters.AddWithValue("@FiftyTwoWkLow", sValue.FiftyTwoWeekLow)
                SqlCommand2.Parameters.AddWithValue("@FiftyTwoWkHi", sValue.FiftyTwoWeekHi)
                SqlCommand2.Parameters.AddWithValue("@Volume", sValue.Volume)
                SqlCommand2.Parameters.AddWithValue("@AvgVolume3M", sValue.AverageVolume3Months)
                SqlCommand2.Parameters.AddWithValue("@TrailingPE", sValue.TrailingPE)
                SqlCommand2.Parameters.AddWithValue("@DilutedEPS", sValue.DilutedEPS)

                ' Status 2 follows only when the insert completes without throwing.
                SqlCommand2.ExecuteNonQuery()
                SQLConnection.Close()
                m_StatusCode = 2
            End If
        Catch ex As Exception
            ' Reached whether the failure came before Open or inside a command, so an error during
            ' a command does not leave this connection open.
            SQLConnection.Close()
            Dim eMsg As String = ex.Message
            m_ErrorMessage = eMsg
            m_StatusCode = 0
            ' The logged text carries the status code, which is always 0 at this point.
            Call Logger(eMsg & ", StatusCode=" & m_StatusCode)
        End Try

    End Sub

End Class
