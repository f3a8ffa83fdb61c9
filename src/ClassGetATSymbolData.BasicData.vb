' Fetches the quote web page for one ticker symbol, loads it into an mshtml document and fills the
' shared sValue record with prices, ranges, volumes and ratios. Control makes two passes over
' every element: the first decides whether an h2 heading names the symbol before any "Changed
' Ticker Symbol" h3 notice appears, and the second runs only for a valid symbol and reads p and tr
' elements by their ids and text labels. SetDefaultKeys and SetDefaultValues run first, so any
' field the page lacks keeps its default. A valid symbol continues to
' GetMainTableSymbolCashFlowData, and an invalid one is written through
' RecordAdvanceTableSymbolData with placeholder text. Option Strict Off lets the late-bound
' element and request assignments below compile.
Option Strict Off
Option Explicit On
Imports System.Net
Imports System
Imports System.IO
Imports FirebirdSql.Data.FirebirdClient

Partial Public Class ClassGetATSymbolData

    ''' <summary>
    ''' Results are left in sValue, m_StatusCode and m_ErrorMessage rather than returned. Symbol is
    ''' used as passed in for the address, upper-cased for the heading match and lower-cased for
    ''' element ids. Index is only handed on to GetMainTableSymbolCashFlowData.
    ''' </summary>
    Public Sub GetAdvanceTableSymbolBasicData(ByVal Symbol As String, _
                                       ByVal Index As Integer)
        ' The reset must come before StockSymbol and DateTime are set below, or those would be
        ' overwritten. It also keeps values from an earlier symbol out of this one's record.
        SetDefaultKeys()
        SetDefaultValues()

        Dim strHTML As String = Nothing
        Dim strValues As String = Nothing
        Dim strArray() As String = Nothing
        Dim strPart As String() = Nothing
        ' itr and itr2 are shared by all the parsing loops below, and each loop restarts them from
        ' zero.
        Dim itr As Integer = 0
        Dim itr2 As Integer = 0
        Dim strFields() As String = Nothing
        ' bValid is settled only after the first pass, from bCompany and bChangedTickerSymbol, and
        ' the second pass runs only when it is True.
        Dim bValid As Boolean = False
        Dim bCompany As Boolean = False
        Dim bChangedTickerSymbol As Boolean = False
        ' The document starts empty. It is filled by write with the downloaded text, and hDoc.all
        ' then lists its elements in document order.
        Dim hDoc As mshtml.IHTMLDocument2 = New mshtml.HTMLDocumentClass
        Dim hDocElt As mshtml.IHTMLElement
        ' The stored symbol is upper-cased, and the heading shows it that way; the element ids use
        ' the lower-cased symbol.
        sValue.StockSymbol = UCase(Symbol)
        ' The local time is stored as text. The invalid-symbol branch replaces it with "-".
        sValue.DateTime = Now.ToString

        Try
            ' WebRequest.Create returns a WebRequest, and Option Strict Off allows its narrowing
            ' to HttpWebRequest. An HTTP error status makes GetResponse throw, and the Catch at
            ' the end handles it.
            Dim BaseAddress As HttpWebRequest = WebRequest.Create("http://finance.yahoo.com/q?s=" & Symbol)
            Dim ResponseRequest As HttpWebResponse = BaseAddress.GetResponse()
            Dim stmdata As Stream = ResponseRequest.GetResponseStream()
            Dim rdr As StreamReader = New StreamReader(stmdata)
            ' The whole body is read into one string before any parsing starts.
            strHTML = rdr.ReadToEnd
            hDoc.write(New Object() {strHTML})
            ResponseRequest.Close()

            ' First pass. It stops at the first h2 that names the symbol or at the first
            ' changed-symbol h3, so whichever of the two comes first in the page decides validity.
            For i = 0 To hDoc.all.length - 1
                hDocElt = hDoc.all.item(i)
                Select Case hDocElt.tagName.ToLower
                    Case Is = "h2"
                        ' The match is case-sensitive on the upper-cased symbol. For symbol "abc",
                        ' a heading such as "Example Corp (ABC)" matches, and "Example Corp (abc)"
                        ' does not.
                        If hDocElt.innerText.ToString.Contains("(" & sValue.StockSymbol & ")") Then
                            bCompany = True
                            strValues = Nothing

                            'Get the Company's name.
                            If hDocElt.innerText <> "" Then
                                ' The stored name keeps the "(ABC)" suffix; the only other change
                                ' is that apostrophes are removed.
                                sValue.CompanyName = Trim(hDocElt.innerText.ToString)

                                If sValue.CompanyName.Contains("(" & sValue.StockSymbol & ")") Then
                                    If sValue.CompanyName.Contains("'") Then
                                        sValue.CompanyName = sValue.CompanyName.Replace("'", "")
                                    End If
                                End If
                                ' Leaving here keeps bCompany True, which is what the validity
                                ' test after the loop needs.
                                Exit For
                            Else
                                sValue.CompanyName = "(" & Symbol & ")"
                            End If
                        Else
                            ' A non-matching h2 clears bCompany, so the flag reflects only the
                            ' heading that ended the loop.
                            bCompany = False
                        End If
                    Case Is = "h3"
                        ' Leaving here ends the scan, so any matching h2 further down the page is
                        ' never reached.
                        If hDocElt.innerText.ToString.Contains("Changed Ticker Symbol") Then
                            bChangedTickerSymbol = True
                            strValues = Nothing
                            Exit For
                        Else
                            bValid = False
                        End If

                    Case Else
                        bValid = False
                End Select
            Next

            ' A symbol counts as valid only when bCompany is True and bChangedTickerSymbol is
            ' False; every other combination leaves bValid False.
            If bCompany = True And bChangedTickerSymbol = True Then
                'Not a valid symbol.
                bValid = False
            ElseIf bCompany = False Then
                bValid = False
            ElseIf bCompany = True And bChangedTickerSymbol = False Then
                bValid = True
            End If

            If bValid = True Then
                ' Second pass over every element, with no early exit. If several rows carry the
                ' same label, the last one in the page sets the field.
                For i = 0 To hDoc.all.length - 1
                    hDocElt = hDoc.all.item(i)
                    Select Case hDocElt.tagName.ToLower
                        ' Paragraphs carry the last trade price and the trade time. They are found
                        ' by ids in their inner markup, not by visible text.
                        Case Is = "p"
                            If hDocElt.innerHTML <> "" Then
                                ' Element ids embed the lower-cased symbol. Val reads only the
                                ' leading number and stops at the first character it cannot parse,
                                ' so thousands separators are removed first.
                                If hDocElt.innerHTML.Contains("yfs_l84_" & Symbol.ToLower) Then
                                    If hDocElt.innerText <> "" Then
                                        strValues = Trim(hDocElt.innerText)
                                        ' Example: "1,234.56" becomes "1234.56", which Val reads
                                        ' as 1234.56. Val always takes "." as the decimal point,
                                        ' whatever the current culture.
                                        sValue.LastTrade = Val(strValues.Replace(",", ""))
                                        strValues = Nothing
                                    End If
                                End If
                                If hDocElt.innerHTML.Contains("yfs_t53_" & Symbol.ToLower) Then
                                    If hDocElt.innerText <> "" Then
                                        strValues = Trim(hDocElt.innerText)
                                        ' Only the first "|" part is used, and its last
                                        ' comma-separated field becomes the trade time: the time
                                        ' after the date, or the whole part when it holds no date.
                                        ' The nested loops reassign the same value on every pass.
                                        strPart = strValues.Split(CChar("|"))

                                        For itr = 0 To UBound(strPart)
                                            strFields = strPart(0).Split(CChar(","))

                                            For itr2 = 0 To UBound(strFields)
                                                ' Example: for a first part "Thu, 4:00PM EDT", the
                                                ' fields are "Thu" and " 4:00PM EDT", so TradeTime
                                                ' becomes "4:00PM EDT".
                                                strValues = strFields(UBound(strFields))
                                                sValue.TradeTime = Trim(strValues).ToString
                                                strValues = Nothing
                                            Next
                                        Next
                                    End If
                                End If
                            End If
                        ' The row's text is tested against each label below in turn. StartsWith
                        ' lets a row match at most one label, because no label is a prefix of
                        ' another.
                        Case Is = "tr"
                            If hDocElt.innerText <> "" Then
                                strValues = hDocElt.innerText

                                If strValues.StartsWith("Prev Close:") Then
                                    ' A row that starts with "Prev Close:" always splits into at
                                    ' least two parts, so strArray(1) exists. Example: "Prev
                                    ' Close:12.34" gives {"Prev Close", "12.34"}. The loop first
                                    ' sets Val("Prev Close") = 0, then 12.34, so the last part
                                    ' sets the field.
                                    strArray = strValues.Split(CChar(":"))

                                    For itr = 0 To UBound(strArray)
                                        ' The missing-value test looks at strArray(1) on every
                                        ' pass. "N/A", "NA", "Na" or an empty value sets the field
                                        ' to 0 each time.
                                        If strArray(1) = "N/A" Or _
                                          strArray(1) = "NA" Or _
                                          strArray(1) = "Na" Or _
                                          strArray(1) = "" Then
                                            strValues = CStr(0.0)
                                            sValue.PreviousClose = Val(Trim(strValues))
                                            strValues = Nothing
                                        Else
                                            strValues = Trim(strArray(itr))
                                            strValues = strValues.Replace(",", "")
                                            sValue.PreviousClose = Val(strValues)
                                            strValues = Nothing
                                        End If
                                    Next
                                End If

                                ' This runs for every non-empty row, not only the Prev Close row,
                                ' and uses whatever LastTrade and PreviousClose hold at that
                                ' moment, so later rows recompute it. FormatNumber rounds to three
                                ' decimals as culture-formatted text, and CDbl reads that text
                                ' back. Example: 10.5 - 10 gives 0.5.
                                Dim TempChangeDollar As Double = CDbl(FormatNumber(sValue.LastTrade - _
                                                                                  sValue.PreviousClose, 3))
                                ' A zero change skips the division, and so does a previous close
                                ' that is missing (0) or not yet read.
                                If TempChangeDollar = 0.0 Then
                                    sValue.ChangeDollar = TempChangeDollar
                                    sValue.ChangePercent = TempChangeDollar
                                End If
                                ' With a previous close of 10 and a change of 0.5, the percent is
                                ' 0.5 / 10 * 100 = 5. When the previous close is 0, ChangePercent
                                ' keeps the value it already had.
                                If TempChangeDollar <> 0.0 Then
                                    sValue.ChangeDollar = TempChangeDollar
                                    If sValue.PreviousClose <> 0.0 Then sValue.ChangePercent = TempChangeDollar / sValue.PreviousClose * 100
                                    ' Both results are rounded again to three decimals after the
                                    ' division.
                                    sValue.ChangeDollar = CDbl(FormatNumber(sValue.ChangeDollar, 3))
                                    sValue.ChangePercent = CDbl(FormatNumber(sValue.ChangePercent, 3))
                                End If
                            End If

                            ' The Open row is parsed the same way as Prev Close: the missing-value
                            ' markers give 0, and otherwise the last colon-separated part is read
                            ' without its commas.
                            If hDocElt.innerText <> "" Then
                                strValues = hDocElt.innerText

                                If strValues.StartsWith("Open:") Then
                                    strArray = strValues.Split(CChar(":"))

                                    For itr = 0 To UBound(strArray)
                                        If strArray(1) = "N/A" Or _
                                          strArray(1) = "NA" Or _
                                          strArray(1) = "Na" Or _
                                          strArray(1) = "" Then
                                            strValues = CStr(0.0)
                                            sValue.Open = Val(Trim(strValues))
                                            strValues = Nothing
                                        Else
                                            strValues = Trim(strArray(itr))
                                            strValues = strValues.Replace(",", "")
                                            sValue.Open = Val(strValues)
                                            strValues = Nothing
                                        End If
                                    Next
                                End If
                            End If

                            ' The Bid row follows the same split-and-Val pattern. Val reads only
                            ' the leading number, so any text after the first number in the value
                            ' is dropped.
                            If hDocElt.innerText <> "" Then
                                strValues = hDocElt.innerText

                                If strValues.StartsWith("Bid:") Then
                                    strArray = strValues.Split(CChar(":"))

                                    For itr = 0 To UBound(strArray)
                                        If strArray(1) = "N/A" Or _
                                          strArray(1) = "NA" Or _
                                          strArray(1) = "Na" Or _
                                          strArray(1) = "" Then
                                            strValues = CStr(0.0)
                                            sValue.Bid = Val(Trim(strValues))
                                            strValues = Nothing
                                        Else
                                            strValues = Trim(strArray(itr))
                                            strValues = strValues.Replace(",", "")
                                            sValue.Bid = Val(strValues)
                                            strValues = Nothing
                                        End If
                                    Next
                                End If
                            End If

                            ' The Ask row follows the same pattern as Bid.
                            If hDocElt.innerText <> "" Then
                                strValues = hDocElt.innerText

                                If strValues.StartsWith("Ask:") Then
                                    strArray = strValues.Split(CChar(":"))

                                    For itr = 0 To UBound(strArray)
                                        If strArray(1) = "N/A" Or _
                                          strArray(1) = "NA" Or _
                                          strArray(1) = "Na" Or _
                                          strArray(1) = "" Then
                                            strValues = CStr(0.0)
                                            sValue.Ask = Val(Trim(strValues))
                                            strValues = Nothing
                                        Else
                                            strValues = Trim(strArray(itr))
                                            strValues = strValues.Replace(",", "")
                                            sValue.Ask = Val(strValues)
                                            strValues = Nothing
                                        End If
                                    Next
                                End If
                            End If

                            ' The label "1y Target Est:" holds only its final colon, so the value
                            ' is again strArray(1).
                            If hDocElt.innerText <> "" Then
                                strValues = hDocElt.innerText

                                If strValues.StartsWith("1y Target Est:") Then
                                    strArray = strValues.Split(CChar(":"))

                                    For itr = 0 To UBound(strArray)
                                        If strArray(1) = "N/A" Or _
                                          strArray(1) = "NA" Or _
                                          strArray(1) = "Na" Or _
                                          strArray(1) = "" Then
                                            strValues = CStr(0.0)
                                            sValue.OneYearTargetEst = Val(Trim(strValues))
                                            strValues = Nothing
                                        Else
                                            strValues = Trim(strArray(itr))
                                            strValues = strValues.Replace(",", "")
                                            sValue.OneYearTargetEst = Val(strValues)
                                            strValues = Nothing
                                        End If
                                    Next
                                End If
                            End If

                            ' Range rows are read in a different way from the rows above.
                            If hDocElt.innerText <> "" Then
                                strValues = hDocElt.innerText

                                If strValues.StartsWith("Day's Range:") Then
                                    strArray = strValues.Split(CChar(":"))

                                    For itr = 0 To UBound(strArray)
                                        ' Contains is used here rather than equality, so any value
                                        ' with "N/A", "NA" or "Na" anywhere in it zeroes both ends
                                        ' of the range.
                                        If strArray(1).Contains("N/A") Or _
                                           strArray(1).Contains("NA") Or _
                                           strArray(1).Contains("Na") Or _
                                           strArray(1) = "" Then
                                            sValue.DayLow = 0.0
                                            sValue.DayHi = 0.0
                                            strValues = Nothing
                                        Else
                                            ' Example: " 10.10 - 10.90" splits on "-" into " 10.10
                                            ' " and " 10.90", and Val ignores the spaces. A value
                                            ' with no "-" leaves strPart with one element, so
                                            ' strPart(1) throws and the Catch ends the whole
                                            ' method.
                                            strPart = strArray(1).Split(CChar("-"))
                                            sValue.DayLow = Val(strPart(0).Replace(",", ""))
                                            sValue.DayHi = Val(strPart(1).Replace(",", ""))
                                            strValues = Nothing
                                        End If
                                    Next
                                End If
                            End If

                            If hDocElt.innerText <> "" Then
                                strValues = hDocElt.innerText

                                ' The 52-week range is read like the day's range, with the same
                                ' "-" split and the same exception when the value holds no "-".
                                If strValues.StartsWith("52wk Range:") Then
                                    strArray = strValues.Split(CChar(":"))

                                    For itr = 0 To UBound(strArray)
                                        If strArray(1).Contains("N/A") Or _
                                           strArray(1).Contains("NA") Or _
                                           strArray(1).Contains("Na") Or _
                                           strArray(1) = "" Then
                                            sValue.FiftyTwoWeekLow = 0.0
                                            sValue.FiftyTwoWeekHi = 0.0
                                            strValues = Nothing
                                        Else
                                            strPart = strArray(1).Split(CChar("-"))
                                            sValue.FiftyTwoWeekLow = Val(strPart(0).Replace(",", ""))
                                            sValue.FiftyTwoWeekHi = Val(strPart(1).Replace(",", ""))
                                            strValues = Nothing
                                        End If
                                    Next
                                End If
                            End If


                            If hDocElt.innerText <> "" Then
                                strValues = hDocElt.innerText

                                ' Example: "1,234,567" becomes 1234567 once the commas are
                                ' removed.
                                If strValues.StartsWith("Volume:") Then
                                    strArray = strValues.Split(CChar(":"))

                                    For itr = 0 To UBound(strArray)
                                        If strArray(1) = "N/A" Or _
                                          strArray(1) = "NA" Or _
                                          strArray(1) = "Na" Or _
                                          strArray(1) = "" Then
                                            strValues = CStr(0.0)
                                            sValue.Volume = Val(Trim(strValues))
                                            strValues = Nothing
                                        Else
                                            strValues = Trim(strArray(itr))
                                            strValues = strValues.Replace(",", "")
                                            sValue.Volume = Val(strValues)
                                            strValues = Nothing
                                        End If
                                    Next
                                End If
                            End If

                            If hDocElt.innerText <> "" Then
                                strValues = hDocElt.innerText

                                ' The label contains parentheses but no colon other than the final
                                ' one, so the split still yields the value at index 1.
                                If strValues.StartsWith("Avg Vol (3m):") Then
                                    strArray = strValues.Split(CChar(":"))

                                    For itr = 0 To UBound(strArray)
                                        If strArray(1) = "N/A" Or _
                                          strArray(1) = "NA" Or _
                                          strArray(1) = "Na" Or _
                                          strArray(1) = "" Then
                                            strValues = CStr(0.0)
                                            sValue.AverageVolume3Months = Val(Trim(strValues))
                                            strValues = Nothing
                                        Else
                                            strValues = Trim(strArray(itr))
                                            strValues = strValues.Replace(",", "")
                                            sValue.AverageVolume3Months = Val(strValues)
                                            strValues = Nothing
                                        End If
                                    Next
                                End If
                            End If

                            If hDocElt.innerText <> "" Then
                                strValues = hDocElt.innerText

                                ' The P/E value is read with the same colon split and
                                ' missing-value markers.
                                If strValues.StartsWith("P/E (ttm):") Then
                                    strArray = strValues.Split(CChar(":"))

                                    For itr = 0 To UBound(strArray)
                                        If strArray(1) = "N/A" Or _
                                          strArray(1) = "NA" Or _
                                          strArray(1) = "Na" Or _
                                          strArray(1) = "" Then
                                            strValues = CStr(0.0)
                                            sValue.TrailingPE = Val(Trim(strValues))
                                            strValues = Nothing
                                        Else
                                            strValues = Trim(strArray(itr))
                                            strValues = strValues.Replace(",", "")
                                            sValue.TrailingPE = Val(strValues)
                                            strValues = Nothing
                                        End If
                                    Next
                                End If
                            End If

                            If hDocElt.innerText <> "" Then
                                strValues = hDocElt.innerText

                                ' The EPS row's value is stored in DilutedEPS.
                                If strValues.StartsWith("EPS (ttm):") Then
                                    strArray = strValues.Split(CChar(":"))

                                    For itr = 0 To UBound(strArray)
                                        If strArray(1) = "N/A" Or _
                                          strArray(1) = "NA" Or _
                                          strArray(1) = "Na" Or _
                                          strArray(1) = "" Then
                                            strValues = CStr(0.0)
                                            sValue.DilutedEPS = Val(Trim(strValues))
                                            strValues = Nothing
                                        Else
                                            strValues = Trim(strArray(itr))
                                            strValues = strValues.Replace(",", "")
                                            sValue.DilutedEPS = Val(strValues)
                                            strValues = Nothing
                                        End If
                                    Next
                                End If
                            End If
                    End Select
                Next

                'Get fudamental atribute: Fiscal Year End for a Symbol from
                'Main Table. 
                GetMainTableSymbolCashFlowData(Symbol, False, Index)

            Else
                ' An unavailable symbol is still recorded, with "-" in place of the date and
                ' company name. The write sets the status to 1 or 2, so it is set to 0 after it.
                m_ErrorMessage = "Symbol or Data Not Available."
                ' Every other field in sValue keeps its default from the reset at the start before
                ' the record is written.
                sValue.DateTime = "-"
                sValue.CompanyName = "-"
                RecordAdvanceTableSymbolData(sValue, Symbol)
                m_StatusCode = 0
            End If


        Catch ex As Exception
            ' Any failure ends up here, including network errors, parse errors and the index error
            ' from a range without "-". sValue keeps whatever was parsed so far, no record is
            ' written on this path, and the status is set to 0 with the exception message stored
            ' and logged.
            Dim ErrMsg As String
            ErrMsg = ex.Message
            m_StatusCode = 0
            m_ErrorMessage = ErrMsg
            Logger(ErrMsg)
        End Try
    End Sub
End Class
