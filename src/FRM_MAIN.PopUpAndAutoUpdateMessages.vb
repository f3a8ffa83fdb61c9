' Turns per-symbol progress reports from background add and update jobs into log lines,
' progress-bar positions and button captions on the main form. Each report method takes a date
' text, a thread name, a symbol, a running index, a status word and a note. It logs a <BEGIN> line
' with its worker thread's id and state, then one line for a COMPLETED, EXISTED or FAILED status.
' It then moves its progress bar to the index as a percentage of its job's total. When the index
' equals that total it logs <END> and restores the job's button caption. The auto-update starters
' set a caption to "Cancel Update", read every symbol of a table, and pass the symbols and a
' report method to StartDataJob, keeping the thread it returns.
Imports System.Math
Imports System.Threading
Imports Microsoft.Win32

Partial Public Class FRM_MAIN
    Inherits System.Windows.Forms.Form

#Region " Declare Threads "

#End Region

#Region " PopUpMenu Trd Section "

    ''' <summary>
    ''' Reports one symbol of the add job held in tATPopUpAddSymbolsData, with
    ''' iATTotalPopUpAddSymbolsData as the total. It sets form controls directly, so it must run on
    ''' the UI thread. The percentage is computed before the Try. With a total of zero, Index / 0
    ''' gives Infinity or NaN, and CInt then throws to the caller instead of reaching the log.
    ''' </summary>
    Public Sub GetATPopUpAddSymbolsDataMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Message As String, ByVal Note As String)

        Dim sLogEntry As String = Nothing
        Dim iPercentage As Integer = 0
        Dim sPercentText As String = Nothing
        ' The / operator divides as Double, and CInt rounds half to even. Index 3 of 8 gives 37.5,
        ' which becomes 38. Index 1 of 8 gives 12.5, which becomes 12. Index 8 of 8 gives exactly
        ' 100.
        iPercentage = CInt(Index / iATTotalPopUpAddSymbolsData * 100)
        ' The "###" format writes no digits for 0, so a zero percentage reaches the bar only
        ' through Val below, which reads that text as 0.
        sPercentText = iPercentage.ToString("###")

        Try

            ' A <BEGIN> line is written on every report, not just the first, so the log holds one
            ' per symbol. If the thread field is Nothing, reading ManagedThreadId throws and the
            ' Catch logs it. Then no status line, caption or progress is updated for this report.
            sLogEntry = "<BEGIN> " + ThreadName + " ID = " + tATPopUpAddSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tATPopUpAddSymbolsData.ThreadState.ToString
            AddUpdateLogger(sLogEntry)

            ' Status words are matched exactly. COMPLETED is logged as a new record and EXISTED as
            ' an updated one. Any other word gets no status line, but the bar below still moves.
            If Message = "COMPLETED" Then
                ' Gives a line such as "3 of 8, DT, SYM, COMPLETED (NEW), ERRORMESSAGE = note",
                ' with DT and Note written as passed in.
                sLogEntry = Index.ToString + " of " + iATTotalPopUpAddSymbolsData.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "COMPLETED (NEW), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            If Message = "EXISTED" Then
                sLogEntry = Index.ToString + " of " + iATTotalPopUpAddSymbolsData.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "EXISTED (UPDATED), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            ' A FAILED report moves the bar like the others, so a failing symbol does not hold the
            ' shown progress back.
            If Message = "FAILED" Then
                sLogEntry = Index.ToString + " of " + iATTotalPopUpAddSymbolsData.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "FAILED, " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            ' Only the report whose Index equals the total ends the job here. If that report never
            ' arrives, or arrives with another index, no <END> line is logged and the caption
            ' keeps its current text.
            If Index = iATTotalPopUpAddSymbolsData Then
                sLogEntry = "<END> " + ThreadName + " ID = " + tATPopUpAddSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tATPopUpAddSymbolsData.ThreadState.ToString
                AddUpdateLogger(sLogEntry)
                ' In ToolStrip text "&&" shows as a single "&" rather than a mnemonic.
                Me.bt_PopUpMenu_AddSymbolsData.Text = "Add Symbol(s) && Data"
            End If

            ' Position takes the number read back from the text: 38 for 3 of 8, and 0 when the
            ' format wrote no digits. The caption shows the same value, as in "38% Completed".
            Me.pb_Main_AddJob.Position = CInt(Val(sPercentText))
            Me.pb_Main_AddJob.Text = Val(sPercentText).ToString() + "% Completed"

        Catch ex As Exception
            ' Errors from logging or from the controls are written to the log and not rethrown, so
            ' the caller of the report does not see them.
            sLogEntry = Now.ToString + ", " + "GetMTPopUpAddSymbolsDataMessage()_Exception Error, Message=" + ex.Message
            AddUpdateLogger(sLogEntry)
        End Try

    End Sub
    ''' <summary>
    ''' Same steps as the add report, but for the update job. It uses iATTotalPopUpUpdateSymbols as
    ''' the denominator, pb_Main_UpdateJob for progress, and bt_PopUpMenu_UpdateSymbolsData for the
    ''' caption. It must run on the UI thread.
    ''' </summary>
    Public Sub GetATPopUpUpdateSymbolsDataMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Message As String, ByVal Note As String)

        Dim sLogEntry As String = Nothing
        Dim iPercentage As Integer = 0
        Dim sPercentText As String = Nothing
        ' Same arithmetic as the add report. With iATTotalPopUpUpdateSymbols = 4, Index 1 gives 25
        ' and Index 4 gives 100.
        iPercentage = CInt(Index / iATTotalPopUpUpdateSymbols * 100)
        sPercentText = iPercentage.ToString("###")

        Try

            ' Reads tATPopUpUpdateSymbolsData, so this report belongs to the update thread. If
            ' that field is Nothing, the call goes to the Catch before any progress is shown.
            sLogEntry = "<BEGIN> " + ThreadName + " ID = " + tATPopUpUpdateSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tATPopUpUpdateSymbolsData.ThreadState.ToString
            AddUpdateLogger(sLogEntry)

            If Message = "COMPLETED" Then
                sLogEntry = Index.ToString + " of " + iATTotalPopUpUpdateSymbols.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "COMPLETED (NEW), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            If Message = "EXISTED" Then
                sLogEntry = Index.ToString + " of " + iATTotalPopUpUpdateSymbols.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "EXISTED (UPDATED), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            ' As in the add report, a failure is logged with its Note and still counts toward the
            ' bar.
            If Message = "FAILED" Then
                sLogEntry = Index.ToString + " of " + iATTotalPopUpUpdateSymbols.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "FAILED, " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            ' "Update Selection" is put back only on the last index, together with the <END> line.
            If Index = iATTotalPopUpUpdateSymbols Then
                sLogEntry = "<END> " + ThreadName + " ID = " + tATPopUpUpdateSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tATPopUpUpdateSymbolsData.ThreadState.ToString
                AddUpdateLogger(sLogEntry)
                Me.bt_PopUpMenu_UpdateSymbolsData.Text = "Update Selection"
            End If

            ' The bar and its text move on every report, whatever the status word.
            Me.pb_Main_UpdateJob.Position = CInt(Val(sPercentText))
            Me.pb_Main_UpdateJob.Text = Val(sPercentText).ToString() + "% Completed"

        Catch ex As Exception
            sLogEntry = Now.ToString + ", " + "GetMTPopUpUpdateSymbolsDataMessage()_Exception Error, Message=" + ex.Message
            AddUpdateLogger(sLogEntry)
        End Try

    End Sub

    ''' <summary>
    ''' Per-symbol report for the tool add job. It uses iToolATTotalPopUpAddSymbolsData as the
    ''' denominator, pb_Tool_AddJob for progress, and at_PopUpMenu_AddSymbolsData. It must run on
    ''' the UI thread.
    ''' </summary>
    Public Sub GetToolATPopUpAddSymbolsDataMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Message As String, ByVal Note As String)

        Dim sLogEntry As String = Nothing
        Dim iPercentage As Integer = 0
        Dim sPercentText As String = Nothing
        ' Index 2 of 3 gives 66.666…, which CInt rounds to 67.
        iPercentage = CInt(Index / iToolATTotalPopUpAddSymbolsData * 100)
        sPercentText = iPercentage.ToString("###")

        Try

            ' Uses tToolATPopUpAddSymbolsData for the id and state, while the bar and caption are
            ' pb_Tool_AddJob and at_PopUpMenu_AddSymbolsData.
            sLogEntry = "<BEGIN> " + ThreadName + " ID = " + tToolATPopUpAddSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tToolATPopUpAddSymbolsData.ThreadState.ToString
            AddUpdateLogger(sLogEntry)

            If Message = "COMPLETED" Then
                sLogEntry = Index.ToString + " of " + iToolATTotalPopUpAddSymbolsData.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "COMPLETED (NEW), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            If Message = "EXISTED" Then
                sLogEntry = Index.ToString + " of " + iToolATTotalPopUpAddSymbolsData.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "EXISTED (UPDATED), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            If Message = "FAILED" Then
                sLogEntry = Index.ToString + " of " + iToolATTotalPopUpAddSymbolsData.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "FAILED, " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            ' Ends on iToolATTotalPopUpAddSymbolsData, the tool add total, and not on the main add
            ' job's total.
            If Index = iToolATTotalPopUpAddSymbolsData Then
                sLogEntry = "<END> " + ThreadName + " ID = " + tToolATPopUpAddSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tToolATPopUpAddSymbolsData.ThreadState.ToString
                AddUpdateLogger(sLogEntry)
                Me.at_PopUpMenu_AddSymbolsData.Text = "Add Symbol(s) && Data"
            End If

            Me.pb_Tool_AddJob.Position = CInt(Val(sPercentText))
            Me.pb_Tool_AddJob.Text = Val(sPercentText).ToString() + "% Completed"

        Catch ex As Exception
            sLogEntry = Now.ToString + ", " + "GetToolATPopUpAddSymbolsDataMessage()_Exception Error, Message=" + ex.Message
            AddUpdateLogger(sLogEntry)
        End Try

    End Sub
    ''' <summary>
    ''' Reports one symbol of the job held in tToolBTPopUpAddSymbolsData, with
    ''' iToolBTTotalPopUpAddSymbolsData as its total. It drives the same pb_Tool_AddJob bar and
    ''' at_PopUpMenu_AddSymbolsData caption as GetToolATPopUpAddSymbolsDataMessage. If both jobs
    ''' report at once, the bar shows whichever report came last. It must run on the UI thread.
    ''' </summary>
    Public Sub GetToolBTPopUpAddSymbolsDataMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Message As String, ByVal Note As String)

        Dim sLogEntry As String = Nothing
        Dim iPercentage As Integer = 0
        Dim sPercentText As String = Nothing
        ' Only this job's own index and total set the percentage. With 5 of 20 it gives 25, even
        ' if the other tool add job stands elsewhere.
        iPercentage = CInt(Index / iToolBTTotalPopUpAddSymbolsData * 100)
        sPercentText = iPercentage.ToString("###")

        Try

            sLogEntry = "<BEGIN> " + ThreadName + " ID = " + tToolBTPopUpAddSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tToolBTPopUpAddSymbolsData.ThreadState.ToString
            AddUpdateLogger(sLogEntry)

            If Message = "COMPLETED" Then
                sLogEntry = Index.ToString + " of " + iToolBTTotalPopUpAddSymbolsData.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "COMPLETED (NEW), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            If Message = "EXISTED" Then
                sLogEntry = Index.ToString + " of " + iToolBTTotalPopUpAddSymbolsData.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "EXISTED (UPDATED), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            If Message = "FAILED" Then
                sLogEntry = Index.ToString + " of " + iToolBTTotalPopUpAddSymbolsData.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "FAILED, " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            ' The end test uses this job's own total.
            If Index = iToolBTTotalPopUpAddSymbolsData Then
                sLogEntry = "<END> " + ThreadName + " ID = " + tToolBTPopUpAddSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tToolBTPopUpAddSymbolsData.ThreadState.ToString
                AddUpdateLogger(sLogEntry)
                ' Either tool add job finishing resets the shared caption, even while the other
                ' one is still reporting.
                Me.at_PopUpMenu_AddSymbolsData.Text = "Add Symbol(s) && Data"
            End If

            ' Sets the shared bar that the other tool add report also sets.
            Me.pb_Tool_AddJob.Position = CInt(Val(sPercentText))
            Me.pb_Tool_AddJob.Text = Val(sPercentText).ToString() + "% Completed"

        Catch ex As Exception
            sLogEntry = Now.ToString + ", " + "GetToolATPopUpAddSymbolsDataMessage()_Exception Error, Message=" + ex.Message
            AddUpdateLogger(sLogEntry)
        End Try

    End Sub

    ''' <summary>
    ''' Per-symbol report for the tool update job. It uses iToolATTotalPopUpUpdateSymbols as the
    ''' denominator, pb_Tool_UpdateJob for progress, and at_PopUpMenu_Update. It must run on the UI
    ''' thread.
    ''' </summary>
    Public Sub GetToolATPopUpUpdateSymbolsDataMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Message As String, ByVal Note As String)

        Dim sLogEntry As String = Nothing
        Dim iPercentage As Integer = 0
        Dim sPercentText As String = Nothing
        ' Index 1 of 200 gives 0.5, which CInt rounds to 0, so the bar stays at 0 until Index 2
        ' gives 1.
        iPercentage = CInt(Index / iToolATTotalPopUpUpdateSymbols * 100)
        sPercentText = iPercentage.ToString("###")

        Try

            ' The id and state come from tToolATPopUpUpdateSymbolsData.
            sLogEntry = "<BEGIN> " + ThreadName + " ID = " + tToolATPopUpUpdateSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tToolATPopUpUpdateSymbolsData.ThreadState.ToString
            AddUpdateLogger(sLogEntry)

            If Message = "COMPLETED" Then
                sLogEntry = Index.ToString + " of " + iToolATTotalPopUpUpdateSymbols.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "COMPLETED (NEW), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            If Message = "EXISTED" Then
                sLogEntry = Index.ToString + " of " + iToolATTotalPopUpUpdateSymbols.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "EXISTED (UPDATED), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            If Message = "FAILED" Then
                sLogEntry = Index.ToString + " of " + iToolATTotalPopUpUpdateSymbols.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "FAILED, " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            If Index = iToolATTotalPopUpUpdateSymbols Then
                sLogEntry = "<END> " + ThreadName + " ID = " + tToolATPopUpUpdateSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tToolATPopUpUpdateSymbolsData.ThreadState.ToString
                AddUpdateLogger(sLogEntry)
                ' Both tool update reports reset this caption, each when its own index reaches its
                ' own total.
                Me.at_PopUpMenu_Update.Text = "Update Selection"
            End If

            ' Shares pb_Tool_UpdateJob with the other tool update report.
            Me.pb_Tool_UpdateJob.Position = CInt(Val(sPercentText))
            Me.pb_Tool_UpdateJob.Text = Val(sPercentText).ToString() + "% Completed"

        Catch ex As Exception
            sLogEntry = Now.ToString + ", " + "GetToolBTPopUpUpdateSymbolsDataMessage()_Exception Error, Message=" + ex.Message
            AddUpdateLogger(sLogEntry)
        End Try

    End Sub
    ''' <summary>
    ''' Per-symbol report for the job held in tToolBTPopUpUpdateSymbolsData, using
    ''' iToolBTTotalPopUpUpdateSymbols as its denominator. It shares pb_Tool_UpdateJob and
    ''' at_PopUpMenu_Update with the report above. It must run on the UI thread.
    ''' </summary>
    Public Sub GetToolBTPopUpUpdateSymbolsDataMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Message As String, ByVal Note As String)

        Dim sLogEntry As String = Nothing
        Dim iPercentage As Integer = 0
        Dim sPercentText As String = Nothing
        ' Index and iToolBTTotalPopUpUpdateSymbols alone set the shared bar. When both update jobs
        ' run, the bar can jump between the two jobs' percentages.
        iPercentage = CInt(Index / iToolBTTotalPopUpUpdateSymbols * 100)
        sPercentText = iPercentage.ToString("###")

        Try

            sLogEntry = "<BEGIN> " + ThreadName + " ID = " + tToolBTPopUpUpdateSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tToolBTPopUpUpdateSymbolsData.ThreadState.ToString
            AddUpdateLogger(sLogEntry)

            If Message = "COMPLETED" Then
                sLogEntry = Index.ToString + " of " + iToolBTTotalPopUpUpdateSymbols.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "COMPLETED (NEW), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            If Message = "EXISTED" Then
                sLogEntry = Index.ToString + " of " + iToolBTTotalPopUpUpdateSymbols.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "EXISTED (UPDATED), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            If Message = "FAILED" Then
                sLogEntry = Index.ToString + " of " + iToolBTTotalPopUpUpdateSymbols.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "FAILED, " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
            End If
            ' With a total of 10, only the report with Index 10 logs <END> and restores the
            ' caption.
            If Index = iToolBTTotalPopUpUpdateSymbols Then
                sLogEntry = "<END> " + ThreadName + " ID = " + tToolBTPopUpUpdateSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tToolBTPopUpUpdateSymbolsData.ThreadState.ToString
                AddUpdateLogger(sLogEntry)
                Me.at_PopUpMenu_Update.Text = "Update Selection"
            End If

            ' The last writer to pb_Tool_UpdateJob decides what it shows.
            Me.pb_Tool_UpdateJob.Position = CInt(Val(sPercentText))
            Me.pb_Tool_UpdateJob.Text = Val(sPercentText).ToString() + "% Completed"

        Catch ex As Exception
            sLogEntry = Now.ToString + ", " + "GetToolATPopUpUpdateSymbolsDataMessage()_Exception Error, Message=" + ex.Message
            AddUpdateLogger(sLogEntry)
        End Try

    End Sub

