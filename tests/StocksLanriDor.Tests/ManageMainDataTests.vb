''' <summary>
''' Drives the main data tab against BASICTABLE and ADVANCETABLE: the three basic-search criteria
''' rows, typed SELECT searches saved to and opened from a file, the single-row view, and the grid's
''' pop-up Find, Delete, Select All, Refresh and Export items. Every test starts from
''' ShowBasicTable, which seeds three rows through Db and loads them into the main grid, then
''' compares the grid's Symbol column with an expected set. Steps ending in a message box go through
''' Answering, and file dialogs are driven by Begin, NextDialog, ChooseFile and Finish in that
''' order. GridColumn is shared with ConfigureTests.
''' </summary>
Public Class ManageMainDataTests

    Public Shared Function GridColumn(grid As DataGridView, column As String) As String()
        ' Values of one column as strings, in grid order, leaving out the new-row placeholder;
        ' callers sort them when the order is not fixed.
        Return OnUi(Function() grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(column).Value.ToString()).ToArray())
    End Function

    Private Shared Sub ChooseTable(name As String)
        OnUi(Sub()
                 ' The tab is selected first, then the table, whose choice fills the criteria
                 ' lists checked in the first test.
                 Main.TabControl1.SelectedTab = Main.tab_ManageMainData
                 Main.cb_TableName.SelectedItem = name
             End Sub)
    End Sub

    Private Shared Sub SetCriteria(row As Integer, attribute As String, op As String, value As String, logic As String)
        OnUi(Sub()
                 ' Controls are found by name with the row number appended, searching nested
                 ' containers; logic is set only for rows 1 and 2.
                 CType(Main.Controls.Find("qt_attribute" & row, True)(0), ComboBox).Text = attribute
                 CType(Main.Controls.Find("qt_operator" & row, True)(0), ComboBox).Text = op
                 CType(Main.Controls.Find("qt_value" & row, True)(0), TextBox).Text = value
                 If row < 3 Then CType(Main.Controls.Find("qt_logic" & row, True)(0), ComboBox).Text = logic
             End Sub)
    End Sub

    ''' <summary>
    ''' Shows BASICTABLE (IBM, MSFT, AAPL) in the main grid.
    ''' </summary>
    Private Shared Sub ShowBasicTable()
        ' Seeded Last Trade values are 10, 30 and 50 for IBM, MSFT and AAPL, from SeedBasicTable's
        ' 10 times (i + 1).
        SeedBasicTable("IBM", "International Business Machines", "MSFT", "Microsoft Corporation", "AAPL", "Apple Inc.")
        ChooseTable("BASICTABLE")
        Click(Main.btn_ShowAllBTData)
    End Sub

    <Fact>
    Public Sub ChoosingATableFillsTheCriteriaListsAndShowAllDataLoadsIt()
        ShowBasicTable()
        Assert.Contains("Avg Volume (3m)", OnUi(Function() Main.qt_attribute1.Items.Cast(Of String)().ToArray()))
        ' The grid's order is not asserted, so the symbols are sorted first.
        Assert.Equal({"AAPL", "IBM", "MSFT"}, GridColumn(Main.DGV_Main, "Symbol").OrderBy(Function(s) s))

        ChooseTable("ADVANCETABLE")
        Assert.Contains("Net Income Q4 (thousands $)", OnUi(Function() Main.qt_attribute3.Items.Cast(Of String)().ToArray()))
    End Sub

    <Fact>
    Public Sub BasicSearchTakesOneTwoOrThreeCriteriaAndClearEmptiesThem()
        ShowBasicTable()
        ' The value is typed with its own quotes, as for a SQL string literal.
        SetCriteria(1, "Symbol", "=", "'IBM'", "")
        Click(Main.btn_BasicSearch)
        Assert.Equal({"IBM"}, GridColumn(Main.DGV_Main, "Symbol"))
        Assert.StartsWith("Last SQL command completed successfully", OnUi(Function() Main.lbl_BTSQLCommandResult.Text))

        SetCriteria(1, "Symbol", "=", "'IBM'", "OR")
        SetCriteria(2, "Symbol", "=", "'MSFT'", "")
        Click(Main.btn_BasicSearch)
        Assert.Equal({"IBM", "MSFT"}, GridColumn(Main.DGV_Main, "Symbol").OrderBy(Function(s) s))

        SetCriteria(2, "Symbol", "=", "'MSFT'", "OR")
        ' IBM OR MSFT OR Last Trade > 40: IBM (10) and MSFT (30) pass the first two, AAPL's 50 the
        ' third, so all three rows return.
        SetCriteria(3, "Last Trade", ">", "40", "")
        Click(Main.btn_BasicSearch)
        Assert.Equal({"AAPL", "IBM", "MSFT"}, GridColumn(Main.DGV_Main, "Symbol").OrderBy(Function(s) s))

        SetCriteria(1, "Symbol", "=", "'NONE'", "")
        ' Rows 2 and 3 are blanked and row 1 has no logic, so the search has one criterion, which
        ' matches nothing.
        SetCriteria(2, "", "", "", "")
        SetCriteria(3, "", "", "", "")
        Click(Main.btn_BasicSearch)
        Assert.StartsWith("Search Returned No Matching Result.", OnUi(Function() Main.lbl_BTSQLCommandResult.Text))

        Click(Main.btn_ClearBasicDataCriteriaFields)
        Assert.Equal("", OnUi(Function() Main.qt_attribute1.Text & Main.qt_operator1.Text & Main.qt_value1.Text & Main.qt_logic1.Text))
    End Sub

    <Fact>
    Public Sub BasicSearchNamesTheIncompleteCriteria()
        ShowBasicTable()
        Click(Main.btn_ClearBasicDataCriteriaFields)
        SetCriteria(1, "Symbol", "=", "", "")
        ' Each failure names the first incomplete row: row 1 lacks a value; once row 1 ends in AND
        ' the empty row 2 is named, and after row 2 ends in AND, row 3.
        Assert.Contains("Criteria #1 is incomplete.", Answering(Sub() Main.btn_BasicSearch.PerformClick(), "OK")(0))
        SetCriteria(1, "Symbol", "=", "'IBM'", "AND")
        Assert.Contains("Criteria #2 is incomplete.", Answering(Sub() Main.btn_BasicSearch.PerformClick(), "OK")(0))
        SetCriteria(2, "Symbol", "=", "'IBM'", "AND")
        Assert.Contains("Criteria #3 is incomplete.", Answering(Sub() Main.btn_BasicSearch.PerformClick(), "OK")(0))
    End Sub

    <Fact>
    Public Sub AdvanceSearchRunsASelectOnTheTwoTablesOnly()
        ShowBasicTable()
        OnUi(Sub() Main.rtxt_Search.Text = "SELECT * FROM ""BASICTABLE"" WHERE ""Symbol"" = 'MSFT'")
        Click(Main.btn_AdvanceSearch)
        Assert.Equal({"MSFT"}, GridColumn(Main.DGV_Main, "Symbol"))
        Assert.StartsWith("Last SQL command completed successfully", OnUi(Function() Main.lbl_BTAdvQuery.Text))

        OnUi(Sub() Main.rtxt_Search.Text = "DELETE FROM ""BASICTABLE""")
        ' Both refusals come as message boxes; the count of 3 afterwards shows the DELETE was not
        ' run.
        Assert.Contains("restricted to the SQL SELECT command only", Answering(Sub() Main.btn_AdvanceSearch.PerformClick(), "OK")(0))
        OnUi(Sub() Main.rtxt_Search.Text = "SELECT * FROM ""SPLITTABLE""")
        Assert.Contains("restricted to the BASICTABLE and ADVANCETABLE only", Answering(Sub() Main.btn_AdvanceSearch.PerformClick(), "OK")(0))
        Assert.Equal(3, Scalar("SELECT COUNT(*) FROM ""BASICTABLE"""))

        Click(Main.btn_BTAdvClearCriteria)
        Assert.Contains("Enter search criteria!", Answering(Sub() Main.btn_AdvanceSearch.PerformClick(), "OK")(0))
    End Sub

    <Fact>
    Public Sub SaveSearchWritesAFileThatOpenSearchRunsAgain()
        ShowBasicTable()
        Dim file = Path.Combine(Environment.CurrentDirectory, "Data", "DB", "DBSearch", "ibm.sql")
        ' The file is deleted first so the content read back can only come from this save.
        IO.File.Delete(file)
        OnUi(Sub() Main.rtxt_Search.Text = "SELECT * FROM ""BASICTABLE"" WHERE ""Symbol"" = 'IBM'")
        Dim started = Begin(Sub() Main.btn_SaveAdvanceSearch.PerformClick())
        ChooseFile(NextDialog(), file)
        Finish(started)
        Assert.Equal("SELECT * FROM ""BASICTABLE"" WHERE ""Symbol"" = 'IBM'", IO.File.ReadAllText(file))

        Click(Main.btn_BTAdvClearCriteria)
        ' With the search box cleared, opening the saved file runs its query again, giving only
        ' IBM.
        started = Begin(Sub() Main.btn_OpenAdvanceSearch.PerformClick())
        ChooseFile(NextDialog(), file)
        Finish(started)
        Assert.Equal({"IBM"}, GridColumn(Main.DGV_Main, "Symbol"))
    End Sub

    <Fact>
    Public Sub SelectingARowShowsItInTheSingleView()
        ShowBasicTable()
        ' Column 3 of the main grid holds Symbol and column 2 Company Name; the single view lists
        ' the current row as name and value pairs, read into a dictionary.
        OnUi(Sub() Main.DGV_Main.CurrentCell = Main.DGV_Main.Rows(1).Cells(3))
        Dim singleView = OnUi(Function() Main.DGV_SingleView.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToDictionary(Function(r) r.Cells(0).Value.ToString(), Function(r) r.Cells(1).Value.ToString()))
        Assert.Equal(OnUi(Function() Main.DGV_Main.Rows(1).Cells(3).Value.ToString()), singleView("Symbol"))
        Assert.Equal(OnUi(Function() Main.DGV_Main.Rows(1).Cells(2).Value.ToString()), singleView("Company Name"))
    End Sub

    <Fact>
    Public Sub PopUpFindShowsTheMatchingRows()
        ShowBasicTable()
        ' The search text is lower case and partial, yet finds MSFT.
        FindWith(Main.bt_PopUpMenu_Find, "msf")
        Assert.Equal({"MSFT"}, GridColumn(Main.DGV_Main, "Symbol"))

        ' A lower-case part of a mixed-case company name.
        FindWith(Main.bt_PopUpMenu_Find, "micro")
        Assert.Equal({"MSFT"}, GridColumn(Main.DGV_Main, "Symbol"))
    End Sub

    <Fact>
    Public Sub PopUpSelectAllAndDeleteSelectionRemoveTheRowsAndRefreshShowsTheTable()
        ShowBasicTable()
        OnUi(Sub()
                 Main.DGV_Main.ClearSelection()
                 Main.DGV_Main.Rows(0).Selected = True
                 Main.DGV_Main.Focus()
             End Sub)
        ' The symbols other than row 0's are taken before the delete, to compare with what the
        ' grid keeps.
        Dim kept = GridColumn(Main.DGV_Main, "Symbol").Skip(1).OrderBy(Function(s) s).ToArray()
        Assert.Contains("Permanently delete the selection?", Answering(Sub() Main.bt_PopUpMenu_Delete.PerformClick(), "Yes")(0))
        Assert.Equal(kept, GridColumn(Main.DGV_Main, "Symbol").OrderBy(Function(s) s))

        OnUi(Sub() Main.bt_PopUpMenu_SelectAll.PerformClick())
        ' Two rows remain after the first delete, and Select All selects both.
        Assert.Equal(2, OnUi(Function() Main.DGV_Main.SelectedRows.Count))
        OnUi(Sub() Main.DGV_Main.Focus())
        Answering(Sub() Main.bt_PopUpMenu_Delete.PerformClick(), "Yes")
        Assert.Empty(GridColumn(Main.DGV_Main, "Symbol"))
        ' The delete reaches the table itself, not just the grid.
        Assert.Equal(0, Scalar("SELECT COUNT(*) FROM ""BASICTABLE"""))

        SeedBasicTable("IBM", "International Business Machines")
        ' Refresh reloads the grid from the reseeded table.
        OnUi(Sub() Main.bt_PopUpMenu_RefreshTable.PerformClick())
        Assert.Equal({"IBM"}, GridColumn(Main.DGV_Main, "Symbol"))
    End Sub

    <Fact>
    Public Sub PopUpExportAndSingleViewExportWriteCsvFiles()
        ShowBasicTable()
        Dim since = Now.AddSeconds(-1)
        ' The export asks first and then reports; Answering replies Yes and OK in turn and returns
        ' both messages, the second being the report.
        Dim messages = Answering(Sub() Main.bt_PopUpMenu_Export.PerformClick(), "Yes", "OK")
        Assert.Contains("exported to CSV file successfully", messages(1))
        Dim lines = File.ReadAllLines(NewestFile("Data/Output", since))
        Assert.StartsWith("ID,Date/Time,Company Name,Symbol,", lines(0))
        ' The header plus the three seeded rows make four non-empty lines.
        Assert.Equal(4, lines.Count(Function(l) l <> ""))

        OnUi(Sub() Main.DGV_Main.CurrentCell = Main.DGV_Main.Rows(0).Cells(3))
        since = Now.AddSeconds(-1)
        Answering(Sub() Main.SingleView_PopUpMenu_ExportTable.PerformClick(), "Yes", "OK")
        Assert.StartsWith("Header,Value,", File.ReadAllLines(NewestFile("Data/Output", since))(0))
    End Sub

End Class
