' Shared helpers for a desktop stock database program: they run Firebird queries into DataTables,
' export a grid to CSV, back up and restore the database, read and write the single schedule rows
' for backups and updates, and keep two size-rotated text logs. The database helpers build their
' connections or service jobs from the shared SQLConnectionString, so that string must be set
' before any of them is called. Most methods catch their own failures and hand the message to
' Logger, which appends to the main log through SaveLogEntry. Callers therefore see Nothing, False
' or unchanged values instead of exceptions. The schedule getters also route their row through the
' grid on FRM_DBTASKSDIALOG and fill that form's controls as a side effect.
Imports System.Collections.Generic
Imports System.Xml.Linq
Imports System.Data
Imports System.IO
Imports System.Text

Imports FirebirdSql.Data.FirebirdClient
Imports FirebirdSql.Data.Services
Imports System.Diagnostics

Imports System.Runtime.InteropServices

Imports System.Math

Module ModuleMainStocksModule

    ''' <summary>
    ''' Relative to the process working folder, unlike the absolute DBSupport and DBSearch folders
    ''' below; ReadNotesFile and WriteToNotesFile take their own path parameter, so this value
    ''' matters only where a caller passes it in.
    ''' </summary>
    Public sNotesFileLocation As String = ".\Data\DB\DBSupport\Notes.txt"
    ''' <summary>
    ''' Each default query selects every row whose ID is zero or more from its table.
    ''' </summary>
    Public SQLQueryAdvanceDataTable As String = "SELECT * FROM ""ADVANCETABLE"" WHERE ""ID"">=0"
    Public SQLQueryBasicDataTable As String = "SELECT * FROM ""BASICTABLE"" WHERE ""ID"">=0"
    Public SQLQuerySplitDataTable As String = "SELECT * FROM ""SPLITTABLE"" WHERE ""ID"">=0"
    ''' <summary>
    ''' Both folders end with a backslash because file names are joined to them by plain
    ''' concatenation, e.g. log_iFileLocation + "_DBMainLog" + ".txt".
    ''' </summary>
    Public log_iFileLocation As String = ".\Data\Logs\"
    Public input_iFileLocation As String = ".\Data\Input\"
    Public DBSupportFileLocation As String = "C:\Stocks LanriDor\Data\DB\DBSupport\"
    Public DBSearchFileLocation As String = "C:\Stocks LanriDor\Data\DB\DBSearch\"
    Public conn As FbConnection = New FbConnection()
    ''' <summary>
    ''' Every query, update, backup and restore here reads this value, so it must hold a full
    ''' connection string before any of them runs.
    ''' </summary>
    Public SQLConnectionString As String = Nothing
    ''' <summary>
    ''' This and the next string differ only in ServerType, where 0 selects a normal server
    ''' connection and 1 the embedded engine in FirebirdClient.
    ''' </summary>
    Public SQLConnectionString_ClientServer As String = "User=STOCKMASTER;Password=YOUR_DB_PASSWORD;Database=127.0.0.1:C:\Stocks LanriDor\Data\DB\DBLive\STOCKS_DATABASE.FDB;DataSource=localhost; Port=3050;Dialect=3; Charset=UTF8;Role=;Connection lifetime=15;Pooling=true; MinPoolSize=0;MaxPoolSize=50;Packet Size=16384;ServerType=0;"
    Public SQLConnectionString_Embedded As String = "User=STOCKMASTER;Password=YOUR_DB_PASSWORD;Database=127.0.0.1:C:\Stocks LanriDor\Data\DB\DBLive\STOCKS_DATABASE.FDB;DataSource=localhost; Port=3050;Dialect=3; Charset=UTF8;Role=;Connection lifetime=15;Pooling=true; MinPoolSize=0;MaxPoolSize=50;Packet Size=16384;ServerType=1;"