#End Region

#Region " Auto Add/Update "

    ''' <summary>
    ''' Reports one symbol of the BASICTABLE auto-update started by AutoUpdateBasicStockTable, with
    ''' iBTAutoUpdateSymbols as the total. Besides the log and the pb_LoadData_UpdateBT bar, it
    ''' writes a short progress line to lbl_BTAutoUpdateSymbolsMessage. It must run on the UI
    ''' thread.
    ''' </summary>
    Public Sub GetBTAutoUpdateSymbolsDataMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Message As String, ByVal Note As String)

        Dim sLogEntry As String = Nothing
        Dim iPercentage As Integer = 0
        Dim sPercentText As String = Nothing
        ' With 250 symbols, Index 100 gives 40 and Index 250 gives 100.
        iPercentage = CInt(Index / iBTAutoUpdateSymbols * 100)
        sPercentText = iPercentage.ToString("###")

        Try

            ' The thread read here is the one AutoUpdateBasicStockTable stored from StartDataJob.
            sLogEntry = "<BEGIN> " + ThreadName + " ID = " + tBTAutoUpdateSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tBTAutoUpdateSymbolsData.ThreadState.ToString
            AddUpdateLogger(sLogEntry)

            If Message = "COMPLETED" Then
                sLogEntry = Index.ToString + " of " + iBTAutoUpdateSymbols.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "COMPLETED (NEW), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
                ' The label shows, for example, "Processed 3 of 8 (SYM)". It changes only for the
                ' three known status words, so an unknown word moves the bar but leaves the label
                ' on the previous symbol.
                lbl_BTAutoUpdateSymbolsMessage.Text = "Processed " + Index.ToString + " of " + iBTAutoUpdateSymbols.ToString + " (" + Symbol + ")"
            End If
            If Message = "EXISTED" Then
                sLogEntry = Index.ToString + " of " + iBTAutoUpdateSymbols.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "EXISTED (UPDATED), " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
                lbl_BTAutoUpdateSymbolsMessage.Text = "Processed " + Index.ToString + " of " + iBTAutoUpdateSymbols.ToString + " (" + Symbol + ")"
            End If
            If Message = "FAILED" Then
                sLogEntry = Index.ToString + " of " + iBTAutoUpdateSymbols.ToString + ", " + _
                           DT + ", " + _
                           Symbol + ", " + _
                           "FAILED, " + _
                           "ERRORMESSAGE = " + Note
                AddUpdateLogger(sLogEntry)
                ' A failed symbol still counts as processed in the label.
                lbl_BTAutoUpdateSymbolsMessage.Text = "Processed " + Index.ToString + " of " + iBTAutoUpdateSymbols.ToString + " (" + Symbol + ")"
            End If
            If Index = iBTAutoUpdateSymbols Then
                sLogEntry = "<END> " + ThreadName + " ID = " + tBTAutoUpdateSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tBTAutoUpdateSymbolsData.ThreadState.ToString
                AddUpdateLogger(sLogEntry)
                ' Restores the caption that AutoUpdateBasicStockTable set to "Cancel Update",
                ' showing the user that the job is over.
                btn_UpdateBasicDBTable.Text = "Update"
            End If

            ' The bar follows the same rounding as the label's count: 3 of 8 shows 38 while the
            ' label says 3 of 8.
            Me.pb_LoadData_UpdateBT.Position = CInt(Val(sPercentText))
            Me.pb_LoadData_UpdateBT.Text = Val(sPercentText).ToString() + "% Completed"

        Catch ex As Exception
            sLogEntry = Now.ToString + ", " + "GetBTAutoUpdateSymbolsDataMessage()_Exception Error, Message=" + ex.Message
            AddUpdateLogger(sLogEntry)
        End Try

    End Sub

    ''' <summary>
    ''' Updates the data of every symbol stored in BASICTABLE on a new thread. Each symbol is
    ''' reported to GetBTAutoUpdateSymbolsDataMessage, which puts the caption back on the last one.
    ''' </summary>
    Public Sub AutoUpdateBasicStockTable()
        ' The caption is changed before the job starts, so the end report, which puts "Update"
        ' back, comes after it.
        btn_UpdateBasicDBTable.Text = "Cancel Update"
        ' GetTableSymbols is an argument, so it runs first on the calling thread and the whole
        ' symbol list is read before the job starts. The returned thread is kept in
        ' tBTAutoUpdateSymbolsData, which the report reads for its id and state.
        tBTAutoUpdateSymbolsData = StartDataJob(sBASICTABLE, GetTableSymbols(sBASICTABLE), AddressOf GetBTAutoUpdateSymbolsDataMessage, iBTAutoUpdateSymbols, tBTAutoUpdateSymbolsDataName)
    End Sub

    ''' <summary>
    ''' Same as AutoUpdateBasicStockTable, for ADVANCETABLE, reporting to
    ''' GetATAutoUpdateSymbolsDataMessage.
    ''' </summary>
    Public Sub AutoUpdateAdvanceStockTable()
        ' Same order as the basic starter: caption first, then the symbol list, then the job.
        btn_UpdateAdvanceDBTable.Text = "Cancel Update"
        ' The thread is kept in tATAutoUpdateSymbolsData, and iATAutoUpdateSymbols is passed with
        ' it as the job's total.
        tATAutoUpdateSymbolsData = StartDataJob(sADVANCETABLE, GetTableSymbols(sADVANCETABLE), AddressOf GetATAutoUpdateSymbolsDataMessage, iATAutoUpdateSymbols, tATAutoUpdateSymbolsDataName)
    End Sub

    ''' <summary>
    ''' Every "Symbol" stored in the table, in a 1-based Collection.
    ''' </summary>
    Private Function GetTableSymbols(ByVal TableName As String) As Collection
        ' Collection.Add without a key keeps duplicates, so a symbol stored twice is processed
        ' twice.
        Dim cSymbols As New Collection
        ' The table name is put inside double quotes as an identifier, so it is used exactly as
        ' written. With no ORDER BY, symbols come in whatever order the database returns them, and
        ' the job's index follows that order.
        For Each row As DataRow In GetBasicQueryResult("SELECT ""Symbol"" FROM """ & TableName & """").Rows
            ' row(0) is the single selected column, the Symbol value, turned into text.
            cSymbols.Add(row(0).ToString)
        Next
        ' An empty table gives an empty Collection, and the job then has no symbols to report.
        Return cSymbols
    End Function

#End Region

End Class
