' Reports per-item progress from six background symbol jobs (BT and AT add symbols, BT and AT add
' symbols and data, and the BT pop-up add and update jobs) back to the form. Every method has the
' same shape: it turns Index over that job's total field into a whole percent, then logs a BEGIN
' line with the job thread's id and state. It then logs one line for the item's outcome and, when
' Index equals the total, logs an END line and restores the job button's caption. Last, it moves
' the job's progress bar. Each total field must hold the job's item count before the first call,
' and Index is treated as a 1-based position. All methods set control properties without Invoke,
' so a worker thread needs to marshal the call onto the UI thread.
Imports EnhancedGlassButton.SafeNativeMethod
Imports EnhancedGlassButton.UnsafeNativeMethod
Imports System.Threading
Imports System.Data.SqlClient
Imports Framework.Controls
Imports Framework.Utilities
Imports FirebirdSql.Data.FirebirdClient

Partial Public Class FRM_MAIN
    Inherits System.Windows.Forms.Form

    'START: BT_ADD_SYMBOLS_ONLY
#Region "Global Declaration: BT_ADD_SYMBOLS_ONLY"
    'PURPOSE: THIS ROUTINE WILL NOTIFY THE MAIN USER INTERFACE
    ' THAT REPORT HAS BEEN PROCESSED.

    Public Sub GetBTAddSymbolsMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Status As String, ByVal Note As String)
        Dim ErrMsg As String = Nothing
        Dim Percent As Integer = 0
        Dim PercentText As String = Nothing
        ' Index / total is Double division, and CType rounds to the nearest integer (banker's
        ' rounding at .5). For example, 2 of 3 gives 66.67, which becomes 67. A zero total yields
        ' Infinity or NaN, and the Integer conversion then throws. That conversion sits before the
        ' Try, so the exception reaches the caller instead of the log.
        Percent = CType((Index / iBTTotalAddSymbols) * 100, Integer)
        ' The "###" format has no required digit, so a percent of 0 formats as an empty string.
        ' Val("") later turns it back into 0.
        PercentText = Percent.ToString("###")

        Try
            ' The BEGIN line is written on every call, not only the first. If the thread field is
            ' Nothing, this line throws, and the Catch logs the error without updating the label
            ' or bar.
            ErrMsg = "<BEGIN> " + ThreadName + " ID = " + tBTAddSymbols.ManagedThreadId.ToString + " Thread State = " + tBTAddSymbols.ThreadState.ToString()
            Logger(ErrMsg)
            ' Only these three exact status strings are handled. Any other value skips both the
            ' outcome log line and the label, but the END check and progress bar below still run.
            Select Case Status
                Case "COMPLETED"
                    ErrMsg = Index.ToString + " of " + iBTTotalAddSymbols.ToString + ", " & DT & ", " & Symbol & ", COMPLETED (NEW), ERRORMESSAGE = " + Note
                    Logger(ErrMsg)
                    ' The label text is identical for all three outcomes, so whether an item was
                    ' new, existed or failed is visible only in the log.
                    lbl_BTAddSymbolsMessage.Text = "Processed " + Index.ToString + " of " + iBTTotalAddSymbols.ToString + " (" + Symbol + ")"
                Case "EXISTED"
                    ErrMsg = Index.ToString + " of " + iBTTotalAddSymbols.ToString + ", " & DT & ", " & Symbol & ", UPDATED (EXISTED), ERRORMESSAGE = " + Note
                    Logger(ErrMsg)
                    lbl_BTAddSymbolsMessage.Text = "Processed " + Index.ToString + " of " + iBTTotalAddSymbols.ToString + " (" + Symbol + ")"
                Case "FAILED"
                    ErrMsg = Index.ToString + " of " + iBTTotalAddSymbols.ToString + ", " & DT & ", " & Symbol & ", FAILED, ERRORMESSAGE = " + Note
                    Logger(ErrMsg)
                    lbl_BTAddSymbolsMessage.Text = "Processed " + Index.ToString + " of " + iBTTotalAddSymbols.ToString + " (" + Symbol + ")"
            End Select
            ' End of job is detected only when Index equals the total exactly. If the last
            ' callback never arrives, no END line is logged and the button keeps its running
            ' caption.
            If Index = iBTTotalAddSymbols Then
                ErrMsg = "<END> " + ThreadName + " ID = " + tBTAddSymbols.ManagedThreadId.ToString + " Thread State = " + tBTAddSymbols.ThreadState.ToString()
                Logger(ErrMsg)
                ' This restores the idle caption of the button that starts this job.
                btn_BTAddSymbols.Text = "Add Symbols"
            End If
            ' Val returns a Double, which is converted back for Position. For 2 of 3, PercentText
            ' is "67", so Position becomes 67 and the text reads "67% Completed".
            pb_LoadData_BTAddSymbols.Position = CType(Val(PercentText), Integer)
            pb_LoadData_BTAddSymbols.Text = Val(PercentText).ToString + "% Completed"
        Catch ex As Exception
            ' The exception is logged with a timestamp and not rethrown, so the caller carries on.
            ' Control updates after the failing statement are skipped for this item.
            ErrMsg = Now.ToString + ", GetBTAddSymbolsMessage()_Exception Error, Message=" + ex.Message
            Logger(ErrMsg)
        End Try
    End Sub