Public ServerMode As String = Nothing
''' <summary>
''' Builds the whole CSV in memory, then writes it in one step to a new file under the working
''' folder's Data\Output; the Ticks suffix gives each export its own file name.
''' </summary>
Sub ExportToCSVFile(ByRef dgv As DataGridView)
    Dim sFileName As String = My.Computer.FileSystem.CurrentDirectory + "\Data\Output\Stocks_Table_" + DateAndTime.Now.Ticks.ToString + ".csv"
    Dim sb As New StringBuilder
    Try
        Dim Answer As String = MessageBox.Show("Export current data table to CSV file?",
                                     "Confirm Export",
                                     MessageBoxButtons.YesNo)
        ' Declining the prompt writes nothing and shows no message.
        If Answer = vbYes Then
            ' Every header, including the last one, is followed by a comma, and data rows are
            ' written the same way, so each line ends with a separator.
            For I As Integer = 0 To dgv.Columns.Count - 1
                sb.Append(dgv.Columns(I).HeaderText)
                sb.Append(",")  ' I.E. separator
            Next
            sb.Append(Environment.NewLine)
            
            For J As Integer = 0 To dgv.Rows.Count - 1
                For K As Integer = 0 To dgv.Rows(J).Cells.Count - 1
                    ' A null cell becomes an empty field, and a value holding a comma is quoted so
                    ' it stays one field.
                    sb.Append(GetWriteableValue(dgv.Rows(J).Cells(K).Value))
                    sb.Append(",")
                Next
                sb.Append(Environment.NewLine)
            Next

            ' Removes only the final line break so the file doesn't end with an empty line; with
            ' no data rows it removes the header's own break.
            sb.Remove(sb.Length - Environment.NewLine.Length, Environment.NewLine.Length)

            ' StreamWriter creates or overwrites the file; if writing throws, the Using block
            ' still disposes it, the catch logs the error, and no success message appears.
            Using outfile As New IO.StreamWriter(sFileName)
                outfile.Write(sb.ToString())
                outfile.Flush()
                outfile.Close()
                MessageBox.Show("Data table exported to CSV file successfully!",
                             "Export Completed",
                             MessageBoxButtons.OK)
            End Using
        End If
    Catch ex As Exception
        Logger("ExportToCSVFile()_Exception Error=" + ex.Message)
    End Try
End Sub
''' <summary>
''' Returns an empty string for Nothing, the plain text when there is no comma, and quoted text
''' otherwise, e.g. 12.5 gives 12.5 and North, East gives "North, East".
''' </summary>
Function GetWriteableValue(ByVal o As Object) As String
    If o Is Nothing Then
        Return ""
    End If

    If o.ToString().IndexOf(",") = -1 Then
        Return o.ToString()
    End If

    Return """" & o.ToString() & """"
