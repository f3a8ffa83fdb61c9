' Handles the main form's table loading, grid context menus, stock quotes and notes. Table loads
' fill DataTables from Firebird through the shared conn, using the SQLConnectionString picked when
' the form loads. Right clicks on the grids store the selected symbols in cSelectedStocks and
' iSelectedStocksCount and set TableName before a popup menu opens. A quote fetch runs on its own
' thread with DisplayQuote as the callback given to ClassStockQuote, and iTotalQuote and
' sStockQuoteCollection tell DisplayQuote when the run is over. Background symbol updates report
' to the log and progress bar through GetATAutoUpdateSymbolsDataMessage, and the notes tab
' switches between a read-only state, set by LoadNotes, and an edit state.
Imports System.ComponentModel
Imports System.Threading
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Data
Imports System.Math
Imports FirebirdSql.Data.FirebirdClient
Imports mshtml

Partial Public Class FRM_MAIN
    Inherits System.Windows.Forms.Form

#Region "...AT LoadData Progress..."

    ''' <summary>
    ''' Reports one step of the background symbol update, where Index is the 1-based position of the
    ''' symbol just processed and iATAutoUpdateSymbols is the total. Each call logs a &lt;BEGIN&gt;
    ''' line with the worker thread's id and state, then a result line when Message is COMPLETED,
    ''' EXISTED or FAILED; any other Message only moves the progress bar. The call whose Index
    ''' equals the total also logs &lt;END&gt; and resets the update button's caption.
    ''' </summary>
    Sub GetATAutoUpdateSymbolsDataMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Message As String, ByVal Note As String)

        Dim sLogMessage, sProgress As String
        Dim iProgress As Integer

        ' The / operator divides without truncating, and the assignment rounds: 2 of 3 gives
        ' 66.67, stored as 67. A zero total makes this line throw, and because it runs before the
        ' Try the exception reaches the caller.
        iProgress = (Index / iATAutoUpdateSymbols) * 100
        ' The ### format writes no digits for a zero value; Val below reads such text as 0, so the
        ' bar still gets a number.
        sProgress = iProgress.ToString("###")

        Try
            ' Written on every call, not only the first, so the log gets one <BEGIN> line per
            ' processed symbol. If tATAutoUpdateSymbolsData is not assigned, this line throws and
            ' the Catch logs it, skipping the label and the progress bar.
            sLogMessage = "<BEGIN> " & ThreadName & " ID = " & tATAutoUpdateSymbolsData.ManagedThreadId.ToString & _
                "  Thread State = " & tATAutoUpdateSymbolsData.ThreadState.ToString
            AddUpdateLogger(sLogMessage)

            If Message = "COMPLETED" Then
                sLogMessage = Index.ToString & " of " & iATAutoUpdateSymbols.ToString & ", " & _
                    DT & ", " & Symbol & ", COMPLETED (NEW), " & _
                    "ERRORMESSAGE = " & Note
                AddUpdateLogger(sLogMessage)

                ' The label text is the same for all three outcomes; only the log line tells them
                ' apart.
                lbl_ATAutoUpdateSymbolsMessage.Text = "Processed " & Index.ToString & " of " & _
                    iATAutoUpdateSymbols.ToString & " (" & Symbol & ")"
            End If

            If Message = "EXISTED" Then
                sLogMessage = Index.ToString & " of " & iATAutoUpdateSymbols.ToString & ", " & _
                    DT & ", " & Symbol & ", EXISTED (UPDATED), " & _
                    "ERRORMESSAGE = " & Note
                AddUpdateLogger(sLogMessage)

                lbl_ATAutoUpdateSymbolsMessage.Text = "Processed " & Index.ToString & " of " & _
                    iATAutoUpdateSymbols.ToString & " (" & Symbol & ")"
            End If


            If Message = "FAILED" Then
                sLogMessage = Index.ToString & " of " & iATAutoUpdateSymbols.ToString & ", " & _
                    DT & ", " & Symbol & ", FAILED, " & _
                    "ERRORMESSAGE = " & Note
                AddUpdateLogger(sLogMessage)

                lbl_ATAutoUpdateSymbolsMessage.Text = "Processed " & Index.ToString & " of " & _
                     iATAutoUpdateSymbols.ToString & " (" & Symbol & ")"
            End If

            ' Completion is detected by index, not by message, so the final call logs <END>
            ' whatever its outcome, and even a call with an unknown Message ends the run.
            If Index = iATAutoUpdateSymbols Then
                sLogMessage = "<END> " & ThreadName & " ID = " & tATAutoUpdateSymbolsData.ManagedThreadId.ToString & _
                    "  Thread State = " & tATAutoUpdateSymbolsData.ThreadState.ToString
                AddUpdateLogger(sLogMessage)

                btn_UpdateAdvanceDBTable.Text = "Update"
            End If

            ' Val re-parses the formatted text, so 2 of 3 sets Position to 67 and the text to "67%
            ' Completed".
            pb_LoadData_UpdateAT.Position = Val(sProgress)
            pb_LoadData_UpdateAT.Text = Val(sProgress).ToString & "% Completed"

        Catch ex As Exception
            sLogMessage = Now.ToString & ", " & "GetATAutoUpdateSymbolsDataMessage()_Exception Error, " & _
                "Message=" & ex.Message
            AddUpdateLogger(sLogMessage)
        End Try

    End Sub

#End Region

#Region "...LoadDataTable.."

    ''' <summary>
    ''' Loads one of three Firebird tables into a new DataTable through the form's shared conn. The
    ''' name must be BASICTABLE, ADVANCETABLE or SPLITTABLE exactly; any other name returns an empty
    ''' table with no columns, and a failed query is logged and returns Nothing, so callers must
    ''' handle both results.
    ''' </summary>
    Function LoadDataTable(ByVal TableName As String) As DataTable

        Dim sMessage As String = Nothing
        Dim dt As New DataTable
        Dim FbDapter As New FbDataAdapter

        ' A fresh wait notice for each call, shown while Fill runs and closed on both the success
        ' and the failure path.
        Dim fbFrm_LoadingStatus As New FRM_LOADINGSTATUS

        Try
            Select Case TableName

                Case "BASICTABLE"
                    ' The connection string is applied again on every load, so it follows whatever
                    ' mode FRM_MAIN_Load picked.
                    conn.ConnectionString = SQLConnectionString
                    fbFrm_LoadingStatus.Show()
                    ' Refresh paints the notice now, because Fill blocks the calling thread and
                    ' the form would get no chance to paint until the load ends.
                    fbFrm_LoadingStatus.Refresh()
                    Me.Cursor = Cursors.WaitCursor
                    FbDapter = New FbDataAdapter(SQLQueryBasicDataTable, conn)
                    dt.Clear()
                    ' Fill opens conn itself when it is closed and puts it back in that state
                    ' afterwards, so no explicit Open or Close is needed.
                    FbDapter.Fill(dt)
                    ' On an exception the Catch closes this form and restores the cursor.
                    fbFrm_LoadingStatus.Close()
                    Me.Cursor = Cursors.Default

                Case "ADVANCETABLE"
                    conn.ConnectionString = SQLConnectionString
                    fbFrm_LoadingStatus.Show()
                    fbFrm_LoadingStatus.Refresh()
                    Me.Cursor = Cursors.WaitCursor
                    FbDapter = New FbDataAdapter(SQLQueryAdvanceDataTable, conn)
                    dt.Clear()
                    FbDapter.Fill(dt)
                    fbFrm_LoadingStatus.Close()
                    Me.Cursor = Cursors.Default

                Case "SPLITTABLE"
                    conn.ConnectionString = SQLConnectionString
                    fbFrm_LoadingStatus.Show()
                    fbFrm_LoadingStatus.Refresh()
                    Me.Cursor = Cursors.WaitCursor
                    FbDapter = New FbDataAdapter(SQLQuerySplitDataTable, conn)
                    dt.Clear()
                    FbDapter.Fill(dt)
                    fbFrm_LoadingStatus.Close()
                    Me.Cursor = Cursors.Default

            End Select

            ' Assigning to the function name sets the return value; execution goes on to End
            ' Function.
            LoadDataTable = dt

        Catch ex As Exception
            sMessage = Now.ToString & ", " & "LoadStockTable()_Exception Error, " & _
                "Message=" & ex.Message
            Logger(sMessage)
            fbFrm_LoadingStatus.Close()
            Me.Cursor = Cursors.Default

            Return Nothing
        End Try

    End Function

#End Region

#Region "...LoadSplitDataTable.."


    ''' <summary>
    ''' Reads all of SPLITTABLE with no wait notice or cursor change, unlike LoadDataTable. Failures
    ''' are logged and return Nothing.
    ''' </summary>
    Function LoadSplitDataTable() As DataTable

        Dim sMessage, sQuery As String
        Dim dt As New DataTable
        Dim FbDapter As New FbDataAdapter

        sMessage = Nothing


        Try

            ' Chr(34) wraps the name in double quotes, which Firebird treats as a quoted
            ' identifier matched exactly as written, upper case included.
            sQuery = "SELECT * FROM " & Chr(34) & "SPLITTABLE" & Chr(34)

            conn.ConnectionString = SQLConnectionString
            FbDapter = New FbDataAdapter(sQuery, conn)
            dt.Clear()
            FbDapter.Fill(dt)

            LoadSplitDataTable = dt

        Catch ex As Exception
            sMessage = Now.ToString & ", " & "LoadSplitDataTable()_Exception Error, " & _
                "Message=" & ex.Message
            Logger(sMessage)

            Return Nothing
        End Try

    End Function

#End Region

#Region "...FRM_MAIN_Load..."

    ''' <summary>
    ''' Picks the connection string from the default instance of FRM_SERVERMODE. If neither option
    ''' is checked, embedded mode is used. Pools are cleared first so idle connections opened under
    ''' the other mode are closed. The default instance of FRM_DBTASKSDIALOG is created here, so
    ''' its timer runs the saved schedules from the start.
    ''' </summary>
    Public Sub FRM_MAIN_Load(sender As [Object], e As EventArgs) Handles MyBase.Load

        Dim sMessage As String = Nothing

        Try

            If FRM_SERVERMODE.RadioButton_Embedded.Checked = True Then
                FbConnection.ClearAllPools()
                SQLConnectionString = SQLConnectionString_Embedded
            ElseIf FRM_SERVERMODE.RadioButton_ClientServer.Checked = True Then
                FbConnection.ClearAllPools()
                SQLConnectionString = SQLConnectionString_ClientServer
            Else
                FbConnection.ClearAllPools()
                SQLConnectionString = SQLConnectionString_Embedded
            End If
            FRM_DBTASKSDIALOG.Timer1.Enabled = True


        Catch ex As Exception
            sMessage = Now.ToString & ", " & "FRM_MAIN_Load()_Exception Error, " & _
               "Message=" & ex.Message
            Logger(sMessage)
        End Try

    End Sub

#End Region

#Region "...Main"

    ''' <summary>
    ''' Any click sets TableName, and cb_TableName, from the grid's layout; a right click also
    ''' gathers the symbols of every selected row and opens bt_PopUpMenu. The layout is told apart
    ''' by where the Symbol header sits: column 3 means the basic table, column 2 the advance table.
    ''' </summary>
    Private Sub DGV_Main_MouseClick(sender As Object, e As MouseEventArgs) Handles DGV_Main.MouseClick
        Dim p As New Point
        Dim pSymbolsStrip As New Point
        Dim iRowCount, i As Integer
        Dim ClickedItem As String

        iRowCount = DGV_Main.RowCount

        Try
            ' The column count is checked before the header is read, so a grid with fewer columns
            ' is never indexed past its column list.
            If DGV_Main.Columns.Count >= 4 Then
                If Trim(DGV_Main.Columns(3).HeaderCell.Value.ToString) = "Symbol" Then
                    cb_TableName.Text = sBASICTABLE
                    TableName = sBASICTABLE
                    'Get Selected Row From DGV_Main
                    If e.Button = Windows.Forms.MouseButtons.Right Then

                        ' Count and collection are rebuilt on each right click, so they hold only
                        ' the current selection when the menu opens. With rows 0 and 2 selected
                        ' holding MSFT and IBM, the count is 2 and the collection holds those two
                        ' strings.
                        iSelectedStocksCount = 0
                        cSelectedStocks = New Collection
                        For i = 0 To iRowCount - 1
                            If DGV_Main.Rows(i).Selected = True Then
                                'Get CompanySymbol
                                ClickedItem = DGV_Main.Rows(i).Cells(3).Value.ToString
                                cSelectedStocks.Add(ClickedItem)
                                iSelectedStocksCount += 1

                            End If
                        Next


                        ' e is relative to the grid while Show(Me, p) takes form coordinates, so
                        ' fixed offsets move the point to the form: a click at (400, 20) puts the
                        ' menu at (150, 170).
                        p.X = e.X - 250
                        p.Y = e.Y + 150

                        bt_PopUpMenu.Show(Me, p)
                    End If
                End If
            End If

            ' This check is independent of the one above, so if both headers read Symbol the
            ' advance-table branch runs last, overwriting TableName and, on a right click, the
            ' collected symbols, and opening the menu again.
            If DGV_Main.Columns.Count >= 3 Then
                If Trim(DGV_Main.Columns(2).HeaderCell.Value.ToString) = "Symbol" Then
                    cb_TableName.Text = sADVANCETABLE
                    TableName = sADVANCETABLE
                    'Get Selected Row From DGV_Main
                    If e.Button = Windows.Forms.MouseButtons.Right Then

                        iSelectedStocksCount = 0
                        cSelectedStocks = New Collection
                        For i = 0 To iRowCount - 1
                            If DGV_Main.Rows(i).Selected = True Then
                                'Get CompanySymbol
                                ClickedItem = DGV_Main.Rows(i).Cells(2).Value.ToString
                                cSelectedStocks.Add(ClickedItem)
                                iSelectedStocksCount += 1

                            End If
                        Next


                        pSymbolsStrip.X = e.X - 250
                        pSymbolsStrip.Y = e.Y + 150

                        bt_PopUpMenu.Show(Me, pSymbolsStrip)
                    End If

                End If
            End If

        Catch ex As Exception
            Logger("bt_DGV_Main_MouseClick()_Exception Error=" & ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Same logic as the main grid's handler, applied to DGV_Advance, except that it opens
    ''' at_PopUpMenu and leaves cb_TableName unchanged.
    ''' </summary>
    Private Sub DGV_Advance_MouseClick(sender As Object, e As MouseEventArgs) Handles DGV_Advance.MouseClick
        Dim p As New Point
        Dim pSymbolsStrip As New Point
        Dim iRowCount, i As Integer
        Dim ClickedItem As String

        iRowCount = DGV_Advance.RowCount

        Try

            If DGV_Advance.Columns.Count >= 4 Then
                If Trim(DGV_Advance.Columns(3).HeaderCell.Value.ToString) = "Symbol" Then
                    TableName = sBASICTABLE
                    'Get Selected Row From DGV_Advance
                    If e.Button = Windows.Forms.MouseButtons.Right Then

                        iSelectedStocksCount = 0
                        cSelectedStocks = New Collection
                        For i = 0 To iRowCount - 1
                            If DGV_Advance.Rows(i).Selected = True Then
                                'Get CompanySymbol
                                ClickedItem = DGV_Advance.Rows(i).Cells(3).Value.ToString
                                cSelectedStocks.Add(ClickedItem)
                                iSelectedStocksCount += 1

                            End If
                        Next


                        p.X = e.X - 250
                        p.Y = e.Y + 150

                        at_PopUpMenu.Show(Me, p)
                    End If

                End If
            End If

            If DGV_Advance.Columns.Count >= 3 Then
                If Trim(DGV_Advance.Columns(2).HeaderCell.Value.ToString) = "Symbol" Then
                    TableName = sADVANCETABLE
                    'Get Selected Row From DGV_Advance
                    If e.Button = Windows.Forms.MouseButtons.Right Then

                        iSelectedStocksCount = 0
                        cSelectedStocks = New Collection
                        For i = 0 To iRowCount - 1
                            If DGV_Advance.Rows(i).Selected = True Then
                                'Get CompanySymbol
                                ClickedItem = DGV_Advance.Rows(i).Cells(2).Value.ToString
                                cSelectedStocks.Add(ClickedItem)
                                iSelectedStocksCount += 1

                            End If
                        Next


                        pSymbolsStrip.X = e.X - 250
                        pSymbolsStrip.Y = e.Y + 150

                        at_PopUpMenu.Show(Me, pSymbolsStrip)
                    End If

                End If
            End If

        Catch ex As Exception
            Logger("at_DGV_Advance_MouseClick()_Exception Error=" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Only a right click does anything; the menu opens at fixed offsets from the click point, so a
    ''' click at (10, 10) in the grid puts it at (860, 185) on the form.
    ''' </summary>
    Private Sub DGV_SingleView_MouseClick(sender As Object, e As MouseEventArgs) Handles DGV_SingleView.MouseClick
        Dim p As New Point

        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                p.X = e.X + 850
                p.Y = e.Y + 175

                SingleView_PopUpMenu.Show(Me, p)
            End If

        Catch ex As Exception
            Logger(ex.Message)

        End Try
    End Sub

#End Region

#Region "...YahooQuote"

    ''' <summary>
    ''' Called once per fetched quote, with Index 1 to 3 naming the panel to fill. Each filled panel
    ''' adds its symbol to sStockQuoteCollection, giving text such as (MSFT)(IBM). An Index above 3
    ''' fills no panel but can still end the run.
    ''' </summary>
    Public Sub DisplayQuote(ByVal Index As Integer, ByVal sQuote As ClassStockQuote.StockQuoteAttributes, ByVal Message As String, ByVal Note As String)


        Try


            If Index = 1 Then

                lbl_Stock1.Text = sQuote.StockName
                lbl1_1yTargetEst.Text = sQuote.OneYearTargetEst
                lbl1_52wkRange.Text = sQuote.FiftyTwoWeekRange
                lbl1_Ask.Text = sQuote.Ask
                lbl1_AvgVol.Text = sQuote.AvgVol
                lbl1_Bid.Text = sQuote.Bid
                lbl1_Change.Text = sQuote.Change
                lbl1_DaysRange.Text = sQuote.DayRange
                lbl1_DivYield.Text = sQuote.DivYield
                lbl1_EPS.Text = sQuote.EPS
                lbl1_LastTrade.Text = sQuote.LastTrade
                lbl1_MarketCap.Text = sQuote.MarketCapital
                lbl1_Open.Text = sQuote.Open
                lbl1_PE.Text = sQuote.PE
                lbl1_PrevClose.Text = sQuote.PreviousClose
                lbl1_TradeTime.Text = sQuote.TradeTime
                lbl1_Volume.Text = sQuote.Volume
                img1.Image = sQuote.GraphImage

                sStockQuoteCollection += "(" & sQuote.StockSymbol & ")"

            End If

            If Index = 2 Then

                lbl_Stock2.Text = sQuote.StockName
                lbl2_1yTargetEst.Text = sQuote.OneYearTargetEst
                lbl2_52wkRange.Text = sQuote.FiftyTwoWeekRange
                lbl2_Ask.Text = sQuote.Ask
                lbl2_AvgVol.Text = sQuote.AvgVol
                lbl2_Bid.Text = sQuote.Bid
                lbl2_Change.Text = sQuote.Change
                lbl2_DaysRange.Text = sQuote.DayRange
                lbl2_DivYield.Text = sQuote.DivYield
                lbl2_EPS.Text = sQuote.EPS
                lbl2_LastTrade.Text = sQuote.LastTrade
                lbl2_MarketCap.Text = sQuote.MarketCapital
                lbl2_Open.Text = sQuote.Open
                lbl2_PE.Text = sQuote.PE
                lbl2_PrevClose.Text = sQuote.PreviousClose
                lbl2_TradeTime.Text = sQuote.TradeTime
                lbl2_Volume.Text = sQuote.Volume
                img2.Image = sQuote.GraphImage

                sStockQuoteCollection += "(" & sQuote.StockSymbol & ")"
            End If

            If Index = 3 Then

                lbl_Stock3.Text = sQuote.StockName
                lbl3_1yTargetEst.Text = sQuote.OneYearTargetEst
                lbl3_52wkRange.Text = sQuote.FiftyTwoWeekRange
                lbl3_Ask.Text = sQuote.Ask
                lbl3_AvgVol.Text = sQuote.AvgVol
                lbl3_Bid.Text = sQuote.Bid
                lbl3_Change.Text = sQuote.Change
                lbl3_DaysRange.Text = sQuote.DayRange
                lbl3_DivYield.Text = sQuote.DivYield
                lbl3_EPS.Text = sQuote.EPS
                lbl3_LastTrade.Text = sQuote.LastTrade
                lbl3_MarketCap.Text = sQuote.MarketCapital
                lbl3_Open.Text = sQuote.Open
                lbl3_PE.Text = sQuote.PE
                lbl3_PrevClose.Text = sQuote.PreviousClose
                lbl3_TradeTime.Text = sQuote.TradeTime
                lbl3_Volume.Text = sQuote.Volume
                img3.Image = sQuote.GraphImage

                sStockQuoteCollection += "(" & sQuote.StockSymbol & ")"

            End If

            ' The run ends on the index equal to the count set by btn_GetQuote_Click, so the
            ' summary lists only the symbols whose calls came before this one or with it.
            If Index = iTotalQuote Then
                txt_Quote.Enabled = True
                btn_GetQuote.Enabled = True

                lbl_QuoteMessage.Text = "Last quote for " & sStockQuoteCollection & " completed on " & Now.ToString & "."
                ' Cleared here so that the next run's summary starts empty; between runs the field
                ' is only appended to.
                sStockQuoteCollection = ""
            End If


        Catch ex As Exception
            Logger("DisplayQuote()_Exception Error=" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fetches the quotes of the symbols typed in txt_Quote (at most three, one a panel) on a new
    ''' thread; DisplayQuote fills each panel and enables the input again after the last one.
    ''' </summary>
    Private Sub btn_GetQuote_Click(sender As Object, e As EventArgs) Handles btn_GetQuote.Click
        Dim cSymbols As New Collection

        Try
            ' Symbols may be separated by spaces, commas or semicolons, and empty pieces are
            ' dropped; only the first three are kept, upper-cased. For "msft, ibm;aapl goog" the
            ' list is MSFT, IBM, AAPL.
            For Each sSymbol As String In txt_Quote.Text.Split(New Char() {" "c, ","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
                If cSymbols.Count < 3 Then cSymbols.Add(UCase(sSymbol))
            Next
            If cSymbols.Count = 0 Then
                MessageBox.Show("Please enter a stock symbol!", "Get Quote", MessageBoxButtons.OK)
                Exit Sub
            End If

            ' Set before the thread starts, because DisplayQuote compares each index against it to
            ' know when the run is over.
            iTotalQuote = cSymbols.Count
            ' The input stays disabled until DisplayQuote sees the last index, so a second fetch
            ' can't start while one is running.
            txt_Quote.Enabled = False
            btn_GetQuote.Enabled = False
            ' The quote object is built with the form and DisplayQuote as its callback; GetData
            ' then runs on its own thread, so the click handler returns at once.
            oQuote = New ClassStockQuote(Me, AddressOf DisplayQuote)
            oQuote.StockList = cSymbols
            tQuote = New Thread(AddressOf oQuote.GetData)
            tQuote.Start()
        Catch ex As Exception
            Logger("btn_GetQuote_Click()_Exception Error=" & ex.Message)
        End Try
    End Sub

    Private Sub txt_Quote_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_Quote.KeyPress

        Try
            ' Enter in the box takes the same path as clicking the button.
            If e.KeyChar = ControlChars.Cr Then btn_GetQuote.PerformClick()

        Catch ex As Exception
            Logger("txt_Quote_KeyPress()_Exception Error=" & ex.Message)
        End Try

    End Sub

#End Region

#Region "...Notes Tab.."

    ''' <summary>
    ''' Writes the box's text to the notes file, then reloads it, which puts the box back into
    ''' read-only mode. If the saved text is empty, LoadNotes shows its message and leaves the box
    ''' editable.
    ''' </summary>
    Private Sub btn_SaveNotes_Click(sender As Object, e As EventArgs) Handles btn_SaveNotes.Click
        Dim sNotes As String

        sNotes = rtxt_Notes.Text

        Try

            'Write Notes to File
            WriteToNotesFile(sNotesFileLocation, sNotes)

            'Disable Save and Cancel BT, Enable Edit and Refresh BT
            LoadNotes()
        Catch ex As Exception
            Logger("btn_SaveNotes_Click()_Exception Error=" & ex.Message)
        End Try
    End Sub

    Private Sub btn_RefreshNotes_Click(sender As Object, e As EventArgs) Handles btn_RefreshNotes.Click

        Try
            LoadNotes()
        Catch ex As Exception
            Logger("btn_RefreshNotes_Click()_Exception Error=" & ex.Message)
        End Try
    End Sub

    Private Sub btn_EditNote_Click(sender As Object, e As EventArgs) Handles btn_EditNote.Click
        Try

            ' Reloading first discards unsaved text and sets the locked state, which the lines
            ' below then undo; the order matters, because calling LoadNotes after them would lock
            ' the box again.
            LoadNotes()

            'Unlock txtbox 
            rtxt_Notes.BackColor = Color.White
            rtxt_Notes.ReadOnly = False

            'Enable Save and Cancel BT, Disable Edit and Refresh BT
            btn_RefreshNotes.Enabled = False
            btn_EditNote.Enabled = False
            btn_SaveNotes.Enabled = True
            btn_CancelNotes.Enabled = True
        Catch ex As Exception
            Logger("btn_EditNote_Click()_Exception Error=" & ex.Message)
        End Try
    End Sub

    Private Sub btn_CancelNotes_Click(sender As Object, e As EventArgs) Handles btn_CancelNotes.Click
        Try

            ' Reloading from the file discards edits and, when the file has text, restores the
            ' read-only state.
            LoadNotes()

        Catch ex As Exception
            Logger("btn_CancelNotes_Click()_Exception Error=" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the notes file in rtxt_Notes and sets read-only mode, with Edit and Refresh enabled
    ''' and Save and Cancel disabled.
    ''' </summary>
    Sub LoadNotes()
        Dim sNotes As String

        Try

            ' If ReadNotesFile returns Nothing, ToString throws and the Catch only logs it,
            ' leaving the box and the buttons as they were.
            sNotes = ReadNotesFile(sNotesFileLocation).ToString

            ' In Visual Basic a String compared with = Nothing is also true when it is empty, so
            ' an empty file shows the message and changes neither the box nor the buttons.
            If sNotes = Nothing Then
                MessageBox.Show("No notes available at this time.", "Notes", MessageBoxButtons.OK)
            Else

                rtxt_Notes.Text = sNotes

                'Lock textbox
                rtxt_Notes.BackColor = Color.Gainsboro
                rtxt_Notes.ReadOnly = True

                'Disable Save and Cancel BT, Enable Edit and Refresh BT
                btn_SaveNotes.Enabled = False
                btn_CancelNotes.Enabled = False
                btn_RefreshNotes.Enabled = True
                btn_EditNote.Enabled = True

            End If

        Catch ex As Exception
            Logger("LoadNotes()_Exception Error=" & ex.Message)
        End Try

    End Sub

#End Region

#Region "...TabControl.."

    ''' <summary>
    ''' Runs on any click on the tab control and acts on the tab now selected: tab 3 presets month
    ''' and year, tab 6 loads the notes, and the others do nothing.
    ''' </summary>
    Private Sub TabControl1_MouseClick(sender As Object, e As MouseEventArgs) Handles TabControl1.Click

        Dim sMonthYear As String
        Dim dt As DateTime

        Try
            Select Case TabControl1.SelectedIndex
                Case 0

                Case 1

                Case 2

                Case 3
                    dt = Now
                    sMonthYear = dt.Year.ToString
                    ' Every "20" in the year text is removed, which leaves a two-digit year when
                    ' the year starts with 20 and its last two digits contain no 20.
                    sMonthYear = sMonthYear.Replace("20", "")

                    ' The month is written without a leading zero, as 1 to 12.
                    cb_Month.Text = Now.Month.ToString
                    cb_Year.Text = sMonthYear

                Case 4

                Case 5


                Case 6
                    LoadNotes()

            End Select


        Catch ex As Exception
            Logger(ex.Message)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' LoadSplitDataTable returns Nothing on failure, and binding Nothing leaves the grid with no
    ''' data rather than keeping the old rows.
    ''' </summary>
    Private Sub btn_RefreshSplitTable_Click(sender As Object, e As EventArgs) Handles btn_RefreshSplitTable.Click
        Dim tempTable As New DataTable

        Try

            tempTable = LoadSplitDataTable()
            dgSplit.DataSource = tempTable
            dgSplit.Focus()


        Catch ex As Exception
            Logger("btn_RefreshSplit_Click()_Exception Error=" & ex.Message)
        End Try
    End Sub

End Class