#End Region

#Region "Global Declaration: BT_ADD SYMBOL(S) && DATA"
    'PURPOSE: THIS ROUTINE WILL NOTIFY THE MAIN USER INTERFACE
    ' THAT REPORT HAS BEEN PROCESSED.
    Public Sub GetBTAddSymbolsDataMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Status As String, ByVal Note As String)
        Dim ErrMsg As String = Nothing
        Dim Percent As Integer = 0
        Dim PercentText As String = Nothing
        ' This has the same percent rule as the add-symbols job but divides by the
        ' add-symbols-and-data total, so a zero total throws here, outside the Try.
        Percent = CType((Index / iBTTotalAddSymbolsData) * 100, Integer)
        PercentText = Percent.ToString("###")
        Try
            ErrMsg = "<BEGIN> " + ThreadName + " ID = " + tBTAddSymbolsData.ManagedThreadId.ToString + " Thread State = " + tBTAddSymbolsData.ThreadState.ToString()
            Logger(ErrMsg)
            Select Case Status
                Case "COMPLETED"
                    ' Each log line reads "index of total, DT, symbol, outcome, ERRORMESSAGE =
                    ' note". Note is passed through unchanged, so it may be empty on success.
                    ErrMsg = Index.ToString + " of " + iBTTotalAddSymbolsData.ToString + ", " & DT & ", " & Symbol & ", COMPLETED (NEW), ERRORMESSAGE = " + Note
                    Logger(ErrMsg)
                    lbl_BTAddSymbolsDataMessage.Text = "Processed " + Index.ToString + " of " + iBTTotalAddSymbolsData.ToString + " (" + Symbol + ")"
                Case "EXISTED"
                    ErrMsg = Index.ToString + " of " + iBTTotalAddSymbolsData.ToString + ", " & DT & ", " & Symbol & ", UPDATED (EXISTED), ERRORMESSAGE = " + Note
                    Logger(ErrMsg)
                    lbl_BTAddSymbolsDataMessage.Text = "Processed " + Index.ToString + " of " + iBTTotalAddSymbolsData.ToString + " (" + Symbol + ")"
                Case "FAILED"
                    ErrMsg = Index.ToString + " of " + iBTTotalAddSymbolsData.ToString + ", " & DT & ", " & Symbol & ", FAILED, ERRORMESSAGE = " + Note
                    Logger(ErrMsg)
                    lbl_BTAddSymbolsDataMessage.Text = "Processed " + Index.ToString + " of " + iBTTotalAddSymbolsData.ToString + " (" + Symbol + ")"
            End Select
            If Index = iBTTotalAddSymbolsData Then
                ErrMsg = "<END> " + ThreadName + " ID = " + tBTAddSymbolsData.ManagedThreadId.ToString + " Thread State = " + tBTAddSymbolsData.ThreadState.ToString()
                Logger(ErrMsg)
                ' In a WinForms Text property a single & marks a mnemonic, so && is needed to
                ' display one literal ampersand ("Add Symbols & Data").
                btn_BTAddSymbolsData.Text = "Add Symbols && Data"
            End If
            ' The data job drives its own progress bar, separate from the add-symbols-only bar.
            pb_LoadData_BTAddSymbolsData.Position = CType(Val(PercentText), Integer)
            pb_LoadData_BTAddSymbolsData.Text = Val(PercentText).ToString + "% Completed"
        Catch ex As Exception
            ErrMsg = Now.ToString + ", GetQTAddSymbolsDataMessage()_Exception Error, Message=" + ex.Message
            Logger(ErrMsg)
        End Try
    End Sub
#End Region