End Function
''' <summary>
''' Asks for a search term, shows the loading form while the query runs, and returns every row of
''' TableName whose Symbol or Company Name contains the uppercased term; returns Nothing if anything
''' fails.
''' </summary>
Function FindStocks(ByVal SourceFunction As String, ByRef TableName As String) As DataTable
    Dim lsSearchData As DataTable = New DataTable
    Dim lobjDBAdapter As FbDataAdapter = New FbDataAdapter
    Dim fbconn As New FbConnection
    Dim loadingStatus As New FRM_LOADINGSTATUS
    Try
        Dim input As String
        ' InputBox returns an empty string when cancelled, so the pattern becomes %% and matches
        ' every row where either column is not null.
        input = InputBox("Enter full/partial Symbol or Company Name", "Find")
        Dim Search As String = input.ToUpper

        loadingStatus.Show()
        loadingStatus.Refresh()

        loadingStatus.Cursor = Cursors.WaitCursor

        ' TableName is wrapped in double quotes as a delimited identifier, so it must match the
        ' stored table name exactly, including case; only the search text goes in as parameters,
        ' e.g. "ab" is bound as %AB%.
        Dim sSearchString As String = "SELECT * FROM " + """" + TableName + """" + " WHERE " + """Symbol""" + " like @Search1" + " OR " + """Company Name""" + " like @Search2"
        fbconn.ConnectionString = SQLConnectionString : lobjDBAdapter = New FbDataAdapter(sSearchString, fbconn)
        lobjDBAdapter.SelectCommand.Parameters.AddWithValue("@Search1", "%" + Search + "%")
        lobjDBAdapter.SelectCommand.Parameters.AddWithValue("@Search2", "%" + Search + "%")

        ' Fill opens the closed connection itself and closes it again, so this method never opens
        ' fbconn.
        lsSearchData.Clear() : lobjDBAdapter.Fill(lsSearchData)

        loadingStatus.Close()
        loadingStatus.Cursor = Cursors.Default
        Return lsSearchData
    Catch ex As Exception
        Logger("FindStocks()_Exception Error=" + ex.Message)
        ' Also closed on failure so the loading form doesn't stay on screen after an error.
        loadingStatus.Close()
        Return Nothing
    End Try
End Function
''' <summary>
''' Returns the full text of a file the user picks, starting in the DBSearch folder, for use as a
''' query; returns Nothing if the dialog is cancelled or the read fails.
''' </summary>
Function OpenSQLCommand() As String
    Dim oFD As New System.Windows.Forms.OpenFileDialog()
    Dim sFile As String = Nothing
    Dim sSQLCommand As String = Nothing

    Try
        oFD.InitialDirectory = DBSearchFileLocation
        oFD.Filter = "All files (*.*)|*.*"
        oFD.RestoreDirectory = True
        If oFD.ShowDialog() = DialogResult.OK Then
            sFile = oFD.FileName

            Dim sr As StreamReader = New StreamReader(sFile)

            sSQLCommand = sr.ReadToEnd()
            sr.Close()
        End If

        Return sSQLCommand

    Catch oEx As Exception
        Logger(oEx.Message)
        Return Nothing
    End Try
End Function
''' <summary>
''' Writes the SQL text to the file the user chooses, starting in the DBSearch folder and replacing
''' any existing contents; cancelling writes nothing.
''' </summary>
Sub SaveSQLCommand(ByVal SQL As String)
    Dim oSD = New System.Windows.Forms.SaveFileDialog

    Try
        oSD.InitialDirectory = DBSearchFileLocation
        oSD.Filter = "All files (*.*)|*.*"
        oSD.RestoreDirectory = True
        If oSD.ShowDialog() = DialogResult.OK Then
            oSD.AddExtension = True
            oSD.SupportMultiDottedExtensions = True
            My.Computer.FileSystem.WriteAllText(oSD.FileName, SQL, False)
        End If
    Catch oEx As Exception
        Logger(oEx.Message)
    End Try
End Sub
''' <summary>
''' Runs the given text unchanged as the select command and returns the filled table, which has
''' columns but no rows when nothing matches; callers must check for Nothing, which signals a
''' failure already logged.
''' </summary>
Function GetBasicQueryResult(ByVal bt_statement As String) As DataTable
    Dim lobjDBAdapter As FbDataAdapter = New FbDataAdapter
    Dim lsSearchData As DataTable = New DataTable

    Dim sSearchSQL As String = Nothing

    Dim fbcon As New FbConnection(SQLConnectionString)
    Try
        sSearchSQL = bt_statement
        lobjDBAdapter = New FbDataAdapter(sSearchSQL, fbcon)
        lsSearchData.Clear() : lobjDBAdapter.Fill(lsSearchData)
        Return lsSearchData
    Catch ex As Exception
        Logger(ex.Message)
        Return Nothing
    End Try

End Function

''' <summary>
''' Writes the entry exactly as given, with no timestamp added, so callers that want one prefix it
''' themselves, as the backup and restore messages do with Date.Now.
''' </summary>
Public Sub Logger(ByVal sEntry As String)
    Dim sPartialLogEntry As String = Nothing

    Try
        SaveLogEntry(sEntry)
    Catch ex As Exception
        sPartialLogEntry = DateAndTime.Now.ToString + ", Logger()_Exception Error, Message=" + ex.Message
        SaveLogEntry(sPartialLogEntry)
    End Try
