Imports System.Globalization

Public Class ConfigureTests

    ''' <summary>
    ''' Clicks the menu item and gives the click in progress with the dialog it opened.
    ''' </summary>
    Private Shared Function MenuDialog(item As ToolStripMenuItem) As Tuple(Of IAsyncResult, Form)
        ' Begin lets the click run while its modal dialog waits, and NextDialog yields that
        ' dialog; the caller must Answer it before passing Item1 to Finish.
        Dim started = Begin(Sub() item.PerformClick())
        Return Tuple.Create(started, NextDialog())
    End Function

    <Fact>
    Public Sub ServerModeShowsTheStoredModeAndKeepsItOnCancel()
        ' The stored mode starts as embedded, so ticking client-server and then cancelling must
        ' leave SQLConnectionString at the embedded string.
        Dim opened = MenuDialog(Main.MainMenu_Configure_ServerMode)
        Assert.True(OnUi(Function() Stocks_LanriDor.My.MyProject.Forms.FRM_SERVERMODE.RadioButton_Embedded.Checked))
        Assert.Contains("Embedded", DialogText(opened.Item2))
        OnUi(Sub() Stocks_LanriDor.My.MyProject.Forms.FRM_SERVERMODE.RadioButton_ClientServer.Checked = True)
        Answer(opened.Item2, "Cancel")
        Finish(opened.Item1)
        Assert.Equal(SQLConnectionString_Embedded, OnUi(Function() SQLConnectionString))
    End Sub

    <Fact>
    Public Sub ServerModeDedicatedWorksThroughTheServerAndSwitchesBack()
        Dim opened = MenuDialog(Main.MainMenu_Configure_ServerMode)
        OnUi(Sub() Stocks_LanriDor.My.MyProject.Forms.FRM_SERVERMODE.RadioButton_ClientServer.Checked = True)
        Answer(opened.Item2, "OK")
        Finish(opened.Item1)
        ' If an assertion fails in client-server mode, the Finally still clears the client pools
        ' and puts the embedded string back, so later tests do not run through the server.
        Try
            Assert.Equal(SQLConnectionString_ClientServer, OnUi(Function() SQLConnectionString))
            ' Firebird's monitoring table reports the transport of the current attachment; TCPv4
            ' shows the queries really travel through the server.
            Assert.Equal("TCPv4", Scalar("SELECT ""MON$REMOTE_PROTOCOL"" FROM ""MON$ATTACHMENTS"" WHERE ""MON$ATTACHMENT_ID"" = CURRENT_CONNECTION"))
            SeedBasicTable("IBM", "International Business Machines")
            Click(Main.btn_ShowBasicTableData)
            Assert.Equal({"IBM"}, ManageMainDataTests.GridColumn(Main.DGV_Advance, "Symbol"))
            ToolsTests.BackupAndRestore()

            opened = MenuDialog(Main.MainMenu_Configure_ServerMode)
            Assert.True(OnUi(Function() Stocks_LanriDor.My.MyProject.Forms.FRM_SERVERMODE.RadioButton_ClientServer.Checked))
            OnUi(Sub() Stocks_LanriDor.My.MyProject.Forms.FRM_SERVERMODE.RadioButton_Embedded.Checked = True)
            Answer(opened.Item2, "OK")
            Finish(opened.Item1)
        Finally
            OnUi(Sub()
                     FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()
                     SQLConnectionString = SQLConnectionString_Embedded
                 End Sub)
        End Try
        ' Read after the Finally, so it checks that choosing embedded again was saved to
        ' SERVERMODETABLE, not only applied to the connection string.
        Assert.Equal("Embedded", Scalar("SELECT ""SERVERTYPE"" FROM ""SERVERMODETABLE"""))
    End Sub

    ''' <summary>
    ''' The FRM_DBTASKSDIALOG instance that the program made when it started (read without making
    ''' one), whose timer runs the saved schedules.
    ''' </summary>
    Public Shared Function Scheduler() As FRM_DBTASKSDIALOG
        ' The backing field is read, not the My.Forms property, because that property creates an
        ' instance on access; Nothing here would mean the program never made the dialog.
        Dim dialog = OnUi(Function() Stocks_LanriDor.My.MyProject.Forms.m_FRM_DBTASKSDIALOG)
        Assert.NotNull(dialog)
        Assert.True(OnUi(Function() dialog.Timer1.Enabled))
        Return dialog
    End Function

    ''' <summary>
    ''' One tick of the scheduler's timer, as each interval gives it, on a machine whose time format
    ''' has no AM/PM.
    ''' </summary>
    Public Shared Sub Tick(dialog As FRM_DBTASKSDIALOG)
        OnUi(Sub()
                 ' The culture is saved and restored in the Finally so the switch affects only
                 ' this tick, even if the handler throws.
                 Dim culture = Thread.CurrentThread.CurrentCulture
                 Thread.CurrentThread.CurrentCulture = CultureInfo.GetCultureInfo("de-DE")
                 Try
                     ' OnTick is not public, so it is reached through reflection; invoking it
                     ' raises the timer's Tick event at once instead of waiting for the interval.
                     GetType(Windows.Forms.Timer).GetMethod("OnTick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(dialog.Timer1, {EventArgs.Empty})
                 Finally
                     Thread.CurrentThread.CurrentCulture = culture
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub ServerTasksShowsBothSchedulesChecksTheMinuteAndSaves()
        ' Each schedule gets distinct values so the test can tell which dialog fields were loaded
        ' from which table.
        Exec("UPDATE ""DBBACKUPSCHEDULE"" SET ""WEEKLY""='Y', ""DAYOFWEEK""='Monday', ""HOUR""='03', ""MINUTE""='05', ""AMPM""='AM'")
        Exec("UPDATE ""DBUPDATESCHEDULE"" SET ""WEEKLY""='N', ""DAYOFWEEK""='Friday', ""HOUR""='11', ""MINUTE""='30', ""AMPM""='PM'")
        ' The dialog's first opening in the run, which loads the schedules.
        Dim dialog = Scheduler()
        Dim opened = MenuDialog(Main.MainMenu_Configure_ServerTasks)
        ' The menu opens the same instance that holds the running timer.
        Assert.Same(dialog, opened.Item2)
        Assert.Equal({"Monday", "03", "05", "AM"}, OnUi(Function() {dialog.currentsbkchedule_dayofweek.Text, dialog.currentbkschedule_hour.Text, dialog.currentbkschedule_minute.Text, dialog.currentbkschedule_AMPM.Text}))
        Assert.True(OnUi(Function() dialog.currentbkschedule_weekly.Checked And dialog.setsbkchedule_weekly.Checked))
        Assert.Equal({"Friday", "11", "30", "PM"}, OnUi(Function() {dialog.setsupdatechedule_dayofweek.Text, dialog.setsupdatechedule_hour.Text, dialog.setsupdatechedule_minute.Text, dialog.setsupdatechedule_AMPM.Text}))

        OnUi(Sub() dialog.setsbkchedule_minute.Text = "75")
        ' Answering replies OK to the message box and returns the messages; the first is the
        ' refusal of minute 75.
        Dim message = Answering(Sub() dialog.btn_OK.PerformClick(), "OK")(0)
        Assert.Contains("valid database backup minute value", message)
        OnUi(Sub()
                 dialog.setsbkchedule_minute.Text = "7"
                 dialog.setsupdatechedule_minute.Text = "x"
             End Sub)
        Assert.Contains("valid database update minute value", Answering(Sub() dialog.btn_OK.PerformClick(), "OK")(0))
        ' The backup minute 7 was valid, yet 05 is still stored: nothing is saved while any field
        ' is invalid.
        Assert.Equal("05", Scalar("SELECT ""MINUTE"" FROM ""DBBACKUPSCHEDULE"""))

        OnUi(Sub()
                 dialog.setsupdatechedule_minute.Text = "45"
                 dialog.setsupdatechedule_weekly.Checked = True
             End Sub)
        Answer(opened.Item2, "OK")
        Finish(opened.Item1)
        ' Typed as 7, stored as 07. The update row is read as one string, Y plus 45, to check
        ' weekly and minute together.
        Assert.Equal("07", Scalar("SELECT ""MINUTE"" FROM ""DBBACKUPSCHEDULE"""))
        Assert.Equal("Y45", Scalar("SELECT ""WEEKLY"" || ""MINUTE"" FROM ""DBUPDATESCHEDULE"""))

        opened = MenuDialog(Main.MainMenu_Configure_ServerTasks)
        OnUi(Sub() dialog.setsbkchedule_minute.Text = "59")
        Answer(opened.Item2, "Cancel")
        Finish(opened.Item1)
        Assert.Equal("07", Scalar("SELECT ""MINUTE"" FROM ""DBBACKUPSCHEDULE"""))
        ' OK and Cancel keep the same instance, so the scheduler goes on running.
        Assert.Same(dialog, Scheduler())
        ' Weekly is reset to N so later ticks in the run start no backup or update.
        Exec("UPDATE ""DBBACKUPSCHEDULE"" SET ""WEEKLY""='N'")
        Exec("UPDATE ""DBUPDATESCHEDULE"" SET ""WEEKLY""='N'")
    End Sub

    ''' <summary>
    ''' Saves the schedule of the table for this minute of a US clock, outside its last seconds.
    ''' </summary>
    Public Shared Sub ScheduleNow(table As String)
        ' Waiting when the minute is about to roll over keeps the save and the following tick in
        ' one minute; at 10:59:58 the clock is read at about 11:00:01.
        If Date.Now.Second >= 58 Then Thread.Sleep(3000)
        ' The en-US pattern gives the full day name, a two-digit 12-hour hour, two-digit minute
        ' and AM/PM, e.g. Monday|03|05|PM, bound as @p0 to @p3.
        Dim clock = Date.Now.ToString("dddd|hh|mm|tt", CultureInfo.GetCultureInfo("en-US")).Split("|"c)
        Exec("UPDATE """ & table & """ SET ""WEEKLY""='Y', ""DAYOFWEEK""=@p0, ""HOUR""=@p1, ""MINUTE""=@p2, ""AMPM""=@p3", clock(0), clock(1), clock(2), clock(3))
    End Sub

    <Fact>
    Public Sub ATickAtTheSavedBackupTimeBacksUp()
        Dim dialog = Scheduler()
        ScheduleNow("DBBACKUPSCHEDULE")
        Try
            ' The cutoff is a second before the tick so a file written in the same second still
            ' counts as new.
            Dim since = Now.AddSeconds(-1)
            Tick(dialog)
            Assert.Contains("STOCKS_DATABASE.", NewestFile(Path.Combine("Data", "db", "dbbackup"), since))
        Finally
            ' Weekly is switched off even when the assertion fails, so further ticks do not back
            ' up again.
            Exec("UPDATE ""DBBACKUPSCHEDULE"" SET ""WEEKLY""='N'")
        End Try
    End Sub

End Class
