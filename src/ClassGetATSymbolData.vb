' Holds one stock symbol's quote and statistics as two parallel records: sKey carries a display
' label for each attribute and sValue carries the matching value under the same member name.
' SetDefaultKeys fills every label, and SetDefaultValues resets every value to a placeholder. The
' constructor records only the symbol, an index, a status code and an error message. It calls
' neither setup routine, so sKey and sValue keep whatever their types start with until one of them
' runs.
Imports mshtml
Imports Microsoft.VisualBasic
Partial Public Class ClassGetATSymbolData
    ''' <summary>
    ''' Current values for the symbol; each member pairs with the same-named member of sKey, such as
    ''' sValue.Beta with sKey.Beta.
    ''' </summary>
    Private sValue As StockAttributes
    ''' <summary>
    ''' Display labels for the attributes, kept apart from the values so a label can be shown beside
    ''' its value.
    ''' </summary>
    Private sKey As StockKeyAttributes
    ''' <summary>
    ''' Set only by the constructor in the code shown.
    ''' </summary>
    Private m_Symbol As String
    Private m_Index As Integer
    ''' <summary>
    ''' Public, so callers can read or overwrite the error text and status code directly after
    ''' construction.
    ''' </summary>
    Public m_ErrorMessage As String
    Public m_StatusCode As Integer
    ''' <summary>
    ''' Writes a fixed label into every sKey member; running it again rewrites the same strings. The
    ''' pairing is by member name, so sKey.LastTrade = "Last Trade" labels sValue.LastTrade.
    ''' </summary>
    Private Sub SetDefaultKeys()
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
        ' The trailing period is part of the label text.
        sKey.OneYearTargetEst = "1y Target Est."
        sKey.DayLow = "Day's Low"
        sKey.DayHi = "Day's Hi"
        sKey.FiftyTwoWeekLow = "52WK Low"
        sKey.FiftyTwoWeekHi = "52WK Hi"
        sKey.Volume = "Volume"
        sKey.MarketCapital = "Market Capital"
        sKey.EnterpriseValue = "Enterprise Value"
        sKey.TrailingPE = "Trailing P/E"
        sKey.ForwardPE = "Forward P/E"
        sKey.PEGRatio = "PEG Ratio"
        sKey.PricePerSales = "Price/Sales"
        sKey.PricePerBook = "Price/Book"
        sKey.EnterpriseValuePerRevenue = "Enterprise Value/Revenue"
        sKey.EnterpriseValuePerEBITDA = "Enterprise Value/EBITDA"
        sKey.FiscalYearEnds = "Fiscal Year Ends"
        sKey.MostRecentQuarter = "Most Recent Quarter"
        ' From here the unit is carried only in the label text ("%" or "(thousands $)"), while the
        ' values set in SetDefaultValues carry none.
        sKey.ProfitMargin = "Profit Margin %"
        sKey.OperatingMargin = "Operating Margin %"
        sKey.ReturnOnAssets = "Return on Assets %"
        sKey.ReturnOnEquity = "Return on Equity %"
        sKey.Revenue = "Revenue"
        sKey.RevenuePerShare = "Revenue Per Share"
        sKey.QuarterlyRevenueGrowth = "Qtrly Revenue Growth %"
        sKey.GrossProfit = "Gross Profit"
        sKey.EBITDA = "EBITDA"
        sKey.NetIncomeAvlPerCommon = "Net Income Avl to Common"
        sKey.DilutedEPS = "Diluted EPS"
        sKey.QuarterlyEarningsGrowth = "Qtrly Earnings Growth %"
        sKey.TotalCash = "Total Cash"
        sKey.TotalCashPerShare = "Total Cash Per Share"
        sKey.TotalDebt = "Total Debt"
        sKey.TotalDebtPerEquity = "Total Debt/Equity"
        sKey.CurrentRatio = "Current Ratio"
        sKey.BookValuePerShare = "Book Value Per Share"
        sKey.OperatingCashFlow = "Operating Cash Flow"
        sKey.LeveredFreeCashFlow = "Levered Free Cash Flow"
        sKey.Beta = "Beta"
        sKey.FiftyTwoWeekChange = "52-Week Change %"
        sKey.SP500FiftyTwoWeekChange = "S&P500 52-Week Change %"
        sKey.FiftyDayMovingAverage = "50-Day Moving Average"
        sKey.TwoHundredDayMovingAverage = "200-Day Moving Average"
        sKey.AverageVolume3Months = "Average Volume (3 month)"
        sKey.AverageVolume10Days = "Average Volume (10 day)"
        sKey.SharesOutstanding = "Shares Outstanding"
        sKey.Float = "Float"
        sKey.PercentHeldByInsider = "% Held by Insiders"
        sKey.PercentheldByInstitutions = "% Held by Institutions"
        sKey.SharesShort = "Shares Short"
        sKey.ShortRatio = "Short Ratio"
        sKey.ShortPercentOfFloat = "Short % of Float"
        sKey.SharesShortPriorMonth = "Shares Short (prior month)"
        sKey.ForwardAnnualDividendRate = "Forward Annual Div Rate"
        sKey.ForwardAnnualDividendYield = "Forward Annual Div Yield %"
        sKey.TrailingAnnualDividendRate = "Trailing Annual Div Rate"
        sKey.TrailingAnnualDividendYield = "Trailing Annual Div Yield %"
        sKey.FiveYearAverageDividendYield = "5 Year Average Div Yield %"
        sKey.PayoutRatio = "Payout Ratio %"
        sKey.DividendDate = "Dividend Date"
        sKey.ExDividendDate = "Ex-Dividend Date"
        ' The label fixes the order in which a split factor is read: new shares first, then old.
        sKey.LastSplitFactor = "Last Split Factor (new:old)"
        sKey.LastSplitDate = "Last Split Date"
        ' The quarterly labels run Q4 down to Q1, matching the member order in SetDefaultValues.
        sKey.NetIncomeQ4 = "Net Income Q4 (thousands $)"
        sKey.NetIncomeQ3 = "Net Income Q3 (thousands $)"
        sKey.NetIncomeQ2 = "Net Income Q2 (thousands $)"
        sKey.NetIncomeQ1 = "Net Income Q1 (thousands $)"
        sKey.NetCashFlowQ4 = "NetCashFlowQ4 (thousands $)"
        sKey.NetCashFlowQ3 = "NetCashFlowQ3 (thousands $)"
        sKey.NetCashFlowQ2 = "NetCashFlowQ2 (thousands $)"
        sKey.NetCashFlowQ1 = "NetCashFlowQ1 (thousands $)"
    End Sub

    ''' <summary>
    ''' Resets every sValue member, using "-" for members treated as text and 0 for members treated
    ''' as numbers. A numeric 0 cannot be told apart from a real reading of zero, while "-" plainly
    ''' means no data.
    ''' </summary>
    Private Sub SetDefaultValues()
        sValue.DateTime = "-"
        sValue.StockSymbol = "-"
        sValue.CompanyName = "-"
        sValue.LastTrade = 0
        sValue.TradeTime = "-"
        sValue.ChangeDollar = 0
        sValue.ChangePercent = 0
        sValue.PreviousClose = 0
        sValue.Open = 0
        sValue.Bid = 0
        sValue.Ask = 0
        sValue.OneYearTargetEst = 0
        sValue.DayLow = 0
        sValue.DayHi = 0
        sValue.FiftyTwoWeekLow = 0
        sValue.FiftyTwoWeekHi = 0
        sValue.Volume = 0
        ' MarketCapital and EnterpriseValue get "-" rather than 0, unlike the price and ratio
        ' members around them. Revenue, GrossProfit, TotalCash and the share counts below get "-"
        ' in the same way.
        sValue.MarketCapital = "-"
        sValue.EnterpriseValue = "-"
        sValue.TrailingPE = 0
        sValue.ForwardPE = 0
        sValue.PEGRatio = 0
        sValue.PricePerSales = 0
        sValue.PricePerBook = 0
        sValue.EnterpriseValuePerRevenue = 0
        sValue.EnterpriseValuePerEBITDA = 0
        sValue.FiscalYearEnds = "-"
        sValue.MostRecentQuarter = "-"
        sValue.ProfitMargin = 0
        sValue.OperatingMargin = 0
        sValue.ReturnOnAssets = 0
        sValue.ReturnOnEquity = 0
        sValue.Revenue = "-"
        sValue.RevenuePerShare = 0
        sValue.QuarterlyRevenueGrowth = 0
        sValue.GrossProfit = "-"
        sValue.EBITDA = "-"
        sValue.NetIncomeAvlPerCommon = "-"
        sValue.DilutedEPS = 0
        sValue.QuarterlyEarningsGrowth = 0
        sValue.TotalCash = "-"
        sValue.TotalCashPerShare = 0
        sValue.TotalDebt = "-"
        sValue.TotalDebtPerEquity = 0
        sValue.CurrentRatio = 0
        sValue.BookValuePerShare = 0
        sValue.OperatingCashFlow = "-"
        sValue.LeveredFreeCashFlow = "-"
        sValue.Beta = 0
        sValue.FiftyTwoWeekChange = 0
        sValue.SP500FiftyTwoWeekChange = 0
        sValue.FiftyDayMovingAverage = 0
        sValue.TwoHundredDayMovingAverage = 0
        sValue.AverageVolume3Months = 0
        sValue.AverageVolume10Days = 0
        sValue.SharesOutstanding = "-"
        sValue.Float = "-"
        sValue.PercentHeldByInsider = 0
        sValue.PercentheldByInstitutions = 0
        sValue.SharesShort = "-"
        sValue.ShortRatio = 0
        sValue.ShortPercentOfFloat = 0
        sValue.SharesShortPriorMonth = "-"
        sValue.ForwardAnnualDividendRate = 0
        sValue.ForwardAnnualDividendYield = 0
        sValue.TrailingAnnualDividendRate = 0
        sValue.TrailingAnnualDividendYield = 0
        sValue.FiveYearAverageDividendYield = 0
        sValue.PayoutRatio = 0
        sValue.DividendDate = "-"
        sValue.ExDividendDate = "-"
        sValue.LastSplitFactor = "-"
        sValue.LastSplitDate = "-"
        ' The quarterly net income and cash flow figures default to 0, not "-", so an empty
        ' quarter looks like a zero result.
        sValue.NetIncomeQ4 = 0
        sValue.NetIncomeQ3 = 0
        sValue.NetIncomeQ2 = 0
        sValue.NetIncomeQ1 = 0
        sValue.NetCashFlowQ4 = 0
        sValue.NetCashFlowQ3 = 0
        sValue.NetCashFlowQ2 = 0
        sValue.NetCashFlowQ1 = 0
    End Sub
    ''' <summary>
    ''' Copies the four arguments into fields without checking them, so an empty Symbol or a
    ''' negative Index is stored as given.
    ''' </summary>
    Public Sub New(ByVal Symbol As String, ByVal Index As Integer, ByVal StatusCode As Integer, ByVal ErrorMessage As String)
        m_Index = Index
        m_Symbol = Symbol
        m_StatusCode = StatusCode
        m_ErrorMessage = ErrorMessage
    End Sub
End Class