End Sub
''' <summary>
''' Runs a Firebird services backup of the database named in SQLConnectionString and returns True on
''' success or False after logging the error; with no As clause the result is typed Object.
''' </summary>
Function BackupDatabaseFile()

    Dim ResultMessage As String = Nothing

    ' UTC ticks give each backup its own file name, so earlier backups are never overwritten. The
    ' Firebird engine, not the program, writes the file, so it gets the full path of the working
    ' folder's Data\db\dbbackup folder in this platform's form.
    Dim lsBackupFilePath As String = System.IO.Path.Combine(System.IO.Directory.GetCurrentDirectory(), "Data", "db", "dbbackup", "STOCKS_DATABASE." + System.DateTime.UtcNow.Ticks.ToString + ".FBK")
    Dim lsbackup As New FbBackup

    Try
        lsbackup.ConnectionString = SQLConnectionString
        lsbackup.BackupFiles.Add(New FbBackupFile(lsBackupFilePath, 8192))
        lsbackup.Verbose = True
        ' Lets the backup proceed past transactions left in limbo.
        lsbackup.Options = FbBackupFlags.IgnoreLimbo
        lsbackup.Execute()
        ResultMessage = Date.Now + ", Database backup job completed successfully!"

        Logger(ResultMessage)
        Return True
    Catch ex As Exception
        Logger("BackupDatabaseFile()_Exception Error=" + ex.Message)
        Return False
    End Try
End Function
''' <summary>
''' Lets the user pick an .FBK file, confirm, and replace the live database with it; returns False
''' when the dialog is cancelled, the user answers No, or the restore fails, and True after a logged
''' success.
''' </summary>
Function RestoreDatabaseFile()
    Dim ResultMessage As String = Nothing

    Dim oFD As New System.Windows.Forms.OpenFileDialog
    Dim lsRestoreFilePath As String
    Dim Result As String
    Dim lsRestore = New FbRestore
    oFD.Filter = "FBK Files (*.FBK*)|*.FBK*"
    oFD.RestoreDirectory = True

    If oFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
        lsRestoreFilePath = oFD.FileName
    Else : Return False
    End If

    Try
        Result = MessageBox.Show("Restore database file (" + lsRestoreFilePath + ")?", "Restore Database", MessageBoxButtons.YesNo)
        If Result = DialogResult.Yes Then

            lsRestore.ConnectionString = SQLConnectionString : lsRestore.BackupFiles.Add(New FbBackupFile(lsRestoreFilePath, 8192))
            ' Replace overwrites the existing database named in the connection string, and the
            ' restored database gets 8192-byte pages.
            lsRestore.Verbose = True : lsRestore.PageSize = 8192 : lsRestore.Options = FbRestoreFlags.Replace
            ' The connection strings enable pooling, so idle pooled connections from this process
            ' are closed first and don't hold the database open while it is replaced.
            FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()
            lsRestore.Execute()
            ResultMessage = Date.Now + ", Database restored successfully!"
            Logger(ResultMessage)
            Return True
        ElseIf Result = DialogResult.No Then
            Return False
        End If
    Catch ex As Exception

        Logger("RestoreDatabaseFile()_Exception Error=" + ex.Message)
        Return False
    End Try
End Function

'ADDING SECTION FOR A SEPARATE LOG FOR "ADD / UPDATE DATA IN DB FILES LOCALLY" 
Public Sub AddUpdateLogger(ByVal sEntry As String)
    Dim sPartialLogEntry As String = Nothing

    Try
        SaveAddUpdateLogEntry(sEntry)
    Catch ex As Exception
        sPartialLogEntry = DateAndTime.Now.ToString + ", Logger()_Exception Error, Message=" + ex.Message
        SaveAddUpdateLogEntry(sPartialLogEntry)
    End Try
End Sub
''' <summary>
''' True once the main log exceeds 1,048,576 bytes (1 MiB), e.g. 1,048,577 bytes gives True; if
''' reading the size throws, the error is logged and the function falls through to its default
''' False.
''' </summary>
Public Function RotateLogFile() As Boolean
    Try
        Dim sFileName As String = "_DBMainLog"
        Dim sFileExtension1 As String = ".txt"
        Dim sFile As String = log_iFileLocation + sFileName + sFileExtension1
        Dim Fi As New System.IO.FileInfo(sFile)

        If Fi.Length > 1048576 Then Return True Else Return False
    Catch ex As Exception
        Logger(ex.Message)
    End Try
