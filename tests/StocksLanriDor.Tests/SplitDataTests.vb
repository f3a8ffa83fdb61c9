''' <summary>
''' Tests the Split Data tab's grid and its pop-up menu against SPLITTABLE. ShowSplitTable resets
''' the table to three known rows and refreshes the grid, and both tests start from it. The pop-up
''' test then runs find, refresh, export, delete and select-all in sequence. Each step depends on
''' the grid state the one before it left.
''' </summary>
Public Class SplitDataTests

    Private Shared Sub ShowSplitTable()
        Exec("DELETE FROM ""SPLITTABLE""")
        For Each symbol In {"AAA", "BBB", "CCC"}
            ' Symbol and company name go in as @p0 and @p1, and Ratio is fixed, so the rows differ
            ' only by symbol and name.
            Exec("INSERT INTO ""SPLITTABLE"" (""Symbol"", ""Company Name"", ""Ratio"") VALUES (@p0, @p1, '2-1')", symbol, symbol & " CORP")
        Next
        Click(Main.btn_RefreshSplitTable)
    End Sub

    <Fact>
    Public Sub RefreshTableShowsTheSplitTable()
        ShowSplitTable()
        Assert.Equal({"AAA", "BBB", "CCC"}, ManageMainDataTests.GridColumn(Main.dgSplit, "Symbol").OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub PopUpFindSelectAllDeleteExportAndRefresh()
        ShowSplitTable()
        FindWith(Main.SplitTable_PopUpMenu_Find, "bbb")
        Assert.Equal({"BBB"}, ManageMainDataTests.GridColumn(Main.dgSplit, "Symbol"))

        OnUi(Sub() Main.SplitTable_PopUpMenu_RefreshTable.PerformClick())
        Assert.Equal(3, ManageMainDataTests.GridColumn(Main.dgSplit, "Symbol").Length)

        Dim since = Now.AddSeconds(-1)
        Answering(Sub() Main.SplitTable_PopUpMenu_Export.PerformClick(), "Yes", "OK")
        ' The export of three rows is expected to hold four non-blank lines, one more than the row
        ' count.
        Assert.Equal(4, File.ReadAllLines(NewestFile("Data/Output", since)).Count(Function(l) l <> ""))

        OnUi(Sub()
                 Main.dgSplit.ClearSelection()
                 Main.dgSplit.Rows(0).Selected = True
             End Sub)
        RightClick(Main.dgSplit)
        ' The first row's symbol is read before the delete, so the assertion afterwards can check
        ' that this exact row is gone.
        Dim deleted = ManageMainDataTests.GridColumn(Main.dgSplit, "Symbol")(0)
        Answering(Sub() Main.SplitTable_PopUpMenu_Delete.PerformClick(), "Yes")
        OnUi(Sub() Main.SplitTable_PopUpMenu.Close())
        Assert.DoesNotContain(deleted, ManageMainDataTests.GridColumn(Main.dgSplit, "Symbol"))
        Assert.Equal(2, Scalar("SELECT COUNT(*) FROM ""SPLITTABLE"""))

        OnUi(Sub() Main.SplitTable_PopUpMenu_SelectAll.PerformClick())
        ' Two rows remain after the delete, so select-all must select exactly two.
        Assert.Equal(2, OnUi(Function() Main.dgSplit.SelectedRows.Count))
    End Sub

End Class