#Region "Global Declaration: BT_POP_UP_ADD_SYMBOL(S) && DATA"
    'PURPOSE: THIS ROUTINE WILL NOTIFY THE MAIN USER INTERFACE
    ' THAT REPORT HAS BEEN PROCESSED.
    Public Sub GetBTPopUpAddSymbolsDataMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Status As String, ByVal Note As String)
        Dim ErrMsg As String = Nothing
        Dim Percent As Integer = 0
        Dim PercentText As String = Nothing
        ' The pop-up add job updates no status label. Its progress is shown only on pb_Main_AddJob
        ' and in the log.
        Percent = CType((Index / iBTTotalPopUpAddSymbolsData) * 100, Integer)
        PercentText = Percent.ToString("###")
        Try
            ErrMsg = "<BEGIN> " + ThreadName + " ID = " + tBTPopUpAddSymbolsData.ManagedThreadId.ToString + " Thread State = " + tBTPopUpAddSymbolsData.ThreadState.ToString()
            Logger(ErrMsg)
            Select Case Status
                Case "COMPLETED"
                    ErrMsg = Index.ToString + " of " + iBTTotalPopUpAddSymbolsData.ToString + ", " & DT & ", " & Symbol & ", COMPLETED (NEW), ERRORMESSAGE = " + Note
                    Logger(ErrMsg)
                Case "EXISTED"
                    ' In this job's log an existing symbol is worded "EXISTED (NEW)", unlike the
                    ' "UPDATED (EXISTED)" wording of the button-started jobs.
                    ErrMsg = Index.ToString + " of " + iBTTotalPopUpAddSymbolsData.ToString + ", " & DT & ", " & Symbol & ", EXISTED (NEW), ERRORMESSAGE = " + Note
                    Logger(ErrMsg)
                Case "FAILED"
                    ErrMsg = Index.ToString + " of " + iBTTotalPopUpAddSymbolsData.ToString + ", " & DT & ", " & Symbol & ", FAILED, ERRORMESSAGE = " + Note
                    Logger(ErrMsg)
            End Select
            If Index = iBTTotalPopUpAddSymbolsData Then
                ErrMsg = "<END> " + ThreadName + " ID = " + tBTPopUpAddSymbolsData.ManagedThreadId.ToString + " Thread State = " + tBTPopUpAddSymbolsData.ThreadState.ToString()
                Logger(ErrMsg)
                ' Here the pop-up menu item's caption is restored, not a form button's.
                bt_PopUpMenu_AddSymbolsData.Text = "Add Symbol(s) && Data"
            End If
            ' pb_Main_AddJob shows this pop-up add job's percent. Nothing in this method resets it
            ' after the last item, so it stays at 100.
            pb_Main_AddJob.Position = CType(Val(PercentText), Integer)
            pb_Main_AddJob.Text = Val(PercentText).ToString + "% Completed"
        Catch ex As Exception
            ErrMsg = Now.ToString + ", GetQTPopUpAddSymbolsDataMessage()_Exception Error, Message=" + ex.Message
            Logger(ErrMsg)
        End Try
    End Sub
#End Region