End Function
''' <summary>
''' Same size test as RotateLogFile, applied to the add/update log.
''' </summary>
Public Function RotateAddUpdateLogFile() As Boolean
    Try
        Dim sFileName As String = "_DBAddUpdateLog"
        Dim sFileExtension1 As String = ".txt"
        Dim sFile As String = log_iFileLocation + sFileName + sFileExtension1
        Dim Fi As New System.IO.FileInfo(sFile)

        If Fi.Length > 1048576 Then Return True Else Return False
    Catch ex As Exception
        Logger(ex.Message)
    End Try
End Function
''' <summary>
''' Three cases: a missing log is created with the entry, a log under 1 MiB gets the entry appended,
''' and a larger one is moved to the rotated name and restarted with just this entry. Str(1) yields
''' " 1" with a leading space, so the rotated file is "_DBMainLog 1.txt", and only that one older
''' generation is kept.
''' </summary>
Public Sub SaveLogEntry(ByVal sLogEntry As String)
    Try
        Dim sFileToSave1 As String = Nothing
        Dim sFileName As String = "_DBMainLog"
        Dim sFileExtension1 As String = ".txt"
        Dim sFile As String = log_iFileLocation + sFileName + sFileExtension1
        If System.IO.File.Exists(sFile) Then
            If RotateLogFile() = True Then
                sFileToSave1 = log_iFileLocation + sFileName + Str(1) + sFileExtension1
                If My.Computer.FileSystem.FileExists(sFileToSave1) Then
                    ' The earlier rotated file is deleted first because CopyFile without an
                    ' overwrite flag throws when the target already exists.
                    My.Computer.FileSystem.DeleteFile(sFileToSave1)
                    My.Computer.FileSystem.CopyFile(sFile, sFileToSave1)
                    My.Computer.FileSystem.DeleteFile(sFile)
                    Dim objWriter1 As New System.IO.StreamWriter(sFile, False)

                    objWriter1.WriteLine(sLogEntry)
                    objWriter1.Close()
                Else
                    My.Computer.FileSystem.CopyFile(sFile, sFileToSave1)
                    My.Computer.FileSystem.DeleteFile(sFile)
                    Dim objWriter1 As New System.IO.StreamWriter(sFile, False)

                    objWriter1.WriteLine(sLogEntry)
                    objWriter1.Close()
                End If
            Else
                Dim objWriter1 As New System.IO.StreamWriter(sFile, True)

                objWriter1.WriteLine(sLogEntry)
                objWriter1.Close()
            End If
        Else
            Dim objWriter2 As New System.IO.StreamWriter(sFile, False)

            objWriter2.WriteLine(sLogEntry)
            objWriter2.Close()
        End If
    Catch ex As Exception
        ' Errors go to debug output rather than Logger, since Logger calls back into this method.
        Debug.WriteLine(ex.Message)
    End Try
End Sub
''' <summary>
''' Same rotation scheme as SaveLogEntry for the add/update log, whose older copy is
''' "_DBAddUpdateLog 1.txt"; unlike the main log, its failures are written to the main log through
''' Logger.
''' </summary>
Public Sub SaveAddUpdateLogEntry(ByVal sLogEntry As String)
    Try
        Dim sFileToSave1 As String = Nothing
        Dim sFileName As String = "_DBAddUpdateLog"
        Dim sFileExtension1 As String = ".txt"
        Dim sFile As String = log_iFileLocation + sFileName + sFileExtension1
        If System.IO.File.Exists(sFile) Then
            If RotateAddUpdateLogFile() = True Then
                sFileToSave1 = log_iFileLocation + sFileName + Str(1) + sFileExtension1
                If My.Computer.FileSystem.FileExists(sFileToSave1) Then
                    My.Computer.FileSystem.DeleteFile(sFileToSave1)
                    My.Computer.FileSystem.CopyFile(sFile, sFileToSave1)
                    My.Computer.FileSystem.DeleteFile(sFile)
                    Dim objWriter1 As New System.IO.StreamWriter(sFile, False)

                    objWriter1.WriteLine(sLogEntry)
                    objWriter1.Close()
                Else
                    My.Computer.FileSystem.CopyFile(sFile, sFileToSave1)
                    My.Computer.FileSystem.DeleteFile(sFile)
                    Dim objWriter1 As New System.IO.StreamWriter(sFile, False)

                    objWriter1.WriteLine(sLogEntry)
                    objWriter1.Close()
                End If
            Else
                Dim objWriter1 As New System.IO.StreamWriter(sFile, True)

                objWriter1.WriteLine(sLogEntry)
                objWriter1.Close()
            End If
        Else
            Dim objWriter2 As New System.IO.StreamWriter(sFile, False)

            objWriter2.WriteLine(sLogEntry)
            objWriter2.Close()
        End If
    Catch ex As Exception
        Logger(ex.Message)
    End Try
