Imports System.IO
Imports System.Threading


Partial Public Class FRM_MAIN
    Inherits System.Windows.Forms.Form


#Region " >>Declarations - Public Structures "
    'NOTE: These variables are related to the BasicSearch routine...
    Public Structure QuickDataTableQuery
        ''' <summary>
        ''' Dim inside a Structure declares a Public field, so all four members can be read and
        ''' written from outside the structure.
        ''' </summary>
        Dim qtq_attribute As String
        Dim qtq_operator As String
        Dim qtq_value As String
        Dim qtq_logic As String
    End Structure

    'NOTE: These variables are related to the AdvanceSearch routine...
    Public Structure MainDataTableQuery
        ''' <summary>
        ''' Dim inside a Structure declares a Public field, so this structure has the same public
        ''' shape as QuickDataTableQuery.
        ''' </summary>
        Dim mtq_attribute As String
        Dim mtq_operator As String
        Dim mtq_value As String
        Dim mtq_logic As String
    End Structure
#End Region

    ''' <summary>
    ''' Resets the three criteria rows of the basic query, meaning attribute, operator and value,
    ''' and the two logic boxes. Assigning Nothing to Text leaves each box empty.
    ''' </summary>
    Private Sub btn_ClearBasicDataCriteriaFields_Click(sender As System.Object, e As System.EventArgs) Handles btn_ClearBasicDataCriteriaFields.Click

        Me.qt_attribute1.Text = Nothing
        Me.qt_attribute2.Text = Nothing
        Me.qt_attribute3.Text = Nothing

        Me.qt_operator1.Text = Nothing
        Me.qt_operator2.Text = Nothing
        Me.qt_operator3.Text = Nothing

        Me.qt_value1.Text = Nothing
        Me.qt_value2.Text = Nothing
        Me.qt_value3.Text = Nothing

        Me.qt_logic1.Text = Nothing
        Me.qt_logic2.Text = Nothing

    End Sub

    Private Sub btn_BTAdvClearCriteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BTAdvClearCriteria.Click
        ' Only the search box is emptied. The last-query label and the grid keep their contents.
        rtxt_Search.Text = ""
    End Sub

    ''' <summary>
    ''' Runs the text typed in rtxt_Search as a query after two checks. The text must begin with
    ''' select, Select or SELECT, and it must contain the text of sBASICTABLE or sADVANCETABLE. For
    ''' example, "Select * from X" passes the first check but is refused by the second unless X
    ''' contains one of those names.
    ''' </summary>
    Private Sub btn_AdvanceSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AdvanceSearch.Click

        Dim sSQLSearch As String = rtxt_Search.Text
        Dim dtAdvSearch As New DataTable
        Dim bQuerySearchStatus As Boolean = False
        Dim frmSearchStatus As New FRM_LOADINGSTATUS

        ' Each failed check shows a message and exits before the connection string is touched or
        ' the status form is shown.
        Try
            'FIRST - Check that there is no search criteria...
            If sSQLSearch = "" Then
                MsgBox("Enter search criteria!", MsgBoxStyle.OkOnly, "Enter search criteria")
                Exit Sub
            Else
                'SECOND - Check that the search criteria is restricted to the BASICTABLE and ADVANCETABLE only...
                If sSQLSearch.StartsWith("select") Or sSQLSearch.StartsWith("Select") Or sSQLSearch.StartsWith("SELECT") Then
                    ' Contains is also case-sensitive, so the table name must appear with the same
                    ' case as the constant.
                    If Not (sSQLSearch.Contains(sBASICTABLE) Or sSQLSearch.Contains(sADVANCETABLE)) Then
                        MsgBox("The search is restricted to the BASICTABLE and ADVANCETABLE only!", MsgBoxStyle.OkOnly, "Enter search criteria")
                        Exit Sub
                    End If
                Else
                    MsgBox("The search is restricted to the SQL SELECT command only!", MsgBoxStyle.OkOnly, "Enter search criteria")
                    Exit Sub
                End If
            End If

            'Load current SQL server parameters...
            conn.ConnectionString = SQLConnectionString
            ' The shared conn gets its connection string on the line above, before the query
            ' object is created and run.
            Dim queryAdvSearch As New ClassDatabaseTableQuery(sSQLSearch)

            ' The status form is shown and refreshed so it paints before QueryTable blocks the UI
            ' thread.
            frmSearchStatus.Show()
            frmSearchStatus.Refresh()
            Cursor = Cursors.WaitCursor
            ' QueryTable runs first and QuerySuccess is read after it, so the status describes
            ' this run.
            dtAdvSearch = queryAdvSearch.QueryTable()
            bQuerySearchStatus = queryAdvSearch.QuerySuccess()
            frmSearchStatus.Close()
            Cursor = Cursors.Default

            ' On failure the grid is unbound rather than left showing the previous result. The
            ' label records the local time in the current culture's format.
            If bQuerySearchStatus = False Then
                DGV_Main.DataSource = Nothing
                lbl_BTAdvQuery.Text = "Last SQL command failed at " & Now.ToString
            ElseIf bQuerySearchStatus = True Then
                DGV_Main.DataSource = dtAdvSearch
                lbl_BTAdvQuery.Text = "Last SQL command completed successfully at " & Now.ToString
            Else
                DGV_Main.DataSource = Nothing
                lbl_BTAdvQuery.Text = "Last SQL command status unknown at " & Now.ToString
            End If
            DGV_Main.Focus()

        Catch ex As Exception
            ' The exception path closes the status form and restores the cursor, so the UI does
            ' not stay busy whether the exception is thrown before the form is shown or after.
            Logger(ex.Message)
            frmSearchStatus.Close()
            Cursor = Cursors.Default
            MessageBox.Show("The SQL command could not be complete!", "Command Failed", MessageBoxButtons.OK)
            lbl_BTAdvQuery.Text = "Last SQL command failed at " & Now.ToString
        End Try

    End Sub

    ''' <summary>
    ''' Fills all three attribute dropdowns of the basic query from a text file in
    ''' DBSupportFileLocation. The file is chosen by the trimmed table name in cb_TableName. Any
    ''' other name reads nothing and leaves the dropdowns as they were.
    ''' </summary>
    Private Sub cb_TableName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_TableName.SelectedIndexChanged
        ' ================================================================================================
        ' Procedure  : cb_TableName_SelectedIndexChanged
        ' Description: Loads the list of Header/Fields for the selected tablename
        ' ================================================================================================

        Dim TableName As String = Trim(cb_TableName.Text)
        ' s is checked after each ReadLine, and the loop ends once ReadLine returns Nothing at end
        ' of file.
        Dim s As String = Nothing
        ' A Visual Basic Collection is 1-based, so items run from 1 to Count. Add without a key
        ' keeps duplicate header names.
        Dim cTableHeader As New Microsoft.VisualBasic.Collection
        Dim sTableHeaderFileList As StreamReader

        Try
            'Based on the passed value of TableName update the available dropdown data with its respective table headers/fields...
            Select Case TableName
                Case "BASICTABLE"
                    'UPDATE Dropdown listbox CONTENT...
                    'READ BasicTable.txt file and LOAD it into a collection name colTableHeaders...
                    sTableHeaderFileList = New StreamReader(DBSupportFileLocation & "BasicTable.txt")
                    ' An empty first entry is added so each dropdown offers a blank choice above
                    ' the headers.
                    cTableHeader.Add("")
                    Do
                        s = sTableHeaderFileList.ReadLine
                        ' In VB, Nothing compares equal to "", so blank lines are skipped and the
                        ' final Nothing is never added. A line holding only spaces passes this
                        ' test and is added as "" after Trim.
                        If s <> "" Then
                            cTableHeader.Add(Trim(s))
                        End If
                    Loop While Not s Is Nothing
                    ' The reader is closed before the dropdowns are rebuilt.
                    sTableHeaderFileList.Close()

                    'CLEAR the list of available headers from the form...
                    Me.qt_attribute1.Items.Clear()
                    ' All three dropdowns are cleared and refilled from the same collection, so
                    ' they always offer identical lists.
                    Me.qt_attribute2.Items.Clear()
                    Me.qt_attribute3.Items.Clear()

                    'WRITE the new colTableHeader data to the form...
                    For i As Integer = 1 To cTableHeader.Count
                        Me.qt_attribute1.Items.Add(cTableHeader.Item(i))
                        Me.qt_attribute2.Items.Add(cTableHeader.Item(i))
                        Me.qt_attribute3.Items.Add(cTableHeader.Item(i))
                    Next
                ' This branch does the same steps as BASICTABLE, reading AdvanceTable.txt instead.
                Case "ADVANCETABLE"
                    'UPDATE Dropdown listbox CONTENT...
                    'READ AdvanceTable.txt file and LOAD it into a collection name colTableHeaders...
                    sTableHeaderFileList = New StreamReader(DBSupportFileLocation & "AdvanceTable.txt")
                    ' As above, the blank entry keeps the first dropdown item empty.
                    cTableHeader.Add("")
                    Do
                        s = sTableHeaderFileList.ReadLine
                        If s <> "" Then
                            cTableHeader.Add(Trim(s))
                        End If
                    Loop While Not s Is Nothing
                    sTableHeaderFileList.Close()

                    'CLEAR the list of available headers from the form...
                    Me.qt_attribute1.Items.Clear()
                    Me.qt_attribute2.Items.Clear()
                    Me.qt_attribute3.Items.Clear()

                    'WRITE the new colTableHeader data to the form...
                    For i As Integer = 1 To cTableHeader.Count
                        Me.qt_attribute1.Items.Add(cTableHeader.Item(i))
                        Me.qt_attribute2.Items.Add(cTableHeader.Item(i))
                        Me.qt_attribute3.Items.Add(cTableHeader.Item(i))
                    Next
            End Select

        Catch ex As Exception
            Logger(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the single-row view for the row being entered. Header text and cell values of row
    ''' e.RowIndex are copied into two parallel collections and passed to DisplayData.
    ''' </summary>
    Private Sub DGV_Main_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Main.RowEnter
        ' ======================================================================================
        ' Procedure  : DGV_Main_RowEnter
        ' Description: This is our simple row handler that passes the data in a row to be 
        '              displayed on a single view DGV that shows only 1 row of data
        ' ======================================================================================

        Dim header As New Collection
        Dim value As New Collection
        Dim iColumnCount As Integer

        ' The empty Catch drops any exception, for example a header cell whose Value is Nothing.
        ' DisplayData is then not called and DGV_SingleView keeps its previous rows.
        Try
            ' The scan walks row indexes until it meets e.RowIndex. It uses that index rather than
            ' the selected row, because the entered row is not selected yet when this event fires.
            iColumnCount = DGV_Main.Columns.Count

            'Copy the values in HEADER and VALUE collections - displaying only one row at a time...
            'The row entered is not selected yet when this event is raised.
            For r = 0 To (DGV_Main.RowCount - 1)
                If Not (r < 0) Then
                    If r = e.RowIndex Then
                        For c = 0 To (iColumnCount - 1)
                            header.Add(DGV_Main.Columns(c).HeaderCell.Value.ToString)
                            ' Convert.ToString turns Nothing and DBNull into "", so empty cells
                            ' appear as blank values rather than throwing.
                            value.Add(Convert.ToString(DGV_Main.Rows(r).Cells(c).Value))
                        Next c
                        ' Once the entered row has been copied the scan stops, so each column is
                        ' added exactly once.
                        Exit For
                    End If
                End If
            Next r

            DisplayData(header, value)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Turns the two parallel collections into a two-column table, one row per column of the source
    ''' grid, and binds it to DGV_SingleView. A source row with 3 columns gives 3 Header/Value rows.
    ''' </summary>
    Sub DisplayData(ByVal header As Collection, ByVal value As Collection)
        ' ======================================================================================
        ' Procedure  : DisplayData(header,value)
        ' Description: Accepts input data from DGV_Main as 'header' and 'value' on Row Enter events (Selection)
        ' ======================================================================================

        Dim dt As DataTable = New DataTable
        Dim x As Integer

        Try
            dt.Columns.Add("Header")
            dt.Columns.Add("Value")

            ' The loop runs from 1 because Collection is 1-based. value must hold at least
            ' header.Count items, otherwise the lookup throws and the empty Catch leaves the view
            ' unchanged.
            For x = 1 To header.Count
                ' A new two-element array is made for each row. Rows.Add takes it as the values
                ' for the Header and Value columns in order.
                Dim dataarray(1) As String

                dataarray(0) = header(x)
                dataarray(1) = value(x)

                dt.Rows.Add(dataarray)
            Next

            ' Setting DataSource replaces the previous single-row table.
            DGV_SingleView.DataSource = dt
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Puts the text returned by OpenSQLCommand into the search box. It then clicks the search
    ''' button, so the loaded text goes through the same SELECT and table-name checks as typed text.
    ''' </summary>
    Private Sub btn_OpenAdvanceSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OpenAdvanceSearch.Click

        Dim sData As String

        sData = OpenSQLCommand()

        Me.rtxt_Search.Text = sData
        Me.btn_AdvanceSearch.PerformClick()


    End Sub

    ''' <summary>
    ''' Loads a saved command into rtxt_SQLCommandLine and runs it at once through
    ''' btn_RunAdvanceSQLCommand's click handler.
    ''' </summary>
    Private Sub btn_OpenAdvanceSQLCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OpenAdvanceSQLCommand.Click

        Dim sData As String

        sData = OpenSQLCommand()

        Me.rtxt_SQLCommandLine.Text = sData
        Me.btn_RunAdvanceSQLCommand.PerformClick()

    End Sub

    Private Sub btn_SaveAdvanceSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveAdvanceSearch.Click

        ' The text is trimmed before the test, so whitespace alone counts as empty, and the saved
        ' command has no leading or trailing spaces.
        Dim SearchString As String = Trim(Me.rtxt_Search.Text)

        If SearchString = "" Then
            MsgBox("Please enter search criteria to save!", MsgBoxStyle.OkOnly, "Save Search")
        Else
            SaveSQLCommand(SearchString)
        End If

    End Sub

    ''' <summary>
    ''' This follows the same rules as saving a search, but reads rtxt_SQLCommandLine.
    ''' </summary>
    Private Sub btn_SaveAdvanceSQLCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveAdvanceSQLCommand.Click

        Dim SearchString As String = Trim(Me.rtxt_SQLCommandLine.Text)

        If SearchString = "" Then
            MsgBox("Please enter search criteria to save!", MsgBoxStyle.OkOnly, "Save Search")
        Else
            SaveSQLCommand(SearchString)
        End If

    End Sub

    ''' <summary>
    ''' A right-click with at least two rows rebuilds the shared dgSplitTableSelectedItems. It holds
    ''' the trimmed first-cell text of each selected row in row order, and the split-table popup
    ''' menu is then shown.
    ''' </summary>
    Private Sub dgSplit_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgSplit.MouseClick

        Dim p As Point
        Dim iRow As Integer
        Dim iSplitTableStockRowCount As Integer = dgSplit.Rows.Count

        ' A selected row whose first cell Value is Nothing throws on ToString. The exception is
        ' logged and the menu is not shown.
        Try
            If (e.Button = Windows.Forms.MouseButtons.Right) Then
                If iSplitTableStockRowCount >= 2 Then
                    ' A new collection is built on every right-click, so the delete handler sees
                    ' only the latest selection.
                    dgSplitTableSelectedItems = New Collection
                    For iRow = 0 To (iSplitTableStockRowCount - 1)
                        If dgSplit.Rows(iRow).Selected = True Then
                            dgSplitTableSelectedItems.Add(Trim(dgSplit.Rows(iRow).Cells(0).Value.ToString))
                        End If
                    Next
                    ' e is in grid coordinates while Show takes form coordinates. These fixed
                    ' offsets depend on where dgSplit sits on the form.
                    p.X = e.X - 250
                    p.Y = e.Y + 100
                    SplitTable_PopUpMenu.Show(Me, p)
                End If
            End If
        Catch ex As Exception
            Logger(ex.Message)
        End Try

    End Sub


#Region " >>Declarations - SPLITTABLE >> PopUpMenu_Find "

    ''' <summary>
    ''' Copies the trimmed combo text into the shared TableName before searching.
    ''' at_PopUpMenu_Find_Click later reuses whatever value is left there.
    ''' </summary>
    Private Sub bt_PopUpMenu_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_PopUpMenu_Find.Click

        Dim dtBasicTable As New DataTable
        TableName = Trim(cb_TableName.Text)

        Try
            dtBasicTable = FindStocks("bt_PopUpMenu_Find_Click", TableName)
            DGV_Main.DataSource = dtBasicTable
            DGV_Main.Focus()
        Catch ex As Exception
            Logger(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' This handler uses TableName as last set by a grid click, a refresh or the basic Find. The
    ''' combo box is not read here.
    ''' </summary>
    Private Sub at_PopUpMenu_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles at_PopUpMenu_Find.Click

        Dim dtAdvanceTable As New DataTable

        Try
            dtAdvanceTable = FindStocks("at_PopUpMenu_Find_Click", TableName)
            DGV_Advance.DataSource = dtAdvanceTable
            DGV_Advance.Focus()
        Catch ex As Exception
            Logger(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The table name is passed as the literal "SPLITTABLE", and the result is bound to dgSplit.
    ''' </summary>
    Private Sub SplitTable_PopUpMenu_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplitTable_PopUpMenu_Find.Click

        Dim dtSplitTable As New DataTable

        Try
            dtSplitTable = FindStocks("bt_PopUpMenu_Find_Click", "SPLITTABLE")
            dgSplit.DataSource = dtSplitTable
            dgSplit.Focus()

        Catch ex As Exception
            Logger(ex.Message)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' The export covers DGV_Main as currently bound, which may hold a table, a search result or a
    ''' Find result.
    ''' </summary>
    Private Sub bt_PopUpMenu_ExportTable_Click(sender As System.Object, e As System.EventArgs) Handles bt_PopUpMenu_Export.Click
        ' ================================================================================================
        ' Procedure  : bt_PopUpMenu_ExportTable_Click
        ' Description: Exports the BasicTable view to a delimited file
        ' ================================================================================================

        ExportToCSVFile(DGV_Main)
    End Sub

