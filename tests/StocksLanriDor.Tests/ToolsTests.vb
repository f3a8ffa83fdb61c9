''' <summary>
''' Tests the Tools tab against the database. It covers deleting table data after a confirmation,
''' showing tables in the shared DGV_Advance grid, and running, saving and reopening SQL from the
''' command box. It also covers the grid's pop-up menu and a backup followed by a restore. Tests
''' seed rows with SeedBasicTable or Exec and check results both in the grid and with Scalar
''' queries. Dialogs from a click are answered through Answering, or stepped one at a time with
''' Begin, NextDialog, Answer and Finish when a file must be chosen between them.
''' </summary>
Public Class ToolsTests

    <Fact>
    Public Sub DeleteTableDataAsksFirstAndEmptiesTheTable()
        SeedBasicTable("IBM", "International Business Machines")
        Exec("INSERT INTO ""ADVANCETABLE"" (""Symbol"") VALUES ('IBM')")
        Exec("INSERT INTO ""SPLITTABLE"" (""Symbol"") VALUES ('IBM')")
        ShowTabOf(Main.btn_DeleteBasicTableData)

        ' Answering No first must leave the one seeded row in place; only after that does the loop
        ' answer Yes and then OK for each of the three tables.
        Answering(Sub() Main.btn_DeleteBasicTableData.PerformClick(), "No")
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM ""BASICTABLE"""))
        For Each job In {New With {.Button = CType(Main.btn_DeleteBasicTableData, Button), .Table = "BASICTABLE"},
                         New With {.Button = CType(Main.btn_DeleteAdvanceTableData, Button), .Table = "ADVANCETABLE"},
                         New With {.Button = CType(Main.btn_DeleteSplitData, Button), .Table = "SPLITTABLE"}}
            Dim messages = Answering(Sub() job.Button.PerformClick(), "Yes", "OK")
            ' Index 1 is the message after the Yes confirmation, the one that reports the result.
            Assert.Contains("The command completed successfully.", messages(1))
            Assert.Equal(0, Scalar("SELECT COUNT(*) FROM """ & job.Table & """"))
        Next
    End Sub

    <Fact>
    Public Sub ShowTableDataAndShowAllTablesFillTheToolsGrid()
        SeedBasicTable("IBM", "International Business Machines")
        Click(Main.btn_ShowBasicTableData)
        Assert.Equal({"IBM"}, ManageMainDataTests.GridColumn(Main.DGV_Advance, "Symbol"))
        Exec("DELETE FROM ""ADVANCETABLE""")
        Exec("INSERT INTO ""ADVANCETABLE"" (""Symbol"") VALUES ('MSFT')")
        Click(Main.btn_ShowAdvanceTableData)
        Assert.Equal({"MSFT"}, ManageMainDataTests.GridColumn(Main.DGV_Advance, "Symbol"))
        Click(Main.btn_AdvancedTools_ShowDBTables)
        ' RDB$RELATION_NAME is Firebird's fixed-length system column and comes back padded with
        ' spaces, hence the Trim before comparing the six table names in order.
        Dim tables = ManageMainDataTests.GridColumn(Main.DGV_Advance, "RDB$RELATION_NAME").Select(Function(t) t.Trim())
        Assert.Equal({"ADVANCETABLE", "BASICTABLE", "DBBACKUPSCHEDULE", "DBUPDATESCHEDULE", "SERVERMODETABLE", "SPLITTABLE"}, tables)
    End Sub

    <Fact>
    Public Sub SqlCommandBoxRunsSavesOpensAndClears()
        SeedBasicTable("IBM", "International Business Machines", "MSFT", "Microsoft Corporation")
        OnUi(Sub() Main.rtxt_SQLCommandLine.Text = "SELECT ""Symbol"" FROM ""BASICTABLE"" WHERE ""Symbol"" = 'IBM'")
        Click(Main.btn_RunAdvanceSQLCommand)
        Assert.Equal({"IBM"}, ManageMainDataTests.GridColumn(Main.DGV_Advance, "Symbol"))
        Assert.StartsWith("Last SQL command completed successfully", OnUi(Function() Main.lbl_AdvancedToolMessage.Text))

        OnUi(Sub() Main.rtxt_SQLCommandLine.Text = "UPDATE ""BASICTABLE"" SET ""Last Trade"" = 99")
        Click(Main.btn_RunAdvanceSQLCommand)
        ' The UPDATE has no WHERE, so both seeded rows get a Last Trade of 99.
        Assert.Equal(2, Scalar("SELECT COUNT(*) FROM ""BASICTABLE"" WHERE ""Last Trade"" = 99"))

        Dim file = Path.Combine(Environment.CurrentDirectory, "Data", "DB", "DBSearch", "msft.sql")
        ' The file is deleted first so that the Exists check proves the save wrote it.
        IO.File.Delete(file)
        OnUi(Sub() Main.rtxt_SQLCommandLine.Text = "SELECT ""Symbol"" FROM ""BASICTABLE"" WHERE ""Symbol"" = 'MSFT'")
        Dim started = Begin(Sub() Main.btn_SaveAdvanceSQLCommand.PerformClick())
        ChooseFile(NextDialog(), file)
        Finish(started)
        Assert.True(IO.File.Exists(file))

        Click(Main.btn_ClearAdvanceSQLCommand)
        Assert.Equal("", OnUi(Function() Main.rtxt_SQLCommandLine.Text))
        ' With the box cleared, Run shows a message instead of running anything.
        Assert.Contains("SQL command not valid or empty!", Answering(Sub() Main.btn_RunAdvanceSQLCommand.PerformClick(), "OK")(0))

        started = Begin(Sub() Main.btn_OpenAdvanceSQLCommand.PerformClick())
        ChooseFile(NextDialog(), file)
        Finish(started)
        ' The grid last showed IBM, so finding MSFT here shows that opening the file also ran the
        ' saved query.
        Assert.Equal({"MSFT"}, ManageMainDataTests.GridColumn(Main.DGV_Advance, "Symbol"))
    End Sub

    <Fact>
    Public Sub ToolsGridPopUpFindSelectAllDeleteExportAndRefresh()
        SeedBasicTable("IBM", "International Business Machines", "MSFT", "Microsoft Corporation", "AAPL", "Apple Inc.")
        Click(Main.btn_ShowBasicTableData)
        RightClick(Main.DGV_Advance)
        OnUi(Sub() Main.at_PopUpMenu.Close())

        FindWith(Main.at_PopUpMenu_Find, "aap")
        Assert.Equal({"AAPL"}, ManageMainDataTests.GridColumn(Main.DGV_Advance, "Symbol"))

        OnUi(Sub() Main.at_PopUpMenu_RefreshTable.PerformClick())
        Assert.Equal(3, ManageMainDataTests.GridColumn(Main.DGV_Advance, "Symbol").Length)

        Dim since = Now.AddSeconds(-1)
        Answering(Sub() Main.at_PopUpMenu_Export.PerformClick(), "Yes", "OK")
        ' As on the split tab, exporting three rows is expected to give four non-blank lines.
        Assert.Equal(4, File.ReadAllLines(NewestFile("Data/Output", since)).Count(Function(l) l <> ""))

        OnUi(Sub()
                 Main.DGV_Advance.ClearSelection()
                 Main.DGV_Advance.Rows(0).Selected = True
                 Main.DGV_Advance.Focus()
             End Sub)
        ' Delete acts on the selected first row, and one of the three rows must go from both the
        ' table and the grid.
        Answering(Sub() Main.at_PopUpMenu_Delete.PerformClick(), "Yes")
        Assert.Equal(2, Scalar("SELECT COUNT(*) FROM ""BASICTABLE"""))
        Assert.Equal(2, ManageMainDataTests.GridColumn(Main.DGV_Advance, "Symbol").Length)

        OnUi(Sub() Main.at_PopUpMenu_SelectAll.PerformClick())
        Assert.Equal(2, OnUi(Function() Main.DGV_Advance.SelectedRows.Count))
    End Sub

    ''' <summary>
    ''' Backs up through Tools > Backup Database, empties BASICTABLE, picks the new file of
    ''' Data/db/dbbackup in Tools > Restore Database's dialog and finds the row restored.
    ''' </summary>
    Friend Shared Sub BackupAndRestore()
        SeedBasicTable("IBM", "International Business Machines")
        ShowTabOf(Main.btn_BackupDatabase)
        Dim since = Now.AddSeconds(-1)
        Assert.Contains("Database backup completed!", Answering(Sub() Main.btn_BackupDatabase.PerformClick(), "OK")(0))
        ' Only files newer than one second before the click are considered, so an older backup in
        ' the folder cannot be picked up here.
        Dim backup = NewestFile(Path.Combine("Data", "db", "dbbackup"), since)
        Assert.Matches("STOCKS_DATABASE\.\d+\.FBK$", backup)

        Exec("DELETE FROM ""BASICTABLE""")
        ' Restore raises three dialogs in turn: file chooser, confirmation, then result. Each is
        ' taken with NextDialog before Finish.
        Dim started = Begin(Sub() Main.btn_RestoreDatabase.PerformClick())
        ChooseFile(NextDialog(), backup)
        Dim confirm = NextDialog()
        Assert.Contains("Restore database file", DialogText(confirm))
        Answer(confirm, "Yes")
        Dim done = NextDialog()
        Assert.Contains("Database restored successfully!", DialogText(done))
        Answer(done, "OK")
        Finish(started)
        ' Getting the one row back after the delete shows that the restore brought back the
        ' backed-up data.
        Assert.Equal(1, Scalar("SELECT COUNT(*) FROM ""BASICTABLE"""))
    End Sub

    <Fact>
    Public Sub BackupAndRestoreTheDatabase()
        BackupAndRestore()
    End Sub

End Class