End Sub

''' <summary>
''' The parameter hides the module field of the same name; returns the whole file text, or Nothing
''' when the file doesn't exist.
''' </summary>
Function ReadNotesFile(ByVal sNotesFileLocation As String)
    If My.Computer.FileSystem.FileExists(sNotesFileLocation) Then
        Return My.Computer.FileSystem.ReadAllText(sNotesFileLocation)
    Else
        Return Nothing
    End If
End Function
Sub WriteToNotesFile(ByVal sNotesFileLocation As String, ByVal sText As String)
    ' Replaces the whole file with sText; nothing is caught here, so write errors reach the
    ' caller.
    My.Computer.FileSystem.WriteAllText(sNotesFileLocation, sText, False)
End Sub
''' <summary>
''' Writes List plus a line break to a file named by Letter followed by a dot in the input folder,
''' e.g. "A" gives .\Data\Input\A., replacing any earlier file of that name.
''' </summary>
Sub CreateStockListFile(ByVal Letter As String, ByVal List As String)
    Try
        Dim sFileExtension As String = "."
        Dim sFile As String = input_iFileLocation + Letter + sFileExtension
        If System.IO.File.Exists(sFile) Then
            My.Computer.FileSystem.DeleteFile(sFile)
            Dim objWriter1 As New System.IO.StreamWriter(sFile, False)

            objWriter1.WriteLine(List)
            objWriter1.Close()
        Else
            Dim objWriter2 As New System.IO.StreamWriter(sFile, False)

            objWriter2.WriteLine(List)
            objWriter2.Close()
        End If
    Catch ex As Exception
        Logger("CreateStockListFile()_Exception Error=" + ex.Message)
    End Try
End Sub

