Imports System.IO
Imports System.Threading

Partial Public Class FRM_MAIN
    Inherits System.Windows.Forms.Form

#Region " Load Data Tab "

    ''' <summary>
    ''' The symbol count is stored in iBTTotalAddSymbols before the worker starts, so it is already
    ''' set when the first symbol is reported.
    ''' </summary>
    Private Sub btn_BTAddSymbols_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BTAddSymbols.Click
        Dim cSymbols As Collection = ChooseSymbolListFile(lbl_BTAddSymbolsSource)
        If cSymbols Is Nothing Then Exit Sub

        ' oAddSymbols is one field shared with the ADVANCETABLE handler below, so each start
        ' points it at the newest job's instance.
        oAddSymbols = New ClassAddSymbols(Me, sBASICTABLE, AddressOf GetBTAddSymbolsMessage)
        oAddSymbols.StockList = cSymbols
        iBTTotalAddSymbols = cSymbols.Count
        btn_BTAddSymbols.Text = "Adding Symbols..."
        tBTAddSymbols = StartWorker(AddressOf oAddSymbols.GetData, tBTAddSymbolsName)
    End Sub

    Private Sub btn_ATAddSymbols_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ATAddSymbols.Click
        Dim cSymbols As Collection = ChooseSymbolListFile(lbl_ATAddSymbolsSource)
        If cSymbols Is Nothing Then Exit Sub

        oAddSymbols = New ClassAddSymbols(Me, sADVANCETABLE, AddressOf GetATAddSymbolsMessage)
        oAddSymbols.StockList = cSymbols
        iATTotalAddSymbols = cSymbols.Count
        btn_ATAddSymbols.Text = "Adding Symbols..."
        tATAddSymbols = StartWorker(AddressOf oAddSymbols.GetData, tATAddSymbolsName)
    End Sub

    Private Sub btn_BTAddSymbolsData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BTAddSymbolsData.Click
        Dim cSymbols As Collection = ChooseSymbolListFile(lbl_BTAddSymbolsDataSource)
        If cSymbols Is Nothing Then Exit Sub

        ' In button text "&&" shows as a single "&" rather than marking a mnemonic.
        btn_BTAddSymbolsData.Text = "Adding Symbols && Data..."
        ' The total field is passed ByRef, so StartDataJob writes the symbol count straight into
        ' iBTTotalAddSymbolsData.
        tBTAddSymbolsData = StartDataJob(sBASICTABLE, cSymbols, AddressOf GetBTAddSymbolsDataMessage, iBTTotalAddSymbolsData, tBTAddSymbolsDataName)
    End Sub

    Private Sub btn_ATAddSymbolsData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ATAddSymbolsData.Click
        Dim cSymbols As Collection = ChooseSymbolListFile(lbl_ATAddSymbolsDataSource)
        If cSymbols Is Nothing Then Exit Sub

        btn_ATAddSymbolsData.Text = "Adding Symbols && Data..."
        tATAddSymbolsData = StartDataJob(sADVANCETABLE, cSymbols, AddressOf GetATAddSymbolsDataMessage, iATTotalAddSymbolsData, tATAddSymbolsDataName)
    End Sub

    ''' <summary>
    ''' Lets the user pick a symbol list file (one symbol a line) and shows its path in the label.
    ''' Gives Nothing when the dialog is cancelled or the file holds no symbol.
    ''' </summary>
    Private Function ChooseSymbolListFile(ByVal lblSource As Label) As Collection
        Dim oFD As New OpenFileDialog
        Dim cSymbols As New Collection

        Try
            oFD.InitialDirectory = input_iFileLocation
            oFD.Filter = "All files (*.*)|*.*"
            oFD.RestoreDirectory = True
            ' A cancelled dialog returns before the label is touched, so the label keeps the
            ' previous path.
            If oFD.ShowDialog() <> DialogResult.OK Then Return Nothing

            ' The label is set before the file is read, so it shows the chosen path even when the
            ' file turns out empty or unreadable.
            lblSource.Text = oFD.FileName
            For Each sLine As String In File.ReadAllLines(oFD.FileName)
                ' Lines are trimmed on both sides and blank ones skipped, but duplicates are kept:
                ' lines " MSFT ", "" and "MSFT" give two entries.
                If Trim(sLine) <> "" Then cSymbols.Add(Trim(sLine))
            Next
            ' Returning Nothing for an empty list makes every caller exit, so no job starts with a
            ' total of zero, which the report handlers would divide by.
            If cSymbols.Count = 0 Then Return Nothing
            Return cSymbols
        Catch ex As Exception
            ' Read errors are logged and also turned into Nothing, so callers see a failure the
            ' same way as a cancel.
            Logger("ChooseSymbolListFile()_Exception Error=" & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fetches and writes the data of the symbols into the table on a new thread named as its
    ''' report handler expects, after setting the total that handler divides by.
    ''' </summary>
    Private Function StartDataJob(ByVal Table As String, ByVal cSymbols As Collection, ByVal Report As ClassAddUpdateSymbolsData.CallClient, ByRef iTotal As Integer, ByVal Name As String) As Thread
        ' oAddUpdateSymbolsData is shared by every data job, so starting a new job replaces the
        ' reference to the previous one.
        oAddUpdateSymbolsData = New ClassAddUpdateSymbolsData(Me, Table, Report)
        oAddUpdateSymbolsData.StockList = cSymbols
        ' The total is written before the thread starts because the report handler computes Index
        ' divided by this total on each call.
        iTotal = cSymbols.Count
        Return StartWorker(AddressOf oAddUpdateSymbolsData.GetData, Name)
    End Function

    ''' <summary>
    ''' Starts the job on a new thread with the name its worker reports under.
    ''' </summary>
    Private Function StartWorker(ByVal Job As ThreadStart, ByVal Name As String) As Thread
        Dim tWorker As New Thread(Job)
        ' The name is set before Start so that it is present from the worker's first report.
        tWorker.Name = Name
        ' A new Thread is a foreground thread by default, so a running job keeps the process alive
        ' after the form closes.
        tWorker.Start()
        ' Callers keep this thread in the field that their report handler reads for the ID and
        ' state it logs.
        Return tWorker
    End Function

#End Region

#Region " PopUp Menus Add/Update "

    ''' <summary>
    ''' The symbols selected when the pop-up menu opened; Nothing when none is.
    ''' </summary>
    Private Function SelectedSymbols() As Collection
        ' The stored count decides emptiness, and a zero count returns Nothing so the menu
        ' handlers start no job.
        If iSelectedStocksCount = 0 Then Return Nothing
        Return cSelectedStocks
    End Function

    Private Sub bt_PopUpMenu_AddSymbolsData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_PopUpMenu_AddSymbolsData.Click
        Dim cSymbols As Collection = SelectedSymbols()
        If cSymbols Is Nothing Then Exit Sub

        bt_PopUpMenu_AddSymbolsData.Text = "Adding Symbol(s) && Data..."
        ' Only BASICTABLE goes to the BT fields; any other table name uses the AT fields and
        ' GetATPopUpAddSymbolsDataMessage, which restores this menu caption on the last index.
        If TableName = sBASICTABLE Then
            tBTPopUpAddSymbolsData = StartDataJob(TableName, cSymbols, AddressOf GetBTPopUpAddSymbolsDataMessage, iBTTotalPopUpAddSymbolsData, tBTPopUpAddSymbolsDataName)
        Else
            tATPopUpAddSymbolsData = StartDataJob(TableName, cSymbols, AddressOf GetATPopUpAddSymbolsDataMessage, iATTotalPopUpAddSymbolsData, tATPopUpAddSymbolsDataName)
        End If
    End Sub

    Private Sub bt_PopUpMenu_UpdateSymbolsData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_PopUpMenu_UpdateSymbolsData.Click
        Dim cSymbols As Collection = SelectedSymbols()
        If cSymbols Is Nothing Then Exit Sub

        bt_PopUpMenu_UpdateSymbolsData.Text = "Updating Selection..."
        If TableName = sBASICTABLE Then
            ' The update jobs divide by their own totals, separate from the add totals, so an add
            ' and an update can each track their own progress.
            tBTPopUpUpdateSymbolsData = StartDataJob(TableName, cSymbols, AddressOf GetBTPopUpUpdateSymbolsDataMessage, iBTTotalPopUpUpdateSymbols, tBTPopUpUpdateSymbolsDataName)
        Else
            tATPopUpUpdateSymbolsData = StartDataJob(TableName, cSymbols, AddressOf GetATPopUpUpdateSymbolsDataMessage, iATTotalPopUpUpdateSymbols, tATPopUpUpdateSymbolsDataName)
        End If
    End Sub

    Private Sub at_PopUpMenu_AddSymbolsData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles at_PopUpMenu_AddSymbolsData.Click
        Dim cSymbols As Collection = SelectedSymbols()
        If cSymbols Is Nothing Then Exit Sub

        at_PopUpMenu_AddSymbolsData.Text = "Adding Symbol(s) && Data..."
        ' This menu checks ADVANCETABLE first, and every other table falls to the ToolBT job. Both
        ' Tool handlers move pb_Tool_AddJob and reset this caption.
        If TableName = sADVANCETABLE Then
            tToolATPopUpAddSymbolsData = StartDataJob(TableName, cSymbols, AddressOf GetToolATPopUpAddSymbolsDataMessage, iToolATTotalPopUpAddSymbolsData, tToolATPopUpAddSymbolsDataName)
        Else
            tToolBTPopUpAddSymbolsData = StartDataJob(TableName, cSymbols, AddressOf GetToolBTPopUpAddSymbolsDataMessage, iToolBTTotalPopUpAddSymbolsData, tToolBTPopUpAddSymbolsDataName)
        End If
    End Sub

    Private Sub at_PopUpMenu_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles at_PopUpMenu_Update.Click
        Dim cSymbols As Collection = SelectedSymbols()
        If cSymbols Is Nothing Then Exit Sub

        at_PopUpMenu_Update.Text = "Updating Selection..."
        ' As with the add item, both branches report to handlers that share pb_Tool_UpdateJob and
        ' at_PopUpMenu_Update.
        If TableName = sADVANCETABLE Then
            tToolATPopUpUpdateSymbolsData = StartDataJob(TableName, cSymbols, AddressOf GetToolATPopUpUpdateSymbolsDataMessage, iToolATTotalPopUpUpdateSymbols, tToolATPopUpUpdateSymbolsDataName)
        Else
            tToolBTPopUpUpdateSymbolsData = StartDataJob(TableName, cSymbols, AddressOf GetToolBTPopUpUpdateSymbolsDataMessage, iToolBTTotalPopUpUpdateSymbols, tToolBTPopUpUpdateSymbolsDataName)
        End If
    End Sub

#End Region

End Class