#Region "Global Declaration: BT_POP_UP_UPDATE_SYMBOL(S)"
    'PURPOSE: THIS ROUTINE WILL NOTIFY THE MAIN USER INTERFACE
    ' THAT REPORT HAS BEEN PROCESSED.
    Public Sub GetBTPopUpUpdateSymbolsDataMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Message As String, ByVal Note As String)
        Dim ErrMsg As String = Nothing
        Dim Percent As Integer = 0
        Dim PercentText As String = Nothing
        ' The percent divides by iBTTotalPopUpUpdateSymbols, while the thread reported in the
        ' BEGIN and END lines is tBTPopUpUpdateSymbolsData. Both fields need to refer to the same
        ' update run.
        Percent = CType((Index / iBTTotalPopUpUpdateSymbols) * 100, Integer)
        PercentText = Percent.ToString("###")
        Try
            ErrMsg = "<BEGIN> " + ThreadName + " ID = " + tBTPopUpUpdateSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tBTPopUpUpdateSymbolsData.ThreadState.ToString()
            ' Every line of the update job, including errors in the Catch, goes to AddUpdateLogger
            ' rather than Logger, so its entries land wherever that sink writes.
            AddUpdateLogger(ErrMsg)
            Select Case Message
                Case "COMPLETED"
                    ErrMsg = Index.ToString + " of " + iBTTotalPopUpUpdateSymbols.ToString + ", " & DT & ", " & Symbol & ", COMPLETED (NEW), ERRORMESSAGE = " + Note
                    AddUpdateLogger(ErrMsg)
                Case "EXISTED"
                    ErrMsg = Index.ToString + " of " + iBTTotalPopUpUpdateSymbols.ToString + ", " & DT & ", " & Symbol & ", EXISTED (UPDATED), ERRORMESSAGE = " + Note
                    AddUpdateLogger(ErrMsg)
                Case "FAILED"
                    ErrMsg = Index.ToString + " of " + iBTTotalPopUpUpdateSymbols.ToString + ", " & DT & ", " & Symbol & ", FAILED, ERRORMESSAGE = " + Note
                    AddUpdateLogger(ErrMsg)
            End Select
            If Index = iBTTotalPopUpUpdateSymbols Then
                ErrMsg = "<END> " + ThreadName + " ID = " + tBTPopUpUpdateSymbolsData.ManagedThreadId.ToString + "  Thread State = " + tBTPopUpUpdateSymbolsData.ThreadState.ToString()
                AddUpdateLogger(ErrMsg)
                ' When the last item arrives, the pop-up update item's caption returns to "Update
                ' Selection".
                bt_PopUpMenu_UpdateSymbolsData.Text = "Update Selection"
            End If
            ' The update job has its own bar, pb_Main_UpdateJob, so an add and an update can show
            ' progress side by side.
            pb_Main_UpdateJob.Position = CType(Val(PercentText), Integer)
            pb_Main_UpdateJob.Text = Val(PercentText).ToString + "% Completed"
        Catch ex As Exception
            ErrMsg = Now.ToString + ", GetQTPopUpUpdateSymbolsDataMessage()_Exception Error, Message=" + ex.Message
            AddUpdateLogger(ErrMsg)
        End Try
    End Sub
#End Region
    'END: BT_ADD_SYMBOLS_ONLY

    'START: AT_ADD_SYMBOLS_ONLY
#Region "Global Declaration: AT_ADD_SYMBOLS_ONLY"
    'PURPOSE: THIS ROUTINE WILL NOTIFY THE MAIN USER INTERFACE
    ' THAT REPORT HAS BEEN PROCESSED.

    Public Sub GetATAddSymbolsMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Message As String, ByVal Note As String)
        Dim ErrMsg As String = Nothing
        Dim Percent As Integer = 0
        Dim PercentText As String = Nothing
        Percent = CType((Index / iATTotalAddSymbols) * 100, Integer)
        PercentText = Percent.ToString("###")
        Try
            ErrMsg = "<BEGIN> " + ThreadName + " ID = " + tATAddSymbols.ManagedThreadId.ToString + "  Thread State = " + tATAddSymbols.ThreadState.ToString()
            Logger(ErrMsg)
            ' All three branches build the same line, placing Note before the raw status. For
            ' example, item 3 of 10 that failed is logged as "3 of 10, DT, SYMBOL, note, FAILED.".
            ' The Select therefore only screens out unknown statuses.
            Select Case Message
                Case "COMPLETED"
                    ErrMsg = Index.ToString + " of " + iATTotalAddSymbols.ToString + ", " & DT & ", " & Symbol & ", " + Note + ", " + Message + "."
                    Logger(ErrMsg)
                    lbl_ATAddSymbolsMessage.Text = "Processed " + Index.ToString + " of " + iATTotalAddSymbols.ToString + " (" + Symbol + ")"
                Case "EXISTED"
                    ErrMsg = Index.ToString + " of " + iATTotalAddSymbols.ToString + ", " & DT & ", " & Symbol & ", " + Note + ", " + Message + "."
                    Logger(ErrMsg)
                    lbl_ATAddSymbolsMessage.Text = "Processed " + Index.ToString + " of " + iATTotalAddSymbols.ToString + " (" + Symbol + ")"
                Case "FAILED"
                    ErrMsg = Index.ToString + " of " + iATTotalAddSymbols.ToString + ", " & DT & ", " & Symbol & ", " + Note + ", " + Message + "."
                    Logger(ErrMsg)
                    lbl_ATAddSymbolsMessage.Text = "Processed " + Index.ToString + " of " + iATTotalAddSymbols.ToString + " (" + Symbol + ")"
            End Select
            ' Completion is detected the same way, against iATTotalAddSymbols and tATAddSymbols.
            If Index = iATTotalAddSymbols Then
                ErrMsg = "<END> " + ThreadName + " ID = " + tATAddSymbols.ManagedThreadId.ToString + "  Thread State = " + tATAddSymbols.ThreadState.ToString()
                Logger(ErrMsg)
                btn_ATAddSymbols.Text = "Add Symbols"
            End If
            pb_LoadData_ATAddSymbols.Position = CType(Val(PercentText), Integer)
            pb_LoadData_ATAddSymbols.Text = Val(PercentText).ToString + "% Completed"
        Catch ex As Exception
            ErrMsg = Now.ToString + ", GetMTAddSymbolsMessage()_Exception Error, Message=" + ex.Message
            Logger(ErrMsg)
        End Try
    End Sub