''' <summary>
''' Reads row ID 1 of DBBACKUPSCHEDULE, binds it to the dialog's grid, and takes cells 1 to 5 by
''' position, so the table's column order decides which value lands in which output. The same values
''' are also copied into the dialog's backup-schedule controls.
''' </summary>
Sub GetDBBackupSchedule(ByRef weekly As String, ByRef dayofweek As String, ByRef hour As String, ByRef minute As String, ByRef AMPM As String)
    Dim lsSearchSQL As String = Nothing
    Dim lsSearchData As New DataTable
    Dim l_FbDataAdapter As New FbDataAdapter
    Dim oFBConnection As New FbConnection(SQLConnectionString)
    Try

        lsSearchSQL = "SELECT * FROM ""DBBACKUPSCHEDULE"" WHERE ""ID""=1"


        l_FbDataAdapter = New FbDataAdapter(lsSearchSQL, oFBConnection)
        lsSearchData.Clear()
        l_FbDataAdapter.Fill(lsSearchData)
        FRM_DBTASKSDIALOG.dgv1.DataSource = lsSearchData
        weekly = FRM_DBTASKSDIALOG.dgv1.Rows(0).Cells(1).Value.ToString
        dayofweek = FRM_DBTASKSDIALOG.dgv1.Rows(0).Cells(2).Value.ToString
        hour = FRM_DBTASKSDIALOG.dgv1.Rows(0).Cells(3).Value.ToString
        minute = FRM_DBTASKSDIALOG.dgv1.Rows(0).Cells(4).Value.ToString
        ' Int converts the text, so "05" counts as 5 and loses its zero, giving "5", while "0" or
        ' "00" both become "0"; two-digit values such as "45" pass through unchanged.
        If Int(minute) >= 1 And Int(minute) <= 9 Then minute = minute.Replace("0", "") Else If Int(minute) = 0 Then minute = "0" Else minute = minute
        AMPM = FRM_DBTASKSDIALOG.dgv1.Rows(0).Cells(5).Value.ToString

        ' Only "y" or "Y" ticks the weekly box; any other value clears it.
        If weekly = "y" Or weekly = "Y" Then FRM_DBTASKSDIALOG.currentbkschedule_weekly.Checked = True Else FRM_DBTASKSDIALOG.currentbkschedule_weekly.Checked = False

        FRM_DBTASKSDIALOG.currentsbkchedule_dayofweek.Text = dayofweek
        FRM_DBTASKSDIALOG.currentbkschedule_hour.Text = hour
        ' Pads single digits back to two, e.g. "7" becomes "07" and "0" becomes "00"; as minute is
        ' ByRef, the caller receives the padded form.
        If Int(minute) <= 9 Then minute = "0" + minute
        FRM_DBTASKSDIALOG.currentbkschedule_minute.Text = minute
        FRM_DBTASKSDIALOG.currentbkschedule_AMPM.Text = AMPM

    Catch ex As Exception
        ' If the row or a cell is missing, the exception lands here and outputs assigned before
        ' the failure keep their new values.
        Logger("GetDBBackupSchedule()_Exception Error=" + ex.Message)
    End Try

End Sub
''' <summary>
''' Same steps as GetDBBackupSchedule, reading DBUPDATESCHEDULE and filling the dialog's
''' update-schedule controls.
''' </summary>
Sub GetDBUpdateSchedule(ByRef weekly As String, ByRef dayofweek As String, ByRef hour As String, ByRef minute As String, ByRef AMPM As String)
    Dim lsSearchSQL As String = Nothing
    Dim lsSearchData As New DataTable
    Dim l_FbDataAdapter As New FbDataAdapter
    Dim oFBConnection As New FbConnection(SQLConnectionString)
    Try

        lsSearchSQL = "SELECT * FROM ""DBUPDATESCHEDULE"" WHERE ""ID""=1"


        l_FbDataAdapter = New FbDataAdapter(lsSearchSQL, oFBConnection)
        lsSearchData.Clear()
        l_FbDataAdapter.Fill(lsSearchData)
        FRM_DBTASKSDIALOG.dgv1.DataSource = lsSearchData
        weekly = FRM_DBTASKSDIALOG.dgv1.Rows(0).Cells(1).Value.ToString
        dayofweek = FRM_DBTASKSDIALOG.dgv1.Rows(0).Cells(2).Value.ToString
        hour = FRM_DBTASKSDIALOG.dgv1.Rows(0).Cells(3).Value.ToString
        minute = FRM_DBTASKSDIALOG.dgv1.Rows(0).Cells(4).Value.ToString
        If Int(minute) >= 1 And Int(minute) <= 9 Then minute = minute.Replace("0", "") Else If Int(minute) = 0 Then minute = "0" Else minute = minute
        AMPM = FRM_DBTASKSDIALOG.dgv1.Rows(0).Cells(5).Value.ToString

        If weekly = "y" Or weekly = "Y" Then FRM_DBTASKSDIALOG.currentupdateschedule_weekly.Checked = True Else FRM_DBTASKSDIALOG.currentupdateschedule_weekly.Checked = False

        FRM_DBTASKSDIALOG.currentupdateschedule_dayofweek.Text = dayofweek
        FRM_DBTASKSDIALOG.currentupdateschedule_hour.Text = hour
        If Int(minute) <= 9 Then minute = "0" + minute
        FRM_DBTASKSDIALOG.currentupdateschedule_minute.Text = minute
        FRM_DBTASKSDIALOG.currentupdateschedule_AMPM.Text = AMPM

    Catch ex As Exception
        Logger("GetDBUpdateSchedule()_Exception Error=" + ex.Message)
    End Try

End Sub
''' <summary>
''' Overwrites the five columns of row ID 1; If(x, "") turns a Nothing argument into an empty
''' string. When no row has ID 1 the update changes nothing and raises no error, and the connection
''' is closed on both paths.
''' </summary>
Sub SetDBBackupSchedule(ByRef weekly As String, ByRef dayofweek As String, ByRef hour As String, ByRef minute As String, ByRef AMPM As String)
    Dim fbconn As New FbConnection(SQLConnectionString)
    Try
        fbconn.Open()
        Dim cmd As New FbCommand("UPDATE ""DBBACKUPSCHEDULE""" & "SET ""WEEKLY""=@WEEKLY," & """DAYOFWEEK""=@DAYOFWEEK," & """HOUR""=@HOUR," & """MINUTE""=@MINUTE," & """AMPM""=@AMPM " & "WHERE ""ID""=1", fbconn)
        cmd.Parameters.AddWithValue("@WEEKLY", If(weekly, ""))
        cmd.Parameters.AddWithValue("@DAYOFWEEK", If(dayofweek, ""))
        cmd.Parameters.AddWithValue("@HOUR", If(hour, ""))
        cmd.Parameters.AddWithValue("@MINUTE", If(minute, ""))
        cmd.Parameters.AddWithValue("@AMPM", If(AMPM, ""))

        cmd.ExecuteNonQuery()
        fbconn.Close()
    Catch ex As Exception
        fbconn.Close()
        Logger("SetDBBackupSchedule()_Exception Error=" + ex.Message)
    End Try

End Sub
''' <summary>
''' Same as SetDBBackupSchedule, applied to row ID 1 of DBUPDATESCHEDULE.
''' </summary>
Sub SetDBUpdateSchedule(ByRef weekly As String, ByRef dayofweek As String, ByRef hour As String, ByRef minute As String, ByRef AMPM As String)
    Dim fbconn As New FbConnection(SQLConnectionString)
    Try
        fbconn.Open()
        Dim cmd As New FbCommand("UPDATE ""DBUPDATESCHEDULE""" & "SET ""WEEKLY""=@WEEKLY," & """DAYOFWEEK""=@DAYOFWEEK," & """HOUR""=@HOUR," & """MINUTE""=@MINUTE," & """AMPM""=@AMPM " & "WHERE ""ID""=1", fbconn)
        cmd.Parameters.AddWithValue("@WEEKLY", If(weekly, ""))
        cmd.Parameters.AddWithValue("@DAYOFWEEK", If(dayofweek, ""))
        cmd.Parameters.AddWithValue("@HOUR", If(hour, ""))
        cmd.Parameters.AddWithValue("@MINUTE", If(minute, ""))
        cmd.Parameters.AddWithValue("@AMPM", If(AMPM, ""))

        cmd.ExecuteNonQuery()
        fbconn.Close()
    Catch ex As Exception
        fbconn.Close()
        Logger("SetDBUpdateSchedule()_Exception Error=" + ex.Message)
    End Try

End Sub

''' <summary>
''' Draws "percent% text" centred across the progress bar in red, using 8-point Arial when no font
''' is passed.
''' </summary>
Sub UpdateProgressBarLabel(ByVal PB1 As ProgressBar, ByVal sInputString As String, Optional ByVal oFont As Font = Nothing)
    Dim gr As Graphics = PB1.CreateGraphics()
    If IsNothing(oFont) Then
        oFont = New Font("Arial", 8, FontStyle.Regular)
    End If
    Dim strpercent As String

    Dim len As Integer
    ' Integer division truncates, e.g. Value 37 and Maximum 150 give 3700 \ 150 = 24; a Maximum of
    ' zero throws DivideByZeroException, which nothing here catches.
    strpercent = (PB1.Value * 100 \ PB1.Maximum()).ToString()
    strpercent = strpercent & "% " & sInputString
    ' Centres the text horizontally: for a 200-pixel bar and text measuring 60.4, 139.6 rounds to
    ' 140, and 140 \ 2 gives a left edge of 70.
    len = (PB1.Width - gr.MeasureString(strpercent, oFont).Width) \ 2
    ' The text is painted straight onto the control's surface, 5 pixels from the top, so it lasts
    ' only until the bar next repaints.
    gr.DrawString(strpercent, oFont, _
     Brushes.Red, len, 5)
    gr.Dispose()
End Sub

End Module