#Region " >>Declarations - MAIN MENU - DBMENU "

    ''' <summary>
    ''' Application.Exit closes all forms of the application, not only this one.
    ''' </summary>
    Private Sub MainMenu_File_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenu_File_Exit.Click
        Application.Exit()
    End Sub

    Private Sub MainMenu_Configure_ServerTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenu_Configure_ServerTasks.Click
        ' Each menu item opens the default instance of a form as a modal dialog, and the item
        ' returns only after that dialog closes.
        My.Forms.FRM_DBTASKSDIALOG.ShowDialog()
    End Sub

    Private Sub MainMenu_Configure_ServerMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenu_Configure_ServerMode.Click
        My.Forms.FRM_SERVERMODE.ShowDialog()
    End Sub

    Private Sub MainMenu_Help_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenu_Help_About.Click
        My.Forms.FRM_ABOUTDIALOG.ShowDialog()
    End Sub

#End Region

    ''' <summary>
    ''' Exports the rows currently bound to dgSplit.
    ''' </summary>
    Private Sub SplitTable_PopUpMenu_Export_Click(sender As System.Object, e As System.EventArgs) Handles SplitTable_PopUpMenu_Export.Click

        ExportToCSVFile(dgSplit)

    End Sub

    ''' <summary>
    ''' Only clears the command box. Nothing that was already run is affected.
    ''' </summary>
    Private Sub btn_ClearAdvanceSQLCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearAdvanceSQLCommand.Click
        rtxt_SQLCommandLine.Clear()
    End Sub

    ''' <summary>
    ''' Both show buttons bind to DGV_Advance. LoadDataTable returns Nothing on failure, which
    ''' leaves the grid unbound.
    ''' </summary>
    Private Sub btn_ShowAdvanceTableData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ShowAdvanceTableData.Click
        Dim dtADV As New DataTable

        dtADV = LoadDataTable(sADVANCETABLE)
        DGV_Advance.DataSource = dtADV
    End Sub

    Private Sub btn_ShowBasicTableData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ShowBasicTableData.Click
        ' This fills the same grid as the advanced-table button above, replacing whatever it held.
        Dim dtBasic As New DataTable

        dtBasic = LoadDataTable(sBASICTABLE)
        DGV_Advance.DataSource = dtBasic
    End Sub

#Region " >>Declarations - Window Taskbar Buttons >>  "

    ''' <summary>
    ''' Has the same effect as the File &gt; Exit menu item.
    ''' </summary>
    Private Sub btn_ExitApplication_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ExitApplication.Click
        Application.Exit()
    End Sub

    Private Sub btn_MinimizeApplication_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MinimizeApplication.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region

