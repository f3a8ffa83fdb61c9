' Downloads a stock symbol's cash-flow web page and reads its net income row and its change in
' cash row. The HTML is loaded into an MSHTML document and its table rows are scanned by label.
' Each row's text is cut into signed numbers that fill four quarter fields per series in the
' class's shared sValue, with zeros where fewer values exist. On success it then calls
' GetMainTableSymbolStatisticsData. On any exception it sets m_StatusCode and m_ErrorMessage and
' logs the message instead.
Imports System.IO
Imports System.Net


Partial Public Class ClassGetATSymbolData

    Private Sub GetMainTableSymbolCashFlowData(ByVal Symbol As String, ByVal bStatus As Boolean, ByVal Index As Integer)

        Dim sArrNet() As String = Nothing
        Dim sArrCash() As String = Nothing
        Dim ll As Integer = 0
        Dim nCount As Integer = 0

        'create html Doc class
        Dim ihdoc As mshtml.IHTMLDocument2 = New mshtml.HTMLDocumentClass
        Dim sStatColumn As String = ""
        Dim sCurValue As String = ""
        Dim ele As mshtml.IHTMLElement
        Dim nElement As Integer

        Try
            'Net Income
            Dim HWR As HttpWebRequest = WebRequest.Create("http://finance.yahoo.com/q/cf?s=" & Symbol)
            Dim HWresp As HttpWebResponse = HWR.GetResponse()
            Dim sr As Stream = HWresp.GetResponseStream()
            Dim readStream As New StreamReader(sr)
            Dim html As String = readStream.ReadToEnd()
            ' Writing the whole response text lets MSHTML parse it, so that ihdoc.all below lists
            ' every element in document order.
            ihdoc.write(html)
            HWresp.Close()

            ' The loop stops at the change in cash row, so a net income row is only captured if it
            ' comes earlier in the page; if several rows start with that label, the last one
            ' before the stop wins.
            For nElement = 0 To ihdoc.all.length - 1
                ele = ihdoc.all.item(nElement)
                Select Case ele.tagName.ToLower
                    Case "tr"
                        ' A row's innerText joins its cells' text, so the row label comes first
                        ' and the values follow it.
                        If ele.innerText <> "" Then
                            If ele.innerText.StartsWith("Net Income") Then
                                sStatColumn = ele.innerText
                            End If
                            If ele.innerText.StartsWith("Change In Cash and Cash Equivalents") Then
                                sCurValue = ele.innerText
                                ' Only finding the change in cash row turns this on; a missing net
                                ' income row alone still lets the parsing run with an empty
                                ' string.
                                bStatus = True
                                Exit For
                            End If

                        End If

                End Select
            Next


            ' bStatus is passed ByVal, so this flag stays local. A row that was not found stays
            ' empty and gives zeros.
            If bStatus = True Then
                sStatColumn = sStatColumn.Replace("Net Income", "")
                sCurValue = sCurValue.Replace("Change In Cash and Cash Equivalents", "")

                If (Trim(sStatColumn.Length) > 0) Then
                    nCount = 0
                    ' For example, the row text " 1,234  (567)  890  12" loses its commas, and ")"
                    ' becomes ":". Each double space then becomes ":" and "(" becomes "-", giving
                    ' " 1234:-567::890:12". Splitting that and dropping blanks gives four fields.
                    ' Val reads them as Q4=1234, Q3=-567, Q2=890 and Q1=12.
                    sStatColumn = sStatColumn.Replace(",", "")
                    sStatColumn = sStatColumn.Replace(")", ":")
                    sStatColumn = sStatColumn.Replace("  ", ":")
                    sStatColumn = sStatColumn.Replace("(", "-")
                    sArrNet = sStatColumn.Split(New Char() {":"c})
                    For ll = 0 To UBound(sArrNet)
                        sArrNet(ll) = sArrNet(ll).Replace(":", "")
                        ' Only non-blank fields are counted, and only they are kept for the
                        ' quarters below.
                        If Trim(sArrNet(ll)).Length > 0 Then
                            nCount = nCount + 1
                        End If
                    Next ll
                    sArrNet = Array.FindAll(sArrNet, Function(sField) Trim(sField).Length > 0)

                    ' The leftmost value goes to the highest quarter, and fields past the fourth
                    ' are ignored. A short row fills from Q1 upward and zeroes the rest. If nCount
                    ' is 0, none of these branches runs, and the NetIncome fields keep the values
                    ' sValue already held.
                    If nCount >= 4 Then
                        sValue.NetIncomeQ4 = Val(sArrNet(0))
                        sValue.NetIncomeQ3 = Val(sArrNet(1))
                        sValue.NetIncomeQ2 = Val(sArrNet(2))
                        sValue.NetIncomeQ1 = Val(sArrNet(3))
                    End If
                    If nCount = 3 Then
                        sValue.NetIncomeQ4 = 0
                        sValue.NetIncomeQ3 = Val(sArrNet(0))
                        sValue.NetIncomeQ2 = Val(sArrNet(1))
                        sValue.NetIncomeQ1 = Val(sArrNet(2))
                    End If
                    If nCount = 2 Then
                        sValue.NetIncomeQ4 = 0
                        sValue.NetIncomeQ3 = 0
                        sValue.NetIncomeQ2 = Val(sArrNet(0))
                        sValue.NetIncomeQ1 = Val(sArrNet(1))
                    End If
                    If nCount = 1 Then
                        sValue.NetIncomeQ4 = 0
                        sValue.NetIncomeQ3 = 0
                        sValue.NetIncomeQ2 = 0
                        sValue.NetIncomeQ1 = Val(sArrNet(0))
                    End If
                Else
                    sValue.NetIncomeQ4 = 0
                    sValue.NetIncomeQ3 = 0
                    sValue.NetIncomeQ2 = 0
                    sValue.NetIncomeQ1 = 0
                End If

                'Stock Cash Flow Data
                If (Trim(sCurValue.Length) > 0) Then
                    nCount = 0
                    sCurValue = sCurValue.Replace(",", "")
                    ' This also strips "$", which the net income parsing does not do; otherwise
                    ' the steps match the net income parsing.
                    sCurValue = sCurValue.Replace("$", "")
                    sCurValue = sCurValue.Replace(")", ":")
                    sCurValue = sCurValue.Replace("  ", ":")
                    sCurValue = sCurValue.Replace("(", "-")
                    sArrCash = sCurValue.Split(New Char() {":"c})
                    For ll = 0 To UBound(sArrCash)
                        sArrCash(ll) = sArrCash(ll).Replace(":", "")
                        If Trim(sArrCash(ll)).Length > 0 Then
                            nCount = nCount + 1
                        End If
                    Next ll
                    sArrCash = Array.FindAll(sArrCash, Function(sField) Trim(sField).Length > 0)

                    ' The same quarter mapping as net income applies, including leaving the
                    ' NetCashFlow fields unchanged when no non-blank field is found.
                    If nCount >= 4 Then
                        sValue.NetCashFlowQ4 = Val(sArrCash(0))
                        sValue.NetCashFlowQ3 = Val(sArrCash(1))
                        sValue.NetCashFlowQ2 = Val(sArrCash(2))
                        sValue.NetCashFlowQ1 = Val(sArrCash(3))
                    End If
                    If nCount = 3 Then
                        sValue.NetCashFlowQ4 = 0
                        sValue.NetCashFlowQ3 = Val(sArrCash(0))
                        sValue.NetCashFlowQ2 = Val(sArrCash(1))
                        sValue.NetCashFlowQ1 = Val(sArrCash(2))
                    End If
                    If nCount = 2 Then
                        sValue.NetCashFlowQ4 = 0
                        sValue.NetCashFlowQ3 = 0
                        sValue.NetCashFlowQ2 = Val(sArrCash(0))
                        sValue.NetCashFlowQ1 = Val(sArrCash(1))
                    End If
                    If nCount = 1 Then
                        sValue.NetCashFlowQ4 = 0
                        sValue.NetCashFlowQ3 = 0
                        sValue.NetCashFlowQ2 = 0
                        sValue.NetCashFlowQ1 = Val(sArrCash(0))
                    End If

                Else
                    sValue.NetCashFlowQ4 = 0
                    sValue.NetCashFlowQ3 = 0
                    sValue.NetCashFlowQ2 = 0
                    sValue.NetCashFlowQ1 = 0
                End If

            Else
                sValue.NetIncomeQ4 = 0
                sValue.NetIncomeQ3 = 0
                sValue.NetIncomeQ2 = 0
                sValue.NetIncomeQ1 = 0
                sValue.NetCashFlowQ4 = 0
                sValue.NetCashFlowQ3 = 0
                sValue.NetCashFlowQ2 = 0
                sValue.NetCashFlowQ1 = 0
            End If

            ' This is reached only when the fetch and parsing did not throw. The next data load
            ' for the same symbol and Index is chained from here.
            GetMainTableSymbolStatisticsData(Symbol, False, Index)

        Catch ex As Exception
            Dim sError As String = ex.Message
            ' Zero marks an error for the caller.
            m_StatusCode = 0 'ERROR
            m_ErrorMessage = sError
            Logger(sError)
        End Try

    End Sub
End Class
