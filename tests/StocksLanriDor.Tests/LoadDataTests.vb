''' <summary>
''' Load Data tab, the table updates and the grids' Add/Update pop-up items, against the stub
''' finance site.
''' </summary>
Public Class LoadDataTests

    ''' <summary>
    ''' Every call overwrites the same symbols.txt under Data\Input in the working directory, one
    ''' line per entry, and returns its full path for the file dialog.
    ''' </summary>
    Private Shared Function ListFile(ParamArray lines As String()) As String
        Dim file = Path.Combine(Environment.CurrentDirectory, "Data", "Input", "symbols.txt")
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ''' <summary>
    ''' Clicks the button, picks the list file in its dialog and waits for the caption to come back.
    ''' </summary>
    Private Shared Sub AddFromList(button As Button, file As String)
        ' The caption is read before the click because it changes while the job runs; its return
        ' to this value marks the end of the job.
        Dim caption = OnUi(Function() button.Text)
        ShowTabOf(button)
        ' Begin lets the click run while the open-file dialog waits, so ChooseFile can answer it
        ' before Finish.
        Dim started = Begin(Sub() button.PerformClick())
        ChooseFile(NextDialog(), file)
        Finish(started)
        WaitUntil(Function() OnUi(Function() button.Text) = caption)
    End Sub

    Private Shared Function Column(table As String, name As String, symbol As String) As Object
        ' Table and column names are spliced in as quoted identifiers and the symbol is bound as
        ' @p0; with no matching row the result is Nothing, with an empty column DBNull.
        Return Scalar("SELECT """ & name & """ FROM """ & table & """ WHERE ""Symbol"" = @p0", symbol)
    End Function

    ''' <summary>
    ''' The main log from the given length on.
    ''' </summary>
    Private Shared Function MainLog(Optional from As Integer = 0) As String
        Dim file = Path.Combine(Environment.CurrentDirectory, "Data", "Logs", "_DBMainLog.txt")
        ' from is a length taken earlier, so only text appended since is returned; a missing log
        ' gives an empty string, and from must not exceed the current length.
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file).Substring(from), "")
    End Function

    <Fact>
    Public Sub AddSymbolsAddsEveryListedSymbolToItsTable()
        ' The same steps run once for the basic and once for the advance table, each job naming
        ' its button, table and two labels.
        For Each job In {New With {.Button = CType(Main.btn_BTAddSymbols, Button), .Table = "BASICTABLE", .Label = CType(Main.lbl_BTAddSymbolsMessage, Label), .Source = CType(Main.lbl_BTAddSymbolsSource, Label)},
                         New With {.Button = CType(Main.btn_ATAddSymbols, Button), .Table = "ADVANCETABLE", .Label = CType(Main.lbl_ATAddSymbolsMessage, Label), .Source = CType(Main.lbl_ATAddSymbolsSource, Label)}}
            Exec("DELETE FROM """ & job.Table & """")
            Exec("INSERT INTO """ & job.Table & """ (""Symbol"") VALUES ('MSFT')")
            ' Four lines, one blank: MSFT is already stored and listed as msft, and NOSUCH has no
            ' data. The blank line is not counted, giving 3 of 3, and the table ends with IBM,
            ' MSFT and NOSUCH, MSFT matched regardless of case and kept as one row.
            Dim file = ListFile("IBM", "msft", "", "NOSUCH")
            AddFromList(job.Button, file)
            Assert.Equal(file, OnUi(Function() job.Source.Text))
            Assert.Equal("Processed 3 of 3 (NOSUCH)", OnUi(Function() job.Label.Text))
            Assert.Equal(3, Scalar("SELECT COUNT(*) FROM """ & job.Table & """"))
            Assert.Equal(1, Scalar("SELECT COUNT(*) FROM """ & job.Table & """ WHERE ""Symbol"" = 'MSFT'"))
        Next
        ' The log keeps each symbol as typed, so the existing row is reported as msft.
        Assert.Contains("IBM, COMPLETED (NEW)", MainLog())
        Assert.Contains("msft, UPDATED (EXISTED)", MainLog())
    End Sub

    <Fact>
    Public Sub AddSymbolsAndDataWritesEachSymbolsFigures()
        ' Only log text written after this length is searched, so entries from earlier tests
        ' cannot satisfy the check.
        Dim logged = MainLog().Length
        Exec("DELETE FROM ""BASICTABLE""")
        AddFromList(Main.btn_BTAddSymbolsData, ListFile("IBM", "NOSUCH"))
        Assert.Equal("Processed 2 of 2 (NOSUCH)", OnUi(Function() Main.lbl_BTAddSymbolsDataMessage.Text))
        Assert.Equal("International Business Machines Corporation (IBM)", Column("BASICTABLE", "Company Name", "IBM"))
        ' Each figure from the stub site's IBM page is read per column and converted to Double.
        Assert.Equal({185.25, 183.1, 182.5, 186.0, 4120300.0}, {"Last Trade", "Previous Close", "Day's Low", "Day's Hi", "Volume"}.Select(Function(c) CDbl(Column("BASICTABLE", c, "IBM"))))
        Assert.Equal("4:00PM EST", Column("BASICTABLE", "Trade Time", "IBM"))
        ' A symbol with no data still gets a row, with - as its company name.
        Assert.Equal("-", Column("BASICTABLE", "Company Name", "NOSUCH"))
        Assert.Contains("NOSUCH, FAILED, ERRORMESSAGE = Symbol or Data Not Available.", MainLog(logged))

        Exec("DELETE FROM ""ADVANCETABLE""")
        AddFromList(Main.btn_ATAddSymbolsData, ListFile("MSFT", "NOSUCH"))
        Assert.Equal("Processed 2 of 2 (NOSUCH)", OnUi(Function() Main.lbl_ATAddSymbolsDataMessage.Text))
        Assert.Equal("Microsoft Corporation (MSFT)", Column("ADVANCETABLE", "Company Name", "MSFT"))
        Assert.Equal("3.07T", Column("ADVANCETABLE", "Market Capital", "MSFT"))
        Assert.Equal(35.8, CDbl(Column("ADVANCETABLE", "Profit Margin %", "MSFT")))
        Assert.Equal(24667000.0, CDbl(Column("ADVANCETABLE", "Net Income Q4 (thousands $)", "MSFT")))
        Assert.Equal(-880000.0, CDbl(Column("ADVANCETABLE", "NetCashFlowQ2 (thousands $)", "MSFT")))
        Assert.Equal("2:1", Column("ADVANCETABLE", "Last Split Factor (new:old)", "MSFT"))
        Assert.Equal("-", Column("ADVANCETABLE", "Company Name", "NOSUCH"))
    End Sub

    ''' <summary>
    ''' A symbol typed in lower case, priced over 1,000, traded today (a time with no date), with no
    ''' Net Income row and a negative cash flow in parentheses; and a symbol that has changed.
    ''' </summary>
    <Fact>
    Public Sub AddSymbolsAndDataReadsEveryFormOfThePages()
        Dim logged = MainLog().Length
        Exec("DELETE FROM ""BASICTABLE""")
        ' The first run also covers SUNW, whose symbol has changed; the second lists nvr alone to
        ' show a repeat updates the existing row.
        AddFromList(Main.btn_BTAddSymbolsData, ListFile("nvr", "SUNW"))
        AddFromList(Main.btn_BTAddSymbolsData, ListFile("nvr"))
        ' Typed as nvr, stored upper-case as NVR, and only once after two runs.
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM ""BASICTABLE"" WHERE ""Symbol"" = 'NVR'"))
        Assert.Equal("NVR, Inc. (NVR)", Column("BASICTABLE", "Company Name", "NVR"))
        Assert.Equal({7650.0, 51.8, 7590.1, 7662.8}, {"Last Trade", "Change $", "Day's Low", "Day's Hi"}.Select(Function(c) CDbl(Column("BASICTABLE", c, "NVR"))))
        Assert.Equal("11:45AM EST", Column("BASICTABLE", "Trade Time", "NVR"))
        Assert.Equal("_Ticker Symbol Changed", Column("BASICTABLE", "Company Name", "SUNW"))
        Assert.Contains("SUNW, FAILED, ERRORMESSAGE = Symbol or Data Not Available.", MainLog(logged))

        Exec("DELETE FROM ""ADVANCETABLE""")
        AddFromList(Main.btn_ATAddSymbolsData, ListFile("nvr"))
        AddFromList(Main.btn_ATAddSymbolsData, ListFile("nvr"))
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM ""ADVANCETABLE"" WHERE ""Symbol"" = 'NVR'"))
        Assert.Equal({7650.0, 7590.1, 7662.8}, {"Last Trade", "Day's Low", "Day's Hi"}.Select(Function(c) CDbl(Column("ADVANCETABLE", c, "NVR"))))
        Assert.Equal("11:45AM EST", Column("ADVANCETABLE", "Trade Time", "NVR"))
        ' A missing Net Income row is stored as 0, and the cash flow in parentheses as -120400.
        Assert.Equal({0.0, 310500.0, -120400.0, 95200.0, 40100.0}, {"Net Income Q4 (thousands $)", "NetCashFlowQ4 (thousands $)", "NetCashFlowQ3 (thousands $)", "NetCashFlowQ2 (thousands $)", "NetCashFlowQ1 (thousands $)"}.Select(Function(c) CDbl(Column("ADVANCETABLE", c, "NVR"))))
    End Sub

    <Fact>
    Public Sub ACancelledDialogOrAnEmptyListStartsNothing()
        ' The source label is emptied first so a cancelled dialog can be seen to leave it
        ' untouched.
        OnUi(Sub() Main.lbl_BTAddSymbolsSource.Text = "")
        ShowTabOf(Main.btn_BTAddSymbols)
        Dim started = Begin(Sub() Main.btn_BTAddSymbols.PerformClick())
        Answer(NextDialog(), "Cancel")
        Finish(started)
        Assert.Equal("", OnUi(Function() Main.lbl_BTAddSymbolsSource.Text))

        ' A list of only empty and blank lines: the file is still recorded as the source, but the
        ' caption never changes, so no job started and no wait is needed.
        Dim file = ListFile("", "  ")
        started = Begin(Sub() Main.btn_ATAddSymbolsData.PerformClick())
        ChooseFile(NextDialog(), file)
        Finish(started)
        Assert.Equal(file, OnUi(Function() Main.lbl_ATAddSymbolsDataSource.Text))
        ' && is how an ampersand is written in a Windows Forms caption.
        Assert.Equal("Add Symbols && Data", OnUi(Function() Main.btn_ATAddSymbolsData.Text))
    End Sub

    ''' <summary>
    ''' Clicks the Update button and waits until the caption says "Update" again.
    ''' </summary>
    Private Shared Sub UpdateTable(button As Button)
        Click(button)
        ' Update is the idle caption; it differs while the table is being updated.
        WaitUntil(Function() OnUi(Function() button.Text) = "Update")
    End Sub

    <Fact>
    Public Sub UpdateButtonsUpdateEveryStoredSymbol()
        ' Empty company names are enough, as the update works from the stored symbols.
        SeedBasicTable("IBM", "", "AAPL", "")
        UpdateTable(Main.btn_UpdateBasicDBTable)
        Assert.Equal(185.25, CDbl(Column("BASICTABLE", "Last Trade", "IBM")))
        Assert.Equal(228.4, CDbl(Column("BASICTABLE", "Last Trade", "AAPL")))
        ' Only the prefix is checked here; the advance run below has a single symbol, so its whole
        ' message is known.
        Assert.StartsWith("Processed 2 of 2 (", OnUi(Function() Main.lbl_BTAutoUpdateSymbolsMessage.Text))

        Exec("DELETE FROM ""ADVANCETABLE""")
        Exec("INSERT INTO ""ADVANCETABLE"" (""Symbol"") VALUES ('AAPL')")
        UpdateTable(Main.btn_UpdateAdvanceDBTable)
        Assert.Equal("3.47T", Column("ADVANCETABLE", "Market Capital", "AAPL"))
        Assert.Equal("Processed 1 of 1 (AAPL)", OnUi(Function() Main.lbl_ATAutoUpdateSymbolsMessage.Text))
    End Sub

    <Fact>
    Public Sub UpdateCanBeCancelled()
        SeedBasicTable("IBM", "", "MSFT", "", "AAPL", "", "NOSUCH", "")
        ' Both clicks run back to back in one OnUi call: the first starts the update and turns the
        ' caption into Cancel Update, the second cancels it.
        OnUi(Sub()
                 Main.TabControl1.SelectedTab = Main.tab_LoadData
                 Main.btn_UpdateBasicDBTable.PerformClick()
                 Assert.Equal("Cancel Update", Main.btn_UpdateBasicDBTable.Text)
                 Main.btn_UpdateBasicDBTable.PerformClick()
             End Sub)
        ' The caption is read straight after, without WaitUntil, so the cancel must already have
        ' restored it.
        Assert.Equal("Update", OnUi(Function() Main.btn_UpdateBasicDBTable.Text))
    End Sub

    <Fact>
    Public Sub ASavedUpdateScheduleStartsBothTableUpdates()
        SeedBasicTable("MSFT", "")
        Exec("DELETE FROM ""ADVANCETABLE""")
        Exec("INSERT INTO ""ADVANCETABLE"" (""Symbol"") VALUES ('IBM')")
        ' A tick in the minute saved for the update schedule starts updates of both tables; the
        ' test waits until both captions are back to Update.
        Dim scheduler = ConfigureTests.Scheduler()
        ConfigureTests.ScheduleNow("DBUPDATESCHEDULE")
        Try
            ConfigureTests.Tick(scheduler)
            WaitUntil(Function() OnUi(Function() Main.btn_UpdateBasicDBTable.Text = "Update" And Main.btn_UpdateAdvanceDBTable.Text = "Update"))
        Finally
            ' Weekly is reset in the Finally so later ticks start no update.
            Exec("UPDATE ""DBUPDATESCHEDULE"" SET ""WEEKLY""='N'")
        End Try
        Assert.Equal(412.6, CDbl(Column("BASICTABLE", "Last Trade", "MSFT")))
        Assert.Equal("170.50B", Column("ADVANCETABLE", "Market Capital", "IBM"))
    End Sub

    ''' <summary>
    ''' Shows the table in the grid, selects the rows of these symbols and opens the grid's pop-up
    ''' menu with a right-click.
    ''' </summary>
    Private Shared Sub SelectAndRightClick(grid As DataGridView, show As Button, ParamArray symbols As String())
        ' Showing the table first reloads the grid, so its rows match what the test just wrote.
        Click(show)
        OnUi(Sub()
                 ' Selection is cleared so only the listed symbols end up selected; with no
                 ' symbols given, no row is.
                 grid.ClearSelection()
                 For Each row As DataGridViewRow In grid.Rows
                     ' The new-row placeholder is skipped, as its Symbol cell has no value.
                     If Not row.IsNewRow AndAlso symbols.Contains(row.Cells("Symbol").Value.ToString()) Then row.Selected = True
                 Next
             End Sub)
        RightClick(grid)
    End Sub

    Private Shared Sub RunPopUpItem(menu As ContextMenuStrip, item As ToolStripMenuItem)
        Dim caption = OnUi(Function() item.Text)
        OnUi(Sub()
                 ' The menu opened by the right-click is closed before the item is clicked; the
                 ' caption taken first is then awaited again, as it changes during the job.
                 menu.Close()
                 item.PerformClick()
             End Sub)
        WaitUntil(Function() OnUi(Function() item.Text) = caption)
    End Sub

    <Fact>
    Public Sub MainGridPopUpAddAndUpdateFetchTheSelectedRowsOfEitherTable()
        SeedBasicTable("IBM", "", "MSFT", "", "AAPL", "")
        OnUi(Sub() Main.cb_TableName.SelectedItem = "BASICTABLE")
        SelectAndRightClick(Main.DGV_Main, Main.btn_ShowAllBTData, "IBM", "AAPL")
        RunPopUpItem(Main.bt_PopUpMenu, Main.bt_PopUpMenu_AddSymbolsData)
        Assert.Equal(185.25, CDbl(Column("BASICTABLE", "Last Trade", "IBM")))
        ' SeedBasicTable stores 10 times (i + 1) as Last Trade with i stepping 0, 2, 4, so IBM 10,
        ' MSFT 30, AAPL 50; MSFT was not selected and keeps its 30.
        Assert.Equal(30.0, CDbl(Column("BASICTABLE", "Last Trade", "MSFT")))
        ' The log entry counts the two selected rows.
        Assert.Contains("2 of 2, ", MainLog())

        Exec("DELETE FROM ""ADVANCETABLE""")
        Exec("INSERT INTO ""ADVANCETABLE"" (""Symbol"") VALUES ('MSFT')")
        Exec("INSERT INTO ""ADVANCETABLE"" (""Symbol"") VALUES ('AAPL')")
        OnUi(Sub() Main.cb_TableName.SelectedItem = "ADVANCETABLE")
        SelectAndRightClick(Main.DGV_Main, Main.btn_ShowAllBTData, "MSFT")
        RunPopUpItem(Main.bt_PopUpMenu, Main.bt_PopUpMenu_UpdateSymbolsData)
        Assert.Equal("3.07T", Column("ADVANCETABLE", "Market Capital", "MSFT"))
        ' Only the selected row is fetched; AAPL's column stays null.
        Assert.IsType(Of DBNull)(Column("ADVANCETABLE", "Market Capital", "AAPL"))

        SelectAndRightClick(Main.DGV_Main, Main.btn_ShowAllBTData, "AAPL")
        ' The Add item fills AAPL, the row left out above.
        RunPopUpItem(Main.bt_PopUpMenu, Main.bt_PopUpMenu_AddSymbolsData)
        Assert.Equal("3.47T", Column("ADVANCETABLE", "Market Capital", "AAPL"))

        OnUi(Sub() Main.cb_TableName.SelectedItem = "BASICTABLE")
        ' Every Last Trade is set to 1 so that only rows the update touched change.
        Exec("UPDATE ""BASICTABLE"" SET ""Last Trade"" = 1")
        SelectAndRightClick(Main.DGV_Main, Main.btn_ShowAllBTData, "MSFT")
        RunPopUpItem(Main.bt_PopUpMenu, Main.bt_PopUpMenu_UpdateSymbolsData)
        Assert.Equal(412.6, CDbl(Column("BASICTABLE", "Last Trade", "MSFT")))
        Assert.Equal(1.0, CDbl(Column("BASICTABLE", "Last Trade", "IBM")))
    End Sub

    <Fact>
    Public Sub ToolsGridPopUpAddAndUpdateFetchTheSelectedRowsOfEitherTable()
        Exec("DELETE FROM ""ADVANCETABLE""")
        Exec("INSERT INTO ""ADVANCETABLE"" (""Symbol"") VALUES ('IBM')")
        Exec("INSERT INTO ""ADVANCETABLE"" (""Symbol"") VALUES ('MSFT')")
        ' The tools grid's menu works on whichever table its show button loaded, first the advance
        ' table and then the basic one.
        SelectAndRightClick(Main.DGV_Advance, Main.btn_ShowAdvanceTableData, "IBM")
        RunPopUpItem(Main.at_PopUpMenu, Main.at_PopUpMenu_AddSymbolsData)
        Assert.Equal("170.50B", Column("ADVANCETABLE", "Market Capital", "IBM"))
        Assert.IsType(Of DBNull)(Column("ADVANCETABLE", "Market Capital", "MSFT"))
        SelectAndRightClick(Main.DGV_Advance, Main.btn_ShowAdvanceTableData, "MSFT")
        RunPopUpItem(Main.at_PopUpMenu, Main.at_PopUpMenu_Update)
        Assert.Equal("3.07T", Column("ADVANCETABLE", "Market Capital", "MSFT"))

        SeedBasicTable("IBM", "", "AAPL", "")
        SelectAndRightClick(Main.DGV_Advance, Main.btn_ShowBasicTableData, "AAPL")
        RunPopUpItem(Main.at_PopUpMenu, Main.at_PopUpMenu_AddSymbolsData)
        Assert.Equal(228.4, CDbl(Column("BASICTABLE", "Last Trade", "AAPL")))
        SelectAndRightClick(Main.DGV_Advance, Main.btn_ShowBasicTableData, "IBM")
        RunPopUpItem(Main.at_PopUpMenu, Main.at_PopUpMenu_Update)
        Assert.Equal(185.25, CDbl(Column("BASICTABLE", "Last Trade", "IBM")))
    End Sub

    <Fact>
    Public Sub PopUpAddWithNoRowSelectedStartsNothing()
        SeedBasicTable("IBM", "")
        ' No symbols are passed, so no row is selected when the item is clicked.
        SelectAndRightClick(Main.DGV_Advance, Main.btn_ShowBasicTableData)
        OnUi(Sub()
                 Main.at_PopUpMenu.Close()
                 Main.at_PopUpMenu_AddSymbolsData.PerformClick()
             End Sub)
        ' The unchanged caption and IBM's seeded Last Trade of 10 show that nothing ran.
        Assert.Equal("Add Symbol(s) && Data", OnUi(Function() Main.at_PopUpMenu_AddSymbolsData.Text))
        Assert.Equal(10.0, CDbl(Column("BASICTABLE", "Last Trade", "IBM")))
    End Sub

End Class
