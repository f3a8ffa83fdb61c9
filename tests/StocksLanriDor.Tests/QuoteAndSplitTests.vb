''' <summary>
''' Get Quote and Get Split Data against the stub finance site (stubs/FinanceWebServer), reached
''' through the http_proxy setting of the test run.
''' </summary>
Public Class QuoteAndSplitTests

    ''' <summary>
    ''' Types the space-separated symbols and clicks Get Quote. It then waits until the button and
    ''' the text box are both enabled again, which the tests treat as the end of the run; asserting
    ''' earlier could read panels that are still being filled.
    ''' </summary>
    Private Shared Sub GetQuote(symbols As String)
        OnUi(Sub() Main.txt_Quote.Text = symbols)
        Click(Main.btn_GetQuote)
        WaitUntil(Function() OnUi(Function() Main.btn_GetQuote.Enabled And Main.txt_Quote.Enabled))
    End Sub

    <Fact>
    Public Sub GetQuoteFillsAPanelPerSymbolAndTheLastQuoteMessage()
        ' Panels are filled in symbol order, IBM in panel 1 and MSFT in panel 2, and the message
        ' lists each symbol in parentheses in that same order.
        GetQuote("IBM MSFT")
        Assert.Equal("International Business Machines Corporation (IBM)", OnUi(Function() Main.lbl_Stock1.Text))
        Assert.Equal("185.25", OnUi(Function() Main.lbl1_LastTrade.Text))
        Assert.Equal("182.50 - 186.00", OnUi(Function() Main.lbl1_DaysRange.Text))
        Assert.Equal("Microsoft Corporation (MSFT)", OnUi(Function() Main.lbl_Stock2.Text))
        Assert.Equal("3.00 (0.73%)", OnUi(Function() Main.lbl2_DivYield.Text))
        Assert.StartsWith("Last quote for (IBM)(MSFT) completed", OnUi(Function() Main.lbl_QuoteMessage.Text))
    End Sub

    <Fact>
    Public Sub AQuoteOverAThousandTradedTodayIsRead()
        ' NVR trades above a thousand, and its last trade is expected as "7650", with no thousands
        ' separator and no decimals.
        GetQuote("NVR")
        Assert.Equal({"NVR, Inc. (NVR)", "7650", "51.8", "11:45AM EST"}, OnUi(Function() {Main.lbl_Stock1.Text, Main.lbl1_LastTrade.Text, Main.lbl1_Change.Text, Main.lbl1_TradeTime.Text}))
    End Sub

    <Fact>
    Public Sub AnUnknownSymbolLeavesItsPanelUnfilledAndAnEmptyBoxIsRefused()
        ' An unknown symbol leaves the company label at N/A, and the completion message names it
        ' as (N/A) rather than (NOSUCH).
        GetQuote("NOSUCH")
        Assert.Equal("N/A", OnUi(Function() Main.lbl_Stock1.Text))
        Assert.StartsWith("Last quote for (N/A) completed", OnUi(Function() Main.lbl_QuoteMessage.Text))

        ' A single space counts as empty: the click shows a message, answered with OK, instead of
        ' starting a quote run, so the button stays enabled.
        OnUi(Sub() Main.txt_Quote.Text = " ")
        ShowTabOf(Main.btn_GetQuote)
        Assert.Contains("Please enter a stock symbol!", Answering(Sub() Main.btn_GetQuote.PerformClick(), "OK")(0))
        Assert.True(OnUi(Function() Main.btn_GetQuote.Enabled))
    End Sub

    ''' <summary>
    ''' Month 12 and year 26 are entered in the two-digit year form that the split tab presets
    ''' itself.
    ''' </summary>
    Private Shared Sub GetSplitData()
        OnUi(Sub()
                 Main.cb_Month.Text = "12"
                 Main.cb_Year.Text = "26"
             End Sub)
        Click(Main.btn_GetSplitData)
        ' The caption comes back with the page's last cell, after every split on it is written.
        WaitUntil(Function() OnUi(Function() Main.btn_GetSplitData.Text) = "Get Split Data")
    End Sub

    <Fact>
    Public Sub GetSplitDataFillsTheSplitTableAndASecondRunUpdatesIt()
        ' Starting from an empty table, the symbol column after one run holds exactly the two
        ' splits the page lists.
        Exec("DELETE FROM ""SPLITTABLE""")
        GetSplitData()
        Assert.Equal({"CPHC", "NWTR"}, ManageMainDataTests.GridColumn(Main.dgSplit, "Symbol").OrderBy(Function(s) s))
        ' Five columns are joined with | so that one scalar checks the whole NWTR row; Year Split
        ' holds the two-digit year that was entered.
        Assert.Equal("3-1|Dec 18|Dec 21|Y|26", Scalar("SELECT ""Ratio"" || '|' || ""Payable Date"" || '|' || ""Ex-Date"" || '|' || ""Optionable"" || '|' || ""Year Split"" FROM ""SPLITTABLE"" WHERE ""Symbol"" = 'NWTR'"))

        ' A second run over the same page must update the two rows in place; a count of 2 rules
        ' out duplicates.
        GetSplitData()
        Assert.Equal(2, Scalar("SELECT COUNT(*) FROM ""SPLITTABLE"""))
    End Sub

    <Fact>
    Public Sub ClickingTheSplitTabPresetsMonthAndYear()
        OnUi(Sub()
                 Main.cb_Month.Text = ""
                 Main.cb_Year.Text = ""
                 Main.TabControl1.SelectedTab = Main.tab_ManageSplitData
                 ' Control.OnClick is protected, so reflection calls it on the tab control with a
                 ' left-button click, raising the same Click event as a mouse click on the tab.
                 GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                     Invoke(Main.TabControl1, {New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0)})
             End Sub)
        Assert.Equal(Now.Month.ToString(), OnUi(Function() Main.cb_Month.Text))
        ' The expected year is the four-digit year with "20" removed, so 20xy is expected as xy.
        Assert.Equal(Now.Year.ToString().Replace("20", ""), OnUi(Function() Main.cb_Year.Text))
    End Sub

End Class
