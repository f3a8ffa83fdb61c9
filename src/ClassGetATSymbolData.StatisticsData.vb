Imports System.IO
Imports System.Net
Imports FirebirdSql.Data.FirebirdClient

Partial Public Class ClassGetATSymbolData

    ''' <summary>
    ''' Fetches the key statistics page for Symbol, checks that it has a "Valuation Measures" row,
    ''' then copies each labelled row it recognises into the class-level sValue and passes sValue to
    ''' RecordAdvanceTableSymbolData. A record is written on both paths: parsed figures when the
    ''' marker row is found, or the error text plus whatever sValue already holds when it is not.
    ''' </summary>
    Private Sub GetMainTableSymbolStatisticsData(ByVal Symbol As String, ByVal bStatus As Boolean, ByVal Index As Integer)

        ' Holds the whole response body as one string. It is read only to build vPageText, and it
        ' stays Nothing if the request fails before ReadToEnd.
        Dim strPageText As String = Nothing

        ' Scratch text shared by both passes. It holds a row's innerText while the label is tested
        ' and, in numeric branches, briefly the value piece being cleaned. Each branch sets it
        ' back to Nothing when done.
        Dim strLine As String = Nothing
        ' Pieces of the current matching row after splitting on colons. Index 0 is the label text
        ' and index 1 is the first piece after the first colon. Each matching block replaces the
        ' array with its own row's pieces before reading it.
        Dim strData As String() = Nothing
        ' Declared outside the Try so the parsing pass after End Try can read the same document
        ' that the detection pass searched, without fetching the page again.
        Dim objDOM As New mshtml.HTMLDocumentClass
        ' The network objects are assigned only inside the Try, in the order request, response,
        ' stream, reader, and each step feeds the next one.
        Dim request As HttpWebRequest
        Dim response As HttpWebResponse
        Dim responseStream As Stream
        Dim responseReader As StreamReader
        Dim vPageText As Object()

        ' Everything from the web request to the end of the detection pass is inside this Try, so
        ' a network failure, a page the DOM cannot load or a COM error while walking the elements
        ' all end in the one Catch below, and the method then goes on to the bStatus test.
        Try

            ' The symbol is appended to the query string as given, with no encoding. GetResponse
            ' blocks until the server answers and throws a WebException on an error status, which
            ' the Catch below handles.
            request = DirectCast(WebRequest.Create("http://finance.yahoo.com/q/ks?s=" & Symbol), HttpWebRequest)
            response = DirectCast(request.GetResponse(), HttpWebResponse)
            ' For an http address WebRequest.Create returns an HttpWebRequest, and GetResponse on
            ' that request returns an HttpWebResponse, which is why both DirectCasts hold.
            responseStream = response.GetResponseStream()
            ' With no encoding given, StreamReader decodes the body as UTF-8 unless a byte-order
            ' mark says otherwise.
            responseReader = New StreamReader(responseStream)
            ' ReadToEnd returns only when the body is exhausted, so the whole page is held in
            ' memory as one string before any parsing starts. An empty body gives an empty string,
            ' the DOM then has no tr rows, and the marker row is never found.
            strPageText = responseReader.ReadToEnd
            ' HTMLDocumentClass.write takes an array of variants, not a plain string, so the whole
            ' page goes in as a one-element Object array.
            vPageText = New Object() {strPageText}
            ' After write, objDOM.all is the flat list of every element the markup produced. Both
            ' loops below walk that list by position instead of navigating the tree.
            objDOM.write(vPageText)
            ' Closed only after the whole body has been read and handed to the DOM, so nothing
            ' further is needed from the connection.
            response.Close()

            ' Detection pass: it only decides whether the page has statistics at all. The values
            ' themselves are read in the second pass below.
            For i As Integer = 0 To objDOM.all.length - 1

                Dim mshtmlElement As mshtml.IHTMLElement
                ' Type.Missing leaves the optional second argument of item unset, so the number i
                ' is taken as a position in the collection. i runs from 0 to length - 1, so every
                ' element is visited once.
                mshtmlElement = objDOM.all.item(i, Type.Missing)

                ' mshtml reports HTML tag names in upper case, so the name is lowered before it is
                ' compared with "tr".
                Dim str1 As String = mshtmlElement.tagName.ToLower()

                ' Only table rows are inspected. A row's innerText carries its label and value
                ' together, and both the marker test here and the colon split in the parsing pass
                ' depend on that.
                If str1 = "tr" Then
                    ' In Visual Basic, Nothing compares equal to "", so this test skips both empty
                    ' rows and rows with no text, and strLine is never Nothing when StartsWith is
                    ' called on it.
                    If mshtmlElement.innerText <> "" Then
                        ' The row text is read from the element on each iteration and not kept
                        ' between rows. strLine only carries it to the StartsWith test.
                        strLine = mshtmlElement.innerText
                        ' The first row that begins with this heading counts as proof of a
                        ' statistics table. Exit For stops the scan at that row, and the rest of
                        ' the page is left to the second pass.
                        If strLine.StartsWith("Valuation Measures") Then
                            ' bStatus is passed ByVal, so setting it here affects only this call.
                            ' A caller that passes True gets the parsing branch even when the
                            ' marker row is never found.
                            bStatus = True
                            ' Cleared before leaving, so nothing from the detection pass is
                            ' carried into the parsing pass, which assigns strLine afresh for each
                            ' row.
                            strLine = Nothing
                            Exit For
                        End If
                    End If
                End If
            Next

        Catch excp As Exception

            ' The exception is logged and kept in m_ErrorMessage, and execution carries on past
            ' End Try. If the failure came before the marker row was found, bStatus keeps the
            ' value it was passed in with.
            Dim strMsg As String
            ' Only the message is kept. The exception type and stack trace are passed on to
            ' neither m_ErrorMessage nor the log.
            strMsg = excp.Message
            ' Zero is the error status, the same value the cash-flow method sets when its own
            ' download or parsing fails. Nothing in this method sets any other status, so after a
            ' successful run m_StatusCode keeps whatever it held before the call.
            m_StatusCode = 0
            m_ErrorMessage = strMsg
            ' The entry is logged here, before execution reaches the bStatus test, so it is
            ' written even if the parsing pass later throws to the caller.
            Logger(strMsg)

        End Try

        ' This block is outside the Try. Any exception raised while parsing goes to the caller,
        ' and no record is written for that call.
        If bStatus = True Then

            ' Now.ToString formats the timestamp in the current culture, so the stored text
            ' depends on the machine's regional settings. The timestamp is set only on this
            ' branch.
            sValue.DateTime = Now.ToString

            ' Parsing pass over the same DOM. Every non-empty tr is tested against every label in
            ' turn. The tests are separate Ifs, so if a label appears in two rows, the later row
            ' wins. A label the page does not contain leaves its sValue field as it was before
            ' this call, because sValue is not reset here.
            For i As Integer = 0 To objDOM.all.length - 1

                ' Same element walk as the detection pass, started again from index 0, so rows
                ' both before and after the marker row are parsed.
                Dim mshtmlElement As mshtml.IHTMLElement
                mshtmlElement = objDOM.all.item(i, Type.Missing)

                Dim str As String = mshtmlElement.tagName.ToLower()

                ' Elements other than tr fall through to the empty Else at the end of this If and
                ' are ignored.
                If str = "tr" Then
                    ' Each label block reads innerText from the element again because the previous
                    ' matching block sets strLine to Nothing. Reading the element gives every
                    ' block the full row text.
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Every row matched below must contain a colon. strData(1) is read
                        ' unconditionally, so a matching row without one throws
                        ' IndexOutOfRangeException.
                        If strLine.StartsWith("Market Cap (") Then
                            ' Splitting on every colon means a row with n colons yields n + 1
                            ' pieces. With exactly one colon, the loop below runs twice, for Index
                            ' 0 and 1.
                            strData = strLine.Split(":")
                            ' For text fields, each pass of this loop overwrites the field, so the
                            ' field keeps the trimmed last colon-separated piece. For example,
                            ' "<label>: 1.2B" splits into "<label>" and " 1.2B" and stores "1.2B".
                            ' If the value itself contains a colon, only the text after its last
                            ' colon is kept. The Index parameter serves as the loop counter here.
                            For Index = 0 To UBound(strData)
                                ' The missing-value test is case-sensitive and checks only
                                ' strData(1). Text fields store "-" when a value is missing. "n/a"
                                ' or any other spelling is stored as it appears.
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    ' The missing-value test compares strData(1) exactly, without
                                    ' Trim. A row such as "label: N/A" splits to " N/A" with a
                                    ' leading space, so it fails the test and the Else stores the
                                    ' trimmed "N/A". The "" case matches only when nothing at all
                                    ' follows the colon.
                                    sValue.MarketCapital = "-"
                                    strLine = Nothing
                                Else
                                    ' On the first loop pass Index is 0, so this briefly stores
                                    ' the trimmed label piece. Later passes replace it, and the
                                    ' value left is the one from Index = UBound(strData).
                                    sValue.MarketCapital = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' The "(" after "Enterprise Value" keeps the "Enterprise Value/Revenue ("
                        ' and "Enterprise Value/EBITDA (" rows out of this text field. Those two
                        ' rows are parsed as numbers further down.
                        If strLine.StartsWith("Enterprise Value (") Then
                            strData = strLine.Split(":")
                            ' Index is received ByVal, so using it as the counter changes only
                            ' this call's copy. Each later loop starts it again from 0.
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.EnterpriseValue = "-"
                                    strLine = Nothing
                                Else
                                    ' Kept as text with no numeric conversion, so a value such as
                                    ' "1.2B" is stored as "1.2B".
                                    sValue.EnterpriseValue = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Numeric fields read strData(1) only, so repeating the loop gives the
                        ' same result each time. A missing value is stored as 0, which cannot be
                        ' told apart from a real zero.
                        If strLine.StartsWith("Trailing P/E (") Then
                            ' Each block splits its own row again, so strData from an earlier
                            ' matching row is never reused here.
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.TrailingPE = 0
                                    strLine = Nothing
                                Else
                                    ' strLine now holds only the value piece, for example " 15.20"
                                    ' from a row with one colon. The label is not part of what Val
                                    ' sees.
                                    strLine = strData(1)
                                    ' Val stops at the first character it cannot read as part of a
                                    ' number, so "1,234.5" would become 1 without this. With the
                                    ' commas removed it gives 1234.5. Text that is not numeric at
                                    ' all gives 0.
                                    strLine = strLine.Replace(",", "")
                                    ' Val reads "." as the decimal point whatever the machine's
                                    ' culture, so "15.20" gives 15.2 on every locale. Val also
                                    ' skips spaces inside the text, so the Trim does not change
                                    ' the result.
                                    sValue.TrailingPE = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Kept separate from the trailing test because the two prefixes differ in
                        ' their first word, so a row matches at most one of them.
                        If strLine.StartsWith("Forward P/E (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.ForwardPE = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    ' Val stops at the first character that cannot continue a
                                    ' number, so a value such as "12.5x" gives 12.5 and the
                                    ' trailing text is dropped without notice.
                                    sValue.ForwardPE = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' A value such as "1.35" gives 1.35, and a negative one such as "-0.80"
                        ' keeps its sign and gives -0.8.
                        If strLine.StartsWith("PEG Ratio (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.PEGRatio = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.PEGRatio = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If

                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Price/Sales and Price/Book differ after "Price/", so each row sets only
                        ' its own field.
                        If strLine.StartsWith("Price/Sales (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.PricePerSales = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.PricePerSales = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If

                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Stored as a plain Double ratio. For example, " 2.10" gives 2.1.
                        If strLine.StartsWith("Price/Book (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.PricePerBook = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.PricePerBook = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If

                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' This row also starts with "Enterprise Value" but has "/" before the "(",
                        ' so only this block matches it, and its value is stored as a number
                        ' instead of text.
                        If strLine.StartsWith("Enterprise Value/Revenue (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.EnterpriseValuePerRevenue = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.EnterpriseValuePerRevenue = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If

                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Also starts with "Enterprise Value/". The word after the slash separates
                        ' it from the revenue ratio above.
                        If strLine.StartsWith("Enterprise Value/EBITDA (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.EnterpriseValuePerEBITDA = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.EnterpriseValuePerEBITDA = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' This label has no "(" in its prefix, so any row whose text starts with
                        ' these words matches.
                        If strLine.StartsWith("Fiscal Year Ends") Then
                            ' If the text after the label has no colon, the row splits into the
                            ' label and one value piece, and the loop stores the trimmed value on
                            ' its second pass.
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.FiscalYearEnds = "-"
                                    strLine = Nothing
                                Else
                                    sValue.FiscalYearEnds = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Text field. The date after the label is stored trimmed as it appears,
                        ' with no date parsing.
                        If strLine.StartsWith("Most Recent Quarter (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.MostRecentQuarter = "-"
                                    strLine = Nothing
                                Else
                                    sValue.MostRecentQuarter = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Percent fields are stored as percentage points: "12.34%" becomes 12.34,
                        ' not 0.1234.
                        If strLine.StartsWith("Profit Margin (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.ProfitMargin = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    ' Removing the "%" means Val sees only digits, sign and
                                    ' decimal point.
                                    strLine = strLine.Replace("%", "")
                                    ' For example, " -3.10%" becomes " -3.10" after the removals,
                                    ' and Val gives -3.1.
                                    sValue.ProfitMargin = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Handled the same way as Profit Margin: commas and "%" are removed, and
                        ' the result is in percentage points.
                        If strLine.StartsWith("Operating Margin (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.OperatingMargin = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    sValue.OperatingMargin = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Return on Assets and Return on Equity share the "Return on " prefix. The
                        ' next word keeps them apart.
                        If strLine.StartsWith("Return on Assets (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.ReturnOnAssets = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    sValue.ReturnOnAssets = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        If strLine.StartsWith("Return on Equity (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.ReturnOnEquity = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    sValue.ReturnOnEquity = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' The "(" in the prefix keeps this test from matching the "Revenue Per
                        ' Share (" row, which would otherwise overwrite Revenue.
                        If strLine.StartsWith("Revenue (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.Revenue = "-"
                                    strLine = Nothing
                                Else
                                    ' Stored as trimmed text. For example, " 10.5B" is stored as
                                    ' "10.5B", and no number is derived from it.
                                    sValue.Revenue = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Stored as a number, while Revenue above is kept as text.
                        If strLine.StartsWith("Revenue Per Share (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.RevenuePerShare = 0
                                    strLine = Nothing
                                Else
                                    ' Only strData(1) is used. For a row with one colon, " 12.34"
                                    ' gives 12.34.
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.RevenuePerShare = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' A negative growth figure such as "-5.20%" keeps its sign through Val,
                        ' giving -5.2.
                        If strLine.StartsWith("Qtrly Revenue Growth (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.QuarterlyRevenueGrowth = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    sValue.QuarterlyRevenueGrowth = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Gross Profit, EBITDA and the cash and cash-flow amounts below are kept
                        ' as text, with "-" for a missing value, while the ratio fields fall back
                        ' to 0.
                        If strLine.StartsWith("Gross Profit (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.GrossProfit = "-"
                                    strLine = Nothing
                                Else
                                    sValue.GrossProfit = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' StartsWith compares only from the start of the row, so "Enterprise
                        ' Value/EBITDA (" rows never reach this field.
                        If strLine.StartsWith("EBITDA (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.EBITDA = "-"
                                    strLine = Nothing
                                Else
                                    sValue.EBITDA = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        If strLine.StartsWith("Net Income Avl to Common (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    ' Unlike the other text fields, a missing value here is stored
                                    ' as the literal "N/A", not "-".
                                    sValue.NetIncomeAvlPerCommon = "N/A"
                                    strLine = Nothing
                                Else
                                    ' A present value is stored as the trimmed last piece, the
                                    ' same as in the other text fields.
                                    sValue.NetIncomeAvlPerCommon = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' A loss per share shown as "-1.23" keeps its sign through Val, giving
                        ' -1.23.
                        If strLine.StartsWith("Diluted EPS (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.DilutedEPS = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.DilutedEPS = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Handled like the revenue growth row above: commas and "%" are removed,
                        ' and the value is stored in percentage points.
                        If strLine.StartsWith("Qtrly Earnings Growth (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.QuarterlyEarningsGrowth = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    sValue.QuarterlyEarningsGrowth = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' The "(" after "Total Cash" keeps the "Total Cash Per Share (" row out of
                        ' this field.
                        If strLine.StartsWith("Total Cash (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.TotalCash = "-"
                                    strLine = Nothing
                                Else
                                    sValue.TotalCash = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' This row does not also match "Total Cash (", because the character after
                        ' "Total Cash " is "P", not "(". Unlike Total Cash, it is stored as a
                        ' number.
                        If strLine.StartsWith("Total Cash Per Share (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.TotalCashPerShare = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.TotalCashPerShare = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' The "(" after "Total Debt" keeps the "Total Debt/Equity (" row out of
                        ' this field.
                        If strLine.StartsWith("Total Debt (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.TotalDebt = "-"
                                    strLine = Nothing
                                Else
                                    sValue.TotalDebt = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Stored as a plain number after comma removal. No "%" is stripped for
                        ' this field.
                        If strLine.StartsWith("Total Debt/Equity (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.TotalDebtPerEquity = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.TotalDebtPerEquity = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' A ratio such as "1.45" is stored as 1.45. Only commas are removed.
                        If strLine.StartsWith("Current Ratio (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.CurrentRatio = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.CurrentRatio = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Thousands separators are removed first, so "1,024.50" becomes 1024.5
                        ' instead of 1.
                        If strLine.StartsWith("Book Value Per Share (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.BookValuePerShare = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.BookValuePerShare = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Operating Cash Flow and Levered Free Cash Flow are text fields, so a
                        ' negative amount stays exactly as the page shows it, with no sign
                        ' handling.
                        If strLine.StartsWith("Operating Cash Flow (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.OperatingCashFlow = "-"
                                    strLine = Nothing
                                Else
                                    sValue.OperatingCashFlow = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        If strLine.StartsWith("Levered Free Cash Flow (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.LeveredFreeCashFlow = "-"
                                    strLine = Nothing
                                Else
                                    sValue.LeveredFreeCashFlow = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' The colon in the prefix makes this test match only a row whose label is
                        ' exactly "Beta".
                        If strLine.StartsWith("Beta:") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.Beta = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.Beta = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' This does not match the "S&P500 52-Week Change" row, because StartsWith
                        ' requires the text to begin with "52-Week".
                        If strLine.StartsWith("52-Week Change") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.FiftyTwoWeekChange = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    sValue.FiftyTwoWeekChange = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' "%" is stripped, as for the stock's own 52-week change, so "12.5%"
                        ' becomes 12.5.
                        If strLine.StartsWith("S&P500 52-Week Change") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.SP500FiftyTwoWeekChange = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    sValue.SP500FiftyTwoWeekChange = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Only the low is read. No other 52-week row prefix is tested in this
                        ' pass.
                        If strLine.StartsWith("52-Week Low (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.FiftyTwoWeekLow = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.FiftyTwoWeekLow = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' This prefix has no "(" or colon, so any row beginning with these words
                        ' matches.
                        If strLine.StartsWith("50-Day Moving Average") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.FiftyDayMovingAverage = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.FiftyDayMovingAverage = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' As with the 50-day row, the prefix has no "(" or colon. "200-Day" and
                        ' "50-Day" differ from their first character, so neither test matches the
                        ' other's row.
                        If strLine.StartsWith("200-Day Moving Average") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.TwoHundredDayMovingAverage = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.TwoHundredDayMovingAverage = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Volumes are usually grouped with commas, so removing them matters:
                        ' "1,234,567" gives 1234567, and without the removal Val would return 1.
                        If strLine.StartsWith("Avg Vol (3 month)") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.AverageVolume3Months = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.AverageVolume3Months = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Uses the same comma removal as the three-month average. "(10 day)" in
                        ' the prefix keeps the two rows apart.
                        If strLine.StartsWith("Avg Vol (10 day)") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.AverageVolume10Days = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.AverageVolume10Days = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Kept as text, so any unit suffix on the page stays in the stored value.
                        If strLine.StartsWith("Shares Outstanding") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.SharesOutstanding = "-"
                                    strLine = Nothing
                                Else
                                    sValue.SharesOutstanding = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' The colon in the prefix limits this test to a row labelled exactly
                        ' "Float".
                        If strLine.StartsWith("Float:") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.Float = "-"
                                    strLine = Nothing
                                Else
                                    sValue.Float = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' The leading "%" is part of the label text. The insider and institution
                        ' rows differ only after "by", so each row sets its own field.
                        If strLine.StartsWith("% Held by Insiders") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.PercentHeldByInsider = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    ' For example, " 5.20%" gives 5.2.
                                    sValue.PercentHeldByInsider = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        If strLine.StartsWith("% Held by Institutions") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.PercentheldByInstitutions = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    sValue.PercentheldByInstitutions = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' This prefix and the "Shares Short (prior month)" prefix below differ
                        ' after "(", so each row fills only its own field.
                        If strLine.StartsWith("Shares Short (as of") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.SharesShort = "-"
                                    strLine = Nothing
                                Else
                                    sValue.SharesShort = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' "Short Ratio (" and "Short % of Float (" differ after "Short ", so this
                        ' block does not take the float row.
                        If strLine.StartsWith("Short Ratio (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.ShortRatio = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.ShortRatio = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Stored in percentage points, like the other percent fields.
                        If strLine.StartsWith("Short % of Float (") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.ShortPercentOfFloat = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    sValue.ShortPercentOfFloat = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Text field. "(prior month)" separates it from the current short-interest
                        ' row, which starts with "Shares Short (as of".
                        If strLine.StartsWith("Shares Short (prior month)") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.SharesShortPriorMonth = "-"
                                    strLine = Nothing
                                Else
                                    sValue.SharesShortPriorMonth = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' The rate and yield rows share a prefix up to "Dividend". The last word
                        ' makes the tests distinct, and only the yield has "%" stripped.
                        If strLine.StartsWith("Forward Annual Dividend Rate") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.ForwardAnnualDividendRate = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.ForwardAnnualDividendRate = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' "%" is stripped, so a yield shown as "2.40%" is stored as 2.4, in
                        ' percentage points.
                        If strLine.StartsWith("Forward Annual Dividend Yield") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.ForwardAnnualDividendYield = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    sValue.ForwardAnnualDividendYield = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' The trailing rows mirror the forward rows: the rate is a plain number
                        ' with only commas removed, and the yield also has "%" stripped.
                        If strLine.StartsWith("Trailing Annual Dividend Rate") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.TrailingAnnualDividendRate = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    sValue.TrailingAnnualDividendRate = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        If strLine.StartsWith("Trailing Annual Dividend Yield") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.TrailingAnnualDividendYield = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    sValue.TrailingAnnualDividendYield = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' For example, " 3.05%" becomes 3.05 after the removals.
                        If strLine.StartsWith("5 Year Average Dividend Yield") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.FiveYearAverageDividendYield = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    sValue.FiveYearAverageDividendYield = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' This prefix has no "(", so "Payout Ratio" followed by any text matches.
                        ' The value is stored in percentage points after "%" is removed.
                        If strLine.StartsWith("Payout Ratio") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.PayoutRatio = 0
                                    strLine = Nothing
                                Else
                                    strLine = strData(1)
                                    strLine = strLine.Replace(",", "")
                                    strLine = strLine.Replace("%", "")
                                    sValue.PayoutRatio = Val(Trim(strLine))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' StartsWith keeps this test from matching the "Ex-Dividend Date" row,
                        ' whose label begins with "Ex-".
                        If strLine.StartsWith("Dividend Date") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.DividendDate = "-"
                                    strLine = Nothing
                                Else
                                    ' If the date text contains a colon, only the part after its
                                    ' last colon is kept, because the loop ends on the last piece.
                                    sValue.DividendDate = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Same text handling as Dividend Date, so a date with a colon in it keeps
                        ' only the text after its last colon.
                        If strLine.StartsWith("Ex-Dividend Date") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.ExDividendDate = "-"
                                    strLine = Nothing
                                Else
                                    sValue.ExDividendDate = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' The split factor itself contains a colon, so the value is rebuilt from
                        ' more than one piece instead of taking just the last one.
                        If strLine.StartsWith("Last Split Factor (") Then
                            ' String.Join with start 1 and count UBound(strData) takes every piece
                            ' but the first, which is the label.
                            strData = strLine.Split(":")
                            ' The stored value does not depend on Index, so every pass of this
                            ' loop writes the same joined text.
                            For Index = 0 To UBound(strData)
                                ' This is the only test that does not include "". An empty
                                ' strData(1) goes to the Else branch.
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Then
                                    sValue.LastSplitFactor = "-"
                                    strLine = Nothing
                                Else
                                    ' The pieces after the label are joined again and trimmed, so
                                    ' " 2:1" gives "2:1" and " 3" gives "3".
                                    sValue.LastSplitFactor = Trim(String.Join(":", strData, 1, UBound(strData)))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                    If mshtmlElement.innerText <> "" Then
                        strLine = mshtmlElement.innerText
                        ' Text field stored trimmed. When the row has only one colon, the loop's
                        ' last pass stores the date piece.
                        If strLine.StartsWith("Last Split Date") Then
                            strData = strLine.Split(":")
                            For Index = 0 To UBound(strData)
                                If strData(1) = "N/A" Or strData(1) = "NA" Or strData(1) = "Na" Or strData(1) = "" Then
                                    sValue.LastSplitDate = "-"
                                    strLine = Nothing
                                Else
                                    sValue.LastSplitDate = Trim(strData(Index))
                                    strLine = Nothing
                                End If
                            Next
                        End If
                    End If
                Else
                End If
            Next

            ' Records sValue as filled above. Labels missing from the page still hold their values
            ' from before this call.
            RecordAdvanceTableSymbolData(sValue, Symbol)

        Else

            ' This overwrites any exception message the Catch stored, so after a failed fetch
            ' m_ErrorMessage ends up as this text. The exception text is only in the log. sValue
            ' is still recorded, with its earlier contents and timestamp.
            m_ErrorMessage = "Statistics Data Not Available."
            RecordAdvanceTableSymbolData(sValue, Symbol)

        End If

    End Sub

End Class
