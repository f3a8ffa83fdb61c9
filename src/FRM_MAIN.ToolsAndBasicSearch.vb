Imports FirebirdSql.Data.FirebirdClient 'Uses plugin for FireBird SQL Database server
Imports System.Data.OleDb 'Uses Microsoft MDAC (Microsoft Data Access Components) 2.8 or higher - used for converting EOD data, etc.
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports mshtml

Partial Public Class FRM_MAIN
    Inherits System.Windows.Forms.Form

#Region " SQL Information "
    ''' <summary>
    ''' Removes every row of the basic table after a Yes/No prompt. The statement has no WHERE
    ''' clause, and the table name is appended from sBASICTABLE exactly as stored, so any quoting
    ''' that name needs must already be part of the field's value.
    ''' </summary>
    Private Sub btn_DeleteBasicTableData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DeleteBasicTableData.Click
        Dim SQLCmd As New FbCommand
        Dim sSQLCommand As String
        Dim sResult As String

        Try
            ' MessageBox.Show returns a DialogResult, which is stored here as text. The comparison
            ' with vbYes works because DialogResult.Yes and vbYes share the numeric value 6.
            sResult = MessageBox.Show("Delete ALL records from the Basic Table?", "Confirm Deletion", MessageBoxButtons.YesNo)
            If sResult = vbYes Then
                sSQLCommand = "DELETE FROM " & sBASICTABLE

                With SQLCmd
                    ' Each click opens its own connection and closes it inside the With block. No
                    ' connection is held between button presses.
                    .Connection = New FbConnection(SQLConnectionString)
                    .Connection.Open()
                    .CommandText = sSQLCommand
                    .ExecuteNonQuery()
                    .Connection.Close()
                End With
                MessageBox.Show("The command completed successfully.", "Deletion Completed", MessageBoxButtons.OK)
            Else
                ' Answering No leaves the database untouched and shows no further message.
                Exit Sub
            End If
        Catch ex As Exception
            Logger("btn_DeleteBasicTableData_Click()_Exception Error=" & ex.Message)
            If SQLCmd.Connection IsNot Nothing Then SQLCmd.Connection.Close()
            MessageBox.Show("The command could not be completed!", "Deletion Failed", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as the basic-table delete, but targets the table named by sADVANCETABLE.
    ''' </summary>
    Private Sub btn_DeleteAdvanceTableData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DeleteAdvanceTableData.Click
        Dim SQLCmd As New FbCommand
        Dim sSQLCommand As String
        Dim sResult As String

        Try
            sResult = MessageBox.Show("Delete ALL records from the Advance Table?", "Confirm Deletion", MessageBoxButtons.YesNo)
            If sResult = vbYes Then
                sSQLCommand = "DELETE FROM " & sADVANCETABLE

                With SQLCmd
                    .Connection = New FbConnection(SQLConnectionString)
                    .Connection.Open()
                    .CommandText = sSQLCommand
                    .ExecuteNonQuery()
                    .Connection.Close()
                End With
                MessageBox.Show("The command completed successfully.", "Deletion Completed", MessageBoxButtons.OK)
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Logger("btn_DeleteAdvanceTableData_Click()_Exception Error=" & ex.Message)
            ' The guard matters for the same reason as in the basic-table handler: Connection
            ' stays Nothing until the With block assigns it.
            If SQLCmd.Connection IsNot Nothing Then SQLCmd.Connection.Close()
            MessageBox.Show("The command could not be completed!", "Deletion Failed", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as the other two delete handlers, except that the table name is written
    ''' in literally rather than read from a field.
    ''' </summary>
    Private Sub btn_DeleteSplitData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DeleteSplitData.Click
        Dim SQLCmd As New FbCommand
        Dim sSQLCommand As String
        Dim sResult As String

        Try
            sResult = MessageBox.Show("Delete ALL records from the Split Table?", "Confirm Deletion", MessageBoxButtons.YesNo)
            If sResult = vbYes Then
                ' The name is wrapped in double quotes, giving DELETE FROM "SPLITTABLE". In
                ' Firebird a quoted identifier must match the stored table name exactly, including
                ' case.
                sSQLCommand = "DELETE FROM " & """" & "SPLITTABLE" & """"
                With SQLCmd
                    .Connection = New FbConnection(SQLConnectionString)
                    .Connection.Open()
                    .CommandText = sSQLCommand
                    .ExecuteNonQuery()
                    .Connection.Close()
                End With
                MessageBox.Show("The command completed successfully.", "Deletion Completed", MessageBoxButtons.OK)
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Logger("btn_DeleteSplitData_Click()_Exception Error=" & ex.Message)
            If SQLCmd.Connection IsNot Nothing Then SQLCmd.Connection.Close()
            MessageBox.Show("The command could not be completed!", "Deletion Failed", MessageBoxButtons.OK)
        End Try
    End Sub


#End Region

#Region " Advance Tools "

    ''' <summary>
    ''' Runs whatever SQL text is typed into rtxt_SQLCommandLine against the Firebird database and
    ''' shows any returned rows in DGV_Advance. A loading form and a wait cursor are shown while the
    ''' command runs.
    ''' </summary>
    Private Sub btn_RunAdvanceSQLCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RunAdvanceSQLCommand.Click
        Dim dt As New DataTable
        Dim da As New FbDataAdapter
        Dim sSQLCommand As String
        Dim SQLCmd As New FbCommand
        Dim searchSQLCommand As String
        Dim frmLoadingStatus As FRM_LOADINGSTATUS
        ' The loading form is created before the Try block so that both catch blocks below can
        ' close it, whichever path failed.
        frmLoadingStatus = New FRM_LOADINGSTATUS()

        sSQLCommand = Trim(rtxt_SQLCommandLine.Text)

        Try
            ' Because the text was trimmed first, input made only of spaces or line breaks also
            ' counts as empty here.
            If sSQLCommand = "" Or sSQLCommand.Length <= 0 Then
                MessageBox.Show("SQL command not valid or empty!", "Invalid Command", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' Only these three spellings of SELECT take this branch. Text such as "sElect ..." or
            ' "UPDATE ..." goes to the Else branch, which also runs the statement through Fill.
            If sSQLCommand.StartsWith("SELECT") Or sSQLCommand.StartsWith("Select") Or sSQLCommand.StartsWith("select") Then

                searchSQLCommand = sSQLCommand
                frmLoadingStatus.Show()
                frmLoadingStatus.Refresh()
                Cursor = Cursors.WaitCursor

                With SQLCmd
                    .Connection = New FbConnection(SQLConnectionString)
                    .Connection.Open()
                    ' The adapter reuses SQLCmd, which already holds the open connection. Fill
                    ' therefore runs on that connection and does not open a new one.
                    da.SelectCommand = SQLCmd
                    da.SelectCommand.CommandText = searchSQLCommand
                    dt.Clear()
                    da.Fill(dt)
                    .Connection.Close()
                End With

                ' Binding a new DataTable replaces whatever the grid showed before, such as the
                ' table list from the Advanced Tool Card button.
                DGV_Advance.DataSource = dt
                frmLoadingStatus.Close()
                Cursor = Cursors.Default
                lbl_AdvancedToolMessage.Text = "Last SQL command completed successfully at " & Now.ToString
            Else
                searchSQLCommand = sSQLCommand
                ' This inner Try gives the non-SELECT path its own failure handling. It logs only
                ' the raw message, resets the cursor, the loading form and the label, and then
                ' exits, so the outer catch never sees these errors.
                Try
                    frmLoadingStatus.Show()
                    frmLoadingStatus.Refresh()
                    Cursor = Cursors.WaitCursor

                    With SQLCmd
                        .Connection = New FbConnection(SQLConnectionString)
                        .Connection.Open()
                        da.SelectCommand = SQLCmd
                        da.SelectCommand.CommandText = searchSQLCommand
                        dt.Clear()
                        ' Fill executes the statement even when it returns no result set. For a
                        ' plain UPDATE or DELETE, dt then has no columns, and the grid is left
                        ' empty.
                        da.Fill(dt)
                        .Connection.Close()
                    End With

                    DGV_Advance.DataSource = dt
                    frmLoadingStatus.Close()
                    Cursor = Cursors.Default
                    lbl_AdvancedToolMessage.Text = "Last SQL command completed successfully at " & Now.ToString
                Catch ex As Exception
                    Logger(ex.Message)
                    If SQLCmd.Connection IsNot Nothing Then SQLCmd.Connection.Close()
                    MessageBox.Show("The SQL command could not be complete!", "Command Failed", MessageBoxButtons.OK)
                    frmLoadingStatus.Close()
                    Cursor = Cursors.Default
                    lbl_AdvancedToolMessage.Text = "Last SQL command failed at " & Now.ToString
                    Exit Sub
                End Try
            End If

        Catch ex As Exception
            Logger("btn_RunAdvanceSQLCommand_Click()_Exception Error=" & ex.Message)
            If SQLCmd.Connection IsNot Nothing Then SQLCmd.Connection.Close()
            MessageBox.Show("The SQL command could not be complete!", "Command Failed", MessageBoxButtons.OK)
            frmLoadingStatus.Close()
            Cursor = Cursors.Default
            lbl_AdvancedToolMessage.Text = "Last SQL command failed at " & Now.ToString
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Fetches the split calendar of the month and year chosen on a new thread; each split is
    ''' reported to GetSplitDataMessage, which enables the lists and puts the caption back.
    ''' </summary>
    Private Sub btn_GetSplitData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GetSplitData.Click
        Try
            ' A fresh ClassStockSplits is created on every click. It receives this form and the
            ' GetSplitDataMessage callback, and the previous instance in oSTSymbols is replaced.
            oSTSymbols = New ClassStockSplits(Me, AddressOf GetSplitDataMessage)
            ' Month and year are passed as the combo boxes' trimmed text, unconverted. Whatever
            ' format ClassStockSplits expects must come straight from those lists.
            oSTSymbols.Month = Trim(cb_Month.Text)
            oSTSymbols.Year = Trim(cb_Year.Text)
            ' The combo boxes stay disabled until GetSplitDataMessage re-enables them. This stops
            ' the month or year from being changed while a fetch started with them is still
            ' running.
            cb_Month.Enabled = False
            cb_Year.Enabled = False
            btn_GetSplitData.Text = "Getting Split Data..."
            ' GetData runs on a separate thread, so the UI stays responsive. The thread object is
            ' kept in the field tSTAddSymbols.
            tSTAddSymbols = New Threading.Thread(AddressOf oSTSymbols.GetData)
            tSTAddSymbols.Start()
        Catch ex As Exception
            Logger("btn_GetSplitData_Click()_Exception Error=" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Progress callback for the split fetch. Every message re-enables the month and year lists and
    ''' reloads the split grid. The button caption is restored only on FAILED, on any message other
    ''' than COMPLETED, or when the count reaches the total.
    ''' </summary>
    Public Sub GetSplitDataMessage(ByVal currentcount As Integer, ByVal totalcount As Integer, ByVal Split As ClassStockSplits.StockSplitsAttributes, ByVal Message As String, ByVal Note As String)
        Dim dt As New DataTable

        Try
            ' On COMPLETED the caption keeps reading "Getting Split Data..." unless the counts
            ' match below. For example, COMPLETED at 3 of 5 keeps the busy caption, and COMPLETED
            ' at 5 of 5 restores it.
            If Message = "COMPLETED" Then
                cb_Month.Enabled = True
                cb_Year.Enabled = True
            ElseIf Message = "FAILED" Then
                btn_GetSplitData.Text = "Get Split Data"
                cb_Month.Enabled = True
                cb_Year.Enabled = True
            Else '("UPDATED")
                btn_GetSplitData.Text = "Get Split Data"
                cb_Month.Enabled = True
                cb_Year.Enabled = True
            End If

            ' This check is separate from the message tests above, so a matching count restores
            ' the caption whatever the message was.
            If currentcount = totalcount Then
                btn_GetSplitData.Text = "Get Split Data"
            End If

            ' The grid is reloaded from the stored split table on every callback. It therefore
            ' shows all saved rows, not just the single Split passed in.
            dt = LoadSplitDataTable()
            dgSplit.DataSource = dt

        Catch ex As Exception
            Logger(ex.Message)
        End Try
    End Sub

#Region " Backup/Restore Database "

    Private Sub btn_BackupDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BackupDatabase.Click
        Dim bResult As Boolean

        ' BackupDatabaseFile reports success as a Boolean, and this handler only turns that result
        ' into a message. Any details of a failure have to come from that function itself.
        bResult = BackupDatabaseFile()
        If bResult = True Then
            MessageBox.Show("Database backup completed!", "Backup Completed", MessageBoxButtons.OK)
        Else
            MessageBox.Show("Unable to backup database.", "Database Backup Error", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub btn_RestoreDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RestoreDatabase.Click
        Dim bResult As Boolean

        ' Like the backup handler, this only reports the Boolean that RestoreDatabaseFile returns.
        bResult = RestoreDatabaseFile()
        If bResult = True Then
            MessageBox.Show("Database restored successfully!", "Restore Completed", MessageBoxButtons.OK)
        Else
            MessageBox.Show("Unable to restore database.", "Database Restore Error", MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' Shows the default instance of FRM_DBTASKSDIALOG modally, so the main form waits until that
    ''' dialog is closed. This method has no Handles clause.
    ''' </summary>
    Private Sub DBBackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Forms.FRM_DBTASKSDIALOG.ShowDialog()
    End Sub

#End Region

#Region " Advanced Tool Card "

    ''' <summary>
    ''' Lists the database's own tables in the advanced grid by querying Firebird's system catalog.
    ''' </summary>
    Private Sub btn_AdvancedTools_ShowDBTables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AdvancedTools_ShowDBTables.Click
        Dim SQLCmd As New FbCommand
        Dim ds As New DataSet
        Dim da As New FbDataAdapter
        Dim showTablesSQLCommand As String

        Try
            ' RDB$SYSTEM_FLAG = 0 keeps only user-defined relations, and RDB$VIEW_BLR IS NULL
            ' drops views, leaving plain tables sorted by name. Firebird stores RDB$RELATION_NAME
            ' as fixed-width CHAR, so the names come back padded with trailing spaces.
            showTablesSQLCommand = Trim("SELECT RDB$RELATION_NAME FROM RDB$RELATIONS WHERE RDB$SYSTEM_FLAG = 0 AND RDB$VIEW_BLR IS NULL ORDER BY RDB$RELATION_NAME")

            With SQLCmd
                .Connection = New FbConnection(SQLConnectionString)
                .Connection.Open()
                da.SelectCommand = SQLCmd
                da.SelectCommand.CommandText = showTablesSQLCommand
                ds.Clear()
                ' The rows go into a DataTable named "Table" inside the DataSet. The grid binds to
                ' that table's DefaultView through index 0.
                da.Fill(ds, "Table")
                .Connection.Close()
            End With

            DGV_Advance.DataSource = ds.Tables(0).DefaultView
        Catch ex As Exception
            Logger("btn_AdvancedTools_ShowDBTables_Click()_Exception Error=" & ex.Message)
        End Try
    End Sub

#End Region

#Region " Basic Tool Card "

    Private Sub btn_ShowAllBTData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ShowAllBTData.Click
        Dim dt As New DataTable

        ' TableName is a form-level field, not a local variable. The popup delete handler also
        ' reads it, after setting it from the same combo box.
        TableName = Trim(cb_TableName.Text)

        Try
            If TableName = "" Then
                MessageBox.Show("Please select data source!", "Data source", MessageBoxButtons.OK)
                Exit Sub
            End If

            ' Only the basic and advance table names are handled. Any other text in the combo box
            ' matches no Case, so the grid is left as it was and no message appears.
            Select Case TableName
                Case Is = sBASICTABLE
                    dt = LoadDataTable(sBASICTABLE)
                    DGV_Main.DataSource = dt
                    DGV_Main.Focus()
                Case Is = sADVANCETABLE
                    dt = LoadDataTable(sADVANCETABLE)
                    DGV_Main.DataSource = dt
                    DGV_Main.Focus()
            End Select

        Catch ex As Exception
            Logger("btn_ShowAllBTData_Click()_Exception Error=" & ex.Message)
        End Try
    End Sub

#End Region

#Region " Basic Tool Card - Advance/Basic Search "

    ''' <summary>
    ''' Builds a SELECT with one to three conditions from the qt_ controls on the Basic Tool Card.
    ''' The text is run through GetBasicQueryResult and the rows are shown in DGV_Main.
    ''' </summary>
    Private Sub bt_BasicSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BasicSearch.Click
        Dim searchTableName As String
        Dim sCriteria1 As String
        Dim sCriteria2 As String
        Dim sCriteria3 As String
        Dim Criteria1 As QuickDataTableQuery
        Dim Criteria2 As QuickDataTableQuery
        Dim Criteria3 As QuickDataTableQuery
        Dim SQLCmd As New FbCommand
        Dim dt As New DataTable
        Dim frmLoadingStatus As FRM_LOADINGSTATUS
        frmLoadingStatus = New FRM_LOADINGSTATUS()
        searchTableName = Trim(cb_TableName.Text)

        Try
            ' Each QuickDataTableQuery is filled one field at a time from the trimmed control
            ' text. Criteria3 gets no logic field because it is always the last condition.
            Criteria1.qtq_attribute = Trim(qt_attribute1.Text)
            Criteria1.qtq_operator = Trim(qt_operator1.Text)
            Criteria1.qtq_value = Trim(qt_value1.Text)
            Criteria1.qtq_logic = Trim(qt_logic1.Text)

            Criteria2.qtq_attribute = Trim(qt_attribute2.Text)
            Criteria2.qtq_operator = Trim(qt_operator2.Text)
            Criteria2.qtq_value = Trim(qt_value2.Text)
            Criteria2.qtq_logic = Trim(qt_logic2.Text)

            Criteria3.qtq_attribute = Trim(qt_attribute3.Text)
            Criteria3.qtq_operator = Trim(qt_operator3.Text)
            Criteria3.qtq_value = Trim(qt_value3.Text)

            ' The logic boxes decide how many criteria are used. With logic1 and logic2 both set,
            ' three criteria are used; with only logic1 set, two; with neither set, one. If logic2
            ' is set while logic1 is empty, the code reaches the final Else and reports criterion
            ' 1 as incomplete.
            If Criteria1.qtq_logic <> "" And Criteria2.qtq_logic <> "" Then
                If Criteria1.qtq_attribute <> "" And Criteria1.qtq_operator <> "" And Criteria1.qtq_value <> "" Then
                    If Criteria2.qtq_attribute <> "" And Criteria2.qtq_operator <> "" And Criteria2.qtq_value <> "" Then
                        If Criteria3.qtq_attribute <> "" And Criteria3.qtq_operator <> "" And Criteria3.qtq_value <> "" Then
                            ' The attribute is wrapped in double quotes, but the operator and
                            ' value are inserted exactly as typed. So text values must carry their
                            ' own single quotes. For example, CLOSE, >, 10, AND becomes "CLOSE" >
                            ' 10 AND.
                            sCriteria1 = """" & Criteria1.qtq_attribute & """" & " " & Criteria1.qtq_operator & " " & Criteria1.qtq_value & " " & Criteria1.qtq_logic
                            sCriteria2 = """" & Criteria2.qtq_attribute & """" & " " & Criteria2.qtq_operator & " " & Criteria2.qtq_value & " " & Criteria2.qtq_logic
                            sCriteria3 = """" & Criteria3.qtq_attribute & """" & " " & Criteria3.qtq_operator & " " & Criteria3.qtq_value

                            With SQLCmd
                                ' The conditions are joined with line breaks after WHERE. For
                                ' example, table BT with criteria "CLOSE" > 10 AND, "VOLUME" < 500
                                ' OR, "OPEN" = 3 becomes SELECT * FROM "BT" WHERE, followed by
                                ' those three lines.
                                .CommandText = "SELECT * FROM " & """" & searchTableName & """" & " WHERE " & vbCrLf & sCriteria1 & vbCrLf & sCriteria2 & vbCrLf & sCriteria3
                                frmLoadingStatus.Show()
                                frmLoadingStatus.Refresh()
                                Cursor = Cursors.WaitCursor
                                ' SQLCmd is used only to hold the command text.
                                ' GetBasicQueryResult runs the query and returns the DataTable,
                                ' and SQLCmd never gets a connection.
                                dt = GetBasicQueryResult(.CommandText)
                                ' When no rows match, the empty table is still bound to the grid.
                                ' This clears the previous results, so old rows are not left
                                ' looking like matches.
                                If dt.Rows.Count <= 0 Then
                                    lbl_BTSQLCommandResult.Text = "Search Returned No Matching Result. " & Now.ToString
                                    DGV_Main.DataSource = dt
                                    frmLoadingStatus.Close()
                                    Cursor = Cursors.Default
                                    Exit Sub
                                Else
                                    frmLoadingStatus.Close()
                                    Cursor = Cursors.Default
                                    DGV_Main.DataSource = dt
                                    lbl_BTSQLCommandResult.Text = "Last SQL command completed successfully at " & Now.ToString
                                End If
                            End With
                        Else
                            MsgBox("Criteria #3 is incomplete.", MsgBoxStyle.OkOnly, "Incomplete Criteria")
                            Exit Sub
                        End If
                    Else
                        MsgBox("Criteria #2 is incomplete.", MsgBoxStyle.OkOnly, "Incomplete Criteria")
                        Exit Sub
                    End If
                Else
                    MsgBox("Criteria #1 is incomplete.", MsgBoxStyle.OkOnly, "Incomplete Criteria")
                    Exit Sub
                End If
            ElseIf Criteria1.qtq_logic <> "" And Criteria2.qtq_logic = "" Then
                If Criteria1.qtq_attribute <> "" And Criteria1.qtq_operator <> "" And Criteria1.qtq_value <> "" Then
                    If Criteria2.qtq_attribute <> "" And Criteria2.qtq_operator <> "" And Criteria2.qtq_value <> "" Then
                        ' Here criterion 1 carries its logic word and criterion 2 ends the WHERE
                        ' clause, so any text in logic2 plays no part.
                        sCriteria1 = """" & Criteria1.qtq_attribute & """" & " " & Criteria1.qtq_operator & " " & Criteria1.qtq_value & " " & Criteria1.qtq_logic
                        sCriteria2 = """" & Criteria2.qtq_attribute & """" & " " & Criteria2.qtq_operator & " " & Criteria2.qtq_value
                        With SQLCmd
                            .CommandText = "SELECT * FROM " & """" & searchTableName & """" & " WHERE " & vbCrLf & sCriteria1 & vbCrLf & sCriteria2
                            frmLoadingStatus.Show()
                            frmLoadingStatus.Refresh()
                            Cursor = Cursors.WaitCursor
                            dt = GetBasicQueryResult(.CommandText)
                            If dt.Rows.Count <= 0 Then
                                lbl_BTSQLCommandResult.Text = "Search Returned No Matching Result. " & Now.ToString
                                DGV_Main.DataSource = dt
                                frmLoadingStatus.Close()
                                Cursor = Cursors.Default
                                Exit Sub
                            Else
                                frmLoadingStatus.Close()
                                Cursor = Cursors.Default
                                DGV_Main.DataSource = dt
                                lbl_BTSQLCommandResult.Text = "Last SQL command completed successfully at " & Now.ToString
                            End If
                        End With
                    Else
                        MsgBox("Criteria #2 is incomplete.", MsgBoxStyle.OkOnly, "Incomplete Criteria")
                        Exit Sub
                    End If
                Else
                    MsgBox("Criteria #1 is incomplete.", MsgBoxStyle.OkOnly, "Incomplete Criteria")
                    Exit Sub
                End If
            ElseIf Criteria1.qtq_logic = "" And Criteria2.qtq_logic = "" Then
                If Criteria1.qtq_attribute <> "" And Criteria1.qtq_operator <> "" And Criteria1.qtq_value <> "" Then
                    ' With a single criterion no logic word is appended, so the WHERE clause holds
                    ' just one condition.
                    sCriteria1 = """" & Criteria1.qtq_attribute & """" & " " & Criteria1.qtq_operator & " " & Criteria1.qtq_value
                    With SQLCmd
                        .CommandText = "SELECT * FROM " & """" & searchTableName & """" & " WHERE " & vbCrLf & sCriteria1
                        frmLoadingStatus.Show()
                        frmLoadingStatus.Refresh()
                        Cursor = Cursors.WaitCursor
                        dt = GetBasicQueryResult(.CommandText)
                        If dt.Rows.Count <= 0 Then
                            lbl_BTSQLCommandResult.Text = "Search Returned No Matching Result. " & Now.ToString
                            DGV_Main.DataSource = dt
                            frmLoadingStatus.Close()
                            Cursor = Cursors.Default
                            Exit Sub
                        Else
                            frmLoadingStatus.Close()
                            Cursor = Cursors.Default
                            DGV_Main.DataSource = dt
                            lbl_BTSQLCommandResult.Text = "Last SQL command completed successfully at " & Now.ToString
                        End If
                    End With
                Else
                    MsgBox("Criteria #1 is incomplete.", MsgBoxStyle.OkOnly, "Incomplete Criteria")
                    Exit Sub
                End If
            Else
                ' Reached only when logic2 is filled but logic1 is empty. The message points at
                ' criterion 1 because its logic word is the one missing.
                MsgBox("Criteria #1 is incomplete.", MsgBoxStyle.OkOnly, "Incomplete Criteria")
                Exit Sub
            End If

            ' Only the path that finds matching rows gets here. Every other branch leaves through
            ' Exit Sub before this line.
            DGV_Main.Focus()

        Catch ex As Exception
            Logger("bt_RunBTBasicQuery_Click()_Exception Error=" & ex.Message)
            frmLoadingStatus.Close()
            Cursor = Cursors.Default
            ' Any exception, including a database error caused by a badly typed value or operator,
            ' is reported to the user as a problem with the criteria.
            MessageBox.Show("One or more search criteria may be missing or invalid.", "Missing or Invalid Criteria", MessageBoxButtons.OK)
            lbl_BTSQLCommandResult.Text = "The SQL command failed at " & Now.ToString
        End Try
    End Sub

#End Region

#Region " Basic Table Functions "

    ''' <summary>
    ''' Deletes the rows selected in DGV_Main from the table chosen in cb_TableName, then reloads
    ''' that table into the grid.
    ''' </summary>
    Private Sub bt_PopUpMenu_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_PopUpMenu_Delete.Click
        Dim dt As New DataTable
        Dim rowcount As Integer
        Dim rowcounter As Integer
        Dim ResultPrompt As String
        Dim selectedstock As String
        Dim tShares As New Collection
        Dim delstocks As ClassDeleteTableSelection

        TableName = Trim(cb_TableName.Text)

        Try
            ' Nothing happens unless DGV_Main has focus at the moment the menu item is clicked.
            If DGV_Main.Focused = True Then
                ' The form-level counter and the cSelectedStocks collection are reset here. The
                ' keys themselves are gathered in the local tShares collection, which is what gets
                ' passed on.
                iSelectedStocksCount = 0
                cSelectedStocks = New Collection
                rowcount = DGV_Main.RowCount
                For rowcounter = 0 To rowcount - 1
                    If DGV_Main.Rows(rowcounter).Selected = True Then
                        ' The key is taken from the first column. Convert.ToString turns Nothing
                        ' or DBNull into an empty string, so empty cells, such as the grid's
                        ' new-row placeholder, are skipped by the check below.
                        selectedstock = Convert.ToString(DGV_Main.Rows(rowcounter).Cells(0).Value)
                        If selectedstock <> "" Then
                            tShares.Add(Trim(selectedstock))
                            iSelectedStocksCount = iSelectedStocksCount + 1
                        End If
                    End If
                Next
                ' If only blank first-column cells were selected, the count stays 0 and the user
                ' is asked to make a selection.
                If iSelectedStocksCount >= 1 Then
                    ResultPrompt = MessageBox.Show("Permanently delete the selection?", "Confirm Deletion", MessageBoxButtons.YesNo)
                    If ResultPrompt = vbYes Then
                        ' ClassDeleteTableSelection receives a caller label, the table name and
                        ' the collected keys when it is constructed. The table is then reloaded
                        ' from the database, so the grid shows the rows that remain.
                        delstocks = New ClassDeleteTableSelection("DeleteToolStripMenuItem_Click", TableName, tShares)
                        dt = LoadDataTable(TableName)
                        DGV_Main.DataSource = dt
                        DGV_Main.Focus()
                    End If
                Else
                    MessageBox.Show("Please make a selection to delete!", "Invalid Delete Selection", MessageBoxButtons.OK)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            Logger("bt_PopUpMenu_DeleteSelection_Click()_Exception Error=" & ex.Message)
        End Try
    End Sub


#End Region

End Class