#End Region

#Region "Global Declaration: AT_ADD SYMBOL(S) && DATA"
    'PURPOSE: THIS ROUTINE WILL NOTIFY THE MAIN USER INTERFACE
    ' THAT REPORT HAS BEEN PROCESSED.
    Public Sub GetATAddSymbolsDataMessage(ByVal DT As String, ByVal ThreadName As String, ByVal Symbol As String, ByVal Index As Integer, ByVal Message As String, ByVal Note As String)
        Dim ErrMsg As String = Nothing
        Dim Percent As Integer = 0
        Dim PercentText As String = Nothing
        ' The AT data job divides by iATTotalAddSymbolsData. With a total of 4, item 1 gives 25
        ' and item 4 gives 100.
        Percent = CType((Index / iATTotalAddSymbolsData) * 100, Integer)
        PercentText = Percent.ToString("###")
        Try
            ErrMsg = "<BEGIN> " + ThreadName + " ID = " + tATAddSymbolsData.ManagedThreadId.ToString + " Thread State = " + tATAddSymbolsData.ThreadState.ToString()
            Logger(ErrMsg)
            Select Case Message
                Case "COMPLETED"
                    ErrMsg = Index.ToString + " of " + iATTotalAddSymbolsData.ToString + ", " & DT & ", " & Symbol & ", COMPLETED (NEW), ERRORMESSAGE =  " + Note
                    Logger(ErrMsg)
                    lbl_ATAddSymbolsDataMessage.Text = "Processed " + Index.ToString + " of " + iATTotalAddSymbolsData.ToString + " (" + Symbol + ")"
                Case "EXISTED"
                    ' An existing symbol is logged as "EXISTED (UPDATED)". The label still shows
                    ' the generic "Processed" text, just as for new and failed items.
                    ErrMsg = Index.ToString + " of " + iATTotalAddSymbolsData.ToString + ", " & DT & ", " & Symbol & ", EXISTED (UPDATED), ERRORMESSAGE =  " + Note
                    Logger(ErrMsg)
                    lbl_ATAddSymbolsDataMessage.Text = "Processed " + Index.ToString + " of " + iATTotalAddSymbolsData.ToString + " (" + Symbol + ")"
                Case "FAILED"
                    ErrMsg = Index.ToString + " of " + iATTotalAddSymbolsData.ToString + ", " & DT & ", " & Symbol & ", FAILED, ERRORMESSAGE =  " + Note
                    Logger(ErrMsg)
                    lbl_ATAddSymbolsDataMessage.Text = "Processed " + Index.ToString + " of " + iATTotalAddSymbolsData.ToString + " (" + Symbol + ")"
            End Select
            If Index = iATTotalAddSymbolsData Then
                ErrMsg = "<END> " + ThreadName + " ID = " + tATAddSymbolsData.ManagedThreadId.ToString + " Thread State = " + tATAddSymbolsData.ThreadState.ToString()
                Logger(ErrMsg)
                ' The doubled ampersand again displays as a single "&" in the restored button
                ' caption.
                btn_ATAddSymbolsData.Text = "Add Symbols && Data"
            End If
            ' If Index ever exceeded the total, the percent would go above 100, because no
            ' clamping is done here before Position is set.
            pb_LoadData_ATAddSymbolsData.Position = CType(Val(PercentText), Integer)
            pb_LoadData_ATAddSymbolsData.Text = Val(PercentText).ToString + "% Completed"
        Catch ex As Exception
            ' As in the other methods, the exception is logged and swallowed, so one failing
            ' progress update does not stop the calling job.
            ErrMsg = Now.ToString + ", GetATAddSymbolsDataMessage()_Exception Error, Message=" + ex.Message
            Logger(ErrMsg)
        End Try
    End Sub
#End Region
    'END: AT_ADD_SYMBOLS_ONLY

End Class
