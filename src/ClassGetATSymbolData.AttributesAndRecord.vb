' Keeps a stock's quote, key statistics and quarterly figures in two parallel structures and
' writes one symbol's values into the Firebird table ADVANCETABLE. StockAttributes holds the typed
' values. An instance of StockKeyAttributes, sKey, holds for each field the label used as its
' column name. RecordAdvanceTableSymbolData pairs the two by field name through reflection, so a
' new column needs a same-named field in both structures and a label in sKey.
Imports System.Web
Imports FirebirdSql.Data.FirebirdClient

Partial Public Class ClassGetATSymbolData

#Region " Structures "

    ''' <summary>
    ''' Typed values for one symbol. Most are Double, while amounts such as MarketCapital or Revenue
    ''' and every date stay String, and each is bound as a parameter in the type it has here.
    ''' </summary>
    Public Structure StockAttributes

        Public DateTime As String
        Public StockSymbol As String
        Public CompanyName As String
        Public LastTrade As Double
        Public TradeTime As String
        Public ChangeDollar As Double
        Public ChangePercent As Double
        Public PreviousClose As Double
        Public Open As Double
        Public Bid As Double
        Public Ask As Double
        Public OneYearTargetEst As Double
        Public DayLow As Double
        Public DayHi As Double
        'KeyStatistic
        Public Volume As Double
        Public MarketCapital As String
        Public EnterpriseValue As String
        Public TrailingPE As Double
        Public ForwardPE As Double
        Public PEGRatio As Double
        Public PricePerSales As Double
        Public PricePerBook As Double
        Public EnterpriseValuePerRevenue As Double
        Public EnterpriseValuePerEBITDA As Double
        Public FiscalYearEnds As String
        Public MostRecentQuarter As String
        Public ProfitMargin As Double
        Public OperatingMargin As Double
        Public ReturnOnAssets As Double
        Public ReturnOnEquity As Double
        Public Revenue As String
        Public RevenuePerShare As Double
        Public QuarterlyRevenueGrowth As Double
        Public GrossProfit As String
        Public EBITDA As String
        Public NetIncomeAvlPerCommon As String
        Public DilutedEPS As Double
        Public QuarterlyEarningsGrowth As Double
        Public TotalCash As String
        Public TotalCashPerShare As Double
        Public TotalDebt As String
        Public TotalDebtPerEquity As Double
        Public CurrentRatio As Double
        Public BookValuePerShare As Double
        Public OperatingCashFlow As String
        Public LeveredFreeCashFlow As String
        Public Beta As Double
        Public FiftyTwoWeekChange As Double
        Public SP500FiftyTwoWeekChange As Double
        Public FiftyTwoWeekLow As Double
        Public FiftyTwoWeekHi As Double
        Public FiftyDayMovingAverage As Double
        Public TwoHundredDayMovingAverage As Double
        Public AverageVolume3Months As Double
        Public AverageVolume10Days As Double
        Public SharesOutstanding As String
        Public Float As String
        Public PercentHeldByInsider As Double
        Public PercentheldByInstitutions As Double
        Public SharesShort As String
        Public ShortRatio As Double
        Public ShortPercentOfFloat As Double
        Public SharesShortPriorMonth As String
        Public ForwardAnnualDividendRate As Double
        Public ForwardAnnualDividendYield As Double
        Public TrailingAnnualDividendRate As Double
        Public TrailingAnnualDividendYield As Double
        Public FiveYearAverageDividendYield As Double
        Public PayoutRatio As Double
        Public DividendDate As String
        Public ExDividendDate As String
        Public LastSplitFactor As String
        Public LastSplitDate As String


        ''' <summary>
        ''' Four quarters of net income and of net cash flow; like every other field, they are
        ''' written only if StockKeyAttributes declares a field of the same name.
        ''' </summary>
        Public NetIncomeQ4 As Double
        Public NetIncomeQ3 As Double
        Public NetIncomeQ2 As Double
        Public NetIncomeQ1 As Double

        Public NetCashFlowQ4 As Double
        Public NetCashFlowQ3 As Double
        Public NetCashFlowQ2 As Double
        Public NetCashFlowQ1 As Double

    End Structure

    ''' <summary>
    ''' Same field names as StockAttributes, all String. The record method reads sKey's value of
    ''' each field as a column name, so every field here must also exist in StockAttributes, or
    ''' GetField returns Nothing and the write ends in the Catch block.
    ''' </summary>
    Private Structure StockKeyAttributes

        Public DateTime As String
        Public StockSymbol As String
        Public CompanyName As String
        Public LastTrade As String
        Public TradeTime As String
        Public ChangeDollar As String
        Public ChangePercent As String
        Public PreviousClose As String
        Public Open As String
        Public Bid As String
        Public Ask As String
        Public OneYearTargetEst As String
        Public DayLow As String
        Public DayHi As String

        ''' <summary>
        ''' Declared before Volume here but after TwoHundredDayMovingAverage in StockAttributes; the
        ''' order does not matter because fields are matched by name.
        ''' </summary>
        Public FiftyTwoWeekLow As String
        Public FiftyTwoWeekHi As String
        'KeyStatistic
        Public Volume As String
        Public MarketCapital As String
        Public EnterpriseValue As String
        Public TrailingPE As String
        Public ForwardPE As String
        Public PEGRatio As String
        Public PricePerSales As String
        Public PricePerBook As String
        Public EnterpriseValuePerRevenue As String
        Public EnterpriseValuePerEBITDA As String
        Public FiscalYearEnds As String
        Public MostRecentQuarter As String
        Public ProfitMargin As String
        Public OperatingMargin As String
        Public ReturnOnAssets As String
        Public ReturnOnEquity As String
        Public Revenue As String
        Public RevenuePerShare As String
        Public QuarterlyRevenueGrowth As String
        Public GrossProfit As String
        Public EBITDA As String
        Public NetIncomeAvlPerCommon As String
        Public DilutedEPS As String
        Public QuarterlyEarningsGrowth As String
        Public TotalCash As String
        Public TotalCashPerShare As String
        Public TotalDebt As String
        Public TotalDebtPerEquity As String
        Public CurrentRatio As String
        Public BookValuePerShare As String
        Public OperatingCashFlow As String
        Public LeveredFreeCashFlow As String
        Public Beta As String
        Public FiftyTwoWeekChange As String
        Public SP500FiftyTwoWeekChange As String
        Public FiftyDayMovingAverage As String
        Public TwoHundredDayMovingAverage As String
        Public AverageVolume3Months As String
        Public AverageVolume10Days As String
        Public SharesOutstanding As String
        Public Float As String
        Public PercentHeldByInsider As String
        Public PercentheldByInstitutions As String
        Public SharesShort As String
        Public ShortRatio As String
        Public ShortPercentOfFloat As String
        Public SharesShortPriorMonth As String
        Public ForwardAnnualDividendRate As String
        Public ForwardAnnualDividendYield As String
        Public TrailingAnnualDividendRate As String
        Public TrailingAnnualDividendYield As String
        Public FiveYearAverageDividendYield As String
        Public PayoutRatio As String
        Public DividendDate As String
        Public ExDividendDate As String
        Public LastSplitFactor As String
        Public LastSplitDate As String

        Public NetIncomeQ4 As String
        Public NetIncomeQ3 As String
        Public NetIncomeQ2 As String
        Public NetIncomeQ1 As String

        Public NetCashFlowQ4 As String
        Public NetCashFlowQ3 As String
        Public NetCashFlowQ2 As String
        Public NetCashFlowQ1 As String

    End Structure

#End Region

    ''' <summary>
    ''' Upserts ADVANCETABLE by Symbol: it counts the matching rows, then updates all of them or
    ''' inserts one. Each column is named by the sKey label of a field and gets the sValue field of
    ''' the same name as its parameter. m_StatusCode becomes 1 after an update, 2 after an insert
    ''' and 0 on any database error.
    ''' </summary>
    Private Sub RecordAdvanceTableSymbolData(ByVal sValue As StockAttributes, ByVal Symbol As String)
        ' The count decides between update and insert.
        Dim c As Integer = 0
        ' One connection serves both the count and the write; it is opened once and closed on both
        ' the normal path and the error path.
        Dim SQLConnection As New FbConnection(SQLConnectionString)
        Try
            ' The count is keyed by sValue.StockSymbol, the same value later bound to @Symbol in
            ' the UPDATE, so both statements address the same rows.
            Dim SqlCommand0 As New FbCommand("SELECT COUNT(*) FROM ""ADVANCETABLE"" WHERE ""Symbol"" = @Symbol", SQLConnection)
            SqlCommand0.Parameters.AddWithValue("@Symbol", sValue.StockSymbol)
            SQLConnection.Open()
            ' ExecuteScalar returns an Object, which is converted to Integer on assignment.
            c = SqlCommand0.ExecuteScalar()

            ' Created with empty text because the SQL is only known once the column list and the
            ' update/insert choice are built.
            Dim SqlCommand1 As New FbCommand("", SQLConnection)
            Dim Columns As New List(Of String)
            ' The code does not rely on the order GetFields returns. Each column and its parameter
            ' are added in the same iteration, so the nth quoted column always pairs with @Pn.
            For Each KeyField As Reflection.FieldInfo In GetType(StockKeyAttributes).GetFields()
                ' The double quotes make the label a case-sensitive delimited identifier in
                ' Firebird; a label LastTrade becomes the column "LastTrade".
                Columns.Add(Chr(34) & KeyField.GetValue(sKey) & Chr(34))
                ' Columns.Count is read after the Add, so numbering starts at 1: the first field
                ' yields @P1, the second @P2. The value is read from sValue by field name and
                ' keeps its Double or String type.
                SqlCommand1.Parameters.AddWithValue("@P" & Columns.Count, GetType(StockAttributes).GetField(KeyField.Name).GetValue(sValue))
            Next

            ' Any count of one or more takes the update path, which rewrites every row with that
            ' symbol; zero takes the insert.
            If c >= 1 Then
                ' Select's index is zero-based, hence i + 1 to match the names built in the loop.
                ' With three columns "A","B","C" the clause reads "A"=@P1,"B"=@P2,"C"=@P3.
                SqlCommand1.CommandText = "UPDATE ""ADVANCETABLE"" SET " & String.Join(",", Columns.Select(Function(Column, i) Column & "=@P" & (i + 1))) & " WHERE ""Symbol""=@Symbol"
                ' Added after the loop so it does not shift the @P numbering; the INSERT path
                ' never binds it.
                SqlCommand1.Parameters.AddWithValue("@Symbol", sValue.StockSymbol)
                SqlCommand1.ExecuteNonQuery()
                m_StatusCode = 1
            Else
                ' The column list and the placeholder list come from the same Columns sequence,
                ' for example ("A","B") VALUES (@P1,@P2), so their count and order always agree.
                SqlCommand1.CommandText = "INSERT INTO ""ADVANCETABLE"" (" & String.Join(",", Columns) & ") VALUES (" & String.Join(",", Columns.Select(Function(Column, i) "@P" & (i + 1))) & ")"
                SqlCommand1.ExecuteNonQuery()
                m_StatusCode = 2
            End If
            ' Reached only if both the count and the write succeed; the status code set above is
            ' kept.
            SQLConnection.Close()
        Catch ex As Exception
            ' Closes the connection whichever step threw, then keeps the message and logs it
            ' together with the status code, which is 0 at that point.
            SQLConnection.Close()
            m_ErrorMessage = ex.Message
            m_StatusCode = 0
            Call Logger(ex.Message & ", StatusCode=" & m_StatusCode)
        End Try
    End Sub

End Class