#Region " >>Declarations - Timers >> Time_Tick() "

    ''' <summary>
    ''' The clock text uses Now.ToString, so its format follows the current culture.
    ''' </summary>
    Private Sub timer_Time_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_Time.Tick
        'Display the software clock on the form...
        lbl_Clock.Text = Now.ToString
    End Sub

#End Region


#Region " >>Declarations - SPLITTable > PopUpMenu_SelectAll() - PopUpMenu_Delete() "

    ''' <summary>
    ''' SelectAll selects rows only as far as the grid's selection mode allows.
    ''' </summary>
    Private Sub SplitTable_PopUpMenu_SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplitTable_PopUpMenu_SelectAll.Click
        dgSplit.SelectAll()
    End Sub

    Private Sub bt_PopUpMenu_SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_PopUpMenu_SelectAll.Click
        DGV_Main.SelectAll()
    End Sub

    Private Sub at_PopUpMenu_SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles at_PopUpMenu_SelectAll.Click
        DGV_Advance.SelectAll()
    End Sub

    ''' <summary>
    ''' Relies on a prior right-click on dgSplit to have built dgSplitTableSelectedItems. Nothing is
    ''' deleted unless that collection holds at least one item and the user confirms.
    ''' </summary>
    Private Sub SplitTable_PopUpMenu_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplitTable_PopUpMenu_Delete.Click

        Dim frmLoadingStatusDialog As New FRM_LOADINGSTATUS
        Dim dt As New DataTable
        Dim s As String

        If dgSplitTableSelectedItems.Count >= 1 Then
            ' The DialogResult is stored in a String and compared with vbYes, so only the Yes
            ' button continues.
            s = MessageBox.Show("Permanently delete the selection?", "Confirm Deletion", MessageBoxButtons.YesNo)
            If s = vbYes Then
                ' The status form is shown and refreshed so it paints before the delete and reload
                ' block the UI thread.
                frmLoadingStatusDialog.Show()
                frmLoadingStatusDialog.Refresh()
                Cursor = Cursors.WaitCursor

                ' The handler name, the table and the selection collected on the right-click are
                ' all passed to ClassDeleteTableSelection.
                Dim delete_selected_items As New ClassDeleteTableSelection("SplitTable_PopUpMenu_Delete_Click", sSPLITTABLE, dgSplitTableSelectedItems)

                ' After the delete, the split table is reloaded from the database so the grid no
                ' longer lists the removed rows.
                dt = LoadSplitDataTable()

                frmLoadingStatusDialog.Close()
                Cursor = Cursors.Default

                dgSplit.DataSource = dt
                dgSplit.Focus()
            End If
        Else
            MessageBox.Show("Please make a selection to delete!", "Invalid Delete Selection", MessageBoxButtons.OK)
        End If

    End Sub

    ''' <summary>
    ''' Deletes the rows selected in DGV_Advance from the table named by the shared TableName. That
    ''' value comes from the last right-click layout test on a grid.
    ''' </summary>
    Private Sub at_PopUpMenu_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles at_PopUpMenu_Delete.Click
        Dim dt As New DataTable
        Dim cSelectedStockList As New Collection
        Dim iTotalRowCount As Integer
        Dim rcnt As Integer
        Dim s As String
        Dim SelectedStockData As String

        Try
            ' The selection is read only while DGV_Advance has focus. Otherwise the handler does
            ' nothing.
            If DGV_Advance.Focused = True Then
                ' The shared count and cSelectedStocks are reset. The symbols to delete are
                ' collected in the local cSelectedStockList.
                iSelectedStocksCount = 0
                cSelectedStocks = New Collection

                'Determine the total number of rows on the stock table...
                iTotalRowCount = DGV_Advance.RowCount

                'Determine which stocks were selected and place them in a collection...
                For rcnt = 0 To (iTotalRowCount - 1)
                    If DGV_Advance.Rows(rcnt).Selected Then
                        ' Convert.ToString makes a Nothing or DBNull cell "", and such rows are
                        ' skipped. Three selected rows with one blank first cell give a count of
                        ' 2.
                        SelectedStockData = Convert.ToString(DGV_Advance.Rows(rcnt).Cells(0).Value)
                        If SelectedStockData <> "" Then
                            cSelectedStockList.Add(Trim(SelectedStockData))
                            iSelectedStocksCount = iSelectedStocksCount + 1
                        End If
                    End If
                Next rcnt

                'Verify the number will be transfered...
                If iSelectedStocksCount >= 1 Then
                    s = MessageBox.Show("Permanently delete the selection?", "Confirm Deletion", MessageBoxButtons.YesNo)
                    If s = vbYes Then

                        ' The trimmed first-column values are passed with the current TableName
                        ' and the handler name.
                        Dim delete_selected_items As New ClassDeleteTableSelection("at_PopUpMenu_DeleteSelection_Click", TableName, cSelectedStockList)

                        'Refresh the table...
                        dt = LoadDataTable(TableName)
                        DGV_Advance.DataSource = dt
                        DGV_Advance.Focus()

                    End If
                Else
                    MessageBox.Show("Please make a selection to delete!", "Invalid Delete Selection", MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            Logger("at_PopUpMenu_DeleteSelection_Click()_Exception Error=" & ex.Message)
        End Try

    End Sub

    Private Sub at_PopUpMenu_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles at_PopUpMenu_Export.Click
        ExportToCSVFile(DGV_Advance)
    End Sub


#End Region

    ''' <summary>
    ''' The button caption serves as its state. "Update" starts the auto-update, while "Cancel
    ''' Update" aborts the worker thread and resets the caption.
    ''' </summary>
    Private Sub btn_UpdateBasicDBTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UpdateBasicDBTable.Click
        Try
            If btn_UpdateBasicDBTable.Text = "Update" Then
                AutoUpdateBasicStockTable()
            ElseIf btn_UpdateBasicDBTable.Text = "Cancel Update" Then
                ' Thread.Abort raises a ThreadAbortException inside the worker thread. The caption
                ' is reset here because the worker's final progress call will not run.
                tBTAutoUpdateSymbolsData.Abort()
                btn_UpdateBasicDBTable.Text = "Update"
            End If
        Catch ex As Exception
            Logger(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This follows the same caption-driven start and cancel as the basic update, using the AT
    ''' thread.
    ''' </summary>
    Private Sub btn_UpdateAdvanceDBTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UpdateAdvanceDBTable.Click
        Try
            If btn_UpdateAdvanceDBTable.Text = "Update" Then
                AutoUpdateAdvanceStockTable()
            ElseIf btn_UpdateAdvanceDBTable.Text = "Cancel Update" Then
                tATAutoUpdateSymbolsData.Abort()
                btn_UpdateAdvanceDBTable.Text = "Update"
            End If
        Catch ex As Exception
            Logger(ex.Message)
        End Try
    End Sub

#Region " >>Declarations - Refresh Table "
    ''' <summary>
    ''' Writes the shared TableName back into the combo box and reloads that table into DGV_Main. A
    ''' failed load returns Nothing and leaves the grid unbound.
    ''' </summary>
    Private Sub bt_PopUpMenu_RefreshTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_PopUpMenu_RefreshTable.Click

        Dim dt As New DataTable
        cb_TableName.Text = TableName

        Try
            dt = LoadDataTable(TableName)
            DGV_Main.DataSource = dt
            cb_TableName.Focus()
            DGV_Main.Focus()
        Catch ex As Exception
            Logger(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the table named by TableName into DGV_Advance and also writes that name into the
    ''' combo box.
    ''' </summary>
    Private Sub at_PopUpMenu_RefreshTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles at_PopUpMenu_RefreshTable.Click

        Dim dt As New DataTable

        cb_TableName.Text = TableName

        Try
            dt = LoadDataTable(TableName)
            DGV_Advance.DataSource = dt
            DGV_Advance.Focus()
        Catch ex As Exception
            Logger(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Loads sSPLITTABLE through LoadDataTable, which shows the status form, unlike
    ''' LoadSplitDataTable.
    ''' </summary>
    Private Sub SplitTable_PopUpMenu_RefreshTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplitTable_PopUpMenu_RefreshTable.Click

        Dim dt As New DataTable

        Try
            dt = LoadDataTable(sSPLITTABLE)
            dgSplit.DataSource = dt
            dgSplit.Focus()
        Catch ex As Exception
            Logger(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Exports the single-row Header/Value view built by DisplayData.
    ''' </summary>
    Private Sub SingleView_PopUpMenu_ExportTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleView_PopUpMenu_ExportTable.Click
        ExportToCSVFile(DGV_SingleView)
    End Sub

#End Region

End Class
